<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRolRestriccion
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRolRestriccion))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.btnModificar = New System.Windows.Forms.ToolStripButton()
        Me.btnEliminar = New System.Windows.Forms.ToolStripButton()
        Me.btnGuardar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.pnlRestriccion = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lklCategoriaProv = New System.Windows.Forms.LinkLabel()
        Me.lklCategoriaCli = New System.Windows.Forms.LinkLabel()
        Me.lklSeccion = New System.Windows.Forms.LinkLabel()
        Me.dgvRestriccionLinea = New System.Windows.Forms.DataGridView()
        Me.SeccionDataGridView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.catprovDataGridView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CatCliDataGridView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmtRestriccionLinea = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.QuitarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbxRol = New System.Windows.Forms.ComboBox()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvRolRestriccion = New System.Windows.Forms.DataGridView()
        Me.nombreDataGridView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rolDataGridView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.observacionesDataGridView = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.pnlRestriccion.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.dgvRestriccionLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmtRestriccionLinea.SuspendLayout()
        CType(Me.dgvRolRestriccion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Controls.Add(Me.pnlRestriccion)
        Me.Panel1.Location = New System.Drawing.Point(2, 182)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(522, 261)
        Me.Panel1.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNuevo, Me.btnModificar, Me.btnEliminar, Me.btnGuardar, Me.btnCancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(522, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnNuevo
        '
        Me.btnNuevo.ForeColor = System.Drawing.Color.Black
        Me.btnNuevo.Image = My.Resources.Resources.add
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(62, 22)
        Me.btnNuevo.Text = "&Nuevo"
        '
        'btnModificar
        '
        Me.btnModificar.ForeColor = System.Drawing.Color.Black
        Me.btnModificar.Image = My.Resources.Resources.modif
        Me.btnModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(78, 22)
        Me.btnModificar.Text = "&Modificar"
        '
        'btnEliminar
        '
        Me.btnEliminar.ForeColor = System.Drawing.Color.Black
        Me.btnEliminar.Image = My.Resources.Resources.borrar
        Me.btnEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(70, 22)
        Me.btnEliminar.Text = "&Eliminar"
        '
        'btnGuardar
        '
        Me.btnGuardar.ForeColor = System.Drawing.Color.Black
        Me.btnGuardar.Image = My.Resources.Resources.disk
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(69, 22)
        Me.btnGuardar.Text = "&Guardar"
        '
        'btnCancelar
        '
        Me.btnCancelar.ForeColor = System.Drawing.Color.Black
        Me.btnCancelar.Image = My.Resources.Resources.cross
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "&Cancelar"
        '
        'pnlRestriccion
        '
        Me.pnlRestriccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRestriccion.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlRestriccion.Controls.Add(Me.dgvRestriccionLinea)
        Me.pnlRestriccion.Controls.Add(Me.cbxRol)
        Me.pnlRestriccion.Controls.Add(Me.txtObservaciones)
        Me.pnlRestriccion.Controls.Add(Me.Label2)
        Me.pnlRestriccion.Controls.Add(Me.txtNombre)
        Me.pnlRestriccion.Controls.Add(Me.Label6)
        Me.pnlRestriccion.Controls.Add(Me.Label1)
        Me.pnlRestriccion.Location = New System.Drawing.Point(0, 28)
        Me.pnlRestriccion.Name = "pnlRestriccion"
        Me.pnlRestriccion.Size = New System.Drawing.Size(522, 230)
        Me.pnlRestriccion.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.lklCategoriaProv, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lklCategoriaCli, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lklSeccion, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 82)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(516, 28)
        Me.TableLayoutPanel1.TabIndex = 199
        '
        'lklCategoriaProv
        '
        Me.lklCategoriaProv.ActiveLinkColor = System.Drawing.Color.IndianRed
        Me.lklCategoriaProv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lklCategoriaProv.AutoEllipsis = True
        Me.lklCategoriaProv.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklCategoriaProv.Location = New System.Drawing.Point(175, 0)
        Me.lklCategoriaProv.Name = "lklCategoriaProv"
        Me.lklCategoriaProv.Size = New System.Drawing.Size(166, 28)
        Me.lklCategoriaProv.TabIndex = 11
        Me.lklCategoriaProv.TabStop = True
        Me.lklCategoriaProv.Text = "Agregar Categoria Proveedor"
        Me.lklCategoriaProv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lklCategoriaProv, "dddd")
        '
        'lklCategoriaCli
        '
        Me.lklCategoriaCli.ActiveLinkColor = System.Drawing.Color.IndianRed
        Me.lklCategoriaCli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lklCategoriaCli.AutoEllipsis = True
        Me.lklCategoriaCli.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklCategoriaCli.Location = New System.Drawing.Point(347, 0)
        Me.lklCategoriaCli.Name = "lklCategoriaCli"
        Me.lklCategoriaCli.Size = New System.Drawing.Size(166, 28)
        Me.lklCategoriaCli.TabIndex = 14
        Me.lklCategoriaCli.TabStop = True
        Me.lklCategoriaCli.Text = "Agregar Categoria Cliente"
        Me.lklCategoriaCli.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lklSeccion
        '
        Me.lklSeccion.ActiveLinkColor = System.Drawing.Color.IndianRed
        Me.lklSeccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lklSeccion.AutoEllipsis = True
        Me.lklSeccion.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lklSeccion.Location = New System.Drawing.Point(3, 0)
        Me.lklSeccion.Name = "lklSeccion"
        Me.lklSeccion.Size = New System.Drawing.Size(166, 28)
        Me.lklSeccion.TabIndex = 197
        Me.lklSeccion.TabStop = True
        Me.lklSeccion.Text = "Agregar Seccion"
        Me.lklSeccion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvRestriccionLinea
        '
        Me.dgvRestriccionLinea.AllowUserToAddRows = False
        Me.dgvRestriccionLinea.AllowUserToDeleteRows = False
        Me.dgvRestriccionLinea.AllowUserToOrderColumns = True
        Me.dgvRestriccionLinea.AllowUserToResizeRows = False
        Me.dgvRestriccionLinea.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRestriccionLinea.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvRestriccionLinea.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRestriccionLinea.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SeccionDataGridView, Me.catprovDataGridView, Me.CatCliDataGridView})
        Me.dgvRestriccionLinea.ContextMenuStrip = Me.cmtRestriccionLinea
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRestriccionLinea.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvRestriccionLinea.Location = New System.Drawing.Point(3, 116)
        Me.dgvRestriccionLinea.Name = "dgvRestriccionLinea"
        Me.dgvRestriccionLinea.ReadOnly = True
        Me.dgvRestriccionLinea.RowHeadersVisible = False
        Me.dgvRestriccionLinea.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRestriccionLinea.Size = New System.Drawing.Size(516, 111)
        Me.dgvRestriccionLinea.TabIndex = 198
        '
        'SeccionDataGridView
        '
        Me.SeccionDataGridView.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.SeccionDataGridView.DataPropertyName = "v_seccion"
        Me.SeccionDataGridView.HeaderText = "Seccion"
        Me.SeccionDataGridView.Name = "SeccionDataGridView"
        Me.SeccionDataGridView.ReadOnly = True
        Me.SeccionDataGridView.Width = 76
        '
        'catprovDataGridView
        '
        Me.catprovDataGridView.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.catprovDataGridView.DataPropertyName = "v_categoria_proveedor"
        Me.catprovDataGridView.HeaderText = "Categoria Proveedor"
        Me.catprovDataGridView.Name = "catprovDataGridView"
        Me.catprovDataGridView.ReadOnly = True
        Me.catprovDataGridView.Width = 151
        '
        'CatCliDataGridView
        '
        Me.CatCliDataGridView.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.CatCliDataGridView.DataPropertyName = "v_categoria_cliente"
        Me.CatCliDataGridView.HeaderText = "Categoria Cliente"
        Me.CatCliDataGridView.Name = "CatCliDataGridView"
        Me.CatCliDataGridView.ReadOnly = True
        Me.CatCliDataGridView.Width = 132
        '
        'cmtRestriccionLinea
        '
        Me.cmtRestriccionLinea.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitarToolStripMenuItem})
        Me.cmtRestriccionLinea.Name = "cmtRestriccionLinea"
        Me.cmtRestriccionLinea.Size = New System.Drawing.Size(153, 48)
        '
        'QuitarToolStripMenuItem
        '
        Me.QuitarToolStripMenuItem.Image = My.Resources.Resources.cross
        Me.QuitarToolStripMenuItem.Name = "QuitarToolStripMenuItem"
        Me.QuitarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.QuitarToolStripMenuItem.Text = "Quitar"
        '
        'cbxRol
        '
        Me.cbxRol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxRol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxRol.FormattingEnabled = True
        Me.cbxRol.Location = New System.Drawing.Point(303, 9)
        Me.cbxRol.Name = "cbxRol"
        Me.cbxRol.Size = New System.Drawing.Size(177, 21)
        Me.cbxRol.TabIndex = 3
        '
        'txtObservaciones
        '
        Me.txtObservaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservaciones.Location = New System.Drawing.Point(108, 42)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(372, 34)
        Me.txtObservaciones.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Observaciones:"
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.Location = New System.Drawing.Point(108, 9)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(153, 21)
        Me.txtNombre.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(267, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Rol:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre:"
        '
        'dgvRolRestriccion
        '
        Me.dgvRolRestriccion.AllowUserToAddRows = False
        Me.dgvRolRestriccion.AllowUserToDeleteRows = False
        Me.dgvRolRestriccion.AllowUserToOrderColumns = True
        Me.dgvRolRestriccion.AllowUserToResizeRows = False
        Me.dgvRolRestriccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRolRestriccion.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvRolRestriccion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRolRestriccion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombreDataGridView, Me.rolDataGridView, Me.observacionesDataGridView, Me.colDetalle})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRolRestriccion.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvRolRestriccion.Location = New System.Drawing.Point(2, 12)
        Me.dgvRolRestriccion.Name = "dgvRolRestriccion"
        Me.dgvRolRestriccion.ReadOnly = True
        Me.dgvRolRestriccion.RowHeadersVisible = False
        Me.dgvRolRestriccion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRolRestriccion.Size = New System.Drawing.Size(519, 164)
        Me.dgvRolRestriccion.TabIndex = 0
        '
        'nombreDataGridView
        '
        Me.nombreDataGridView.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.nombreDataGridView.DataPropertyName = "nombre"
        Me.nombreDataGridView.HeaderText = "Nombre"
        Me.nombreDataGridView.Name = "nombreDataGridView"
        Me.nombreDataGridView.ReadOnly = True
        Me.nombreDataGridView.Width = 77
        '
        'rolDataGridView
        '
        Me.rolDataGridView.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.rolDataGridView.DataPropertyName = "v_Rol"
        Me.rolDataGridView.HeaderText = "Rol"
        Me.rolDataGridView.Name = "rolDataGridView"
        Me.rolDataGridView.ReadOnly = True
        Me.rolDataGridView.Width = 50
        '
        'observacionesDataGridView
        '
        Me.observacionesDataGridView.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.observacionesDataGridView.DataPropertyName = "observaciones"
        Me.observacionesDataGridView.HeaderText = "Observaciones"
        Me.observacionesDataGridView.Name = "observacionesDataGridView"
        Me.observacionesDataGridView.ReadOnly = True
        Me.observacionesDataGridView.Width = 170
        '
        'colDetalle
        '
        Me.colDetalle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.colDetalle.DataPropertyName = "v_Restriccion"
        Me.colDetalle.HeaderText = "Detalle"
        Me.colDetalle.Name = "colDetalle"
        Me.colDetalle.ReadOnly = True
        Me.colDetalle.Width = 72
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmRolRestriccion
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(524, 446)
        Me.Controls.Add(Me.dgvRolRestriccion)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmRolRestriccion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Restricciones por Roles"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.pnlRestriccion.ResumeLayout(False)
        Me.pnlRestriccion.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.dgvRestriccionLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmtRestriccionLinea.ResumeLayout(False)
        CType(Me.dgvRolRestriccion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents pnlRestriccion As System.Windows.Forms.Panel
    Friend WithEvents dgvRolRestriccion As System.Windows.Forms.DataGridView
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lklCategoriaCli As System.Windows.Forms.LinkLabel
    Friend WithEvents lklCategoriaProv As System.Windows.Forms.LinkLabel
    Friend WithEvents lklSeccion As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxRol As System.Windows.Forms.ComboBox
    Friend WithEvents nombreDataGridView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rolDataGridView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents observacionesDataGridView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDetalle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents dgvRestriccionLinea As System.Windows.Forms.DataGridView
    Friend WithEvents SeccionDataGridView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents catprovDataGridView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CatCliDataGridView As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmtRestriccionLinea As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents QuitarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
End Class
