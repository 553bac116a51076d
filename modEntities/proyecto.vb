''' <summary>
''' Holds a project name; FillList lists project rows with an empty condition.
''' </summary>
Public Class proyecto : Inherits EntidadBase

    Public Property nombre As String

    Public Shared Function FillList(conn As MySqlConnection) As List(Of proyecto)
        Return Listar(Of proyecto)(conn, "")
    End Function

End Class
