''' <summary>
''' Lists read from the database once and kept for the whole program. Setting a list to Nothing
''' makes its next read load it again.
''' </summary>
Public Class ClsEnumerados

    ''' <summary>Access levels; a smaller value is a higher level (Total is the highest).</summary>
    Public Enum Acceso
        ''' <summary>
        ''' Since a smaller value means more access, a check for "at least Gestion" is a value of 3
        ''' or less: Alto (2) passes, Medio (4) does not.
        ''' </summary>
        Total = 0
        Administrador = 1
        Alto = 2
        Gestion = 3
        Medio = 4
        Bajo = 5
        MuyBajo = 6
    End Enum

    ''' <summary>
    ''' Holds every cached list. Setting Instancia to Nothing discards them all at once, so each is
    ''' read from the database again on its next use.
    ''' </summary>
    Private Shared _Instancia As ClsEnumerados
    Public Shared Property Instancia As ClsEnumerados
        Get
            ' Created on first use, so no setup call is needed before reading any list.
            If _Instancia Is Nothing Then _Instancia = New ClsEnumerados
            Return _Instancia
        End Get
        Set(value As ClsEnumerados)
            _Instancia = value
        End Set
    End Property

    ''' <summary>
    ''' Each load goes through the session's getConn, which reopens the shared connection when it is
    ''' closed and rebuilds it when the connection values change.
    ''' </summary>
    Private ReadOnly Property Conexion As MySqlConnection
        Get
            Return ClsVariablesSesion.Instancia.getConn
        End Get
    End Property

    ''' <summary>The declared length of a text column, e.g. for a TextBox's MaxLength.</summary>
    Public Function getLengthColumn(tabla As String, columna As String) As Integer
        ' The lookup is limited to DATABASE(), the schema of the current connection, so a table of
        ' the same name in another schema is not matched. The names are bound as parameters rather
        ' than pasted into the SQL.
        Using cmd As New MySqlCommand("SELECT CHARACTER_MAXIMUM_LENGTH FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @tabla AND COLUMN_NAME = @columna", Conexion)
            cmd.Parameters.AddWithValue("@tabla", tabla)
            cmd.Parameters.AddWithValue("@columna", columna)
            Dim largo = cmd.ExecuteScalar()
            ' Gives 0 when the column does not exist (no row, so ExecuteScalar returns Nothing) or
            ' has no character length (e.g. an INT column yields NULL). A caller that sets
            ' MaxLength should treat 0 as "no limit".
            Return If(largo Is Nothing OrElse largo Is DBNull.Value, 0, CInt(largo))
        End Using
    End Function

#Region "Usuarios, roles, sucursales y parámetros"
    Private _lst_Usuario As List(Of usuario)
    Public Property lst_Usuario As List(Of usuario)
        Get
            ' Lazy load: the first read fills the list, and every later read returns that same
            ' List object. A change one caller makes to it is seen by all callers. Assign Nothing
            ' after the table changes so that the next read loads it again.
            If _lst_Usuario Is Nothing Then _lst_Usuario = usuario.FillList(Conexion)
            Return _lst_Usuario
        End Get
        Set(value As List(Of usuario))
            _lst_Usuario = value
        End Set
    End Property

    Private _RolesTodos As List(Of rol)
    Public Property RolesTodos As List(Of rol)
        Get
            ' Holds all roles, web roles included; Roles filters this one cache rather than
            ' keeping its own.
            If _RolesTodos Is Nothing Then _RolesTodos = rol.FillList(Conexion)
            Return _RolesTodos
        End Get
        Set(value As List(Of rol))
            _RolesTodos = value
        End Set
    End Property

    ''' <summary>The roles that are not web roles (es_web = "1").</summary>
    Public Property Roles As List(Of rol)
        Get
            ' FindAll builds a new list on each read. Adding to or removing from the result does
            ' not touch RolesTodos, though the rol objects in it are the cached ones.
            Return RolesTodos.FindAll(Function(r) Not r.v_esWeb)
        End Get
        Set(value As List(Of rol))
            ' Replaces the whole RolesTodos cache, web roles included. Assigning Nothing therefore
            ' makes the next read reload all roles.
            RolesTodos = value
        End Set
    End Property

    Private _Usuario_Roles As List(Of usuario_rol)
    Public Property Usuario_Roles As List(Of usuario_rol)
        Get
            ' Same lazy pattern as lst_Usuario. lst_UsuariosSucursal is derived from
            ' lst_Usuario_Sucursal and lst_Usuario rather than from this list.
            If _Usuario_Roles Is Nothing Then _Usuario_Roles = usuario_rol.FillList(Conexion)
            Return _Usuario_Roles
        End Get
        Set(value As List(Of usuario_rol))
            _Usuario_Roles = value
        End Set
    End Property

    Private _lst_Usuario_Sucursal As List(Of usuario_sucursal)
    Public Property lst_Usuario_Sucursal As List(Of usuario_sucursal)
        Get
            ' lst_UsuariosSucursal relies on this list. A change of branch assignments is seen
            ' there only after this cache is reset.
            If _lst_Usuario_Sucursal Is Nothing Then _lst_Usuario_Sucursal = usuario_sucursal.FillList(Conexion)
            Return _lst_Usuario_Sucursal
        End Get
        Set(value As List(Of usuario_sucursal))
            _lst_Usuario_Sucursal = value
        End Set
    End Property

    Private _lst_Sucursal As List(Of sucursal)
    Public Property lst_Sucursal As List(Of sucursal)
        Get
            If _lst_Sucursal Is Nothing Then _lst_Sucursal = sucursal.FillList(Conexion)
            Return _lst_Sucursal
        End Get
        Set(value As List(Of sucursal))
            _lst_Sucursal = value
        End Set
    End Property

    Private _Empresas As List(Of empresa)
    Public Property Empresas As List(Of empresa)
        Get
            ' Same pattern. The session's own Empresa is a separate object and is not taken from
            ' this list.
            If _Empresas Is Nothing Then _Empresas = empresa.FillList(Conexion)
            Return _Empresas
        End Get
        Set(value As List(Of empresa))
            _Empresas = value
        End Set
    End Property

    Private _lst_Parametros As List(Of parametro)
    Public Property lst_Parametros As List(Of parametro)
        Get
            ' The parameters are read once per program run. A parameter edited in the database is
            ' seen here only after this cache is set to Nothing.
            If _lst_Parametros Is Nothing Then _lst_Parametros = parametro.FillList(Conexion)
            Return _lst_Parametros
        End Get
        Set(value As List(Of parametro))
            _lst_Parametros = value
        End Set
    End Property

    ''' <summary>The same list as lst_Parametros.</summary>
    Public Property lstParametros As List(Of parametro)
        Get
            ' An alias that reads and writes the same field as lst_Parametros, so resetting either
            ' name resets both.
            Return lst_Parametros
        End Get
        Set(value As List(Of parametro))
            lst_Parametros = value
        End Set
    End Property
#End Region

#Region "Formularios, restricciones y categorías"
    Private _Formularios As List(Of formulario)
    Public Property Formularios As List(Of formulario)
        Get
            ' Same lazy pattern; independent of Formularios_Roles, which must be reset on its own.
            If _Formularios Is Nothing Then _Formularios = formulario.FillList(Conexion)
            Return _Formularios
        End Get
        Set(value As List(Of formulario))
            _Formularios = value
        End Set
    End Property

    Private _Formularios_Roles As List(Of formulario_rol)
    Public Property Formularios_Roles As List(Of formulario_rol)
        Get
            ' Cached apart from Formularios and Roles. Changing either of those does not refresh
            ' this list.
            If _Formularios_Roles Is Nothing Then _Formularios_Roles = formulario_rol.FillList(Conexion)
            Return _Formularios_Roles
        End Get
        Set(value As List(Of formulario_rol))
            _Formularios_Roles = value
        End Set
    End Property

    Private _lstFormularioGrupo As List(Of formulario_grupo)
    Public Property lstFormularioGrupo As List(Of formulario_grupo)
        Get
            ' Same lazy pattern as the other lists.
            If _lstFormularioGrupo Is Nothing Then _lstFormularioGrupo = formulario_grupo.FillList(Conexion)
            Return _lstFormularioGrupo
        End Get
        Set(value As List(Of formulario_grupo))
            _lstFormularioGrupo = value
        End Set
    End Property

    Private _lst_formulario_argumento As List(Of formulario_argumento)
    Public Property lst_formulario_argumento As List(Of formulario_argumento)
        Get
            ' Same lazy pattern as the other lists.
            If _lst_formulario_argumento Is Nothing Then _lst_formulario_argumento = formulario_argumento.FillList(Conexion)
            Return _lst_formulario_argumento
        End Get
        Set(value As List(Of formulario_argumento))
            _lst_formulario_argumento = value
        End Set
    End Property

    Private _lstProyecto As List(Of proyecto)
    Public Property lstProyecto As List(Of proyecto)
        Get
            ' Same lazy pattern as the other lists.
            If _lstProyecto Is Nothing Then _lstProyecto = proyecto.FillList(Conexion)
            Return _lstProyecto
        End Get
        Set(value As List(Of proyecto))
            _lstProyecto = value
        End Set
    End Property

    Private _lst_RolRestriccion As List(Of rol_restriccion)
    Public Property lst_RolRestriccion As List(Of rol_restriccion)
        Get
            ' Cached apart from lst_RolRestriccionSeccion. After editing restrictions, reset both
            ' caches so the two lists agree.
            If _lst_RolRestriccion Is Nothing Then _lst_RolRestriccion = rol_restriccion.FillList(Conexion)
            Return _lst_RolRestriccion
        End Get
        Set(value As List(Of rol_restriccion))
            _lst_RolRestriccion = value
        End Set
    End Property

    Private _lst_RolRestriccionSeccion As List(Of rol_restriccion_seccion)
    Public Property lst_RolRestriccionSeccion As List(Of rol_restriccion_seccion)
        Get
            ' Same lazy pattern; see lst_RolRestriccion.
            If _lst_RolRestriccionSeccion Is Nothing Then _lst_RolRestriccionSeccion = rol_restriccion_seccion.FillList(Conexion)
            Return _lst_RolRestriccionSeccion
        End Get
        Set(value As List(Of rol_restriccion_seccion))
            _lst_RolRestriccionSeccion = value
        End Set
    End Property

    Private _lst_Rubro As List(Of rubro)
    Public Property lst_Rubro As List(Of rubro)
        Get
            ' Same lazy pattern as the other lists.
            If _lst_Rubro Is Nothing Then _lst_Rubro = rubro.FillList(Conexion)
            Return _lst_Rubro
        End Get
        Set(value As List(Of rubro))
            _lst_Rubro = value
        End Set
    End Property
#End Region

#Region "Log y autorizaciones"
    Private _lstLogCategoria As List(Of log_categoria)
    Public Property lstLogCategoria As List(Of log_categoria)
        Get
            ' Also the source of lstArbolLogCategoria. Resetting this list alone leaves that tree
            ' holding the old objects.
            If _lstLogCategoria Is Nothing Then _lstLogCategoria = log_categoria.FillList(Conexion)
            Return _lstLogCategoria
        End Get
        Set(value As List(Of log_categoria))
            _lstLogCategoria = value
        End Set
    End Property

    Private _lstLogCategoriaRol As List(Of log_categoria_rol)
    Public Property lstLogCategoriaRol As List(Of log_categoria_rol)
        Get
            ' Same lazy pattern; cached apart from lstLogCategoria.
            If _lstLogCategoriaRol Is Nothing Then _lstLogCategoriaRol = log_categoria_rol.FillList(Conexion)
            Return _lstLogCategoriaRol
        End Get
        Set(value As List(Of log_categoria_rol))
            _lstLogCategoriaRol = value
        End Set
    End Property

    ''' <summary>The root categories; each holds its children in lstLogCategoria.</summary>
    Private _lstArbolLogCategoria As List(Of log_categoria)
    Public Property lstArbolLogCategoria As List(Of log_categoria)
        Get
            ' Built once from lstLogCategoria, keeping the categories whose parent id is 0, and
            ' then cached on its own. Set it to Nothing together with lstLogCategoria for it to
            ' pick up new roots.
            If _lstArbolLogCategoria Is Nothing Then _lstArbolLogCategoria = lstLogCategoria.FindAll(Function(c) c.log_categoria_padre_id = 0)
            Return _lstArbolLogCategoria
        End Get
        Set(value As List(Of log_categoria))
            _lstArbolLogCategoria = value
        End Set
    End Property

    Private _lst_usuarioAutorizado As List(Of usuario_autorizado)
    Public Property lst_usuarioAutorizado As List(Of usuario_autorizado)
        Get
            ' Same lazy pattern. Each autorizacion also loads its own list of these rows, apart
            ' from this cache.
            If _lst_usuarioAutorizado Is Nothing Then _lst_usuarioAutorizado = usuario_autorizado.FillList(Conexion)
            Return _lst_usuarioAutorizado
        End Get
        Set(value As List(Of usuario_autorizado))
            _lst_usuarioAutorizado = value
        End Set
    End Property

    Private _lst_autorizacion As List(Of autorizacion)
    Public Property lst_autorizacion As List(Of autorizacion)
        Get
            ' Same lazy pattern as the other lists.
            If _lst_autorizacion Is Nothing Then _lst_autorizacion = autorizacion.FillList(Conexion)
            Return _lst_autorizacion
        End Get
        Set(value As List(Of autorizacion))
            _lst_autorizacion = value
        End Set
    End Property

    ''' <summary>The users of the session's branch.</summary>
    Public ReadOnly Property lst_UsuariosSucursal As List(Of usuario)
        Get
            ' Not cached. It is rebuilt from the two cached lists on each read, so it follows a
            ' change of the session's branch without any reset.
            Dim idSucursal = ClsVariablesSesion.Instancia.Sucursal.id
            ' A user is kept when some usuario_sucursal row links its id to the branch. Because
            ' FindAll walks lst_Usuario, a user linked twice still appears once. The link list is
            ' scanned once per user.
            Return lst_Usuario.FindAll(Function(u) lst_Usuario_Sucursal.Exists(Function(us) us.usuario_id = u.id AndAlso us.sucursal_id = idSucursal))
        End Get
    End Property
#End Region

End Class
