''' <summary>A client or supplier, as the business documents name it.</summary>
Public Class entidad : Inherits EntidadBase

    Public Property ApeyNom As String

End Class
