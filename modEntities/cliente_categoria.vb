''' <summary>A client category; cliente_categoria_padre_id is the parent (0 = top level).</summary>
Public Class cliente_categoria : Inherits EntidadBase

    Public Property descripcion As String
    Public Property cliente_categoria_padre_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of cliente_categoria)
        Return Listar(Of cliente_categoria)(conn, "")
    End Function

End Class
