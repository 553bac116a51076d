''' <summary>
''' Links a user to a branch. Rows are listed in full or by usuario_id, which is the query
''' usuario.lst_UsuarioSucursal caches. The sucursal is reached through Relacion on sucursal_id, and
''' an assigned object is kept in _Sucursal.
''' </summary>
Public Class usuario_sucursal : Inherits EntidadBase

    Public Property usuario_id As Integer
    Public Property sucursal_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of usuario_sucursal)
        Return Listar(Of usuario_sucursal)(conn, "")
    End Function

    Public Shared Function FillListByUsuario(usuario_id As Integer, conn As MySqlConnection) As List(Of usuario_sucursal)
        Return Listar(Of usuario_sucursal)(conn, "usuario_id = @p0", usuario_id)
    End Function

    Private _Sucursal As sucursal
    Public Property Sucursal As sucursal
        Get
            Return Relacion(_Sucursal, sucursal_id)
        End Get
        Set(value As sucursal)
            _Sucursal = value
        End Set
    End Property

End Class
