''' <summary>A supplier category; proveedor_categoria_padre_id is the parent (0 = top level).</summary>
Public Class proveedor_categoria : Inherits EntidadBase

    Public Property descripcion As String
    Public Property proveedor_categoria_padre_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of proveedor_categoria)
        Return Listar(Of proveedor_categoria)(conn, "")
    End Function

End Class
