''' <summary>A menu group; formulario_grupo_id is the parent group (0 = top level).</summary>
Public Class formulario_grupo : Inherits EntidadBase

    Public Property formulario_grupo_id As Integer
    Public Property nombre As String = ""
    Public Property descripcion As String
    Public Property observacion As String
    Public Property tooltip As String
    Public Property orden As Integer
    Public Property icono As Byte()

    Public Shared Function FillList(conn As MySqlConnection) As List(Of formulario_grupo)
        Return Listar(Of formulario_grupo)(conn, "")
    End Function

    Private _lstFormulario As List(Of formulario)
    Public Property lstFormulario As List(Of formulario)
        Get
            ' Screens of this group, queried by formulario_grupo_id on first read and kept until
            ' the setter replaces the list.
            If _lstFormulario Is Nothing Then _lstFormulario = Listar(Of formulario)(Conexion, "formulario_grupo_id = @p0", id)
            Return _lstFormulario
        End Get
        Set(value As List(Of formulario))
            _lstFormulario = value
        End Set
    End Property

    Private _Padre As formulario_grupo
    ''' <summary>The descriptions from the top group down, e.g. "Seguridad / Usuarios y roles".</summary>
    Public ReadOnly Property v_DescripcionCompleta As String
        Get
            ' Recurses up through the parent ids, putting each ancestor's path and " / " before
            ' the description; a group with parent 0 ends the recursion. E.g. "Usuarios y roles"
            ' under the top group "Seguridad" gives "Seguridad / Usuarios y roles".
            Return If(formulario_grupo_id > 0, Relacion(_Padre, formulario_grupo_id).v_DescripcionCompleta & " / ", "") & descripcion
        End Get
    End Property

End Class
