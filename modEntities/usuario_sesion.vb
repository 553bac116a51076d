''' <summary>One working session of a user: when it began and ended, and the machine's details in adicionales.</summary>
Public Class usuario_sesion : Inherits EntidadBase

    Public Property usuario_id As Integer
    Public Property sucursal_id As Integer
    Public Property ingreso As Date
    Public Property egreso As Date

End Class
