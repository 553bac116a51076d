<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRoles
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
        Me.dgvRol = New System.Windows.Forms.DataGridView()
        Me.cmsRol = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDetalle = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarRolesYSucursalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.gbxABM = New System.Windows.Forms.GroupBox()
        Me.chkEsWeb = New System.Windows.Forms.CheckBox()
        Me.clbPermisos = New System.Windows.Forms.CheckedListBox()
        Me.txtRol = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRol = New System.Windows.Forms.Label()
        Me.tsABM = New System.Windows.Forms.ToolStrip()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.btnModificar = New System.Windows.Forms.ToolStripButton()
        Me.btnEliminar = New System.Windows.Forms.ToolStripButton()
        Me.btnGuardar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.txtBuscar = New System.Windows.Forms.TextBox()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nombreRolCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.esWebCol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.dgvRol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRol.SuspendLayout()
        Me.gbxABM.SuspendLayout()
        Me.tsABM.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvRol
        '
        Me.dgvRol.AllowUserToAddRows = False
        Me.dgvRol.AllowUserToDeleteRows = False
        Me.dgvRol.AllowUserToResizeRows = False
        Me.dgvRol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvRol.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRol.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombreRolCol, Me.esWebCol})
        Me.dgvRol.ContextMenuStrip = Me.cmsRol
        Me.dgvRol.Location = New System.Drawing.Point(12, 42)
        Me.dgvRol.MultiSelect = False
        Me.dgvRol.Name = "dgvRol"
        Me.dgvRol.ReadOnly = True
        Me.dgvRol.RowHeadersVisible = False
        Me.dgvRol.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRol.Size = New System.Drawing.Size(560, 194)
        Me.dgvRol.TabIndex = 1
        '
        'cmsRol
        '
        Me.cmsRol.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDetalle, Me.AsignarRolesYSucursalesToolStripMenuItem})
        Me.cmsRol.Name = "cmsRol"
        Me.cmsRol.Size = New System.Drawing.Size(209, 48)
        '
        'btnDetalle
        '
        Me.btnDetalle.Enabled = False
        Me.btnDetalle.Name = "btnDetalle"
        Me.btnDetalle.Size = New System.Drawing.Size(208, 22)
        Me.btnDetalle.Text = "Detalle"
        '
        'AsignarRolesYSucursalesToolStripMenuItem
        '
        Me.AsignarRolesYSucursalesToolStripMenuItem.Name = "AsignarRolesYSucursalesToolStripMenuItem"
        Me.AsignarRolesYSucursalesToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.AsignarRolesYSucursalesToolStripMenuItem.Text = "Asignar roles y sucursales"
        '
        'gbxABM
        '
        Me.gbxABM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxABM.Controls.Add(Me.chkEsWeb)
        Me.gbxABM.Controls.Add(Me.clbPermisos)
        Me.gbxABM.Controls.Add(Me.txtRol)
        Me.gbxABM.Controls.Add(Me.Label1)
        Me.gbxABM.Controls.Add(Me.lblRol)
        Me.gbxABM.Location = New System.Drawing.Point(12, 267)
        Me.gbxABM.Name = "gbxABM"
        Me.gbxABM.Size = New System.Drawing.Size(560, 131)
        Me.gbxABM.TabIndex = 1
        Me.gbxABM.TabStop = False
        Me.gbxABM.Text = "Rol seleccionado "
        '
        'chkEsWeb
        '
        Me.chkEsWeb.AutoSize = True
        Me.chkEsWeb.Location = New System.Drawing.Point(480, 19)
        Me.chkEsWeb.Name = "chkEsWeb"
        Me.chkEsWeb.Size = New System.Drawing.Size(64, 17)
        Me.chkEsWeb.TabIndex = 4
        Me.chkEsWeb.Text = "Es Web"
        Me.chkEsWeb.UseVisualStyleBackColor = True
        Me.chkEsWeb.Visible = False
        '
        'clbPermisos
        '
        Me.clbPermisos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.clbPermisos.CheckOnClick = True
        Me.clbPermisos.ColumnWidth = 100
        Me.clbPermisos.FormattingEnabled = True
        Me.clbPermisos.Location = New System.Drawing.Point(77, 44)
        Me.clbPermisos.Name = "clbPermisos"
        Me.clbPermisos.Size = New System.Drawing.Size(467, 79)
        Me.clbPermisos.TabIndex = 3
        '
        'txtRol
        '
        Me.txtRol.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRol.Location = New System.Drawing.Point(77, 17)
        Me.txtRol.Name = "txtRol"
        Me.txtRol.Size = New System.Drawing.Size(283, 20)
        Me.txtRol.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Permisos:"
        '
        'lblRol
        '
        Me.lblRol.AutoSize = True
        Me.lblRol.Location = New System.Drawing.Point(39, 20)
        Me.lblRol.Name = "lblRol"
        Me.lblRol.Size = New System.Drawing.Size(32, 13)
        Me.lblRol.TabIndex = 1
        Me.lblRol.Text = "Rol : "
        '
        'tsABM
        '
        Me.tsABM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsABM.AutoSize = False
        Me.tsABM.Dock = System.Windows.Forms.DockStyle.None
        Me.tsABM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNuevo, Me.btnModificar, Me.btnEliminar, Me.btnGuardar, Me.btnCancelar})
        Me.tsABM.Location = New System.Drawing.Point(12, 239)
        Me.tsABM.Name = "tsABM"
        Me.tsABM.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsABM.Size = New System.Drawing.Size(560, 25)
        Me.tsABM.TabIndex = 1
        Me.tsABM.Text = "ToolStrip1"
        '
        'btnNuevo
        '
        Me.btnNuevo.Image = My.Resources.Resources.add
        Me.btnNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(62, 22)
        Me.btnNuevo.Text = "Nuevo"
        Me.btnNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnModificar
        '
        Me.btnModificar.Image = My.Resources.Resources.modif
        Me.btnModificar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(78, 22)
        Me.btnModificar.Text = "Modificar"
        Me.btnModificar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnEliminar
        '
        Me.btnEliminar.Image = My.Resources.Resources.borrar
        Me.btnEliminar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(70, 22)
        Me.btnEliminar.Text = "Eliminar"
        Me.btnEliminar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGuardar
        '
        Me.btnGuardar.Image = My.Resources.Resources.disk
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(69, 22)
        Me.btnGuardar.Text = "Guardar"
        Me.btnGuardar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.cross
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "Cancelar"
        '
        'txtBuscar
        '
        Me.txtBuscar.Location = New System.Drawing.Point(61, 16)
        Me.txtBuscar.Name = "txtBuscar"
        Me.txtBuscar.Size = New System.Drawing.Size(511, 20)
        Me.txtBuscar.TabIndex = 0
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.Location = New System.Drawing.Point(494, 401)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 2
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Buscar:"
        '
        'nombreRolCol
        '
        Me.nombreRolCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombreRolCol.DataPropertyName = "nombre"
        Me.nombreRolCol.HeaderText = "Nombre"
        Me.nombreRolCol.Name = "nombreRolCol"
        Me.nombreRolCol.ReadOnly = True
        Me.nombreRolCol.ToolTipText = "Nombre del Rol"
        '
        'esWebCol
        '
        Me.esWebCol.DataPropertyName = "v_esWeb"
        Me.esWebCol.HeaderText = "Web"
        Me.esWebCol.Name = "esWebCol"
        Me.esWebCol.ReadOnly = True
        Me.esWebCol.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.esWebCol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.esWebCol.Visible = False
        '
        'FrmRoles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 436)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.txtBuscar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.gbxABM)
        Me.Controls.Add(Me.tsABM)
        Me.Controls.Add(Me.dgvRol)
        Me.MinimumSize = New System.Drawing.Size(400, 450)
        Me.Name = "FrmRoles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrar Roles"
        CType(Me.dgvRol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRol.ResumeLayout(False)
        Me.gbxABM.ResumeLayout(False)
        Me.gbxABM.PerformLayout()
        Me.tsABM.ResumeLayout(False)
        Me.tsABM.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvRol As System.Windows.Forms.DataGridView
    Friend WithEvents gbxABM As System.Windows.Forms.GroupBox
    Friend WithEvents tsABM As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtRol As System.Windows.Forms.TextBox
    Friend WithEvents lblRol As System.Windows.Forms.Label
    Friend WithEvents txtBuscar As System.Windows.Forms.TextBox
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents cmsRol As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnDetalle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clbPermisos As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AsignarRolesYSucursalesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkEsWeb As System.Windows.Forms.CheckBox
    Friend WithEvents nombreRolCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents esWebCol As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
