''' <summary>A section of a screen that a role can be restricted from; nombre is the key the code checks.</summary>
Public Class rol_restriccion_seccion : Inherits EntidadBase

    Public Property formulario_id As Integer
    Public Property nombre As String
    Public Property descripcion As String

    Public Shared Function FillList(conn As MySqlConnection) As List(Of rol_restriccion_seccion)
        Return Listar(Of rol_restriccion_seccion)(conn, "")
    End Function

    Private _Formulario As formulario
    Public ReadOnly Property v_Formulario As String
        Get
            Return Relacion(_Formulario, formulario_id).nombre_form
        End Get
    End Property

End Class
