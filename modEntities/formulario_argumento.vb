''' <summary>A constructor argument of a screen: "ClsVariablesSesion.Instancia", "True", "False", "Nothing" or a text.</summary>
Public Class formulario_argumento : Inherits EntidadBase

    Public Property formulario_id As Integer
    Public Property argumento As String

    Public Shared Function FillList(conn As MySqlConnection) As List(Of formulario_argumento)
        Return Listar(Of formulario_argumento)(conn, "")
    End Function

End Class
