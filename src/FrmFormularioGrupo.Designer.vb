<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormularioGrupo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmFormularioGrupo))
        Me.gbxFormularioGrupo = New System.Windows.Forms.GroupBox()
        Me.cbxPadres = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pbxIcono = New System.Windows.Forms.PictureBox()
        Me.cmsIcono = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnQuitarIcono = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudOrden = New System.Windows.Forms.NumericUpDown()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtObservacion = New System.Windows.Forms.TextBox()
        Me.txtToolTip = New System.Windows.Forms.TextBox()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNombre = New System.Windows.Forms.Label()
        Me.tsAutorizaciones = New System.Windows.Forms.ToolStrip()
        Me.btnAgregar = New System.Windows.Forms.ToolStripButton()
        Me.btnModificar = New System.Windows.Forms.ToolStripButton()
        Me.btnBorrar = New System.Windows.Forms.ToolStripButton()
        Me.btnGuardar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.trvGrupo = New System.Windows.Forms.TreeView()
        Me.lklFormularios = New System.Windows.Forms.LinkLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSubirG = New System.Windows.Forms.Button()
        Me.btnBajarG = New System.Windows.Forms.Button()
        Me.gbxFormularioGrupo.SuspendLayout()
        CType(Me.pbxIcono, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsIcono.SuspendLayout()
        CType(Me.nudOrden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsAutorizaciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxFormularioGrupo
        '
        Me.gbxFormularioGrupo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxFormularioGrupo.Controls.Add(Me.cbxPadres)
        Me.gbxFormularioGrupo.Controls.Add(Me.Label6)
        Me.gbxFormularioGrupo.Controls.Add(Me.Label4)
        Me.gbxFormularioGrupo.Controls.Add(Me.Label2)
        Me.gbxFormularioGrupo.Controls.Add(Me.pbxIcono)
        Me.gbxFormularioGrupo.Controls.Add(Me.Label1)
        Me.gbxFormularioGrupo.Controls.Add(Me.nudOrden)
        Me.gbxFormularioGrupo.Controls.Add(Me.txtNombre)
        Me.gbxFormularioGrupo.Controls.Add(Me.txtObservacion)
        Me.gbxFormularioGrupo.Controls.Add(Me.txtToolTip)
        Me.gbxFormularioGrupo.Controls.Add(Me.txtDescripcion)
        Me.gbxFormularioGrupo.Controls.Add(Me.Label5)
        Me.gbxFormularioGrupo.Controls.Add(Me.Label3)
        Me.gbxFormularioGrupo.Controls.Add(Me.lblNombre)
        Me.gbxFormularioGrupo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.gbxFormularioGrupo.Location = New System.Drawing.Point(12, 315)
        Me.gbxFormularioGrupo.Name = "gbxFormularioGrupo"
        Me.gbxFormularioGrupo.Size = New System.Drawing.Size(529, 227)
        Me.gbxFormularioGrupo.TabIndex = 3
        Me.gbxFormularioGrupo.TabStop = False
        Me.gbxFormularioGrupo.Text = "Formulario Grupo"
        '
        'cbxPadres
        '
        Me.cbxPadres.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxPadres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPadres.FormattingEnabled = True
        Me.cbxPadres.Location = New System.Drawing.Point(109, 132)
        Me.cbxPadres.Name = "cbxPadres"
        Me.cbxPadres.Size = New System.Drawing.Size(402, 21)
        Me.cbxPadres.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(14, 161)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Observación:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(52, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Padre:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(431, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Icono:"
        '
        'pbxIcono
        '
        Me.pbxIcono.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbxIcono.ContextMenuStrip = Me.cmsIcono
        Me.pbxIcono.Image = Global.modPermisos.My.Resources.Resources.add
        Me.pbxIcono.Location = New System.Drawing.Point(481, 99)
        Me.pbxIcono.Name = "pbxIcono"
        Me.pbxIcono.Size = New System.Drawing.Size(30, 27)
        Me.pbxIcono.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxIcono.TabIndex = 23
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
        Me.btnQuitarIcono.Image = Global.modPermisos.My.Resources.Resources.borrar
        Me.btnQuitarIcono.Name = "btnQuitarIcono"
        Me.btnQuitarIcono.Size = New System.Drawing.Size(107, 22)
        Me.btnQuitarIcono.Text = "Quitar"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(50, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Orden:"
        '
        'nudOrden
        '
        Me.nudOrden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudOrden.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nudOrden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudOrden.Location = New System.Drawing.Point(109, 103)
        Me.nudOrden.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudOrden.Name = "nudOrden"
        Me.nudOrden.Size = New System.Drawing.Size(56, 21)
        Me.nudOrden.TabIndex = 7
        '
        'txtNombre
        '
        Me.txtNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNombre.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNombre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNombre.Location = New System.Drawing.Point(109, 20)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(405, 21)
        Me.txtNombre.TabIndex = 1
        '
        'txtObservacion
        '
        Me.txtObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtObservacion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtObservacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObservacion.Location = New System.Drawing.Point(109, 159)
        Me.txtObservacion.Multiline = True
        Me.txtObservacion.Name = "txtObservacion"
        Me.txtObservacion.Size = New System.Drawing.Size(405, 43)
        Me.txtObservacion.TabIndex = 12
        '
        'txtToolTip
        '
        Me.txtToolTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtToolTip.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtToolTip.Location = New System.Drawing.Point(109, 75)
        Me.txtToolTip.Name = "txtToolTip"
        Me.txtToolTip.Size = New System.Drawing.Size(405, 21)
        Me.txtToolTip.TabIndex = 5
        '
        'txtDescripcion
        '
        Me.txtDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescripcion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtDescripcion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescripcion.Location = New System.Drawing.Point(109, 46)
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(405, 21)
        Me.txtDescripcion.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(40, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Tool Tip:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(54, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Título:"
        '
        'lblNombre
        '
        Me.lblNombre.AutoSize = True
        Me.lblNombre.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNombre.ForeColor = System.Drawing.Color.White
        Me.lblNombre.Location = New System.Drawing.Point(40, 20)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(57, 13)
        Me.lblNombre.TabIndex = 0
        Me.lblNombre.Text = "Nombre:"
        '
        'tsAutorizaciones
        '
        Me.tsAutorizaciones.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tsAutorizaciones.AutoSize = False
        Me.tsAutorizaciones.Dock = System.Windows.Forms.DockStyle.None
        Me.tsAutorizaciones.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsAutorizaciones.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAgregar, Me.btnModificar, Me.btnBorrar, Me.btnGuardar, Me.btnCancelar})
        Me.tsAutorizaciones.Location = New System.Drawing.Point(9, 287)
        Me.tsAutorizaciones.Name = "tsAutorizaciones"
        Me.tsAutorizaciones.Size = New System.Drawing.Size(538, 25)
        Me.tsAutorizaciones.TabIndex = 1
        Me.tsAutorizaciones.Text = "ToolStrip1"
        '
        'btnAgregar
        '
        Me.btnAgregar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAgregar.Image = Global.modPermisos.My.Resources.Resources.add
        Me.btnAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(69, 22)
        Me.btnAgregar.Text = "Agregar"
        '
        'btnModificar
        '
        Me.btnModificar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnModificar.Image = Global.modPermisos.My.Resources.Resources.modif
        Me.btnModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnModificar.Name = "btnModificar"
        Me.btnModificar.Size = New System.Drawing.Size(78, 22)
        Me.btnModificar.Text = "Modificar"
        '
        'btnBorrar
        '
        Me.btnBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBorrar.Image = Global.modPermisos.My.Resources.Resources.borrar
        Me.btnBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBorrar.Name = "btnBorrar"
        Me.btnBorrar.Size = New System.Drawing.Size(59, 22)
        Me.btnBorrar.Text = "Borrar"
        '
        'btnGuardar
        '
        Me.btnGuardar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGuardar.Image = Global.modPermisos.My.Resources.Resources.disk
        Me.btnGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(69, 22)
        Me.btnGuardar.Text = "Guardar"
        '
        'btnCancelar
        '
        Me.btnCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancelar.Image = Global.modPermisos.My.Resources.Resources.cross
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "Cancelar"
        '
        'trvGrupo
        '
        Me.trvGrupo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.trvGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.trvGrupo.ForeColor = System.Drawing.Color.White
        Me.trvGrupo.LineColor = System.Drawing.Color.White
        Me.trvGrupo.Location = New System.Drawing.Point(39, 12)
        Me.trvGrupo.Name = "trvGrupo"
        Me.trvGrupo.Size = New System.Drawing.Size(508, 272)
        Me.trvGrupo.TabIndex = 0
        '
        'lklFormularios
        '
        Me.lklFormularios.ActiveLinkColor = System.Drawing.Color.Cyan
        Me.lklFormularios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lklFormularios.AutoSize = True
        Me.lklFormularios.LinkColor = System.Drawing.Color.LightSteelBlue
        Me.lklFormularios.Location = New System.Drawing.Point(120, 520)
        Me.lklFormularios.Name = "lklFormularios"
        Me.lklFormularios.Size = New System.Drawing.Size(74, 13)
        Me.lklFormularios.TabIndex = 0
        Me.lklFormularios.TabStop = True
        Me.lklFormularios.Text = "Formularios"
        Me.ToolTip1.SetToolTip(Me.lklFormularios, "Administrar formularios del grupo")
        '
        'btnSubirG
        '
        Me.btnSubirG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSubirG.Location = New System.Drawing.Point(9, 88)
        Me.btnSubirG.Name = "btnSubirG"
        Me.btnSubirG.Size = New System.Drawing.Size(24, 23)
        Me.btnSubirG.TabIndex = 6
        Me.btnSubirG.Text = "^"
        Me.btnSubirG.UseVisualStyleBackColor = True
        '
        'btnBajarG
        '
        Me.btnBajarG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBajarG.Location = New System.Drawing.Point(9, 117)
        Me.btnBajarG.Name = "btnBajarG"
        Me.btnBajarG.Size = New System.Drawing.Size(24, 23)
        Me.btnBajarG.TabIndex = 5
        Me.btnBajarG.Text = "v"
        Me.btnBajarG.UseVisualStyleBackColor = True
        '
        'FrmFormularioGrupo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(553, 554)
        Me.Controls.Add(Me.lklFormularios)
        Me.Controls.Add(Me.trvGrupo)
        Me.Controls.Add(Me.tsAutorizaciones)
        Me.Controls.Add(Me.gbxFormularioGrupo)
        Me.Controls.Add(Me.btnSubirG)
        Me.Controls.Add(Me.btnBajarG)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmFormularioGrupo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grupos de Formularios"
        Me.TransparencyKey = System.Drawing.Color.White
        Me.gbxFormularioGrupo.ResumeLayout(False)
        Me.gbxFormularioGrupo.PerformLayout()
        CType(Me.pbxIcono, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsIcono.ResumeLayout(False)
        CType(Me.nudOrden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsAutorizaciones.ResumeLayout(False)
        Me.tsAutorizaciones.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxFormularioGrupo As System.Windows.Forms.GroupBox
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents txtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNombre As System.Windows.Forms.Label
    Friend WithEvents pbxIcono As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudOrden As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbxPadres As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tsAutorizaciones As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAgregar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents trvGrupo As System.Windows.Forms.TreeView
    Friend WithEvents lklFormularios As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtObservacion As System.Windows.Forms.TextBox
    Friend WithEvents txtToolTip As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmsIcono As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnQuitarIcono As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSubirG As Button
    Friend WithEvents btnBajarG As Button
End Class
