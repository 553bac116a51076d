<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormulario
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFormulario))
        Me.tsAdministrar = New System.Windows.Forms.ToolStrip()
        Me.btnAgregar = New System.Windows.Forms.ToolStripButton()
        Me.btnModificar = New System.Windows.Forms.ToolStripButton()
        Me.btnBorrar = New System.Windows.Forms.ToolStripButton()
        Me.btnGuardar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.dgvFormularios = New System.Windows.Forms.DataGridView()
        Me.colOrden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGrupo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProyecto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colArgumentos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbxFormulario = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudOrden = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtObservacion = New System.Windows.Forms.TextBox()
        Me.txtToolTip = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbxGrupo = New System.Windows.Forms.ComboBox()
        Me.dgvArgumentos = New System.Windows.Forms.DataGridView()
        Me.colArgValor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsArgumentos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnAgregarArgumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnVarSesion = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnTrue = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFalse = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNothing = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnOtro = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnModificarArgumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnQuitarArgumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbxProyecto = New System.Windows.Forms.ComboBox()
        Me.pbxIcono = New System.Windows.Forms.PictureBox()
        Me.cmsIcono = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnQuitarIcono = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtDetalle = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tsBuscar = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtBuscar = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSubirF = New System.Windows.Forms.Button()
        Me.btnBajarF = New System.Windows.Forms.Button()
        Me.tsAdministrar.SuspendLayout()
        CType(Me.dgvFormularios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxFormulario.SuspendLayout()
        CType(Me.nudOrden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvArgumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsArgumentos.SuspendLayout()
        CType(Me.pbxIcono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsIcono.SuspendLayout()
        Me.tsBuscar.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsAdministrar
        '
        Me.tsAdministrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsAdministrar.AutoSize = False
        Me.tsAdministrar.Dock = System.Windows.Forms.DockStyle.None
        Me.tsAdministrar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsAdministrar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAgregar, Me.btnModificar, Me.btnBorrar, Me.btnGuardar, Me.btnCancelar})
        Me.tsAdministrar.Location = New System.Drawing.Point(9, 228)
        Me.tsAdministrar.Name = "tsAdministrar"
        Me.tsAdministrar.Size = New System.Drawing.Size(566, 25)
        Me.tsAdministrar.TabIndex = 2
        Me.tsAdministrar.Text = "ToolStrip1"
        '
        'btnAgregar
        '
        Me.btnAgregar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAgregar.Image = My.Resources.Resources.add
        Me.btnAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(69, 22)
        Me.btnAgregar.Text = "Agregar"
        '
        'btnModificar
        '
        Me.btnModificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnModificar.Image = My.Resources.Resources.modif
        Me.btnModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(78, 22)
        Me.btnModificar.Text = "Modificar"
        '
        'btnBorrar
        '
        Me.btnBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBorrar.Image = My.Resources.Resources.borrar
        Me.btnBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(59, 22)
        Me.btnBorrar.Text = "Borrar"
        '
        'btnGuardar
        '
        Me.btnGuardar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGuardar.Image = My.Resources.Resources.disk
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(69, 22)
        Me.btnGuardar.Text = "Guardar"
        '
        'btnCancelar
        '
        Me.btnCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelar.Image = My.Resources.Resources.cross
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "Cancelar"
        '
        'dgvFormularios
        '
        Me.dgvFormularios.AllowUserToAddRows = False
        Me.dgvFormularios.AllowUserToDeleteRows = False
        Me.dgvFormularios.AllowUserToResizeRows = False
        Me.dgvFormularios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFormularios.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvFormularios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvFormularios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFormularios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOrden, Me.colNombre, Me.colDetalle, Me.colGrupo, Me.colProyecto, Me.colArgumentos})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFormularios.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvFormularios.Location = New System.Drawing.Point(39, 38)
        Me.dgvFormularios.MultiSelect = False
        Me.dgvFormularios.Name = "dgvFormularios"
        Me.dgvFormularios.ReadOnly = True
        Me.dgvFormularios.RowHeadersVisible = False
        Me.dgvFormularios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFormularios.Size = New System.Drawing.Size(533, 186)
        Me.dgvFormularios.TabIndex = 1
        '
        'colOrden
        '
        Me.colOrden.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
        Me.colOrden.DataPropertyName = "orden"
        Me.colOrden.HeaderText = "Orden"
        Me.colOrden.Name = "colOrden"
        Me.colOrden.ReadOnly = True
        Me.colOrden.Width = 5
        '
        'colNombre
        '
        Me.colNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colNombre.DataPropertyName = "nombre_form"
        Me.colNombre.HeaderText = "Nombre"
        Me.colNombre.Name = "colNombre"
        Me.colNombre.ReadOnly = True
        Me.colNombre.Width = 77
        '
        'colDetalle
        '
        Me.colDetalle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDetalle.DataPropertyName = "detalle"
        Me.colDetalle.HeaderText = "Título"
        Me.colDetalle.Name = "colDetalle"
        Me.colDetalle.ReadOnly = True
        Me.colDetalle.Width = 63
        '
        'colGrupo
        '
        Me.colGrupo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colGrupo.DataPropertyName = "v_FormularioGrupo"
        Me.colGrupo.HeaderText = "Grupo"
        Me.colGrupo.Name = "colGrupo"
        Me.colGrupo.ReadOnly = True
        Me.colGrupo.Width = 67
        '
        'colProyecto
        '
        Me.colProyecto.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colProyecto.DataPropertyName = "v_Proyecto"
        Me.colProyecto.HeaderText = "Proyecto"
        Me.colProyecto.Name = "colProyecto"
        Me.colProyecto.ReadOnly = True
        Me.colProyecto.Width = 82
        '
        'colArgumentos
        '
        Me.colArgumentos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colArgumentos.DataPropertyName = "v_argumentos"
        Me.colArgumentos.HeaderText = "Argumentos"
        Me.colArgumentos.Name = "colArgumentos"
        Me.colArgumentos.ReadOnly = True
        Me.colArgumentos.Width = 101
        '
        'gbxFormulario
        '
        Me.gbxFormulario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxFormulario.Controls.Add(Me.Label9)
        Me.gbxFormulario.Controls.Add(Me.nudOrden)
        Me.gbxFormulario.Controls.Add(Me.Label8)
        Me.gbxFormulario.Controls.Add(Me.txtObservacion)
        Me.gbxFormulario.Controls.Add(Me.txtToolTip)
        Me.gbxFormulario.Controls.Add(Me.Label7)
        Me.gbxFormulario.Controls.Add(Me.cbxGrupo)
        Me.gbxFormulario.Controls.Add(Me.dgvArgumentos)
        Me.gbxFormulario.Controls.Add(Me.cbxProyecto)
        Me.gbxFormulario.Controls.Add(Me.pbxIcono)
        Me.gbxFormulario.Controls.Add(Me.txtDetalle)
        Me.gbxFormulario.Controls.Add(Me.txtNombre)
        Me.gbxFormulario.Controls.Add(Me.Label6)
        Me.gbxFormulario.Controls.Add(Me.Label5)
        Me.gbxFormulario.Controls.Add(Me.Label4)
        Me.gbxFormulario.Controls.Add(Me.Label3)
        Me.gbxFormulario.Controls.Add(Me.Label2)
        Me.gbxFormulario.Controls.Add(Me.Label1)
        Me.gbxFormulario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbxFormulario.Location = New System.Drawing.Point(12, 258)
        Me.gbxFormulario.Name = "gbxFormulario"
        Me.gbxFormulario.Size = New System.Drawing.Size(560, 295)
        Me.gbxFormulario.TabIndex = 0
        Me.gbxFormulario.TabStop = False
        Me.gbxFormulario.Text = "Formulario"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(436, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Orden:"
        '
        'nudOrden
        '
        Me.nudOrden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudOrden.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nudOrden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudOrden.Location = New System.Drawing.Point(490, 126)
        Me.nudOrden.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudOrden.Name = "nudOrden"
        Me.nudOrden.Size = New System.Drawing.Size(56, 21)
        Me.nudOrden.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(3, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Observación:"
        '
        'txtObservacion
        '
        Me.txtObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtObservacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObservacion.Location = New System.Drawing.Point(92, 152)
        Me.txtObservacion.Multiline = True
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(454, 31)
        Me.txtObservacion.TabIndex = 14
        '
        'txtToolTip
        '
        Me.txtToolTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtToolTip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtToolTip.Location = New System.Drawing.Point(92, 71)
        Me.txtToolTip.Name = "txtToolTip"
        Me.txtToolTip.Size = New System.Drawing.Size(454, 21)
        Me.txtToolTip.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(29, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Tool Tip:"
        '
        'cbxGrupo
        '
        Me.cbxGrupo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxGrupo.FormattingEnabled = True
        Me.cbxGrupo.Location = New System.Drawing.Point(92, 98)
        Me.cbxGrupo.Name = "cbxGrupo"
        Me.cbxGrupo.Size = New System.Drawing.Size(368, 21)
        Me.cbxGrupo.TabIndex = 7
        '
        'dgvArgumentos
        '
        Me.dgvArgumentos.AllowUserToAddRows = False
        Me.dgvArgumentos.AllowUserToDeleteRows = False
        Me.dgvArgumentos.AllowUserToResizeRows = False
        Me.dgvArgumentos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvArgumentos.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvArgumentos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvArgumentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArgumentos.ColumnHeadersVisible = False
        Me.dgvArgumentos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colArgValor})
        Me.dgvArgumentos.ContextMenuStrip = Me.cmsArgumentos
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvArgumentos.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvArgumentos.Location = New System.Drawing.Point(27, 202)
        Me.dgvArgumentos.MultiSelect = False
        Me.dgvArgumentos.Name = "dgvArgumentos"
        Me.dgvArgumentos.ReadOnly = True
        Me.dgvArgumentos.RowHeadersVisible = False
        Me.dgvArgumentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvArgumentos.Size = New System.Drawing.Size(519, 87)
        Me.dgvArgumentos.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.dgvArgumentos, "Ejemplos: True | False | A | T | ClsVariablesSesion.Instancia")
        '
        'colArgValor
        '
        Me.colArgValor.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colArgValor.DataPropertyName = "argumento"
        Me.colArgValor.HeaderText = ""
        Me.colArgValor.Name = "colArgValor"
        Me.colArgValor.ReadOnly = True
        Me.colArgValor.Width = 5
        '
        'cmsArgumentos
        '
        Me.cmsArgumentos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAgregarArgumento, Me.btnModificarArgumento, Me.btnQuitarArgumento})
        Me.cmsArgumentos.Name = "cmsArgumentos"
        Me.cmsArgumentos.Size = New System.Drawing.Size(126, 70)
        '
        'btnAgregarArgumento
        '
        Me.btnAgregarArgumento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnVarSesion, Me.btnTrue, Me.btnFalse, Me.btnNothing, Me.btnOtro})
        Me.btnAgregarArgumento.Image = My.Resources.Resources.add
        Me.btnAgregarArgumento.Name = "btnAgregarArgumento"
        Me.btnAgregarArgumento.Size = New System.Drawing.Size(125, 22)
        Me.btnAgregarArgumento.Text = "Agregar"
        '
        'btnVarSesion
        '
        Me.btnVarSesion.Name = "btnVarSesion"
        Me.btnVarSesion.Size = New System.Drawing.Size(220, 22)
        Me.btnVarSesion.Text = "ClsVariablesSesion.Instancia"
        '
        'btnTrue
        '
        Me.btnTrue.Name = "btnTrue"
        Me.btnTrue.Size = New System.Drawing.Size(220, 22)
        Me.btnTrue.Text = "True"
        '
        'btnFalse
        '
        Me.btnFalse.Name = "btnFalse"
        Me.btnFalse.Size = New System.Drawing.Size(220, 22)
        Me.btnFalse.Text = "False"
        '
        'btnNothing
        '
        Me.btnNothing.Name = "btnNothing"
        Me.btnNothing.Size = New System.Drawing.Size(220, 22)
        Me.btnNothing.Text = "Nothing"
        '
        'btnOtro
        '
        Me.btnOtro.Name = "btnOtro"
        Me.btnOtro.Size = New System.Drawing.Size(220, 22)
        Me.btnOtro.Text = "Otro"
        '
        'btnModificarArgumento
        '
        Me.btnModificarArgumento.Image = My.Resources.Resources.modif
        Me.btnModificarArgumento.Name = "btnModificarArgumento"
        Me.btnModificarArgumento.Size = New System.Drawing.Size(125, 22)
        Me.btnModificarArgumento.Text = "Modificar"
        '
        'btnQuitarArgumento
        '
        Me.btnQuitarArgumento.Image = My.Resources.Resources.borrar
        Me.btnQuitarArgumento.Name = "btnQuitarArgumento"
        Me.btnQuitarArgumento.Size = New System.Drawing.Size(125, 22)
        Me.btnQuitarArgumento.Text = "Quitar"
        '
        'cbxProyecto
        '
        Me.cbxProyecto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxProyecto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxProyecto.FormattingEnabled = True
        Me.cbxProyecto.Location = New System.Drawing.Point(92, 125)
        Me.cbxProyecto.Name = "cbxProyecto"
        Me.cbxProyecto.Size = New System.Drawing.Size(338, 21)
        Me.cbxProyecto.TabIndex = 10
        '
        'pbxIcono
        '
        Me.pbxIcono.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbxIcono.ContextMenuStrip = Me.cmsIcono
        Me.pbxIcono.InitialImage = My.Resources.Resources.add
        Me.pbxIcono.Location = New System.Drawing.Point(516, 92)
        Me.pbxIcono.Name = "pbxIcono"
        Me.pbxIcono.Size = New System.Drawing.Size(30, 28)
        Me.pbxIcono.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxIcono.TabIndex = 24
        Me.pbxIcono.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbxIcono, "Click para seleccionar imagen")
        '
        'cmsIcono
        '
        Me.cmsIcono.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnQuitarIcono})
        Me.cmsIcono.Name = "cmsIcono"
        Me.cmsIcono.Size = New System.Drawing.Size(108, 26)
        '
        'btnQuitarIcono
        '
        Me.btnQuitarIcono.Image = My.Resources.Resources.borrar
        Me.btnQuitarIcono.Name = "btnQuitarIcono"
        Me.btnQuitarIcono.Size = New System.Drawing.Size(107, 22)
        Me.btnQuitarIcono.Text = "Quitar"
        '
        'txtDetalle
        '
        Me.txtDetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDetalle.Location = New System.Drawing.Point(92, 43)
        Me.txtDetalle.Name = "txtDetalle"
        Me.txtDetalle.Size = New System.Drawing.Size(454, 21)
        Me.txtDetalle.TabIndex = 3
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.Location = New System.Drawing.Point(92, 16)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(454, 21)
        Me.txtNombre.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(6, 183)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Argumentos:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(39, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Grupo:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(24, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Proyecto:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(466, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Ícono:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(43, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Título:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(29, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre:"
        '
        'tsBuscar
        '
        Me.tsBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsBuscar.AutoSize = False
        Me.tsBuscar.Dock = System.Windows.Forms.DockStyle.None
        Me.tsBuscar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsBuscar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtBuscar})
        Me.tsBuscar.Location = New System.Drawing.Point(9, 9)
        Me.tsBuscar.Name = "tsBuscar"
        Me.tsBuscar.Size = New System.Drawing.Size(566, 25)
        Me.tsBuscar.TabIndex = 0
        Me.tsBuscar.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(45, 22)
        Me.ToolStripLabel1.Text = "Buscar:"
        '
        'txtBuscar
        '
        Me.txtBuscar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(200, 25)
        '
        'btnSubirF
        '
        Me.btnSubirF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSubirF.Location = New System.Drawing.Point(9, 124)
        Me.btnSubirF.Name = "btnSubirF"
        Me.btnSubirF.Size = New System.Drawing.Size(24, 23)
        Me.btnSubirF.TabIndex = 4
        Me.btnSubirF.Text = "^"
        Me.btnSubirF.UseVisualStyleBackColor = True
        '
        'btnBajarF
        '
        Me.btnBajarF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBajarF.Location = New System.Drawing.Point(9, 153)
        Me.btnBajarF.Name = "btnBajarF"
        Me.btnBajarF.Size = New System.Drawing.Size(24, 23)
        Me.btnBajarF.TabIndex = 4
        Me.btnBajarF.Text = "v"
        Me.btnBajarF.UseVisualStyleBackColor = True
        '
        'FrmFormulario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(584, 565)
        Me.Controls.Add(Me.gbxFormulario)
        Me.Controls.Add(Me.dgvFormularios)
        Me.Controls.Add(Me.tsBuscar)
        Me.Controls.Add(Me.tsAdministrar)
        Me.Controls.Add(Me.btnSubirF)
        Me.Controls.Add(Me.btnBajarF)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmFormulario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Formularios"
        Me.tsAdministrar.ResumeLayout(False)
        Me.tsAdministrar.PerformLayout()
        CType(Me.dgvFormularios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxFormulario.ResumeLayout(False)
        Me.gbxFormulario.PerformLayout()
        CType(Me.nudOrden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvArgumentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsArgumentos.ResumeLayout(False)
        CType(Me.pbxIcono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsIcono.ResumeLayout(False)
        Me.tsBuscar.ResumeLayout(False)
        Me.tsBuscar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tsAdministrar As ToolStrip
    Friend WithEvents btnAgregar As ToolStripButton
    Friend WithEvents btnModificar As ToolStripButton
    Friend WithEvents btnBorrar As ToolStripButton
    Friend WithEvents btnGuardar As ToolStripButton
    Friend WithEvents btnCancelar As ToolStripButton
    Friend WithEvents dgvFormularios As DataGridView
    Friend WithEvents gbxFormulario As GroupBox
    Friend WithEvents txtDetalle As TextBox
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pbxIcono As PictureBox
    Friend WithEvents cbxGrupo As ComboBox
    Friend WithEvents dgvArgumentos As DataGridView
    Friend WithEvents cmsArgumentos As ContextMenuStrip
    Friend WithEvents btnAgregarArgumento As ToolStripMenuItem
    Friend WithEvents btnModificarArgumento As ToolStripMenuItem
    Friend WithEvents btnQuitarArgumento As ToolStripMenuItem
    Friend WithEvents cbxProyecto As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents tsBuscar As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents txtBuscar As ToolStripTextBox
    Friend WithEvents colArgValor As DataGridViewTextBoxColumn
    Friend WithEvents cmsIcono As ContextMenuStrip
    Friend WithEvents btnQuitarIcono As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents txtToolTip As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtObservacion As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents nudOrden As NumericUpDown
    Friend WithEvents colOrden As DataGridViewTextBoxColumn
    Friend WithEvents colNombre As DataGridViewTextBoxColumn
    Friend WithEvents colDetalle As DataGridViewTextBoxColumn
    Friend WithEvents colGrupo As DataGridViewTextBoxColumn
    Friend WithEvents colProyecto As DataGridViewTextBoxColumn
    Friend WithEvents colArgumentos As DataGridViewTextBoxColumn
    Friend WithEvents btnSubirF As Button
    Friend WithEvents btnBajarF As Button
    Friend WithEvents btnVarSesion As ToolStripMenuItem
    Friend WithEvents btnOtro As ToolStripMenuItem
    Friend WithEvents btnTrue As ToolStripMenuItem
    Friend WithEvents btnFalse As ToolStripMenuItem
    Friend WithEvents btnNothing As ToolStripMenuItem
End Class
