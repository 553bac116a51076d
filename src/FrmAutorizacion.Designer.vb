<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAutorizacion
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
        Me.dgvAutorizacion = New System.Windows.Forms.DataGridView()
        Me.nombreCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descripcionCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.activoCol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.tsABM = New System.Windows.Forms.ToolStrip()
        Me.btnNuevo = New System.Windows.Forms.ToolStripButton()
        Me.btnModificar = New System.Windows.Forms.ToolStripButton()
        Me.btnEliminar = New System.Windows.Forms.ToolStripButton()
        Me.btnGuardar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.gbxABM = New System.Windows.Forms.GroupBox()
        Me.chkActivo = New System.Windows.Forms.CheckBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSalir = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.dgvAutorizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsABM.SuspendLayout()
        Me.gbxABM.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvAutorizacion
        '
        Me.dgvAutorizacion.AllowUserToAddRows = False
        Me.dgvAutorizacion.AllowUserToDeleteRows = False
        Me.dgvAutorizacion.AllowUserToResizeRows = False
        Me.dgvAutorizacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAutorizacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutorizacion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombreCol, Me.descripcionCol, Me.activoCol})
        Me.dgvAutorizacion.Location = New System.Drawing.Point(12, 12)
        Me.dgvAutorizacion.MultiSelect = False
        Me.dgvAutorizacion.Name = "dgvAutorizacion"
        Me.dgvAutorizacion.ReadOnly = True
        Me.dgvAutorizacion.RowHeadersVisible = False
        Me.dgvAutorizacion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutorizacion.Size = New System.Drawing.Size(560, 224)
        Me.dgvAutorizacion.TabIndex = 0
        '
        'nombreCol
        '
        Me.nombreCol.DataPropertyName = "nombre"
        Me.nombreCol.HeaderText = "Nombre"
        Me.nombreCol.Name = "nombreCol"
        Me.nombreCol.ReadOnly = True
        Me.nombreCol.Width = 200
        '
        'descripcionCol
        '
        Me.descripcionCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descripcionCol.DataPropertyName = "descripcion"
        Me.descripcionCol.HeaderText = "Descripción"
        Me.descripcionCol.Name = "descripcionCol"
        Me.descripcionCol.ReadOnly = True
        '
        'activoCol
        '
        Me.activoCol.DataPropertyName = "activo"
        Me.activoCol.HeaderText = "Activo"
        Me.activoCol.Name = "activoCol"
        Me.activoCol.ReadOnly = True
        Me.activoCol.Width = 50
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
        Me.btnNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(62, 22)
        Me.btnNuevo.Text = "Nuevo"
        '
        'btnModificar
        '
        Me.btnModificar.Image = My.Resources.Resources.modif
        Me.btnModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(78, 22)
        Me.btnModificar.Text = "Modificar"
        '
        'btnEliminar
        '
        Me.btnEliminar.Image = My.Resources.Resources.borrar
        Me.btnEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(70, 22)
        Me.btnEliminar.Text = "Eliminar"
        '
        'btnGuardar
        '
        Me.btnGuardar.Image = My.Resources.Resources.disk
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(69, 22)
        Me.btnGuardar.Text = "Guardar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.cross
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "Cancelar"
        '
        'gbxABM
        '
        Me.gbxABM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxABM.Controls.Add(Me.chkActivo)
        Me.gbxABM.Controls.Add(Me.txtDescripcion)
        Me.gbxABM.Controls.Add(Me.txtNombre)
        Me.gbxABM.Controls.Add(Me.Label1)
        Me.gbxABM.Controls.Add(Me.Label2)
        Me.gbxABM.Location = New System.Drawing.Point(12, 267)
        Me.gbxABM.Name = "gbxABM"
        Me.gbxABM.Size = New System.Drawing.Size(560, 101)
        Me.gbxABM.TabIndex = 2
        Me.gbxABM.TabStop = False
        Me.gbxABM.Text = "Autorización seleccionada "
        '
        'chkActivo
        '
        Me.chkActivo.AutoSize = True
        Me.chkActivo.Location = New System.Drawing.Point(480, 19)
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Size = New System.Drawing.Size(56, 17)
        Me.chkActivo.TabIndex = 2
        Me.chkActivo.Text = "Activo"
        Me.chkActivo.UseVisualStyleBackColor = True
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.Location = New System.Drawing.Point(90, 44)
        Me.txtDescripcion.Multiline = True
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(454, 48)
        Me.txtDescripcion.TabIndex = 3
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(90, 17)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(370, 20)
        Me.txtNombre.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Descripción:"
        '
        'btnSalir
        '
        Me.btnSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalir.Location = New System.Drawing.Point(497, 374)
        Me.btnSalir.Name = "btnSalir"
        Me.btnSalir.Size = New System.Drawing.Size(75, 23)
        Me.btnSalir.TabIndex = 3
        Me.btnSalir.Text = "Salir"
        Me.btnSalir.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmAutorizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(584, 409)
        Me.Controls.Add(Me.btnSalir)
        Me.Controls.Add(Me.gbxABM)
        Me.Controls.Add(Me.tsABM)
        Me.Controls.Add(Me.dgvAutorizacion)
        Me.MinimumSize = New System.Drawing.Size(400, 400)
        Me.Name = "FrmAutorizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Autorizaciones"
        CType(Me.dgvAutorizacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsABM.ResumeLayout(False)
        Me.tsABM.PerformLayout()
        Me.gbxABM.ResumeLayout(False)
        Me.gbxABM.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dgvAutorizacion As System.Windows.Forms.DataGridView
    Friend WithEvents nombreCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descripcionCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents activoCol As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tsABM As System.Windows.Forms.ToolStrip
    Friend WithEvents btnNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxABM As System.Windows.Forms.GroupBox
    Friend WithEvents chkActivo As System.Windows.Forms.CheckBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSalir As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
