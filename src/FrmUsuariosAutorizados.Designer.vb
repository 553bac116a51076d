<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsuariosAutorizados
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsuariosAutorizados))
        Me.spcTodo = New System.Windows.Forms.SplitContainer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBuscarAutorizacion = New System.Windows.Forms.TextBox()
        Me.chkMostrarAutorizacionesInactivas = New System.Windows.Forms.CheckBox()
        Me.dgvAutorizaciones = New System.Windows.Forms.DataGridView()
        Me.colAutorizacionNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbxAutorizacion = New System.Windows.Forms.GroupBox()
        Me.dgvUsuariosAurorizados = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuitarUsuario = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colVencimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtBuscarUsuarioNoAutorizado = New System.Windows.Forms.TextBox()
        Me.btnAgregarUsuario = New System.Windows.Forms.Button()
        Me.cbxUsuarios = New System.Windows.Forms.ComboBox()
        Me.tbcPpal = New System.Windows.Forms.TabControl()
        Me.tabAutorizaciones = New System.Windows.Forms.TabPage()
        Me.tabUsuarios = New System.Windows.Forms.TabPage()
        Me.chkMostrarUsuariosInactivos = New System.Windows.Forms.CheckBox()
        Me.dgvUsuarios = New System.Windows.Forms.DataGridView()
        Me.colUsuarioNombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsuarioApeyNom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBuscarUsuario = New System.Windows.Forms.TextBox()
        Me.gbxAutorizacionesUsuario = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtBuscarAutorizacionNoUsuario = New System.Windows.Forms.TextBox()
        Me.btnAgregarAutorizacion = New System.Windows.Forms.Button()
        Me.cbxAutorizaciones = New System.Windows.Forms.ComboBox()
        Me.dgvAutorizacionesUsuario = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQuitarAutorizacion = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colVence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.spcTodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcTodo.Panel1.SuspendLayout()
        Me.spcTodo.Panel2.SuspendLayout()
        Me.spcTodo.SuspendLayout()
        CType(Me.dgvAutorizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxAutorizacion.SuspendLayout()
        CType(Me.dgvUsuariosAurorizados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.tbcPpal.SuspendLayout()
        Me.tabAutorizaciones.SuspendLayout()
        Me.tabUsuarios.SuspendLayout()
        CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxAutorizacionesUsuario.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvAutorizacionesUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spcTodo
        '
        Me.spcTodo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcTodo.Location = New System.Drawing.Point(3, 3)
        Me.spcTodo.Name = "spcTodo"
        Me.spcTodo.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcTodo.Panel1
        '
        Me.spcTodo.Panel1.Controls.Add(Me.Label1)
        Me.spcTodo.Panel1.Controls.Add(Me.txtBuscarAutorizacion)
        Me.spcTodo.Panel1.Controls.Add(Me.chkMostrarAutorizacionesInactivas)
        Me.spcTodo.Panel1.Controls.Add(Me.dgvAutorizaciones)
        '
        'spcTodo.Panel2
        '
        Me.spcTodo.Panel2.Controls.Add(Me.gbxAutorizacion)
        Me.spcTodo.Size = New System.Drawing.Size(693, 575)
        Me.spcTodo.SplitterDistance = 300
        Me.spcTodo.SplitterWidth = 8
        Me.spcTodo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 168
        Me.Label1.Text = "Buscar:"
        '
        'txtBuscarAutorizacion
        '
        Me.txtBuscarAutorizacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscarAutorizacion.Location = New System.Drawing.Point(69, 4)
        Me.txtBuscarAutorizacion.Name = "txtBuscarAutorizacion"
        Me.txtBuscarAutorizacion.Size = New System.Drawing.Size(397, 21)
        Me.txtBuscarAutorizacion.TabIndex = 167
        '
        'chkMostrarAutorizacionesInactivas
        '
        Me.chkMostrarAutorizacionesInactivas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMostrarAutorizacionesInactivas.AutoSize = True
        Me.chkMostrarAutorizacionesInactivas.ForeColor = System.Drawing.Color.White
        Me.chkMostrarAutorizacionesInactivas.Location = New System.Drawing.Point(469, 6)
        Me.chkMostrarAutorizacionesInactivas.Name = "chkMostrarAutorizacionesInactivas"
        Me.chkMostrarAutorizacionesInactivas.Size = New System.Drawing.Size(212, 17)
        Me.chkMostrarAutorizacionesInactivas.TabIndex = 165
        Me.chkMostrarAutorizacionesInactivas.Text = "Mostrar Autorizaciones Inactivas"
        Me.chkMostrarAutorizacionesInactivas.UseVisualStyleBackColor = True
        '
        'dgvAutorizaciones
        '
        Me.dgvAutorizaciones.AllowUserToAddRows = False
        Me.dgvAutorizaciones.AllowUserToDeleteRows = False
        Me.dgvAutorizaciones.AllowUserToResizeRows = False
        Me.dgvAutorizaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAutorizaciones.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvAutorizaciones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAutorizaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutorizaciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAutorizacionNombre, Me.colDescripcion})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAutorizaciones.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAutorizaciones.Location = New System.Drawing.Point(12, 28)
        Me.dgvAutorizaciones.MultiSelect = False
        Me.dgvAutorizaciones.Name = "dgvAutorizaciones"
        Me.dgvAutorizaciones.ReadOnly = True
        Me.dgvAutorizaciones.RowHeadersVisible = False
        Me.dgvAutorizaciones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutorizaciones.Size = New System.Drawing.Size(669, 269)
        Me.dgvAutorizaciones.TabIndex = 166
        '
        'colAutorizacionNombre
        '
        Me.colAutorizacionNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAutorizacionNombre.DataPropertyName = "nombre"
        Me.colAutorizacionNombre.HeaderText = "Nombre"
        Me.colAutorizacionNombre.Name = "colAutorizacionNombre"
        Me.colAutorizacionNombre.ReadOnly = True
        Me.colAutorizacionNombre.Width = 77
        '
        'colDescripcion
        '
        Me.colDescripcion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colDescripcion.DataPropertyName = "descripcion"
        Me.colDescripcion.HeaderText = "Descripción"
        Me.colDescripcion.Name = "colDescripcion"
        Me.colDescripcion.ReadOnly = True
        Me.colDescripcion.Width = 98
        '
        'gbxAutorizacion
        '
        Me.gbxAutorizacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxAutorizacion.Controls.Add(Me.dgvUsuariosAurorizados)
        Me.gbxAutorizacion.Controls.Add(Me.GroupBox1)
        Me.gbxAutorizacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbxAutorizacion.Location = New System.Drawing.Point(12, -1)
        Me.gbxAutorizacion.Name = "gbxAutorizacion"
        Me.gbxAutorizacion.Size = New System.Drawing.Size(669, 263)
        Me.gbxAutorizacion.TabIndex = 168
        Me.gbxAutorizacion.TabStop = False
        Me.gbxAutorizacion.Text = "Usuarios Autorizados"
        '
        'dgvUsuariosAurorizados
        '
        Me.dgvUsuariosAurorizados.AllowUserToAddRows = False
        Me.dgvUsuariosAurorizados.AllowUserToDeleteRows = False
        Me.dgvUsuariosAurorizados.AllowUserToResizeRows = False
        Me.dgvUsuariosAurorizados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvUsuariosAurorizados.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvUsuariosAurorizados.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUsuariosAurorizados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUsuariosAurorizados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.colQuitarUsuario, Me.colVencimiento})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUsuariosAurorizados.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvUsuariosAurorizados.Location = New System.Drawing.Point(27, 102)
        Me.dgvUsuariosAurorizados.MultiSelect = False
        Me.dgvUsuariosAurorizados.Name = "dgvUsuariosAurorizados"
        Me.dgvUsuariosAurorizados.ReadOnly = True
        Me.dgvUsuariosAurorizados.RowHeadersVisible = False
        Me.dgvUsuariosAurorizados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsuariosAurorizados.Size = New System.Drawing.Size(617, 148)
        Me.dgvUsuariosAurorizados.TabIndex = 163
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "v_usuario"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "Quitar Usuario"
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "v_AyN"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'colQuitarUsuario
        '
        Me.colQuitarUsuario.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colQuitarUsuario.HeaderText = ""
        Me.colQuitarUsuario.Image = My.Resources.Resources.cross
        Me.colQuitarUsuario.Name = "colQuitarUsuario"
        Me.colQuitarUsuario.ReadOnly = True
        Me.colQuitarUsuario.Width = 20
        '
        'colVencimiento
        '
        Me.colVencimiento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colVencimiento.DataPropertyName = "v_vencimiento"
        DataGridViewCellStyle3.Format = "g"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colVencimiento.DefaultCellStyle = DataGridViewCellStyle3
        Me.colVencimiento.HeaderText = "Vence"
        Me.colVencimiento.Name = "colVencimiento"
        Me.colVencimiento.ReadOnly = True
        Me.colVencimiento.Width = 66
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtBuscarUsuarioNoAutorizado)
        Me.GroupBox1.Controls.Add(Me.btnAgregarUsuario)
        Me.GroupBox1.Controls.Add(Me.cbxUsuarios)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(27, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(617, 61)
        Me.GroupBox1.TabIndex = 168
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Agregar Usuario:"
        '
        'txtBuscarUsuarioNoAutorizado
        '
        Me.txtBuscarUsuarioNoAutorizado.Location = New System.Drawing.Point(6, 31)
        Me.txtBuscarUsuarioNoAutorizado.Name = "txtBuscarUsuarioNoAutorizado"
        Me.txtBuscarUsuarioNoAutorizado.Size = New System.Drawing.Size(144, 21)
        Me.txtBuscarUsuarioNoAutorizado.TabIndex = 167
        '
        'btnAgregarUsuario
        '
        Me.btnAgregarUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAgregarUsuario.Image = My.Resources.Resources.add
        Me.btnAgregarUsuario.Location = New System.Drawing.Point(575, 26)
        Me.btnAgregarUsuario.Name = "btnAgregarUsuario"
        Me.btnAgregarUsuario.Size = New System.Drawing.Size(36, 29)
        Me.btnAgregarUsuario.TabIndex = 166
        Me.btnAgregarUsuario.UseVisualStyleBackColor = True
        '
        'cbxUsuarios
        '
        Me.cbxUsuarios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxUsuarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxUsuarios.DropDownWidth = 280
        Me.cbxUsuarios.FormattingEnabled = True
        Me.cbxUsuarios.Location = New System.Drawing.Point(156, 31)
        Me.cbxUsuarios.Name = "cbxUsuarios"
        Me.cbxUsuarios.Size = New System.Drawing.Size(413, 21)
        Me.cbxUsuarios.TabIndex = 164
        '
        'tbcPpal
        '
        Me.tbcPpal.Controls.Add(Me.tabAutorizaciones)
        Me.tbcPpal.Controls.Add(Me.tabUsuarios)
        Me.tbcPpal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbcPpal.Location = New System.Drawing.Point(0, 0)
        Me.tbcPpal.Name = "tbcPpal"
        Me.tbcPpal.SelectedIndex = 0
        Me.tbcPpal.Size = New System.Drawing.Size(707, 607)
        Me.tbcPpal.TabIndex = 1
        '
        'tabAutorizaciones
        '
        Me.tabAutorizaciones.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.tabAutorizaciones.Controls.Add(Me.spcTodo)
        Me.tabAutorizaciones.Location = New System.Drawing.Point(4, 22)
        Me.tabAutorizaciones.Name = "tabAutorizaciones"
        Me.tabAutorizaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAutorizaciones.Size = New System.Drawing.Size(699, 581)
        Me.tabAutorizaciones.TabIndex = 0
        Me.tabAutorizaciones.Text = "Usuarios por Autorización"
        '
        'tabUsuarios
        '
        Me.tabUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.tabUsuarios.Controls.Add(Me.chkMostrarUsuariosInactivos)
        Me.tabUsuarios.Controls.Add(Me.dgvUsuarios)
        Me.tabUsuarios.Controls.Add(Me.Label2)
        Me.tabUsuarios.Controls.Add(Me.txtBuscarUsuario)
        Me.tabUsuarios.Controls.Add(Me.gbxAutorizacionesUsuario)
        Me.tabUsuarios.Location = New System.Drawing.Point(4, 22)
        Me.tabUsuarios.Name = "tabUsuarios"
        Me.tabUsuarios.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUsuarios.Size = New System.Drawing.Size(699, 581)
        Me.tabUsuarios.TabIndex = 1
        Me.tabUsuarios.Text = "Autorizaciones por Usuario"
        '
        'chkMostrarUsuariosInactivos
        '
        Me.chkMostrarUsuariosInactivos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMostrarUsuariosInactivos.AutoSize = True
        Me.chkMostrarUsuariosInactivos.ForeColor = System.Drawing.Color.White
        Me.chkMostrarUsuariosInactivos.Location = New System.Drawing.Point(500, 6)
        Me.chkMostrarUsuariosInactivos.Name = "chkMostrarUsuariosInactivos"
        Me.chkMostrarUsuariosInactivos.Size = New System.Drawing.Size(178, 17)
        Me.chkMostrarUsuariosInactivos.TabIndex = 174
        Me.chkMostrarUsuariosInactivos.Text = "Mostrar Usuarios Inactivos"
        Me.chkMostrarUsuariosInactivos.UseVisualStyleBackColor = True
        '
        'dgvUsuarios
        '
        Me.dgvUsuarios.AllowUserToAddRows = False
        Me.dgvUsuarios.AllowUserToDeleteRows = False
        Me.dgvUsuarios.AllowUserToResizeRows = False
        Me.dgvUsuarios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvUsuarios.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvUsuarios.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUsuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUsuarios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUsuarioNombre, Me.colUsuarioApeyNom})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUsuarios.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvUsuarios.Location = New System.Drawing.Point(9, 31)
        Me.dgvUsuarios.MultiSelect = False
        Me.dgvUsuarios.Name = "dgvUsuarios"
        Me.dgvUsuarios.ReadOnly = True
        Me.dgvUsuarios.RowHeadersVisible = False
        Me.dgvUsuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsuarios.Size = New System.Drawing.Size(687, 257)
        Me.dgvUsuarios.TabIndex = 163
        '
        'colUsuarioNombre
        '
        Me.colUsuarioNombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colUsuarioNombre.DataPropertyName = "usuario"
        Me.colUsuarioNombre.HeaderText = "Usuario"
        Me.colUsuarioNombre.Name = "colUsuarioNombre"
        Me.colUsuarioNombre.ReadOnly = True
        Me.colUsuarioNombre.Width = 130
        '
        'colUsuarioApeyNom
        '
        Me.colUsuarioApeyNom.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colUsuarioApeyNom.DataPropertyName = "ApeyNom"
        Me.colUsuarioApeyNom.HeaderText = "Apellido y Nombre"
        Me.colUsuarioApeyNom.Name = "colUsuarioApeyNom"
        Me.colUsuarioApeyNom.ReadOnly = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Buscar:"
        '
        'txtBuscarUsuario
        '
        Me.txtBuscarUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscarUsuario.Location = New System.Drawing.Point(63, 4)
        Me.txtBuscarUsuario.Name = "txtBuscarUsuario"
        Me.txtBuscarUsuario.Size = New System.Drawing.Size(397, 21)
        Me.txtBuscarUsuario.TabIndex = 171
        '
        'gbxAutorizacionesUsuario
        '
        Me.gbxAutorizacionesUsuario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxAutorizacionesUsuario.Controls.Add(Me.GroupBox3)
        Me.gbxAutorizacionesUsuario.Controls.Add(Me.dgvAutorizacionesUsuario)
        Me.gbxAutorizacionesUsuario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbxAutorizacionesUsuario.Location = New System.Drawing.Point(9, 306)
        Me.gbxAutorizacionesUsuario.Name = "gbxAutorizacionesUsuario"
        Me.gbxAutorizacionesUsuario.Size = New System.Drawing.Size(669, 267)
        Me.gbxAutorizacionesUsuario.TabIndex = 173
        Me.gbxAutorizacionesUsuario.TabStop = False
        Me.gbxAutorizacionesUsuario.Text = "Autorizaciones para el Usuario: "
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtBuscarAutorizacionNoUsuario)
        Me.GroupBox3.Controls.Add(Me.btnAgregarAutorizacion)
        Me.GroupBox3.Controls.Add(Me.cbxAutorizaciones)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(617, 61)
        Me.GroupBox3.TabIndex = 168
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Agregar Autorizacion:"
        '
        'txtBuscarAutorizacionNoUsuario
        '
        Me.txtBuscarAutorizacionNoUsuario.Location = New System.Drawing.Point(6, 31)
        Me.txtBuscarAutorizacionNoUsuario.Name = "txtBuscarAutorizacionNoUsuario"
        Me.txtBuscarAutorizacionNoUsuario.Size = New System.Drawing.Size(144, 21)
        Me.txtBuscarAutorizacionNoUsuario.TabIndex = 167
        '
        'btnAgregarAutorizacion
        '
        Me.btnAgregarAutorizacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarAutorizacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAgregarAutorizacion.Image = My.Resources.Resources.add
        Me.btnAgregarAutorizacion.Location = New System.Drawing.Point(575, 26)
        Me.btnAgregarAutorizacion.Name = "btnAgregarAutorizacion"
        Me.btnAgregarAutorizacion.Size = New System.Drawing.Size(36, 29)
        Me.btnAgregarAutorizacion.TabIndex = 166
        Me.btnAgregarAutorizacion.UseVisualStyleBackColor = True
        '
        'cbxAutorizaciones
        '
        Me.cbxAutorizaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxAutorizaciones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxAutorizaciones.DropDownWidth = 280
        Me.cbxAutorizaciones.FormattingEnabled = True
        Me.cbxAutorizaciones.Location = New System.Drawing.Point(156, 31)
        Me.cbxAutorizaciones.Name = "cbxAutorizaciones"
        Me.cbxAutorizaciones.Size = New System.Drawing.Size(413, 21)
        Me.cbxAutorizaciones.TabIndex = 164
        '
        'dgvAutorizacionesUsuario
        '
        Me.dgvAutorizacionesUsuario.AllowUserToAddRows = False
        Me.dgvAutorizacionesUsuario.AllowUserToDeleteRows = False
        Me.dgvAutorizacionesUsuario.AllowUserToResizeRows = False
        Me.dgvAutorizacionesUsuario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAutorizacionesUsuario.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dgvAutorizacionesUsuario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAutorizacionesUsuario.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutorizacionesUsuario.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.colQuitarAutorizacion, Me.colVence})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAutorizacionesUsuario.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAutorizacionesUsuario.Location = New System.Drawing.Point(6, 87)
        Me.dgvAutorizacionesUsuario.MultiSelect = False
        Me.dgvAutorizacionesUsuario.Name = "dgvAutorizacionesUsuario"
        Me.dgvAutorizacionesUsuario.ReadOnly = True
        Me.dgvAutorizacionesUsuario.RowHeadersVisible = False
        Me.dgvAutorizacionesUsuario.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutorizacionesUsuario.Size = New System.Drawing.Size(651, 168)
        Me.dgvAutorizacionesUsuario.TabIndex = 170
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "v_AutorizacionNombre"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 77
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "v_AutorizacionDescripcion"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Descripción"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 98
        '
        'colQuitarAutorizacion
        '
        Me.colQuitarAutorizacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colQuitarAutorizacion.HeaderText = ""
        Me.colQuitarAutorizacion.Image = My.Resources.Resources.cross
        Me.colQuitarAutorizacion.Name = "colQuitarAutorizacion"
        Me.colQuitarAutorizacion.ReadOnly = True
        Me.colQuitarAutorizacion.ToolTipText = "Quitar Autorizacion"
        Me.colQuitarAutorizacion.Width = 5
        '
        'colVence
        '
        Me.colVence.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colVence.DataPropertyName = "v_vencimiento"
        Me.colVence.HeaderText = "Vence"
        Me.colVence.Name = "colVence"
        Me.colVence.ReadOnly = True
        Me.colVence.Width = 66
        '
        'FrmUsuariosAutorizados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(707, 607)
        Me.Controls.Add(Me.tbcPpal)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(537, 563)
        Me.Name = "FrmUsuariosAutorizados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Usuarios Autorizados"
        Me.spcTodo.Panel1.ResumeLayout(False)
        Me.spcTodo.Panel1.PerformLayout()
        Me.spcTodo.Panel2.ResumeLayout(False)
        CType(Me.spcTodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcTodo.ResumeLayout(False)
        CType(Me.dgvAutorizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxAutorizacion.ResumeLayout(False)
        CType(Me.dgvUsuariosAurorizados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tbcPpal.ResumeLayout(False)
        Me.tabAutorizaciones.ResumeLayout(False)
        Me.tabUsuarios.ResumeLayout(False)
        Me.tabUsuarios.PerformLayout()
        CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxAutorizacionesUsuario.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgvAutorizacionesUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents spcTodo As SplitContainer
    Friend WithEvents chkMostrarAutorizacionesInactivas As CheckBox
    Friend WithEvents dgvAutorizaciones As DataGridView
    Friend WithEvents gbxAutorizacion As GroupBox
    Friend WithEvents btnAgregarUsuario As Button
    Friend WithEvents cbxUsuarios As ComboBox
    Friend WithEvents dgvUsuariosAurorizados As DataGridView
    Friend WithEvents txtBuscarUsuarioNoAutorizado As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBuscarAutorizacion As TextBox
    Friend WithEvents tbcPpal As TabControl
    Friend WithEvents tabAutorizaciones As TabPage
    Friend WithEvents tabUsuarios As TabPage
    Friend WithEvents dgvUsuarios As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents txtBuscarUsuario As TextBox
    Friend WithEvents gbxAutorizacionesUsuario As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtBuscarAutorizacionNoUsuario As TextBox
    Friend WithEvents btnAgregarAutorizacion As Button
    Friend WithEvents cbxAutorizaciones As ComboBox
    Friend WithEvents dgvAutorizacionesUsuario As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents colQuitarUsuario As DataGridViewImageColumn
    Friend WithEvents colVencimiento As DataGridViewTextBoxColumn
    Friend WithEvents colAutorizacionNombre As DataGridViewTextBoxColumn
    Friend WithEvents colDescripcion As DataGridViewTextBoxColumn
    Friend WithEvents colUsuarioNombre As DataGridViewTextBoxColumn
    Friend WithEvents colUsuarioApeyNom As DataGridViewTextBoxColumn
    Friend WithEvents chkMostrarUsuariosInactivos As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents colQuitarAutorizacion As DataGridViewImageColumn
    Friend WithEvents colVence As DataGridViewTextBoxColumn
End Class
