<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTransferirAutorizaciones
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
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTransferirAutorizaciones))
        Me.spcTodo = New System.Windows.Forms.SplitContainer()
        Me.txtBuscarAutorizacion = New System.Windows.Forms.TextBox()
        Me.lblDisponibles = New System.Windows.Forms.Label()
        Me.dgvAutorizaciones = New System.Windows.Forms.DataGridView()
        Me.colAutAutorizacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAutDescripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.spcDerecha = New System.Windows.Forms.SplitContainer()
        Me.dgvTraspasos = New System.Windows.Forms.DataGridView()
        Me.colTrasAutorizacion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTrasUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTrasInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTrasVencimiento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsTraspaso = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnQuitarTraspaso = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblTransferir = New System.Windows.Forms.Label()
        Me.pnlTransferir = New System.Windows.Forms.Panel()
        Me.txtBuscarUsuario = New System.Windows.Forms.TextBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.lblInicio = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAutorizacion = New System.Windows.Forms.Label()
        Me.dtpInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpVencimiento = New System.Windows.Forms.DateTimePicker()
        Me.cbxUsuario = New System.Windows.Forms.ComboBox()
        Me.dgvActivas = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colActInicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsuarioAutoriza = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsActivas = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnFinalizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblActivas = New System.Windows.Forms.Label()
        Me.btnConfirmar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.spcTodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcTodo.Panel1.SuspendLayout()
        Me.spcTodo.Panel2.SuspendLayout()
        Me.spcTodo.SuspendLayout()
        CType(Me.dgvAutorizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spcDerecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcDerecha.Panel1.SuspendLayout()
        Me.spcDerecha.Panel2.SuspendLayout()
        Me.spcDerecha.SuspendLayout()
        CType(Me.dgvTraspasos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsTraspaso.SuspendLayout()
        Me.pnlTransferir.SuspendLayout()
        CType(Me.dgvActivas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsActivas.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spcTodo
        '
        Me.spcTodo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spcTodo.Location = New System.Drawing.Point(8, 12)
        Me.spcTodo.Name = "spcTodo"
        '
        'spcTodo.Panel1
        '
        Me.spcTodo.Panel1.Controls.Add(Me.txtBuscarAutorizacion)
        Me.spcTodo.Panel1.Controls.Add(Me.lblDisponibles)
        Me.spcTodo.Panel1.Controls.Add(Me.dgvAutorizaciones)
        '
        'spcTodo.Panel2
        '
        Me.spcTodo.Panel2.Controls.Add(Me.spcDerecha)
        Me.spcTodo.Size = New System.Drawing.Size(619, 325)
        Me.spcTodo.SplitterDistance = 202
        Me.spcTodo.SplitterWidth = 8
        Me.spcTodo.TabIndex = 0
        '
        'txtBuscarAutorizacion
        '
        Me.txtBuscarAutorizacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBuscarAutorizacion.Location = New System.Drawing.Point(0, 23)
        Me.txtBuscarAutorizacion.Name = "txtBuscarAutorizacion"
        Me.txtBuscarAutorizacion.Size = New System.Drawing.Size(199, 21)
        Me.txtBuscarAutorizacion.TabIndex = 168
        '
        'lblDisponibles
        '
        Me.lblDisponibles.AutoSize = True
        Me.lblDisponibles.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisponibles.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblDisponibles.Location = New System.Drawing.Point(3, 0)
        Me.lblDisponibles.Name = "lblDisponibles"
        Me.lblDisponibles.Size = New System.Drawing.Size(100, 18)
        Me.lblDisponibles.TabIndex = 2
        Me.lblDisponibles.Text = "Disponibles"
        '
        'dgvAutorizaciones
        '
        Me.dgvAutorizaciones.AllowUserToAddRows = False
        Me.dgvAutorizaciones.AllowUserToDeleteRows = False
        Me.dgvAutorizaciones.AllowUserToResizeRows = False
        Me.dgvAutorizaciones.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAutorizaciones.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvAutorizaciones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAutorizaciones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAutAutorizacion, Me.colAutDescripcion})
        Me.ErrorProvider1.SetIconAlignment(Me.dgvAutorizaciones, System.Windows.Forms.ErrorIconAlignment.TopRight)
        Me.dgvAutorizaciones.Location = New System.Drawing.Point(0, 50)
        Me.dgvAutorizaciones.Name = "dgvAutorizaciones"
        Me.dgvAutorizaciones.ReadOnly = True
        Me.dgvAutorizaciones.RowHeadersVisible = False
        Me.dgvAutorizaciones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAutorizaciones.Size = New System.Drawing.Size(199, 272)
        Me.dgvAutorizaciones.TabIndex = 0
        '
        'colAutAutorizacion
        '
        Me.colAutAutorizacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colAutAutorizacion.DataPropertyName = "nombre"
        Me.colAutAutorizacion.HeaderText = "Función"
        Me.colAutAutorizacion.Name = "colAutAutorizacion"
        Me.colAutAutorizacion.ReadOnly = True
        Me.colAutAutorizacion.Width = 75
        '
        'colAutDescripcion
        '
        Me.colAutDescripcion.DataPropertyName = "descripcion"
        Me.colAutDescripcion.HeaderText = "Descripción"
        Me.colAutDescripcion.Name = "colAutDescripcion"
        Me.colAutDescripcion.ReadOnly = True
        Me.colAutDescripcion.Width = 98
        '
        'spcDerecha
        '
        Me.spcDerecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcDerecha.Location = New System.Drawing.Point(0, 0)
        Me.spcDerecha.Name = "spcDerecha"
        Me.spcDerecha.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcDerecha.Panel1
        '
        Me.spcDerecha.Panel1.Controls.Add(Me.dgvTraspasos)
        Me.spcDerecha.Panel1.Controls.Add(Me.lblTransferir)
        Me.spcDerecha.Panel1.Controls.Add(Me.pnlTransferir)
        '
        'spcDerecha.Panel2
        '
        Me.spcDerecha.Panel2.Controls.Add(Me.dgvActivas)
        Me.spcDerecha.Panel2.Controls.Add(Me.lblActivas)
        Me.spcDerecha.Size = New System.Drawing.Size(409, 325)
        Me.spcDerecha.SplitterDistance = 220
        Me.spcDerecha.SplitterWidth = 8
        Me.spcDerecha.TabIndex = 3
        '
        'dgvTraspasos
        '
        Me.dgvTraspasos.AllowUserToAddRows = False
        Me.dgvTraspasos.AllowUserToDeleteRows = False
        Me.dgvTraspasos.AllowUserToResizeRows = False
        Me.dgvTraspasos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTraspasos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvTraspasos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTraspasos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTrasAutorizacion, Me.colTrasUsuario, Me.colTrasInicio, Me.colTrasVencimiento})
        Me.dgvTraspasos.ContextMenuStrip = Me.cmsTraspaso
        Me.dgvTraspasos.Location = New System.Drawing.Point(3, 121)
        Me.dgvTraspasos.Name = "dgvTraspasos"
        Me.dgvTraspasos.ReadOnly = True
        Me.dgvTraspasos.RowHeadersVisible = False
        Me.dgvTraspasos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTraspasos.Size = New System.Drawing.Size(403, 96)
        Me.dgvTraspasos.TabIndex = 1
        '
        'colTrasAutorizacion
        '
        Me.colTrasAutorizacion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colTrasAutorizacion.DataPropertyName = "v_autorizacionNombre"
        Me.colTrasAutorizacion.HeaderText = "Función"
        Me.colTrasAutorizacion.Name = "colTrasAutorizacion"
        Me.colTrasAutorizacion.ReadOnly = True
        Me.colTrasAutorizacion.Width = 75
        '
        'colTrasUsuario
        '
        Me.colTrasUsuario.DataPropertyName = "v_AyN"
        Me.colTrasUsuario.HeaderText = "Usuario"
        Me.colTrasUsuario.Name = "colTrasUsuario"
        Me.colTrasUsuario.ReadOnly = True
        Me.colTrasUsuario.Width = 75
        '
        'colTrasInicio
        '
        Me.colTrasInicio.DataPropertyName = "inicio"
        DataGridViewCellStyle28.Format = "g"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.colTrasInicio.DefaultCellStyle = DataGridViewCellStyle28
        Me.colTrasInicio.HeaderText = "Desde"
        Me.colTrasInicio.Name = "colTrasInicio"
        Me.colTrasInicio.ReadOnly = True
        Me.colTrasInicio.Width = 68
        '
        'colTrasVencimiento
        '
        Me.colTrasVencimiento.DataPropertyName = "vencimiento"
        DataGridViewCellStyle29.Format = "g"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.colTrasVencimiento.DefaultCellStyle = DataGridViewCellStyle29
        Me.colTrasVencimiento.HeaderText = "Hasta"
        Me.colTrasVencimiento.Name = "colTrasVencimiento"
        Me.colTrasVencimiento.ReadOnly = True
        Me.colTrasVencimiento.Width = 64
        '
        'cmsTraspaso
        '
        Me.cmsTraspaso.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnQuitarTraspaso})
        Me.cmsTraspaso.Name = "cmsTraspaso"
        Me.cmsTraspaso.Size = New System.Drawing.Size(108, 26)
        '
        'btnQuitarTraspaso
        '
        Me.btnQuitarTraspaso.Image = My.Resources.Resources.borrar
        Me.btnQuitarTraspaso.Name = "btnQuitarTraspaso"
        Me.btnQuitarTraspaso.Size = New System.Drawing.Size(107, 22)
        Me.btnQuitarTraspaso.Text = "Quitar"
        '
        'lblTransferir
        '
        Me.lblTransferir.AutoSize = True
        Me.lblTransferir.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransferir.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblTransferir.Location = New System.Drawing.Point(3, 0)
        Me.lblTransferir.Name = "lblTransferir"
        Me.lblTransferir.Size = New System.Drawing.Size(88, 18)
        Me.lblTransferir.TabIndex = 2
        Me.lblTransferir.Text = "Transferir"
        '
        'pnlTransferir
        '
        Me.pnlTransferir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTransferir.Controls.Add(Me.txtBuscarUsuario)
        Me.pnlTransferir.Controls.Add(Me.btnAgregar)
        Me.pnlTransferir.Controls.Add(Me.lblInicio)
        Me.pnlTransferir.Controls.Add(Me.Label3)
        Me.pnlTransferir.Controls.Add(Me.Label2)
        Me.pnlTransferir.Controls.Add(Me.lblAutorizacion)
        Me.pnlTransferir.Controls.Add(Me.dtpInicio)
        Me.pnlTransferir.Controls.Add(Me.dtpVencimiento)
        Me.pnlTransferir.Controls.Add(Me.cbxUsuario)
        Me.pnlTransferir.Location = New System.Drawing.Point(3, 21)
        Me.pnlTransferir.Name = "pnlTransferir"
        Me.pnlTransferir.Size = New System.Drawing.Size(403, 97)
        Me.pnlTransferir.TabIndex = 0
        '
        'txtBuscarUsuario
        '
        Me.txtBuscarUsuario.Location = New System.Drawing.Point(60, 41)
        Me.txtBuscarUsuario.Name = "txtBuscarUsuario"
        Me.txtBuscarUsuario.Size = New System.Drawing.Size(97, 21)
        Me.txtBuscarUsuario.TabIndex = 168
        '
        'btnAgregar
        '
        Me.btnAgregar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregar.Image = My.Resources.Resources.add
        Me.btnAgregar.Location = New System.Drawing.Point(359, 34)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(35, 30)
        Me.btnAgregar.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnAgregar, "Agregar Autorización al Usuario")
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'lblInicio
        '
        Me.lblInicio.AutoSize = True
        Me.lblInicio.Location = New System.Drawing.Point(10, 74)
        Me.lblInicio.Name = "lblInicio"
        Me.lblInicio.Size = New System.Drawing.Size(48, 13)
        Me.lblInicio.TabIndex = 2
        Me.lblInicio.Text = "Desde:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(207, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Hasta:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Usuario:"
        '
        'lblAutorizacion
        '
        Me.lblAutorizacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAutorizacion.AutoEllipsis = True
        Me.lblAutorizacion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutorizacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAutorizacion.Location = New System.Drawing.Point(3, 5)
        Me.lblAutorizacion.Name = "lblAutorizacion"
        Me.lblAutorizacion.Size = New System.Drawing.Size(391, 31)
        Me.lblAutorizacion.TabIndex = 2
        Me.lblAutorizacion.Text = "(Seleccione una autorización)"
        Me.lblAutorizacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpInicio
        '
        Me.dtpInicio.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInicio.Location = New System.Drawing.Point(60, 70)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(141, 21)
        Me.dtpInicio.TabIndex = 1
        '
        'dtpVencimiento
        '
        Me.dtpVencimiento.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpVencimiento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVencimiento.Location = New System.Drawing.Point(253, 70)
        Me.dtpVencimiento.Name = "dtpVencimiento"
        Me.dtpVencimiento.Size = New System.Drawing.Size(141, 21)
        Me.dtpVencimiento.TabIndex = 1
        '
        'cbxUsuario
        '
        Me.cbxUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxUsuario.DropDownWidth = 260
        Me.cbxUsuario.FormattingEnabled = True
        Me.cbxUsuario.Location = New System.Drawing.Point(163, 41)
        Me.cbxUsuario.Name = "cbxUsuario"
        Me.cbxUsuario.Size = New System.Drawing.Size(190, 21)
        Me.cbxUsuario.TabIndex = 0
        '
        'dgvActivas
        '
        Me.dgvActivas.AllowUserToAddRows = False
        Me.dgvActivas.AllowUserToDeleteRows = False
        Me.dgvActivas.AllowUserToResizeRows = False
        Me.dgvActivas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvActivas.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvActivas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dgvActivas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvActivas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.colActInicio, Me.DataGridViewTextBoxColumn3, Me.colUsuarioAutoriza})
        Me.dgvActivas.ContextMenuStrip = Me.cmsActivas
        Me.dgvActivas.Location = New System.Drawing.Point(3, 21)
        Me.dgvActivas.Name = "dgvActivas"
        Me.dgvActivas.ReadOnly = True
        Me.dgvActivas.RowHeadersVisible = False
        Me.dgvActivas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvActivas.Size = New System.Drawing.Size(403, 73)
        Me.dgvActivas.TabIndex = 2
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "v_autorizacionNombre"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Función"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 75
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "v_AyN"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Usuario"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 75
        '
        'colActInicio
        '
        Me.colActInicio.DataPropertyName = "inicio"
        DataGridViewCellStyle31.Format = "g"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.colActInicio.DefaultCellStyle = DataGridViewCellStyle31
        Me.colActInicio.HeaderText = "Desde"
        Me.colActInicio.Name = "colActInicio"
        Me.colActInicio.ReadOnly = True
        Me.colActInicio.Width = 68
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "vencimiento"
        DataGridViewCellStyle32.Format = "g"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn3.HeaderText = "Hasta"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 64
        '
        'colUsuarioAutoriza
        '
        Me.colUsuarioAutoriza.DataPropertyName = "vUsuarioAutoriza"
        Me.colUsuarioAutoriza.HeaderText = "Transferida por"
        Me.colUsuarioAutoriza.Name = "colUsuarioAutoriza"
        Me.colUsuarioAutoriza.ReadOnly = True
        Me.colUsuarioAutoriza.Width = 120
        '
        'cmsActivas
        '
        Me.cmsActivas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnFinalizar})
        Me.cmsActivas.Name = "cmsActivas"
        Me.cmsActivas.Size = New System.Drawing.Size(118, 26)
        '
        'btnFinalizar
        '
        Me.btnFinalizar.Name = "btnFinalizar"
        Me.btnFinalizar.Size = New System.Drawing.Size(117, 22)
        Me.btnFinalizar.Text = "Finalizar"
        '
        'lblActivas
        '
        Me.lblActivas.AutoSize = True
        Me.lblActivas.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActivas.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblActivas.Location = New System.Drawing.Point(3, 0)
        Me.lblActivas.Name = "lblActivas"
        Me.lblActivas.Size = New System.Drawing.Size(193, 18)
        Me.lblActivas.TabIndex = 2
        Me.lblActivas.Text = "Transferencias Activas"
        '
        'btnConfirmar
        '
        Me.btnConfirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirmar.Location = New System.Drawing.Point(471, 343)
        Me.btnConfirmar.Name = "btnConfirmar"
        Me.btnConfirmar.Size = New System.Drawing.Size(75, 23)
        Me.btnConfirmar.TabIndex = 1
        Me.btnConfirmar.Text = "Confirmar"
        Me.btnConfirmar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelar.Location = New System.Drawing.Point(552, 343)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 23)
        Me.btnCancelar.TabIndex = 1
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmTransferirAutorizaciones
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(639, 378)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnConfirmar)
        Me.Controls.Add(Me.spcTodo)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmTransferirAutorizaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transferir Autorizaciones"
        Me.spcTodo.Panel1.ResumeLayout(False)
        Me.spcTodo.Panel1.PerformLayout()
        Me.spcTodo.Panel2.ResumeLayout(False)
        CType(Me.spcTodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcTodo.ResumeLayout(False)
        CType(Me.dgvAutorizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcDerecha.Panel1.ResumeLayout(False)
        Me.spcDerecha.Panel1.PerformLayout()
        Me.spcDerecha.Panel2.ResumeLayout(False)
        Me.spcDerecha.Panel2.PerformLayout()
        CType(Me.spcDerecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcDerecha.ResumeLayout(False)
        CType(Me.dgvTraspasos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsTraspaso.ResumeLayout(False)
        Me.pnlTransferir.ResumeLayout(False)
        Me.pnlTransferir.PerformLayout()
        CType(Me.dgvActivas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsActivas.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents spcTodo As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvAutorizaciones As System.Windows.Forms.DataGridView
    Friend WithEvents dgvTraspasos As System.Windows.Forms.DataGridView
    Friend WithEvents pnlTransferir As System.Windows.Forms.Panel
    Friend WithEvents dtpVencimiento As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbxUsuario As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAutorizacion As System.Windows.Forms.Label
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents btnConfirmar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblDisponibles As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblTransferir As System.Windows.Forms.Label
    Friend WithEvents cmsTraspaso As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnQuitarTraspaso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtBuscarAutorizacion As System.Windows.Forms.TextBox
    Friend WithEvents txtBuscarUsuario As System.Windows.Forms.TextBox
    Friend WithEvents spcDerecha As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvActivas As System.Windows.Forms.DataGridView
    Friend WithEvents lblActivas As System.Windows.Forms.Label
    Friend WithEvents lblInicio As System.Windows.Forms.Label
    Friend WithEvents dtpInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents colAutAutorizacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAutDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTrasAutorizacion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTrasUsuario As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTrasInicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTrasVencimiento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmsActivas As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnFinalizar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colActInicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUsuarioAutoriza As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
