Imports modEntities

''' <summary>Opening the screen on one user's row (frmUsuarioRolForm's "Adminsitrar Roles").</summary>
Partial Class FrmCambiarRolSucursal

    Private usuarioInicial As usuario

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>sistema (e.g. "ERP") selects nothing: roles are not kept per system.</summary>
    Public Sub New(usuario As usuario, sistema As String)
        InitializeComponent()
        usuarioInicial = usuario
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If usuarioInicial Is Nothing Then Exit Sub
        Dim i = bgsUsuario.List.Cast(Of usuario).ToList.FindIndex(Function(u) u.id = usuarioInicial.id)
        ' Only active users are listed; an inactive one is put first so it is the one edited.
        If i < 0 Then
            bgsUsuario.Insert(0, usuarioInicial)
            i = 0
        End If
        bgsUsuario.Position = i
    End Sub

End Class
