''' <summary>A role. Its adicionales hold PERMISOS, es_web, administrarRoles and administrarSucursales.</summary>
Public Class rol : Inherits EntidadBase

    Public Property nombre As String

    Public Property adicionales As String
        Get
            Return Adicional.ToString
        End Get
        Set(value As String)
            Adicional = New adicional(value)
        End Set
    End Property

    Public Sub FillByrol(idRol As Integer, conn As MySqlConnection)
        Llenar(idRol, conn)
    End Sub

    Public Shared Function FillList(conn As MySqlConnection) As List(Of rol)
        Return Listar(Of rol)(conn, "")
    End Function

    Public ReadOnly Property v_esWeb As Boolean
        Get
            Return getAdicional("es_web") = "1"
        End Get
    End Property

End Class
