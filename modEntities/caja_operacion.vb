''' <summary>One opening of a cash register, from apertura until cierre (empty while open).</summary>
Public Class caja_operacion : Inherits EntidadBase

    Public Property caja_id As Integer
    Public Property apertura As Date
    Public Property cierre As Date

    Private _Caja As caja
    Public ReadOnly Property Caja As caja
        Get
            Return Relacion(_Caja, caja_id)
        End Get
    End Property

    Public ReadOnly Property vCerrada As Boolean
        Get
            Return cierre <> Date.MinValue
        End Get
    End Property

End Class
