Imports modEntities
Imports modEstilos

''' <summary>
''' A role's name, permissions and users: read only, or (confirmar) the delete confirmation,
''' where Aceptar returns OK.
''' </summary>
Public Class popUpRol

    Private rol As rol

    Public Sub New(rol As rol, confirmar As Boolean)
        InitializeComponent()
        Me.rol = rol
        ' Only with confirmar are the question and Aceptar made visible and the close button
        ' relabelled, turning the read-only view into a delete prompt.
        If confirmar Then
            Text = "Eliminar Rol"
            lblPregunta.Visible = True
            btnAceptar.Visible = True
            btnCancelar.Text = "&Cancelar"
        End If
    End Sub

    Private Sub popUpRol_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        txtRol.Text = rol.nombre
        ' Empty entries of the PERMISOS adicional are dropped before listing.
        lstPermisos.DataSource = rol.getAdicionales("PERMISOS").Where(Function(p) p <> "").ToList
        ' Users are reached through the Usuario_Roles links to this role's id and shown as
        ' "usuario - ApeyNom", sorted. A link to an id absent from lst_Usuario shows nothing.
        Dim ids = ClsEnumerados.Instancia.Usuario_Roles.Where(Function(ur) ur.rol_id = rol.id).Select(Function(ur) ur.usuario_id).ToList
        lstUsuarios.DataSource = ClsEnumerados.Instancia.lst_Usuario.Where(Function(u) ids.Contains(u.id)).Select(Function(u) u.usuario & " - " & u.ApeyNom).OrderBy(Function(s) s).ToList
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Close is called as well, because setting DialogResult alone doesn't close a form shown
        ' modelessly.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
