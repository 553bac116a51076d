''' <summary>
''' Links a user to a role. Rows are listed in full or by usuario_id, which is the query
''' usuario.lst_UsuarioRol caches. The role itself is reached through Relacion on rol_id.
''' </summary>
Public Class usuario_rol : Inherits EntidadBase

    Public Property usuario_id As Integer
    Public Property rol_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of usuario_rol)
        Return Listar(Of usuario_rol)(conn, "")
    End Function

    Public Shared Function FillListByUsuario(usuario_id As Integer, conn As MySqlConnection) As List(Of usuario_rol)
        Return Listar(Of usuario_rol)(conn, "usuario_id = @p0", usuario_id)
    End Function

    Private _Rol As rol
    Public Property Rol As rol
        Get
            Return Relacion(_Rol, rol_id)
        End Get
        Set(value As rol)
            _Rol = value
        End Set
    End Property

End Class
