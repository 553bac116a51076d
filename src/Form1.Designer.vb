<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.btnAdministrarFormularios = New System.Windows.Forms.Button()
        Me.btnPermisos = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.frmParametros = New System.Windows.Forms.Button()
        Me.btnRolABM = New System.Windows.Forms.Button()
        Me.btnActualizarSistema = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnFormularios = New System.Windows.Forms.Button()
        Me.btnRestriccionSeccion = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnVerTransferencias = New System.Windows.Forms.Button()
        Me.btnTraspasarAutorizaciones = New System.Windows.Forms.Button()
        Me.btnOrdenCompra = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnCargarImagenes = New System.Windows.Forms.Button()
        Me.btnMDIPrueba = New System.Windows.Forms.Button()
        Me.btnUsuariosAutorizados = New System.Windows.Forms.Button()
        Me.btnAutorizaciones = New System.Windows.Forms.Button()
        Me.btnListar = New System.Windows.Forms.Button()
        Me.btnDesconectar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDb = New System.Windows.Forms.TextBox()
        Me.btnConectar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtHost = New System.Windows.Forms.TextBox()
        Me.btnRedmineWiki = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdministrarFormularios
        '
        Me.btnAdministrarFormularios.Location = New System.Drawing.Point(6, 17)
        Me.btnAdministrarFormularios.Name = "btnAdministrarFormularios"
        Me.btnAdministrarFormularios.Size = New System.Drawing.Size(169, 23)
        Me.btnAdministrarFormularios.TabIndex = 0
        Me.btnAdministrarFormularios.Text = "Administrar Formularios"
        Me.btnAdministrarFormularios.UseVisualStyleBackColor = True
        '
        'btnPermisos
        '
        Me.btnPermisos.Location = New System.Drawing.Point(7, 46)
        Me.btnPermisos.Name = "btnPermisos"
        Me.btnPermisos.Size = New System.Drawing.Size(169, 23)
        Me.btnPermisos.TabIndex = 1
        Me.btnPermisos.Text = "Permisos"
        Me.btnPermisos.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnRedmineWiki)
        Me.GroupBox1.Controls.Add(Me.frmParametros)
        Me.GroupBox1.Controls.Add(Me.btnRolABM)
        Me.GroupBox1.Controls.Add(Me.btnActualizarSistema)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.btnFormularios)
        Me.GroupBox1.Controls.Add(Me.btnRestriccionSeccion)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.btnVerTransferencias)
        Me.GroupBox1.Controls.Add(Me.btnTraspasarAutorizaciones)
        Me.GroupBox1.Controls.Add(Me.btnOrdenCompra)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.btnCargarImagenes)
        Me.GroupBox1.Controls.Add(Me.btnMDIPrueba)
        Me.GroupBox1.Controls.Add(Me.btnUsuariosAutorizados)
        Me.GroupBox1.Controls.Add(Me.btnAutorizaciones)
        Me.GroupBox1.Controls.Add(Me.btnListar)
        Me.GroupBox1.Controls.Add(Me.btnPermisos)
        Me.GroupBox1.Controls.Add(Me.btnAdministrarFormularios)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(8, 158)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(629, 325)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'frmParametros
        '
        Me.frmParametros.Location = New System.Drawing.Point(266, 279)
        Me.frmParametros.Name = "frmParametros"
        Me.frmParametros.Size = New System.Drawing.Size(79, 22)
        Me.frmParametros.TabIndex = 11
        Me.frmParametros.Text = "Parametros"
        Me.frmParametros.UseVisualStyleBackColor = True
        '
        'btnRolABM
        '
        Me.btnRolABM.Location = New System.Drawing.Point(181, 278)
        Me.btnRolABM.Name = "btnRolABM"
        Me.btnRolABM.Size = New System.Drawing.Size(79, 22)
        Me.btnRolABM.TabIndex = 11
        Me.btnRolABM.Text = "Rol ABM"
        Me.btnRolABM.UseVisualStyleBackColor = True
        '
        'btnActualizarSistema
        '
        Me.btnActualizarSistema.Location = New System.Drawing.Point(183, 250)
        Me.btnActualizarSistema.Name = "btnActualizarSistema"
        Me.btnActualizarSistema.Size = New System.Drawing.Size(168, 22)
        Me.btnActualizarSistema.TabIndex = 10
        Me.btnActualizarSistema.Text = "Actualizar Sistema"
        Me.btnActualizarSistema.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(184, 162)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(166, 23)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "Permiso Punto Venta "
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(184, 191)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(166, 23)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "Usuario Rol Formulario"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(184, 133)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(166, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "test"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(183, 105)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(166, 23)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Proyectos"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnFormularios
        '
        Me.btnFormularios.Location = New System.Drawing.Point(181, 75)
        Me.btnFormularios.Name = "btnFormularios"
        Me.btnFormularios.Size = New System.Drawing.Size(168, 23)
        Me.btnFormularios.TabIndex = 5
        Me.btnFormularios.Text = "Formularios"
        Me.btnFormularios.UseVisualStyleBackColor = True
        '
        'btnRestriccionSeccion
        '
        Me.btnRestriccionSeccion.Location = New System.Drawing.Point(181, 46)
        Me.btnRestriccionSeccion.Name = "btnRestriccionSeccion"
        Me.btnRestriccionSeccion.Size = New System.Drawing.Size(168, 23)
        Me.btnRestriccionSeccion.TabIndex = 5
        Me.btnRestriccionSeccion.Text = "Restriccion Seccion"
        Me.btnRestriccionSeccion.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(181, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(168, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Rol Restriccion"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnVerTransferencias
        '
        Me.btnVerTransferencias.Location = New System.Drawing.Point(182, 221)
        Me.btnVerTransferencias.Name = "btnVerTransferencias"
        Me.btnVerTransferencias.Size = New System.Drawing.Size(168, 23)
        Me.btnVerTransferencias.TabIndex = 4
        Me.btnVerTransferencias.Text = "Ver Transf Autoriz"
        Me.btnVerTransferencias.UseVisualStyleBackColor = True
        '
        'btnTraspasarAutorizaciones
        '
        Me.btnTraspasarAutorizaciones.Location = New System.Drawing.Point(8, 278)
        Me.btnTraspasarAutorizaciones.Name = "btnTraspasarAutorizaciones"
        Me.btnTraspasarAutorizaciones.Size = New System.Drawing.Size(168, 23)
        Me.btnTraspasarAutorizaciones.TabIndex = 4
        Me.btnTraspasarAutorizaciones.Text = "Traspasar Autorizaciones"
        Me.btnTraspasarAutorizaciones.UseVisualStyleBackColor = True
        '
        'btnOrdenCompra
        '
        Me.btnOrdenCompra.Location = New System.Drawing.Point(8, 249)
        Me.btnOrdenCompra.Name = "btnOrdenCompra"
        Me.btnOrdenCompra.Size = New System.Drawing.Size(168, 23)
        Me.btnOrdenCompra.TabIndex = 4
        Me.btnOrdenCompra.Text = "Orden de Compra"
        Me.btnOrdenCompra.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 220)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Formulario Grupo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnCargarImagenes
        '
        Me.btnCargarImagenes.Location = New System.Drawing.Point(8, 191)
        Me.btnCargarImagenes.Name = "btnCargarImagenes"
        Me.btnCargarImagenes.Size = New System.Drawing.Size(168, 23)
        Me.btnCargarImagenes.TabIndex = 2
        Me.btnCargarImagenes.Text = "Cargar Imágenes"
        Me.btnCargarImagenes.UseVisualStyleBackColor = True
        '
        'btnMDIPrueba
        '
        Me.btnMDIPrueba.Location = New System.Drawing.Point(8, 162)
        Me.btnMDIPrueba.Name = "btnMDIPrueba"
        Me.btnMDIPrueba.Size = New System.Drawing.Size(168, 23)
        Me.btnMDIPrueba.TabIndex = 2
        Me.btnMDIPrueba.Text = "MDI Prueba"
        Me.btnMDIPrueba.UseVisualStyleBackColor = True
        '
        'btnUsuariosAutorizados
        '
        Me.btnUsuariosAutorizados.Location = New System.Drawing.Point(8, 133)
        Me.btnUsuariosAutorizados.Name = "btnUsuariosAutorizados"
        Me.btnUsuariosAutorizados.Size = New System.Drawing.Size(168, 23)
        Me.btnUsuariosAutorizados.TabIndex = 2
        Me.btnUsuariosAutorizados.Text = "Usuarios Autorizados"
        Me.btnUsuariosAutorizados.UseVisualStyleBackColor = True
        '
        'btnAutorizaciones
        '
        Me.btnAutorizaciones.Location = New System.Drawing.Point(8, 104)
        Me.btnAutorizaciones.Name = "btnAutorizaciones"
        Me.btnAutorizaciones.Size = New System.Drawing.Size(168, 23)
        Me.btnAutorizaciones.TabIndex = 2
        Me.btnAutorizaciones.Text = "Autorizaciones"
        Me.btnAutorizaciones.UseVisualStyleBackColor = True
        '
        'btnListar
        '
        Me.btnListar.Location = New System.Drawing.Point(8, 75)
        Me.btnListar.Name = "btnListar"
        Me.btnListar.Size = New System.Drawing.Size(168, 23)
        Me.btnListar.TabIndex = 2
        Me.btnListar.Text = "Listar"
        Me.btnListar.UseVisualStyleBackColor = True
        '
        'btnDesconectar
        '
        Me.btnDesconectar.Enabled = False
        Me.btnDesconectar.Location = New System.Drawing.Point(112, 116)
        Me.btnDesconectar.Name = "btnDesconectar"
        Me.btnDesconectar.Size = New System.Drawing.Size(96, 23)
        Me.btnDesconectar.TabIndex = 22
        Me.btnDesconectar.Text = "DESCONECTAR"
        Me.btnDesconectar.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Password"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(75, 90)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(133, 20)
        Me.txtPass.TabIndex = 20
        Me.txtPass.Text = "<PASSWORD>"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "User"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(75, 64)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(133, 20)
        Me.txtUser.TabIndex = 18
        Me.txtUser.Text = "demo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Database"
        '
        'txtDb
        '
        Me.txtDb.Location = New System.Drawing.Point(75, 38)
        Me.txtDb.Name = "txtDb"
        Me.txtDb.Size = New System.Drawing.Size(133, 20)
        Me.txtDb.TabIndex = 16
        Me.txtDb.Text = "demo"
        '
        'btnConectar
        '
        Me.btnConectar.Location = New System.Drawing.Point(30, 116)
        Me.btnConectar.Name = "btnConectar"
        Me.btnConectar.Size = New System.Drawing.Size(76, 23)
        Me.btnConectar.TabIndex = 15
        Me.btnConectar.Text = "CONECTAR"
        Me.btnConectar.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Host"
        '
        'txtHost
        '
        Me.txtHost.Location = New System.Drawing.Point(75, 12)
        Me.txtHost.Name = "txtHost"
        Me.txtHost.Size = New System.Drawing.Size(133, 20)
        Me.txtHost.TabIndex = 13
        Me.txtHost.Text = "192.168.10.177"
        '
        'btnRedmineWiki
        '
        Me.btnRedmineWiki.Location = New System.Drawing.Point(365, 18)
        Me.btnRedmineWiki.Name = "btnRedmineWiki"
        Me.btnRedmineWiki.Size = New System.Drawing.Size(122, 22)
        Me.btnRedmineWiki.TabIndex = 12
        Me.btnRedmineWiki.Text = "Redmine Wiki"
        Me.btnRedmineWiki.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(649, 483)
        Me.Controls.Add(Me.btnDesconectar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtHost)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnConectar)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.txtDb)
        Me.Controls.Add(Me.Label2)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Test"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdministrarFormularios As Button
    Friend WithEvents btnPermisos As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnListar As Button
    Friend WithEvents btnDesconectar As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPass As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtUser As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDb As TextBox
    Friend WithEvents btnConectar As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtHost As TextBox
    Friend WithEvents btnAutorizaciones As Button
    Friend WithEvents btnUsuariosAutorizados As Button
    Friend WithEvents btnMDIPrueba As Button
    Friend WithEvents btnCargarImagenes As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents btnOrdenCompra As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents btnRestriccionSeccion As Button
    Friend WithEvents btnFormularios As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents btnTraspasarAutorizaciones As Button
    Friend WithEvents btnVerTransferencias As Button
    Friend WithEvents btnActualizarSistema As Button
    Friend WithEvents btnRolABM As Button
    Friend WithEvents frmParametros As Button
    Friend WithEvents btnRedmineWiki As Button
End Class
