''' <summary>A role. Its adicionales hold PERMISOS, es_web, administrarRoles and administrarSucursales.</summary>
Public Class rol : Inherits EntidadBase

    Public Property nombre As String

    Public Sub FillByrol(idRol As Integer, conn As MySqlConnection)
        Llenar(idRol, conn)
    End Sub

    Public Shared Function FillList(conn As MySqlConnection) As List(Of rol)
        Return Listar(Of rol)(conn, "")
    End Function

    Private _lst_FormularioRol As List(Of formulario_rol)
    Public Property lst_FormularioRol As List(Of formulario_rol)
        Get
            ' Screens of this role, queried by rol_id on first read and kept until the setter
            ' replaces the list.
            If _lst_FormularioRol Is Nothing Then _lst_FormularioRol = Listar(Of formulario_rol)(Conexion, "rol_id = @p0", id)
            Return _lst_FormularioRol
        End Get
        Set(value As List(Of formulario_rol))
            _lst_FormularioRol = value
        End Set
    End Property

    Public ReadOnly Property v_esWeb As Boolean
        Get
            ' Only the text "1" from the es_web extra counts as web; any other returned value
            ' gives False.
            Return getAdicional("es_web") = "1"
        End Get
    End Property

End Class
