<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmAdministrarLog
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdministrarLog))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.spcTodo = New System.Windows.Forms.SplitContainer()
        Me.gbxBuscar = New System.Windows.Forms.GroupBox()
        Me.lblUsuario = New System.Windows.Forms.Label()
        Me.lblNotificadoCoordinador = New System.Windows.Forms.Label()
        Me.lblNotificadoUsuario = New System.Windows.Forms.Label()
        Me.cbxNotificadoCoordinador = New System.Windows.Forms.ComboBox()
        Me.cbxNotificadoUsuario = New System.Windows.Forms.ComboBox()
        Me.txtBusDetalle = New System.Windows.Forms.TextBox()
        Me.cbxBusAuditado = New System.Windows.Forms.ComboBox()
        Me.cbxBusSupervisado = New System.Windows.Forms.ComboBox()
        Me.cbxBusUsuarioActivo = New System.Windows.Forms.ComboBox()
        Me.cbxBusTipoUsuario = New System.Windows.Forms.ComboBox()
        Me.cbxBusTipoFecha = New System.Windows.Forms.ComboBox()
        Me.lblBusCategorias = New System.Windows.Forms.Label()
        Me.lklBusCategoria = New System.Windows.Forms.LinkLabel()
        Me.cbxBusUsuario = New Telerik.WinControls.UI.RadDropDownList()
        Me.dtpBusHasta = New System.Windows.Forms.DateTimePicker()
        Me.dtpBusDesde = New System.Windows.Forms.DateTimePicker()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.lblHasta = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblDesde = New System.Windows.Forms.Label()
        Me.spcContenido = New System.Windows.Forms.SplitContainer()
        Me.tlpResTotales = New System.Windows.Forms.TableLayoutPanel()
        Me.lblResPuntosCotiz = New System.Windows.Forms.Label()
        Me.lblResTitPuntosCotiz = New System.Windows.Forms.Label()
        Me.lblResPuntos = New System.Windows.Forms.Label()
        Me.lblResTitPuntos = New System.Windows.Forms.Label()
        Me.lblResTitCant = New System.Windows.Forms.Label()
        Me.lblResCant = New System.Windows.Forms.Label()
        Me.dgvResumen = New System.Windows.Forms.DataGridView()
        Me.colResLstLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResSupervisado = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colResAuditado = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colResNotUsuario = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colResNotCoordinador = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colResUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResCant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResCategoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResPuntos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResPuntosCotizados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmsResumen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnResSupervisar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnResAuditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnResNotificarse = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnResNotificarseCoordinador = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblResTitulo = New System.Windows.Forms.Label()
        Me.dgvExcel = New System.Windows.Forms.DataGridView()
        Me.ColUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCategoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDetalle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColPunto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPuntosCotizados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColSupervisado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAuditado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotifCoordinador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsuarioCManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.grfBuscadorDet = New modTesoreria.GridFinder()
        Me.tlpDetTotales = New System.Windows.Forms.TableLayoutPanel()
        Me.lblDetPuntosCotiz = New System.Windows.Forms.Label()
        Me.lblDetTitPuntosCotiz = New System.Windows.Forms.Label()
        Me.lblDetPuntos = New System.Windows.Forms.Label()
        Me.lblDetTitPuntos = New System.Windows.Forms.Label()
        Me.lblDetTitCant = New System.Windows.Forms.Label()
        Me.lblDetCant = New System.Windows.Forms.Label()
        Me.dgvDetalle = New System.Windows.Forms.DataGridView()
        Me.cmsDetalle = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnDetSupervisar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDetAuditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDetModificar = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDetNotificarse = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDetNotificarseCoordinador = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDetTitulo = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.erpError = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.erpInfo = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.erpWarning = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tmrDet = New System.Windows.Forms.Timer(Me.components)
        Me.colDetSup = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colDetAudit = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colDetNotificaUsuario = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColDetNotificaCoordinador = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colDetUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetCategoria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetFecha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetLog = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetPuntos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetPuntosCotizados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetSupervisado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetAuditado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotificadoUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNotificadoCoordinador = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColUsuarioCargaManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFrmOrigen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.spcTodo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcTodo.Panel1.SuspendLayout()
        Me.spcTodo.Panel2.SuspendLayout()
        Me.spcTodo.SuspendLayout()
        Me.gbxBuscar.SuspendLayout()
        CType(Me.cbxBusUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spcContenido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcContenido.Panel1.SuspendLayout()
        Me.spcContenido.Panel2.SuspendLayout()
        Me.spcContenido.SuspendLayout()
        Me.tlpResTotales.SuspendLayout()
        CType(Me.dgvResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsResumen.SuspendLayout()
        CType(Me.dgvExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpDetTotales.SuspendLayout()
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsDetalle.SuspendLayout()
        CType(Me.erpError, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.erpInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.erpWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'spcTodo
        '
        Me.spcTodo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcTodo.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.spcTodo.Location = New System.Drawing.Point(8, 5)
        Me.spcTodo.Name = "spcTodo"
        Me.spcTodo.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcTodo.Panel1
        '
        Me.spcTodo.Panel1.Controls.Add(Me.gbxBuscar)
        '
        'spcTodo.Panel2
        '
        Me.spcTodo.Panel2.Controls.Add(Me.spcContenido)
        Me.spcTodo.Size = New System.Drawing.Size(718, 499)
        Me.spcTodo.SplitterDistance = 119
        Me.spcTodo.TabIndex = 0
        '
        'gbxBuscar
        '
        Me.gbxBuscar.Controls.Add(Me.lblUsuario)
        Me.gbxBuscar.Controls.Add(Me.lblNotificadoCoordinador)
        Me.gbxBuscar.Controls.Add(Me.lblNotificadoUsuario)
        Me.gbxBuscar.Controls.Add(Me.cbxNotificadoCoordinador)
        Me.gbxBuscar.Controls.Add(Me.cbxNotificadoUsuario)
        Me.gbxBuscar.Controls.Add(Me.txtBusDetalle)
        Me.gbxBuscar.Controls.Add(Me.cbxBusAuditado)
        Me.gbxBuscar.Controls.Add(Me.cbxBusSupervisado)
        Me.gbxBuscar.Controls.Add(Me.cbxBusUsuarioActivo)
        Me.gbxBuscar.Controls.Add(Me.cbxBusTipoUsuario)
        Me.gbxBuscar.Controls.Add(Me.cbxBusTipoFecha)
        Me.gbxBuscar.Controls.Add(Me.lblBusCategorias)
        Me.gbxBuscar.Controls.Add(Me.lklBusCategoria)
        Me.gbxBuscar.Controls.Add(Me.cbxBusUsuario)
        Me.gbxBuscar.Controls.Add(Me.dtpBusHasta)
        Me.gbxBuscar.Controls.Add(Me.dtpBusDesde)
        Me.gbxBuscar.Controls.Add(Me.btnBuscar)
        Me.gbxBuscar.Controls.Add(Me.lblHasta)
        Me.gbxBuscar.Controls.Add(Me.Label1)
        Me.gbxBuscar.Controls.Add(Me.lblDesde)
        Me.gbxBuscar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbxBuscar.Location = New System.Drawing.Point(0, 0)
        Me.gbxBuscar.Name = "gbxBuscar"
        Me.gbxBuscar.Size = New System.Drawing.Size(718, 119)
        Me.gbxBuscar.TabIndex = 0
        Me.gbxBuscar.TabStop = False
        Me.gbxBuscar.Text = "Buscar"
        '
        'lblUsuario
        '
        Me.lblUsuario.AutoSize = True
        Me.lblUsuario.Location = New System.Drawing.Point(1, 95)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(46, 13)
        Me.lblUsuario.TabIndex = 15
        Me.lblUsuario.Text = "Usuario:"
        '
        'lblNotificadoCoordinador
        '
        Me.lblNotificadoCoordinador.AutoSize = True
        Me.lblNotificadoCoordinador.Location = New System.Drawing.Point(195, 95)
        Me.lblNotificadoCoordinador.Name = "lblNotificadoCoordinador"
        Me.lblNotificadoCoordinador.Size = New System.Drawing.Size(118, 13)
        Me.lblNotificadoCoordinador.TabIndex = 14
        Me.lblNotificadoCoordinador.Text = "Notificado Coordinador:"
        '
        'lblNotificadoUsuario
        '
        Me.lblNotificadoUsuario.AutoSize = True
        Me.lblNotificadoUsuario.Location = New System.Drawing.Point(195, 69)
        Me.lblNotificadoUsuario.Name = "lblNotificadoUsuario"
        Me.lblNotificadoUsuario.Size = New System.Drawing.Size(97, 13)
        Me.lblNotificadoUsuario.TabIndex = 13
        Me.lblNotificadoUsuario.Text = "Notificado Usuario:"
        '
        'cbxNotificadoCoordinador
        '
        Me.cbxNotificadoCoordinador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNotificadoCoordinador.FormattingEnabled = True
        Me.cbxNotificadoCoordinador.Location = New System.Drawing.Point(350, 92)
        Me.cbxNotificadoCoordinador.Name = "cbxNotificadoCoordinador"
        Me.cbxNotificadoCoordinador.Size = New System.Drawing.Size(135, 21)
        Me.cbxNotificadoCoordinador.TabIndex = 12
        '
        'cbxNotificadoUsuario
        '
        Me.cbxNotificadoUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNotificadoUsuario.FormattingEnabled = True
        Me.cbxNotificadoUsuario.Location = New System.Drawing.Point(350, 66)
        Me.cbxNotificadoUsuario.Name = "cbxNotificadoUsuario"
        Me.cbxNotificadoUsuario.Size = New System.Drawing.Size(135, 21)
        Me.cbxNotificadoUsuario.TabIndex = 11
        '
        'txtBusDetalle
        '
        Me.txtBusDetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBusDetalle.Location = New System.Drawing.Point(488, 14)
        Me.txtBusDetalle.Multiline = True
        Me.txtBusDetalle.Name = "txtBusDetalle"
        Me.txtBusDetalle.Size = New System.Drawing.Size(184, 26)
        Me.txtBusDetalle.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtBusDetalle, "Detalle a buscar")
        '
        'cbxBusAuditado
        '
        Me.cbxBusAuditado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBusAuditado.FormattingEnabled = True
        Me.cbxBusAuditado.Location = New System.Drawing.Point(350, 41)
        Me.cbxBusAuditado.Name = "cbxBusAuditado"
        Me.cbxBusAuditado.Size = New System.Drawing.Size(135, 21)
        Me.cbxBusAuditado.TabIndex = 0
        '
        'cbxBusSupervisado
        '
        Me.cbxBusSupervisado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBusSupervisado.FormattingEnabled = True
        Me.cbxBusSupervisado.Location = New System.Drawing.Point(350, 14)
        Me.cbxBusSupervisado.Name = "cbxBusSupervisado"
        Me.cbxBusSupervisado.Size = New System.Drawing.Size(135, 21)
        Me.cbxBusSupervisado.TabIndex = 0
        '
        'cbxBusUsuarioActivo
        '
        Me.cbxBusUsuarioActivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBusUsuarioActivo.FormattingEnabled = True
        Me.cbxBusUsuarioActivo.Location = New System.Drawing.Point(198, 41)
        Me.cbxBusUsuarioActivo.Name = "cbxBusUsuarioActivo"
        Me.cbxBusUsuarioActivo.Size = New System.Drawing.Size(149, 21)
        Me.cbxBusUsuarioActivo.TabIndex = 0
        '
        'cbxBusTipoUsuario
        '
        Me.cbxBusTipoUsuario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBusTipoUsuario.FormattingEnabled = True
        Me.cbxBusTipoUsuario.Location = New System.Drawing.Point(198, 14)
        Me.cbxBusTipoUsuario.Name = "cbxBusTipoUsuario"
        Me.cbxBusTipoUsuario.Size = New System.Drawing.Size(149, 21)
        Me.cbxBusTipoUsuario.TabIndex = 0
        '
        'cbxBusTipoFecha
        '
        Me.cbxBusTipoFecha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBusTipoFecha.FormattingEnabled = True
        Me.cbxBusTipoFecha.Location = New System.Drawing.Point(47, 14)
        Me.cbxBusTipoFecha.Name = "cbxBusTipoFecha"
        Me.cbxBusTipoFecha.Size = New System.Drawing.Size(145, 21)
        Me.cbxBusTipoFecha.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbxBusTipoFecha, "Tipo de fecha del rango")
        '
        'lblBusCategorias
        '
        Me.lblBusCategorias.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBusCategorias.AutoEllipsis = True
        Me.lblBusCategorias.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBusCategorias.Location = New System.Drawing.Point(487, 58)
        Me.lblBusCategorias.Name = "lblBusCategorias"
        Me.lblBusCategorias.Size = New System.Drawing.Size(181, 36)
        Me.lblBusCategorias.TabIndex = 9
        Me.lblBusCategorias.Text = "(Sin categorías seleccionadas)"
        '
        'lklBusCategoria
        '
        Me.lklBusCategoria.AutoSize = True
        Me.lklBusCategoria.Location = New System.Drawing.Point(486, 44)
        Me.lklBusCategoria.Name = "lklBusCategoria"
        Me.lklBusCategoria.Size = New System.Drawing.Size(59, 13)
        Me.lklBusCategoria.TabIndex = 5
        Me.lklBusCategoria.TabStop = True
        Me.lklBusCategoria.Text = "Categorías"
        '
        'cbxBusUsuario
        '
        Me.cbxBusUsuario.Location = New System.Drawing.Point(47, 91)
        Me.cbxBusUsuario.Name = "cbxBusUsuario"
        Me.cbxBusUsuario.Size = New System.Drawing.Size(145, 20)
        Me.cbxBusUsuario.TabIndex = 3
        '
        'dtpBusHasta
        '
        Me.dtpBusHasta.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpBusHasta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBusHasta.Location = New System.Drawing.Point(47, 67)
        Me.dtpBusHasta.Name = "dtpBusHasta"
        Me.dtpBusHasta.Size = New System.Drawing.Size(145, 20)
        Me.dtpBusHasta.TabIndex = 2
        '
        'dtpBusDesde
        '
        Me.dtpBusDesde.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.dtpBusDesde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBusDesde.Location = New System.Drawing.Point(47, 41)
        Me.dtpBusDesde.Name = "dtpBusDesde"
        Me.dtpBusDesde.Size = New System.Drawing.Size(145, 20)
        Me.dtpBusDesde.TabIndex = 1
        '
        'btnBuscar
        '
        Me.btnBuscar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.erpWarning.SetIconAlignment(Me.btnBuscar, System.Windows.Forms.ErrorIconAlignment.MiddleLeft)
        Me.btnBuscar.Location = New System.Drawing.Point(672, 33)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(40, 40)
        Me.btnBuscar.TabIndex = 6
        Me.btnBuscar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'lblHasta
        '
        Me.lblHasta.AutoSize = True
        Me.lblHasta.Location = New System.Drawing.Point(9, 67)
        Me.lblHasta.Name = "lblHasta"
        Me.lblHasta.Size = New System.Drawing.Size(38, 13)
        Me.lblHasta.TabIndex = 0
        Me.lblHasta.Text = "Hasta:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha:"
        '
        'lblDesde
        '
        Me.lblDesde.AutoSize = True
        Me.lblDesde.Location = New System.Drawing.Point(6, 44)
        Me.lblDesde.Name = "lblDesde"
        Me.lblDesde.Size = New System.Drawing.Size(41, 13)
        Me.lblDesde.TabIndex = 0
        Me.lblDesde.Text = "Desde:"
        '
        'spcContenido
        '
        Me.spcContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcContenido.Location = New System.Drawing.Point(0, 0)
        Me.spcContenido.Name = "spcContenido"
        '
        'spcContenido.Panel1
        '
        Me.spcContenido.Panel1.Controls.Add(Me.tlpResTotales)
        Me.spcContenido.Panel1.Controls.Add(Me.dgvResumen)
        Me.spcContenido.Panel1.Controls.Add(Me.lblResTitulo)
        '
        'spcContenido.Panel2
        '
        Me.spcContenido.Panel2.Controls.Add(Me.dgvExcel)
        Me.spcContenido.Panel2.Controls.Add(Me.btnExcel)
        Me.spcContenido.Panel2.Controls.Add(Me.grfBuscadorDet)
        Me.spcContenido.Panel2.Controls.Add(Me.tlpDetTotales)
        Me.spcContenido.Panel2.Controls.Add(Me.dgvDetalle)
        Me.spcContenido.Panel2.Controls.Add(Me.lblDetTitulo)
        Me.spcContenido.Size = New System.Drawing.Size(718, 376)
        Me.spcContenido.SplitterDistance = 303
        Me.spcContenido.TabIndex = 0
        '
        'tlpResTotales
        '
        Me.tlpResTotales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpResTotales.ColumnCount = 6
        Me.tlpResTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpResTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.32857!))
        Me.tlpResTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpResTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.32857!))
        Me.tlpResTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpResTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.34286!))
        Me.tlpResTotales.Controls.Add(Me.lblResPuntosCotiz, 5, 0)
        Me.tlpResTotales.Controls.Add(Me.lblResTitPuntosCotiz, 4, 0)
        Me.tlpResTotales.Controls.Add(Me.lblResPuntos, 3, 0)
        Me.tlpResTotales.Controls.Add(Me.lblResTitPuntos, 2, 0)
        Me.tlpResTotales.Controls.Add(Me.lblResTitCant, 0, 0)
        Me.tlpResTotales.Controls.Add(Me.lblResCant, 1, 0)
        Me.tlpResTotales.Location = New System.Drawing.Point(3, 322)
        Me.tlpResTotales.Name = "tlpResTotales"
        Me.tlpResTotales.RowCount = 1
        Me.tlpResTotales.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpResTotales.Size = New System.Drawing.Size(297, 16)
        Me.tlpResTotales.TabIndex = 2
        '
        'lblResPuntosCotiz
        '
        Me.lblResPuntosCotiz.AutoEllipsis = True
        Me.lblResPuntosCotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResPuntosCotiz.Location = New System.Drawing.Point(248, 0)
        Me.lblResPuntosCotiz.Name = "lblResPuntosCotiz"
        Me.lblResPuntosCotiz.Size = New System.Drawing.Size(46, 16)
        Me.lblResPuntosCotiz.TabIndex = 6
        Me.lblResPuntosCotiz.Text = "0"
        Me.lblResPuntosCotiz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResTitPuntosCotiz
        '
        Me.lblResTitPuntosCotiz.AutoEllipsis = True
        Me.lblResTitPuntosCotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResTitPuntosCotiz.Location = New System.Drawing.Point(199, 0)
        Me.lblResTitPuntosCotiz.Name = "lblResTitPuntosCotiz"
        Me.lblResTitPuntosCotiz.Size = New System.Drawing.Size(43, 16)
        Me.lblResTitPuntosCotiz.TabIndex = 5
        Me.lblResTitPuntosCotiz.Text = "$"
        Me.lblResTitPuntosCotiz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResPuntos
        '
        Me.lblResPuntos.AutoEllipsis = True
        Me.lblResPuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResPuntos.Location = New System.Drawing.Point(150, 0)
        Me.lblResPuntos.Name = "lblResPuntos"
        Me.lblResPuntos.Size = New System.Drawing.Size(43, 16)
        Me.lblResPuntos.TabIndex = 4
        Me.lblResPuntos.Text = "0"
        Me.lblResPuntos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResTitPuntos
        '
        Me.lblResTitPuntos.AutoEllipsis = True
        Me.lblResTitPuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResTitPuntos.Location = New System.Drawing.Point(101, 0)
        Me.lblResTitPuntos.Name = "lblResTitPuntos"
        Me.lblResTitPuntos.Size = New System.Drawing.Size(43, 16)
        Me.lblResTitPuntos.TabIndex = 3
        Me.lblResTitPuntos.Text = "Ptos:"
        Me.lblResTitPuntos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResTitCant
        '
        Me.lblResTitCant.AutoEllipsis = True
        Me.lblResTitCant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResTitCant.Location = New System.Drawing.Point(3, 0)
        Me.lblResTitCant.Name = "lblResTitCant"
        Me.lblResTitCant.Size = New System.Drawing.Size(43, 16)
        Me.lblResTitCant.TabIndex = 2
        Me.lblResTitCant.Text = "#"
        Me.lblResTitCant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResCant
        '
        Me.lblResCant.AutoEllipsis = True
        Me.lblResCant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblResCant.Location = New System.Drawing.Point(52, 0)
        Me.lblResCant.Name = "lblResCant"
        Me.lblResCant.Size = New System.Drawing.Size(43, 16)
        Me.lblResCant.TabIndex = 1
        Me.lblResCant.Text = "0"
        Me.lblResCant.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvResumen
        '
        Me.dgvResumen.AllowUserToAddRows = False
        Me.dgvResumen.AllowUserToDeleteRows = False
        Me.dgvResumen.AllowUserToResizeRows = False
        Me.dgvResumen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvResumen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvResumen.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dgvResumen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvResumen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResumen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colResLstLog, Me.colResSupervisado, Me.colResAuditado, Me.colResNotUsuario, Me.colResNotCoordinador, Me.colResUsuario, Me.colResCant, Me.colResCategoria, Me.colResPuntos, Me.colResPuntosCotizados})
        Me.dgvResumen.ContextMenuStrip = Me.cmsResumen
        Me.dgvResumen.Location = New System.Drawing.Point(3, 22)
        Me.dgvResumen.Name = "dgvResumen"
        Me.dgvResumen.ReadOnly = True
        Me.dgvResumen.RowHeadersVisible = False
        Me.dgvResumen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResumen.Size = New System.Drawing.Size(297, 298)
        Me.dgvResumen.TabIndex = 0
        '
        'colResLstLog
        '
        Me.colResLstLog.DataPropertyName = "lstLog"
        Me.colResLstLog.HeaderText = "lstLog"
        Me.colResLstLog.Name = "colResLstLog"
        Me.colResLstLog.ReadOnly = True
        Me.colResLstLog.Visible = False
        Me.colResLstLog.Width = 41
        '
        'colResSupervisado
        '
        Me.colResSupervisado.HeaderText = "Sup"
        Me.colResSupervisado.Name = "colResSupervisado"
        Me.colResSupervisado.ReadOnly = True
        Me.colResSupervisado.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colResSupervisado.Width = 32
        '
        'colResAuditado
        '
        Me.colResAuditado.HeaderText = "Aud"
        Me.colResAuditado.Name = "colResAuditado"
        Me.colResAuditado.ReadOnly = True
        Me.colResAuditado.Width = 32
        '
        'colResNotUsuario
        '
        Me.colResNotUsuario.HeaderText = "Not Usu"
        Me.colResNotUsuario.Name = "colResNotUsuario"
        Me.colResNotUsuario.ReadOnly = True
        Me.colResNotUsuario.Width = 52
        '
        'colResNotCoordinador
        '
        Me.colResNotCoordinador.HeaderText = "Not Coor"
        Me.colResNotCoordinador.Name = "colResNotCoordinador"
        Me.colResNotCoordinador.ReadOnly = True
        Me.colResNotCoordinador.Width = 55
        '
        'colResUsuario
        '
        Me.colResUsuario.DataPropertyName = "vUsuarioBaja"
        Me.colResUsuario.HeaderText = "Usuario"
        Me.colResUsuario.Name = "colResUsuario"
        Me.colResUsuario.ReadOnly = True
        Me.colResUsuario.Width = 68
        '
        'colResCant
        '
        Me.colResCant.DataPropertyName = "vCant"
        Me.colResCant.HeaderText = "Cant"
        Me.colResCant.Name = "colResCant"
        Me.colResCant.ReadOnly = True
        Me.colResCant.Width = 54
        '
        'colResCategoria
        '
        Me.colResCategoria.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colResCategoria.DataPropertyName = "vCategoriaCompletaBaja"
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colResCategoria.DefaultCellStyle = DataGridViewCellStyle2
        Me.colResCategoria.FillWeight = 200.0!
        Me.colResCategoria.HeaderText = "Categoría"
        Me.colResCategoria.Name = "colResCategoria"
        Me.colResCategoria.ReadOnly = True
        Me.colResCategoria.Width = 120
        '
        'colResPuntos
        '
        Me.colResPuntos.DataPropertyName = "vPuntos"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colResPuntos.DefaultCellStyle = DataGridViewCellStyle3
        Me.colResPuntos.HeaderText = "Puntos"
        Me.colResPuntos.Name = "colResPuntos"
        Me.colResPuntos.ReadOnly = True
        Me.colResPuntos.Width = 65
        '
        'colResPuntosCotizados
        '
        Me.colResPuntosCotizados.DataPropertyName = "vPuntosCotizados"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "C2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colResPuntosCotizados.DefaultCellStyle = DataGridViewCellStyle4
        Me.colResPuntosCotizados.HeaderText = "$"
        Me.colResPuntosCotizados.Name = "colResPuntosCotizados"
        Me.colResPuntosCotizados.ReadOnly = True
        Me.colResPuntosCotizados.Width = 38
        '
        'cmsResumen
        '
        Me.cmsResumen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnResSupervisar, Me.btnResAuditar, Me.btnResNotificarse, Me.btnResNotificarseCoordinador})
        Me.cmsResumen.Name = "cmsResumen"
        Me.cmsResumen.Size = New System.Drawing.Size(202, 92)
        '
        'btnResSupervisar
        '
        Me.btnResSupervisar.Name = "btnResSupervisar"
        Me.btnResSupervisar.Size = New System.Drawing.Size(201, 22)
        Me.btnResSupervisar.Text = "Supervisar"
        '
        'btnResAuditar
        '
        Me.btnResAuditar.Name = "btnResAuditar"
        Me.btnResAuditar.Size = New System.Drawing.Size(201, 22)
        Me.btnResAuditar.Text = "Auditar"
        '
        'btnResNotificarse
        '
        Me.btnResNotificarse.Name = "btnResNotificarse"
        Me.btnResNotificarse.Size = New System.Drawing.Size(201, 22)
        Me.btnResNotificarse.Text = "Notificarse"
        '
        'btnResNotificarseCoordinador
        '
        Me.btnResNotificarseCoordinador.Name = "btnResNotificarseCoordinador"
        Me.btnResNotificarseCoordinador.Size = New System.Drawing.Size(201, 22)
        Me.btnResNotificarseCoordinador.Text = "Notificarse Coordinador"
        '
        'lblResTitulo
        '
        Me.lblResTitulo.AutoSize = True
        Me.lblResTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResTitulo.Location = New System.Drawing.Point(3, 0)
        Me.lblResTitulo.Name = "lblResTitulo"
        Me.lblResTitulo.Size = New System.Drawing.Size(166, 15)
        Me.lblResTitulo.TabIndex = 0
        Me.lblResTitulo.Text = "Operaciones del Período"
        '
        'dgvExcel
        '
        Me.dgvExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExcel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColUsuario, Me.colCategoria, Me.colFecha, Me.ColDetalle, Me.ColPunto, Me.colPuntosCotizados, Me.ColSupervisado, Me.colAuditado, Me.colNotUsuario, Me.colNotifCoordinador, Me.colUsuarioCManual})
        Me.dgvExcel.Location = New System.Drawing.Point(19, 350)
        Me.dgvExcel.Name = "dgvExcel"
        Me.dgvExcel.Size = New System.Drawing.Size(240, 23)
        Me.dgvExcel.TabIndex = 22
        Me.dgvExcel.Visible = False
        '
        'ColUsuario
        '
        Me.ColUsuario.DataPropertyName = "vUsuarioBaja"
        Me.ColUsuario.HeaderText = "Usuario"
        Me.ColUsuario.Name = "ColUsuario"
        '
        'colCategoria
        '
        Me.colCategoria.DataPropertyName = "vCategoriaCompletaBaja"
        Me.colCategoria.HeaderText = "Categoía"
        Me.colCategoria.Name = "colCategoria"
        '
        'colFecha
        '
        Me.colFecha.DataPropertyName = "fechahora"
        Me.colFecha.HeaderText = "Fecha"
        Me.colFecha.Name = "colFecha"
        '
        'ColDetalle
        '
        Me.ColDetalle.DataPropertyName = "vObjetoYLog"
        Me.ColDetalle.HeaderText = "Detalle"
        Me.ColDetalle.Name = "ColDetalle"
        '
        'ColPunto
        '
        Me.ColPunto.DataPropertyName = "vPuntos"
        Me.ColPunto.HeaderText = "Puntos"
        Me.ColPunto.Name = "ColPunto"
        '
        'colPuntosCotizados
        '
        Me.colPuntosCotizados.DataPropertyName = "vPuntosCotizados"
        Me.colPuntosCotizados.HeaderText = "$"
        Me.colPuntosCotizados.Name = "colPuntosCotizados"
        '
        'ColSupervisado
        '
        Me.ColSupervisado.DataPropertyName = "vSupervisadoStr"
        Me.ColSupervisado.HeaderText = "Supervisado"
        Me.ColSupervisado.Name = "ColSupervisado"
        '
        'colAuditado
        '
        Me.colAuditado.DataPropertyName = "vAuditadoStr"
        Me.colAuditado.HeaderText = "Auditado"
        Me.colAuditado.Name = "colAuditado"
        '
        'colNotUsuario
        '
        Me.colNotUsuario.DataPropertyName = "vNotificadoUsuarioStr"
        Me.colNotUsuario.HeaderText = "Notificado Usuario"
        Me.colNotUsuario.Name = "colNotUsuario"
        '
        'colNotifCoordinador
        '
        Me.colNotifCoordinador.DataPropertyName = "vNotificadoCoordinadorStr"
        Me.colNotifCoordinador.HeaderText = "Notificado Coordinador"
        Me.colNotifCoordinador.Name = "colNotifCoordinador"
        '
        'colUsuarioCManual
        '
        Me.colUsuarioCManual.DataPropertyName = "vUsuarioCargaManualStr"
        Me.colUsuarioCManual.HeaderText = "Usuario Carga Manual"
        Me.colUsuarioCManual.Name = "colUsuarioCManual"
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExcel.Location = New System.Drawing.Point(330, 350)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(75, 23)
        Me.btnExcel.TabIndex = 21
        Me.btnExcel.Text = "Excel"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'grfBuscadorDet
        '
        Me.grfBuscadorDet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grfBuscadorDet.Location = New System.Drawing.Point(202, 2)
        Me.grfBuscadorDet.Name = "grfBuscadorDet"
        Me.grfBuscadorDet.Size = New System.Drawing.Size(190, 64)
        Me.grfBuscadorDet.TabIndex = 4
        '
        'tlpDetTotales
        '
        Me.tlpDetTotales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpDetTotales.ColumnCount = 6
        Me.tlpDetTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDetTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpDetTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDetTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpDetTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpDetTotales.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.tlpDetTotales.Controls.Add(Me.lblDetPuntosCotiz, 5, 0)
        Me.tlpDetTotales.Controls.Add(Me.lblDetTitPuntosCotiz, 4, 0)
        Me.tlpDetTotales.Controls.Add(Me.lblDetPuntos, 3, 0)
        Me.tlpDetTotales.Controls.Add(Me.lblDetTitPuntos, 2, 0)
        Me.tlpDetTotales.Controls.Add(Me.lblDetTitCant, 0, 0)
        Me.tlpDetTotales.Controls.Add(Me.lblDetCant, 1, 0)
        Me.tlpDetTotales.Location = New System.Drawing.Point(3, 322)
        Me.tlpDetTotales.Name = "tlpDetTotales"
        Me.tlpDetTotales.RowCount = 1
        Me.tlpDetTotales.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpDetTotales.Size = New System.Drawing.Size(405, 16)
        Me.tlpDetTotales.TabIndex = 3
        '
        'lblDetPuntosCotiz
        '
        Me.lblDetPuntosCotiz.AutoEllipsis = True
        Me.lblDetPuntosCotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetPuntosCotiz.Location = New System.Drawing.Point(338, 0)
        Me.lblDetPuntosCotiz.Name = "lblDetPuntosCotiz"
        Me.lblDetPuntosCotiz.Size = New System.Drawing.Size(64, 16)
        Me.lblDetPuntosCotiz.TabIndex = 6
        Me.lblDetPuntosCotiz.Text = "#0"
        Me.lblDetPuntosCotiz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDetTitPuntosCotiz
        '
        Me.lblDetTitPuntosCotiz.AutoEllipsis = True
        Me.lblDetTitPuntosCotiz.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetTitPuntosCotiz.Location = New System.Drawing.Point(271, 0)
        Me.lblDetTitPuntosCotiz.Name = "lblDetTitPuntosCotiz"
        Me.lblDetTitPuntosCotiz.Size = New System.Drawing.Size(61, 16)
        Me.lblDetTitPuntosCotiz.TabIndex = 5
        Me.lblDetTitPuntosCotiz.Text = "$"
        Me.lblDetTitPuntosCotiz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDetPuntos
        '
        Me.lblDetPuntos.AutoEllipsis = True
        Me.lblDetPuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetPuntos.Location = New System.Drawing.Point(204, 0)
        Me.lblDetPuntos.Name = "lblDetPuntos"
        Me.lblDetPuntos.Size = New System.Drawing.Size(61, 16)
        Me.lblDetPuntos.TabIndex = 4
        Me.lblDetPuntos.Text = "#0"
        Me.lblDetPuntos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDetTitPuntos
        '
        Me.lblDetTitPuntos.AutoEllipsis = True
        Me.lblDetTitPuntos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetTitPuntos.Location = New System.Drawing.Point(137, 0)
        Me.lblDetTitPuntos.Name = "lblDetTitPuntos"
        Me.lblDetTitPuntos.Size = New System.Drawing.Size(61, 16)
        Me.lblDetTitPuntos.TabIndex = 3
        Me.lblDetTitPuntos.Text = "Ptos:"
        Me.lblDetTitPuntos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDetTitCant
        '
        Me.lblDetTitCant.AutoEllipsis = True
        Me.lblDetTitCant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetTitCant.Location = New System.Drawing.Point(3, 0)
        Me.lblDetTitCant.Name = "lblDetTitCant"
        Me.lblDetTitCant.Size = New System.Drawing.Size(61, 16)
        Me.lblDetTitCant.TabIndex = 2
        Me.lblDetTitCant.Text = "#"
        Me.lblDetTitCant.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDetCant
        '
        Me.lblDetCant.AutoEllipsis = True
        Me.lblDetCant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetCant.Location = New System.Drawing.Point(70, 0)
        Me.lblDetCant.Name = "lblDetCant"
        Me.lblDetCant.Size = New System.Drawing.Size(61, 16)
        Me.lblDetCant.TabIndex = 1
        Me.lblDetCant.Text = "#0"
        Me.lblDetCant.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvDetalle
        '
        Me.dgvDetalle.AllowUserToAddRows = False
        Me.dgvDetalle.AllowUserToDeleteRows = False
        Me.dgvDetalle.AllowUserToResizeRows = False
        Me.dgvDetalle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDetalle.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvDetalle.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDetalle.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDetSup, Me.colDetAudit, Me.colDetNotificaUsuario, Me.ColDetNotificaCoordinador, Me.colDetUsuario, Me.colDetCategoria, Me.colDetFecha, Me.colDetLog, Me.colDetPuntos, Me.colDetPuntosCotizados, Me.colDetSupervisado, Me.colDetAuditado, Me.colNotificadoUsuario, Me.colNotificadoCoordinador, Me.ColUsuarioCargaManual, Me.colFrmOrigen})
        Me.dgvDetalle.ContextMenuStrip = Me.cmsDetalle
        Me.dgvDetalle.Location = New System.Drawing.Point(3, 22)
        Me.dgvDetalle.Name = "dgvDetalle"
        Me.dgvDetalle.ReadOnly = True
        Me.dgvDetalle.RowHeadersVisible = False
        Me.dgvDetalle.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDetalle.Size = New System.Drawing.Size(405, 298)
        Me.dgvDetalle.TabIndex = 0
        '
        'cmsDetalle
        '
        Me.cmsDetalle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDetSupervisar, Me.btnDetAuditar, Me.btnDetModificar, Me.btnDetNotificarse, Me.btnDetNotificarseCoordinador})
        Me.cmsDetalle.Name = "cmsResumen"
        Me.cmsDetalle.Size = New System.Drawing.Size(202, 114)
        '
        'btnDetSupervisar
        '
        Me.btnDetSupervisar.Name = "btnDetSupervisar"
        Me.btnDetSupervisar.Size = New System.Drawing.Size(201, 22)
        Me.btnDetSupervisar.Text = "Supervisar"
        '
        'btnDetAuditar
        '
        Me.btnDetAuditar.Name = "btnDetAuditar"
        Me.btnDetAuditar.Size = New System.Drawing.Size(201, 22)
        Me.btnDetAuditar.Text = "Auditar"
        '
        'btnDetModificar
        '
        Me.btnDetModificar.Name = "btnDetModificar"
        Me.btnDetModificar.Size = New System.Drawing.Size(201, 22)
        Me.btnDetModificar.Text = "Modificar"
        '
        'btnDetNotificarse
        '
        Me.btnDetNotificarse.Name = "btnDetNotificarse"
        Me.btnDetNotificarse.Size = New System.Drawing.Size(201, 22)
        Me.btnDetNotificarse.Text = "Notificarse"
        '
        'btnDetNotificarseCoordinador
        '
        Me.btnDetNotificarseCoordinador.Name = "btnDetNotificarseCoordinador"
        Me.btnDetNotificarseCoordinador.Size = New System.Drawing.Size(201, 22)
        Me.btnDetNotificarseCoordinador.Text = "Notificarse Coordinador"
        '
        'lblDetTitulo
        '
        Me.lblDetTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDetTitulo.AutoEllipsis = True
        Me.lblDetTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetTitulo.Location = New System.Drawing.Point(3, 1)
        Me.lblDetTitulo.Name = "lblDetTitulo"
        Me.lblDetTitulo.Size = New System.Drawing.Size(383, 15)
        Me.lblDetTitulo.TabIndex = 0
        Me.lblDetTitulo.Text = "Detalle"
        '
        'erpError
        '
        Me.erpError.ContainerControl = Me
        '
        'erpInfo
        '
        Me.erpInfo.ContainerControl = Me
        '
        'erpWarning
        '
        Me.erpWarning.ContainerControl = Me
        Me.erpWarning.Icon = CType(resources.GetObject("erpWarning.Icon"), System.Drawing.Icon)
        '
        'tmrDet
        '
        Me.tmrDet.Interval = 500
        '
        'colDetSup
        '
        Me.colDetSup.HeaderText = "Sup"
        Me.colDetSup.Name = "colDetSup"
        Me.colDetSup.ReadOnly = True
        Me.colDetSup.Width = 32
        '
        'colDetAudit
        '
        Me.colDetAudit.HeaderText = "Aud"
        Me.colDetAudit.Name = "colDetAudit"
        Me.colDetAudit.ReadOnly = True
        Me.colDetAudit.Width = 32
        '
        'colDetNotificaUsuario
        '
        Me.colDetNotificaUsuario.HeaderText = "Not Usu"
        Me.colDetNotificaUsuario.Name = "colDetNotificaUsuario"
        Me.colDetNotificaUsuario.ReadOnly = True
        Me.colDetNotificaUsuario.Width = 52
        '
        'ColDetNotificaCoordinador
        '
        Me.ColDetNotificaCoordinador.HeaderText = "Not Coor"
        Me.ColDetNotificaCoordinador.Name = "ColDetNotificaCoordinador"
        Me.ColDetNotificaCoordinador.ReadOnly = True
        Me.ColDetNotificaCoordinador.Width = 55
        '
        'colDetUsuario
        '
        Me.colDetUsuario.DataPropertyName = "vUsuarioBaja"
        Me.colDetUsuario.HeaderText = "Usuario"
        Me.colDetUsuario.Name = "colDetUsuario"
        Me.colDetUsuario.ReadOnly = True
        Me.colDetUsuario.Width = 68
        '
        'colDetCategoria
        '
        Me.colDetCategoria.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colDetCategoria.DataPropertyName = "vCategoriaCompletaBaja"
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDetCategoria.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDetCategoria.HeaderText = "Categoría"
        Me.colDetCategoria.Name = "colDetCategoria"
        Me.colDetCategoria.ReadOnly = True
        Me.colDetCategoria.Width = 120
        '
        'colDetFecha
        '
        Me.colDetFecha.DataPropertyName = "fechahora"
        Me.colDetFecha.HeaderText = "Fecha"
        Me.colDetFecha.Name = "colDetFecha"
        Me.colDetFecha.ReadOnly = True
        Me.colDetFecha.Width = 62
        '
        'colDetLog
        '
        Me.colDetLog.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colDetLog.DataPropertyName = "vObjetoYLog"
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDetLog.DefaultCellStyle = DataGridViewCellStyle6
        Me.colDetLog.HeaderText = "Detalle"
        Me.colDetLog.Name = "colDetLog"
        Me.colDetLog.ReadOnly = True
        Me.colDetLog.Width = 300
        '
        'colDetPuntos
        '
        Me.colDetPuntos.DataPropertyName = "vPuntos"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colDetPuntos.DefaultCellStyle = DataGridViewCellStyle7
        Me.colDetPuntos.HeaderText = "Puntos"
        Me.colDetPuntos.Name = "colDetPuntos"
        Me.colDetPuntos.ReadOnly = True
        Me.colDetPuntos.Width = 65
        '
        'colDetPuntosCotizados
        '
        Me.colDetPuntosCotizados.DataPropertyName = "vPuntosCotizados"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "C2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colDetPuntosCotizados.DefaultCellStyle = DataGridViewCellStyle8
        Me.colDetPuntosCotizados.HeaderText = "$"
        Me.colDetPuntosCotizados.Name = "colDetPuntosCotizados"
        Me.colDetPuntosCotizados.ReadOnly = True
        Me.colDetPuntosCotizados.Width = 38
        '
        'colDetSupervisado
        '
        Me.colDetSupervisado.DataPropertyName = "vSupervisadoStr"
        Me.colDetSupervisado.HeaderText = "Supervisado"
        Me.colDetSupervisado.Name = "colDetSupervisado"
        Me.colDetSupervisado.ReadOnly = True
        Me.colDetSupervisado.Width = 91
        '
        'colDetAuditado
        '
        Me.colDetAuditado.DataPropertyName = "vAuditadoStr"
        Me.colDetAuditado.HeaderText = "Auditado"
        Me.colDetAuditado.Name = "colDetAuditado"
        Me.colDetAuditado.ReadOnly = True
        Me.colDetAuditado.Width = 74
        '
        'colNotificadoUsuario
        '
        Me.colNotificadoUsuario.DataPropertyName = "vNotificadoUsuarioStr"
        Me.colNotificadoUsuario.HeaderText = "Notificado Usuario"
        Me.colNotificadoUsuario.Name = "colNotificadoUsuario"
        Me.colNotificadoUsuario.ReadOnly = True
        Me.colNotificadoUsuario.Width = 109
        '
        'colNotificadoCoordinador
        '
        Me.colNotificadoCoordinador.DataPropertyName = "vNotificadoCoordinadorStr"
        Me.colNotificadoCoordinador.HeaderText = "Notificado Coordinador"
        Me.colNotificadoCoordinador.Name = "colNotificadoCoordinador"
        Me.colNotificadoCoordinador.ReadOnly = True
        Me.colNotificadoCoordinador.Width = 128
        '
        'ColUsuarioCargaManual
        '
        Me.ColUsuarioCargaManual.DataPropertyName = "vUsuarioCargaManualStr"
        Me.ColUsuarioCargaManual.HeaderText = "Usuario Carga Manual"
        Me.ColUsuarioCargaManual.Name = "ColUsuarioCargaManual"
        Me.ColUsuarioCargaManual.ReadOnly = True
        Me.ColUsuarioCargaManual.Width = 125
        '
        'colFrmOrigen
        '
        Me.colFrmOrigen.DataPropertyName = "vFrmOrigen"
        Me.colFrmOrigen.HeaderText = "Origen"
        Me.colFrmOrigen.Name = "colFrmOrigen"
        Me.colFrmOrigen.ReadOnly = True
        Me.colFrmOrigen.Width = 63
        '
        'FrmAdministrarLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 512)
        Me.Controls.Add(Me.spcTodo)
        Me.Name = "FrmAdministrarLog"
        Me.Padding = New System.Windows.Forms.Padding(8, 5, 8, 8)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrar Operaciones"
        Me.spcTodo.Panel1.ResumeLayout(False)
        Me.spcTodo.Panel2.ResumeLayout(False)
        CType(Me.spcTodo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcTodo.ResumeLayout(False)
        Me.gbxBuscar.ResumeLayout(False)
        Me.gbxBuscar.PerformLayout()
        CType(Me.cbxBusUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcContenido.Panel1.ResumeLayout(False)
        Me.spcContenido.Panel1.PerformLayout()
        Me.spcContenido.Panel2.ResumeLayout(False)
        CType(Me.spcContenido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcContenido.ResumeLayout(False)
        Me.tlpResTotales.ResumeLayout(False)
        CType(Me.dgvResumen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsResumen.ResumeLayout(False)
        CType(Me.dgvExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpDetTotales.ResumeLayout(False)
        CType(Me.dgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsDetalle.ResumeLayout(False)
        CType(Me.erpError, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.erpInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.erpWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents spcTodo As SplitContainer
    Friend WithEvents gbxBuscar As GroupBox
    Friend WithEvents spcContenido As SplitContainer
    Friend WithEvents dgvResumen As DataGridView
    Friend WithEvents dgvDetalle As DataGridView
    Friend WithEvents btnResSupervisar As ToolStripMenuItem
    Friend WithEvents cmsResumen As ContextMenuStrip
    Friend WithEvents btnResAuditar As ToolStripMenuItem
    Friend WithEvents cmsDetalle As ContextMenuStrip
    Friend WithEvents btnDetSupervisar As ToolStripMenuItem
    Friend WithEvents btnDetAuditar As ToolStripMenuItem
    Friend WithEvents btnDetModificar As ToolStripMenuItem
    Friend WithEvents btnBuscar As Button
    Friend WithEvents lblHasta As Label
    Friend WithEvents lblDesde As Label
    Friend WithEvents lblResCant As Label
    Friend WithEvents lblResTitulo As Label
    Friend WithEvents lblDetCant As Label
    Friend WithEvents lblDetTitulo As Label
    Friend WithEvents dtpBusHasta As DateTimePicker
    Friend WithEvents dtpBusDesde As DateTimePicker
    Friend WithEvents cbxBusUsuario As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lklBusCategoria As LinkLabel
    Friend WithEvents lblBusCategorias As Label
    Friend WithEvents tlpResTotales As TableLayoutPanel
    Friend WithEvents tlpDetTotales As TableLayoutPanel
    Friend WithEvents lblResPuntosCotiz As Label
    Friend WithEvents lblResTitPuntosCotiz As Label
    Friend WithEvents lblResPuntos As Label
    Friend WithEvents lblResTitPuntos As Label
    Friend WithEvents lblResTitCant As Label
    Friend WithEvents lblDetPuntosCotiz As Label
    Friend WithEvents lblDetTitPuntosCotiz As Label
    Friend WithEvents lblDetPuntos As Label
    Friend WithEvents lblDetTitPuntos As Label
    Friend WithEvents lblDetTitCant As Label
    Friend WithEvents cbxBusTipoFecha As ComboBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents cbxBusAuditado As ComboBox
    Friend WithEvents cbxBusSupervisado As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cbxBusTipoUsuario As ComboBox
    Friend WithEvents txtBusDetalle As TextBox
    Friend WithEvents grfBuscadorDet As modTesoreria.GridFinder
    Friend WithEvents erpError As ErrorProvider
    Friend WithEvents erpInfo As ErrorProvider
    Friend WithEvents erpWarning As ErrorProvider
    Friend WithEvents cbxBusUsuarioActivo As ComboBox
    Friend WithEvents tmrDet As System.Windows.Forms.Timer
    Friend WithEvents btnResNotificarse As ToolStripMenuItem
    Friend WithEvents btnDetNotificarse As ToolStripMenuItem
    Friend WithEvents colResLstLog As DataGridViewTextBoxColumn
    Friend WithEvents colResSupervisado As DataGridViewImageColumn
    Friend WithEvents colResAuditado As DataGridViewImageColumn
    Friend WithEvents colResNotUsuario As DataGridViewImageColumn
    Friend WithEvents colResNotCoordinador As DataGridViewImageColumn
    Friend WithEvents colResUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colResCant As DataGridViewTextBoxColumn
    Friend WithEvents colResCategoria As DataGridViewTextBoxColumn
    Friend WithEvents colResPuntos As DataGridViewTextBoxColumn
    Friend WithEvents colResPuntosCotizados As DataGridViewTextBoxColumn
    Friend WithEvents btnResNotificarseCoordinador As ToolStripMenuItem
    Friend WithEvents btnDetNotificarseCoordinador As ToolStripMenuItem
    Friend WithEvents lblNotificadoCoordinador As Label
    Friend WithEvents lblNotificadoUsuario As Label
    Friend WithEvents cbxNotificadoCoordinador As ComboBox
    Friend WithEvents cbxNotificadoUsuario As ComboBox
    Friend WithEvents lblUsuario As Label
    Friend WithEvents btnExcel As Button
    ''' <summary>
    ''' This grid has its own column set, and every review state in it is a text column. Columns
    ''' added to the visible grids do not appear here unless added here too.
    ''' </summary>
    Friend WithEvents dgvExcel As DataGridView
    Friend WithEvents ColUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colCategoria As DataGridViewTextBoxColumn
    Friend WithEvents colFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColDetalle As DataGridViewTextBoxColumn
    Friend WithEvents ColPunto As DataGridViewTextBoxColumn
    Friend WithEvents colPuntosCotizados As DataGridViewTextBoxColumn
    Friend WithEvents ColSupervisado As DataGridViewTextBoxColumn
    Friend WithEvents colAuditado As DataGridViewTextBoxColumn
    Friend WithEvents colNotUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colNotifCoordinador As DataGridViewTextBoxColumn
    Friend WithEvents colUsuarioCManual As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The detail grid holds each review state twice: once as an image column and once as a text
    ''' column further right.
    ''' </summary>
    Friend WithEvents colDetSup As DataGridViewImageColumn
    Friend WithEvents colDetAudit As DataGridViewImageColumn
    Friend WithEvents colDetNotificaUsuario As DataGridViewImageColumn
    Friend WithEvents ColDetNotificaCoordinador As DataGridViewImageColumn
    Friend WithEvents colDetUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colDetCategoria As DataGridViewTextBoxColumn
    Friend WithEvents colDetFecha As DataGridViewTextBoxColumn
    Friend WithEvents colDetLog As DataGridViewTextBoxColumn
    Friend WithEvents colDetPuntos As DataGridViewTextBoxColumn
    Friend WithEvents colDetPuntosCotizados As DataGridViewTextBoxColumn
    Friend WithEvents colDetSupervisado As DataGridViewTextBoxColumn
    Friend WithEvents colDetAuditado As DataGridViewTextBoxColumn
    Friend WithEvents colNotificadoUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colNotificadoCoordinador As DataGridViewTextBoxColumn
    Friend WithEvents ColUsuarioCargaManual As DataGridViewTextBoxColumn
    Friend WithEvents colFrmOrigen As DataGridViewTextBoxColumn
End Class
