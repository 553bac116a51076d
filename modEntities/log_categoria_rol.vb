''' <summary>A role that may see the log of a category.</summary>
Public Class log_categoria_rol : Inherits EntidadBase

    Public Property log_categoria_id As Integer
    Public Property rol_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of log_categoria_rol)
        Return Listar(Of log_categoria_rol)(conn, "")
    End Function

End Class
