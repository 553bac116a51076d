''' <summary>A cash register.</summary>
Public Class caja : Inherits EntidadBase

    Public Property nombre As String

End Class
