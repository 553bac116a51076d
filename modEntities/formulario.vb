''' <summary>A screen of the program: nombre_form is its class name, detalle its menu text.</summary>
Public Class formulario : Inherits EntidadBase

    Public Property formulario_grupo_id As Integer
    Public Property proyecto_id As Integer
    Public Property nombre_form As String
    Public Property detalle As String
    Public Property observacion As String
    Public Property tooltip As String
    Public Property orden As Integer
    Public Property icono As Byte()

    Public Shared Function FillList(conn As MySqlConnection) As List(Of formulario)
        Return Listar(Of formulario)(conn, "")
    End Function

    ''' <summary>
    ''' Roles given this screen, queried by formulario_id on first read and kept until the setter
    ''' replaces the list.
    ''' </summary>
    Private _lst_FormularioRol As List(Of formulario_rol)
    Public Property lst_FormularioRol As List(Of formulario_rol)
        Get
            If _lst_FormularioRol Is Nothing Then _lst_FormularioRol = Listar(Of formulario_rol)(Conexion, "formulario_id = @p0", id)
            Return _lst_FormularioRol
        End Get
        Set(value As List(Of formulario_rol))
            _lst_FormularioRol = value
        End Set
    End Property

    ''' <summary>The constructor arguments of the screen, in order.</summary>
    Private _lst_FormularioArgumento As List(Of formulario_argumento)
    Public Property lst_FormularioArgumento As List(Of formulario_argumento)
        Get
            ' Queried by formulario_id on first read and kept; assigning Nothing makes the next
            ' read query again.
            If _lst_FormularioArgumento Is Nothing Then _lst_FormularioArgumento = Listar(Of formulario_argumento)(Conexion, "formulario_id = @p0", id)
            Return _lst_FormularioArgumento
        End Get
        Set(value As List(Of formulario_argumento))
            _lst_FormularioArgumento = value
        End Set
    End Property

    ''' <summary>
    ''' Cache fields handed to Relacion by the group and project display properties below.
    ''' </summary>
    Private _FormularioGrupo As formulario_grupo
    Private _Proyecto As proyecto

    Public ReadOnly Property v_FormularioGrupo As String
        Get
            ' A formulario_grupo_id of 0 or less means no group and yields empty text without any
            ' lookup; otherwise the group's full path is returned, e.g. "Seguridad / Usuarios y
            ' roles".
            Return If(formulario_grupo_id > 0, Relacion(_FormularioGrupo, formulario_grupo_id).v_DescripcionCompleta, "")
        End Get
    End Property

    ''' <summary>"Grupo / Subgrupo - Título", or only the title for a screen of no group.</summary>
    Public ReadOnly Property v_GrupoYFormulario As String
        Get
            Return If(formulario_grupo_id > 0, v_FormularioGrupo & " - ", "") & detalle
        End Get
    End Property

    Public ReadOnly Property v_Proyecto As String
        Get
            ' Same pattern as the group: a proyecto_id of 0 or less gives an empty name instead of
            ' a lookup.
            Return If(proyecto_id > 0, Relacion(_Proyecto, proyecto_id).nombre, "")
        End Get
    End Property

    Public ReadOnly Property v_argumentos As String
        Get
            ' Arguments whose EstadoFila is "D" are left out; e.g. arguments
            ' ClsVariablesSesion.Instancia and True, both kept, give
            ' "ClsVariablesSesion.Instancia, True".
            Return String.Join(", ", lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D"c).Select(Function(a) a.argumento))
        End Get
    End Property

End Class
