''' <summary>A category of the log, in a tree: log_categoria_padre_id is the parent (0 at the root).</summary>
Public Class log_categoria : Inherits EntidadBase

    Public Property log_categoria_padre_id As Integer
    Public Property descripcion As String = ""
    Public Property orden As Integer
    ''' <summary>
    ''' A retired category; the display texts add " (BAJA)" after it.
    ''' </summary>
    Public Property baja As Boolean

    Public Shared Function FillList(conn As MySqlConnection) As List(Of log_categoria)
        Return Listar(Of log_categoria)(conn, "")
    End Function

    ''' <summary>How many log rows have this category.</summary>
    Public Shared Function getCantLogsRegistrados(conn As MySqlConnection, log_categoria_id As Integer) As Integer
        ' Counts with a direct query on the open connection passed in, with no transaction
        ' attached to the command.
        Using cmd As New MySqlCommand("SELECT COUNT(*) FROM log WHERE log_categoria_id = @p0", conn)
            cmd.Parameters.AddWithValue("@p0", log_categoria_id)
            ' ExecuteScalar returns COUNT(*) as a 64-bit value; CInt narrows it to Integer.
            Return CInt(cmd.ExecuteScalar())
        End Using
    End Function

    Private _LogCategoriaPadre As log_categoria
    Public Property LogCategoriaPadre As log_categoria
        Get
            Return Relacion(_LogCategoriaPadre, log_categoria_padre_id)
        End Get
        Set(value As log_categoria)
            _LogCategoriaPadre = value
        End Set
    End Property

    ''' <summary>The direct children.</summary>
    Private _lstLogCategoria As List(Of log_categoria)
    Public Property lstLogCategoria As List(Of log_categoria)
        Get
            ' A category with id 0 gets an empty list without querying, since asking for parent 0
            ' would return the root categories instead; a stored category loads its children by
            ' parent id on first read.
            If _lstLogCategoria Is Nothing Then _lstLogCategoria = If(id = 0, New List(Of log_categoria), Listar(Of log_categoria)(Conexion, "log_categoria_padre_id = @p0", id))
            Return _lstLogCategoria
        End Get
        Set(value As List(Of log_categoria))
            _lstLogCategoria = value
        End Set
    End Property

    Private _lstLogCategoriaRol As List(Of log_categoria_rol)
    Public Property lstLogCategoriaRol As List(Of log_categoria_rol)
        Get
            If _lstLogCategoriaRol Is Nothing Then _lstLogCategoriaRol = Listar(Of log_categoria_rol)(Conexion, "log_categoria_id = @p0", id)
            Return _lstLogCategoriaRol
        End Get
        Set(value As List(Of log_categoria_rol))
            _lstLogCategoriaRol = value
        End Set
    End Property

    ''' <summary>Every descendant: children, their children, and so on.</summary>
    Public ReadOnly Property vLstHijosRecursivos As List(Of log_categoria)
        Get
            ' Depth-first: each child comes right before its own descendants, e.g. children A
            ' (with child A1) and B give A, A1, B. Each level reads through lstLogCategoria, so
            ' every category not loaded yet costs one query.
            Return lstLogCategoria.SelectMany(Function(h) {h}.Concat(h.vLstHijosRecursivos)).ToList
        End Get
    End Property

    Public ReadOnly Property vOrdenDescripcionBaja As String
        Get
            ' E.g. orden 3, descripcion ROLES, retired: "3 - ROLES (BAJA)".
            Return orden & " - " & descripcion & If(baja, " (BAJA)", "")
        End Get
    End Property

    ''' <summary>The path from the root, e.g. "ROLES > MODIFICACION ROL".</summary>
    Public ReadOnly Property vDescripcionCompleta As String
        Get
            ' Recurses through LogCategoriaPadre until a category whose parent id is 0 or less;
            ' each level adds " > " and its own description.
            Return If(log_categoria_padre_id > 0, LogCategoriaPadre.vDescripcionCompleta & " > ", "") & descripcion
        End Get
    End Property

End Class
