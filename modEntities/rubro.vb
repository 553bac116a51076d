''' <summary>A line of business; its adicional log_categoria lists log_categoria ids.</summary>
Public Class rubro : Inherits EntidadBase

    Public Property nombre As String

    Public Shared Function FillList(conn As MySqlConnection) As List(Of rubro)
        Return Listar(Of rubro)(conn, "")
    End Function

End Class
