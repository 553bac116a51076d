' Serves as a launcher and connection panel for the rest of the program. At construction it fills
' the connection text boxes from My.Settings. The connect button saves those values, copies them
' into ClsVariablesSesion, loads a branch, a user and a company through the session instance's
' connection, and then enables GroupBox1. The disconnect button closes that connection and swaps
' the button states back. Most other buttons open a form non-modally, some passing
' ClsVariablesSesion.Instancia.
Imports Redmine.Net.Api
Imports modRecursos.FuncionesString
Imports modEntities
Imports modEntities.ClsEnumerados

Public Class Form1

#Region "Inicializador"
    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        With My.Settings
            txtHost.Text = .host
            txtDb.Text = .db
            txtUser.Text = .user
            txtPass.Text = .pass
        End With
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub
#End Region

#Region "Eventos"
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
#End Region

    Private Sub btnConectar_Click(sender As Object, e As EventArgs) Handles btnConectar.Click
        Try
            With My.Settings
                .host = txtHost.Text
                .db = txtDb.Text
                .user = txtUser.Text
                .pass = txtPass.Text
                .Save()
                ' The credentials reach the session shared fields only after Save, and before the
                ' lookups below, which take their connection from
                ' ClsVariablesSesion.Instancia.getConn.
                ClsVariablesSesion.DbDomain = .host
                ClsVariablesSesion.Db = .db
                ClsVariablesSesion.DbUser = .user
                ClsVariablesSesion.DbPass = .pass
            End With
            Try
                ' Branch 3 and user 1 are fixed ids. The company lookup must follow the branch
                ' lookup because it reads Sucursal.empresa_id from it.
                ClsVariablesSesion.Instancia.Sucursal.FillBysucursal(3, ClsVariablesSesion.Instancia.getConn)
                ClsVariablesSesion.Instancia.Usuario.FillByUsuario(1, ClsVariablesSesion.Instancia.getConn)
                ClsVariablesSesion.Instancia.Empresa.FillByempresa(ClsVariablesSesion.Instancia.Sucursal.empresa_id, ClsVariablesSesion.Instancia.getConn)
            Catch ex As Exception
                MessageBox.Show("No pude buscar " & ex.Message)
            End Try

            ' These lines run only if saving the settings and the inner block complete. An
            ' exception from the settings part jumps to the outer catch and leaves the button
            ' states unchanged.
            GroupBox1.Enabled = True
            btnConectar.Enabled = False
            btnDesconectar.Enabled = True
        Catch ex As Exception
            MessageBox.Show("No se pudo abrir la conexion " & ex.Message)
        End Try
    End Sub

    Private Sub btnDesconectar_Click(sender As Object, e As EventArgs) Handles btnDesconectar.Click
        ' Closing the connection does not clear the ClsVariablesSesion fields. The next connect
        ' simply overwrites them.
        ClsVariablesSesion.Instancia.getConn.Close()
        GroupBox1.Enabled = False
        btnConectar.Enabled = True
        btnDesconectar.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnAdministrarFormularios.Click
        Dim NewFrm As New FrmAdmForms
        NewFrm.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnPermisos.Click
        Dim NewFrm As New FrmCambiarRolSucursal
        NewFrm.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnListar.Click
        Dim forms As New List(Of String)
        ' The session user's id is overwritten with 3 before the permission query, so the query
        ' uses that id whatever user was loaded at connect.
        ClsVariablesSesion.Instancia.Usuario.id = 3
        forms = ClsPermisos.Instancia.FormulariosPermitidos(ClsVariablesSesion.Instancia)
    End Sub

    Private Sub btnAutorizaciones_Click(sender As Object, e As EventArgs) Handles btnAutorizaciones.Click
        Dim NewFrm As New FrmAutorizacion
        NewFrm.Show()
    End Sub

    Private Sub btnUsuariosAutorizados_Click(sender As Object, e As EventArgs) Handles btnUsuariosAutorizados.Click
        Dim NewFrm As New FrmUsuariosAutorizados
        NewFrm.Show()
    End Sub


    Private Sub btnMDIPrueba_Click(sender As Object, e As EventArgs) Handles btnMDIPrueba.Click
        Dim NewFrm As New MDIPrueba
        NewFrm.Show()
    End Sub

    Private Sub btnCargarImagenes_Click(sender As Object, e As EventArgs) Handles btnCargarImagenes.Click
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim NewFrm As New FrmFormularioGrupo
        NewFrm.Show()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Dim NewFrm As New FrmRolRestriccion
        NewFrm.Show()
    End Sub

    Private Sub btnRestriccionSeccion_Click(sender As Object, e As EventArgs) Handles btnRestriccionSeccion.Click
        Dim NewFrm As New FrmRolRestriccionSeccion
        NewFrm.Show()
    End Sub

    Private Sub btnFormularios_Click(sender As Object, e As EventArgs) Handles btnFormularios.Click
        Dim NewFrm As New FrmFormulario
        NewFrm.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim NewFrm As New FrmProyectos
        NewFrm.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim NewFrm As New frmUsuarioRolForm(ClsVariablesSesion.Instancia)
        NewFrm.Show()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

    End Sub

    Private Sub btnTraspasarAutorizaciones_Click(sender As Object, e As EventArgs) Handles btnTraspasarAutorizaciones.Click
        Dim NewFrm As New FrmTransferirAutorizaciones
        NewFrm.Show()
    End Sub

    Private Sub btnVerTransferencias_Click(sender As Object, e As EventArgs) Handles btnVerTransferencias.Click
        ' Yes passes True and No passes False as the second constructor argument. Both branches
        ' open the same form type with the session instance.
        If MessageBox.Show("¿Ver todas?", "Modo", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim NewFrm As New FrmTransferirAutorizaciones(ClsVariablesSesion.Instancia, True)
            NewFrm.Show()
        Else
            Dim NewFrm As New FrmTransferirAutorizaciones(ClsVariablesSesion.Instancia, False)
            NewFrm.Show()
        End If
    End Sub

    Private Sub btnActualizarSistema_Click(sender As Object, e As EventArgs) Handles btnActualizarSistema.Click
        Dim frmVer As New FrmVersion(ClsVariablesSesion.Instancia, "1.0.17.16")
        ' ShowDialog blocks until the version form closes, and its result is read only on OK.
        If frmVer.ShowDialog() = DialogResult.OK Then
            ' Tag is an Object converted implicitly to Integer. The dialog must therefore leave a
            ' numeric value in Tag when it returns OK, or the conversion throws.
            Dim VERSION As Integer = frmVer.Tag
            MessageBox.Show(VERSION, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnRolABM_Click(sender As Object, e As EventArgs) Handles btnRolABM.Click
        Dim NewFrm As New FrmRoles
        NewFrm.Show()
    End Sub
    Private Sub frmParametros_Click(sender As Object, e As EventArgs) Handles frmParametros.Click
        ' The single string argument is passed to the parameter form exactly as written, pipe
        ' included.
        Dim NewFrm As New FrmParametro("MARCACION | REPORTES")
        NewFrm.Show()
    End Sub

    Private Sub btnRedmineWiki_Click(sender As Object, e As EventArgs) Handles btnRedmineWiki.Click
        Dim redminr As New modRedmine.ClsRedmine
        ' Each setting is read with parametro.GetValor, passing a key, a second value, a
        ' description and Acceso.Administrador, and the result is stored on the new ClsRedmine
        ' instance.
        redminr.HostRedmine = parametro.GetValor("HostRedime", "http://redmine.example/", "", Acceso.Administrador)
        redminr.apiKeyRedmine = parametro.GetValor("apiKeyRedmine", "<REDMINE_API_KEY>", "", Acceso.Administrador)
        ' The project identifier is passed and stored as a string, not a number.
        redminr.ProjectID = parametro.GetValor("ProjectID", "10", "Identificador del Proyecto", Acceso.Administrador)
    End Sub
End Class
