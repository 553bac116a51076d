''' <summary>Something a user may be authorized for, by name (e.g. "ELIMINAR PARAMETRO").</summary>
Public Class autorizacion : Inherits EntidadBase

    Public Property nombre As String = ""
    Public Property descripcion As String = ""
    ''' <summary>
    ''' New rows start active. When loaded, any nonzero stored number becomes True.
    ''' </summary>
    Public Property activo As Boolean = True

    Public Shared Function FillList(conn As MySqlConnection) As List(Of autorizacion)
        Return Listar(Of autorizacion)(conn, "")
    End Function

    Private _lst_UsuarioAutorizado As List(Of usuario_autorizado)
    Public Property lst_UsuarioAutorizado As List(Of usuario_autorizado)
        Get
            ' Loaded on first read with the rows whose autorizado_id equals this id. If it is read
            ' before the row is saved (id 0), it keeps the rows for 0 and is not reloaded when id
            ' changes.
            If _lst_UsuarioAutorizado Is Nothing Then _lst_UsuarioAutorizado = Listar(Of usuario_autorizado)(Conexion, "autorizado_id = @p0", id)
            Return _lst_UsuarioAutorizado
        End Get
        Set(value As List(Of usuario_autorizado))
            _lst_UsuarioAutorizado = value
        End Set
    End Property

End Class
