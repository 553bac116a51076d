''' <summary>A screen given to a role.</summary>
Public Class formulario_rol : Inherits EntidadBase

    ''' <summary>
    ''' Link row joining a screen and a role by their ids.
    ''' </summary>
    Public Property formulario_id As Integer
    Public Property rol_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of formulario_rol)
        Return Listar(Of formulario_rol)(conn, "")
    End Function

    Private _Formulario As formulario
    ''' <summary>
    ''' The setter only stores the object; formulario_id stays as it was.
    ''' </summary>
    Public Property Formulario As formulario
        Get
            Return Relacion(_Formulario, formulario_id)
        End Get
        Set(value As formulario)
            _Formulario = value
        End Set
    End Property

End Class
