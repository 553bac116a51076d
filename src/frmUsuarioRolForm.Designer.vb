<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsuarioRolForm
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.tbxBuscarUsuario = New System.Windows.Forms.TextBox()
        Me.dgvUsuario = New System.Windows.Forms.DataGridView()
        Me.apellidoCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsUsuario = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AdminsitrarRolesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.dgvRol = New System.Windows.Forms.DataGridView()
        Me.rolCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsRol = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FormulariosDelRolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAgregarAuto = New System.Windows.Forms.Button()
        Me.dgvAutorizacion = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnGrupo = New System.Windows.Forms.Button()
        Me.tbxBuscarForm = New System.Windows.Forms.TextBox()
        Me.dgvForm = New System.Windows.Forms.DataGridView()
        Me.formCol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsUsuario.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.dgvRol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsRol.SuspendLayout()
        CType(Me.dgvAutorizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.SplitContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(771, 539)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(6, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tbxBuscarUsuario)
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvUsuario)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(759, 517)
        Me.SplitContainer1.SplitterDistance = 253
        Me.SplitContainer1.TabIndex = 0
        '
        'tbxBuscarUsuario
        '
        Me.tbxBuscarUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxBuscarUsuario.Location = New System.Drawing.Point(3, 9)
        Me.tbxBuscarUsuario.Name = "tbxBuscarUsuario"
        Me.tbxBuscarUsuario.Size = New System.Drawing.Size(247, 20)
        Me.tbxBuscarUsuario.TabIndex = 168
        '
        'dgvUsuario
        '
        Me.dgvUsuario.AllowUserToAddRows = False
        Me.dgvUsuario.AllowUserToDeleteRows = False
        Me.dgvUsuario.AllowUserToResizeRows = False
        Me.dgvUsuario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvUsuario.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvUsuario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUsuario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUsuario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.apellidoCol})
        Me.dgvUsuario.ContextMenuStrip = Me.cmsUsuario
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUsuario.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvUsuario.Location = New System.Drawing.Point(0, 35)
        Me.dgvUsuario.MultiSelect = False
        Me.dgvUsuario.Name = "dgvUsuario"
        Me.dgvUsuario.ReadOnly = True
        Me.dgvUsuario.RowHeadersVisible = False
        Me.dgvUsuario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsuario.Size = New System.Drawing.Size(250, 483)
        Me.dgvUsuario.TabIndex = 167
        '
        'apellidoCol
        '
        Me.apellidoCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.apellidoCol.DataPropertyName = "ApeyNom"
        Me.apellidoCol.HeaderText = "Apellido y Nombre"
        Me.apellidoCol.Name = "apellidoCol"
        Me.apellidoCol.ReadOnly = True
        '
        'cmsUsuario
        '
        Me.cmsUsuario.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdminsitrarRolesToolStripMenuItem})
        Me.cmsUsuario.Name = "cmsUsuario"
        Me.cmsUsuario.Size = New System.Drawing.Size(168, 26)
        '
        'AdminsitrarRolesToolStripMenuItem
        '
        Me.AdminsitrarRolesToolStripMenuItem.Name = "AdminsitrarRolesToolStripMenuItem"
        Me.AdminsitrarRolesToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.AdminsitrarRolesToolStripMenuItem.Text = "Adminsitrar Roles"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnGrupo)
        Me.SplitContainer2.Panel2.Controls.Add(Me.tbxBuscarForm)
        Me.SplitContainer2.Panel2.Controls.Add(Me.dgvForm)
        Me.SplitContainer2.Size = New System.Drawing.Size(499, 513)
        Me.SplitContainer2.SplitterDistance = 216
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.dgvRol)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Button1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.btnAgregarAuto)
        Me.SplitContainer3.Panel2.Controls.Add(Me.dgvAutorizacion)
        Me.SplitContainer3.Size = New System.Drawing.Size(210, 506)
        Me.SplitContainer3.SplitterDistance = 253
        Me.SplitContainer3.TabIndex = 171
        '
        'dgvRol
        '
        Me.dgvRol.AllowUserToAddRows = False
        Me.dgvRol.AllowUserToDeleteRows = False
        Me.dgvRol.AllowUserToResizeRows = False
        Me.dgvRol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRol.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvRol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvRol.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRol.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.rolCol})
        Me.dgvRol.ContextMenuStrip = Me.cmsRol
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRol.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvRol.Location = New System.Drawing.Point(0, 32)
        Me.dgvRol.Name = "dgvRol"
        Me.dgvRol.ReadOnly = True
        Me.dgvRol.RowHeadersVisible = False
        Me.dgvRol.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRol.Size = New System.Drawing.Size(210, 218)
        Me.dgvRol.TabIndex = 168
        '
        'rolCol
        '
        Me.rolCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.rolCol.DataPropertyName = "nombre"
        Me.rolCol.HeaderText = "Rol"
        Me.rolCol.Name = "rolCol"
        Me.rolCol.ReadOnly = True
        '
        'cmsRol
        '
        Me.cmsRol.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormulariosDelRolToolStripMenuItem})
        Me.cmsRol.Name = "cmsRol"
        Me.cmsRol.Size = New System.Drawing.Size(177, 26)
        '
        'FormulariosDelRolToolStripMenuItem
        '
        Me.FormulariosDelRolToolStripMenuItem.Name = "FormulariosDelRolToolStripMenuItem"
        Me.FormulariosDelRolToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.FormulariosDelRolToolStripMenuItem.Text = "Formularios del Rol"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.add
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(3, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 23)
        Me.Button1.TabIndex = 170
        Me.Button1.Text = "Nuevo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAgregarAuto
        '
        Me.btnAgregarAuto.Image = My.Resources.Resources.add
        Me.btnAgregarAuto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAgregarAuto.Location = New System.Drawing.Point(3, 3)
        Me.btnAgregarAuto.Name = "btnAgregarAuto"
        Me.btnAgregarAuto.Size = New System.Drawing.Size(148, 23)
        Me.btnAgregarAuto.TabIndex = 171
        Me.btnAgregarAuto.Text = "Agregar Autorizacion"
        Me.btnAgregarAuto.UseVisualStyleBackColor = True
        '
        'dgvAutorizacion
        '
        Me.dgvAutorizacion.AllowUserToAddRows = False
        Me.dgvAutorizacion.AllowUserToDeleteRows = False
        Me.dgvAutorizacion.AllowUserToResizeRows = False
        Me.dgvAutorizacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAutorizacion.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvAutorizacion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAutorizacion.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutorizacion.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAutorizacion.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAutorizacion.Location = New System.Drawing.Point(3, 32)
        Me.dgvAutorizacion.Name = "dgvAutorizacion"
        Me.dgvAutorizacion.ReadOnly = True
        Me.dgvAutorizacion.RowHeadersVisible = False
        Me.dgvAutorizacion.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutorizacion.Size = New System.Drawing.Size(207, 221)
        Me.dgvAutorizacion.TabIndex = 171
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "nombre"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Autorizacion"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'btnGrupo
        '
        Me.btnGrupo.Location = New System.Drawing.Point(201, 6)
        Me.btnGrupo.Name = "btnGrupo"
        Me.btnGrupo.Size = New System.Drawing.Size(75, 23)
        Me.btnGrupo.TabIndex = 172
        Me.btnGrupo.Text = "Grupo"
        Me.btnGrupo.UseVisualStyleBackColor = True
        '
        'tbxBuscarForm
        '
        Me.tbxBuscarForm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxBuscarForm.Location = New System.Drawing.Point(4, 8)
        Me.tbxBuscarForm.Name = "tbxBuscarForm"
        Me.tbxBuscarForm.Size = New System.Drawing.Size(163, 20)
        Me.tbxBuscarForm.TabIndex = 169
        '
        'dgvForm
        '
        Me.dgvForm.AllowUserToAddRows = False
        Me.dgvForm.AllowUserToDeleteRows = False
        Me.dgvForm.AllowUserToResizeRows = False
        Me.dgvForm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvForm.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvForm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvForm.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvForm.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.formCol})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvForm.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvForm.Location = New System.Drawing.Point(-1, 35)
        Me.dgvForm.MultiSelect = False
        Me.dgvForm.Name = "dgvForm"
        Me.dgvForm.ReadOnly = True
        Me.dgvForm.RowHeadersVisible = False
        Me.dgvForm.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvForm.Size = New System.Drawing.Size(276, 483)
        Me.dgvForm.TabIndex = 168
        '
        'formCol
        '
        Me.formCol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.formCol.DataPropertyName = "v_GrupoYFormulario"
        Me.formCol.HeaderText = "Formulario"
        Me.formCol.Name = "formCol"
        Me.formCol.ReadOnly = True
        '
        'frmUsuarioRolForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(791, 557)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmUsuarioRolForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestionar Usuarios"
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsUsuario.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        CType(Me.dgvRol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsRol.ResumeLayout(False)
        CType(Me.dgvAutorizacion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvUsuario As System.Windows.Forms.DataGridView
    Friend WithEvents dgvRol As System.Windows.Forms.DataGridView
    Friend WithEvents dgvForm As System.Windows.Forms.DataGridView
    Friend WithEvents rolCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents formCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents apellidoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tbxBuscarUsuario As System.Windows.Forms.TextBox
    Friend WithEvents tbxBuscarForm As System.Windows.Forms.TextBox
    Friend WithEvents cmsUsuario As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmsRol As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AdminsitrarRolesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGrupo As System.Windows.Forms.Button
    Friend WithEvents FormulariosDelRolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvAutorizacion As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAgregarAuto As System.Windows.Forms.Button
End Class
