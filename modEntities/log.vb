''' <summary>
''' An entry of the operations log, with its review: who and when supervised, audited and notified
''' the coordinator; when the user was notified; points; the user who loaded it by hand; the form of origin.
''' A review date of Date.MinValue (NULL) means "not yet".
''' </summary>
Public Class log : Inherits EntidadBase

    Public Property log_categoria_id As Integer
    Public Property usuario_id As Integer
    Public Property fechahora As Date
    ''' <summary>
    ''' tabla, clave, log and frm_origen start as empty text rather than Nothing, which vObjetoYLog
    ''' compares with "".
    ''' </summary>
    Public Property tabla As String = ""
    Public Property clave As String = ""
    Public Property log As String = ""
    Public Property puntos As Decimal
    Public Property puntos_cotizados As Decimal
    Public Property supervisado_usuario_id As Integer
    Public Property supervisado_fechahora As Date
    Public Property auditado_usuario_id As Integer
    Public Property auditado_fechahora As Date
    Public Property notificado_usuario_fechahora As Date
    Public Property notificado_coordinador_id As Integer
    Public Property notificado_coordinador_fechahora As Date
    Public Property usuario_carga_manual_id As Integer
    Public Property frm_origen As String = ""

    ''' <summary>Description of the category, resolved to log_categoria_id at Insert.</summary>
    Private categoriaDescripcion As String

    ''' <summary>
    ''' Leaves usuario_id, fechahora and EstadoFila unset, unlike the constructors below.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(categoriaDescripcion As String, tabla As String, texto As String)
        ' Delegates with an empty clave, so vObjetoYLog shows only the table before the colon,
        ' e.g. "rol: texto".
        Me.New(categoriaDescripcion, tabla, "", texto)
    End Sub

    ''' <summary>An entry of the session user, now, in the category of that description.</summary>
    Public Sub New(categoriaDescripcion As String, tabla As String, clave As String, texto As String)
        Me.categoriaDescripcion = categoriaDescripcion
        Me.tabla = tabla
        Me.clave = clave
        Me.log = texto
        usuario_id = ClsVariablesSesion.Instancia.Usuario.id
        fechahora = ClsVariablesSesion.Instancia.FechaHora
        EstadoFila = "N"c
    End Sub

    ''' <summary>Resolves the category by description first; a missing one is created in the same transaction.</summary>
    Public Overrides Function Insert(conn As MySqlConnection, trn As MySqlTransaction) As Integer
        ' Only an entry with no category id yet and a description gets resolved; an id set
        ' beforehand is kept and the description ignored.
        If log_categoria_id = 0 AndAlso Not String.IsNullOrEmpty(categoriaDescripcion) Then
            ' Matched case-insensitively against the shared category list, so "roles" finds
            ' "ROLES".
            Dim cat = ClsEnumerados.Instancia.lstLogCategoria.Find(Function(c) c.descripcion.Equals(categoriaDescripcion, StringComparison.OrdinalIgnoreCase))
            If cat Is Nothing Then
                cat = New log_categoria With {.descripcion = categoriaDescripcion}
                cat.Insert(conn, trn)
                ' The shared category list is set to Nothing after the insert, so later lookups do
                ' not rely on the list that lacked this category.
                ClsEnumerados.Instancia.lstLogCategoria = Nothing
            End If
            ' The same assignment serves a found and a newly created category.
            log_categoria_id = cat.id
        End If
        ' The base insert runs after the category step so the stored row carries log_categoria_id.
        Return MyBase.Insert(conn, trn)
    End Function

    ''' <summary>
    ''' tipoFecha picks the ranged date: "SUPERVISION", "AUDITORIA", else the operation's (fechahora).
    ''' tipoUsuario picks the user column: "SUPERVISOR", "AUDITOR", "CARGA MANUAL", else the operator (usuario_id).
    ''' usuario_id 0, empty lists and Nothing flags don't filter; every word of textoLog must be in the text.
    ''' </summary>
    Private Shared ReadOnly columnaFecha As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"SUPERVISION", "supervisado_fechahora"}, {"AUDITORIA", "auditado_fechahora"}}
    Private Shared ReadOnly columnaUsuario As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"SUPERVISOR", "supervisado_usuario_id"}, {"AUDITOR", "auditado_usuario_id"}, {"CARGA MANUAL", "usuario_carga_manual_id"}}

    Public Shared Function FillListByFilter(conn As MySqlConnection, tipoFecha As String, desde As Date, hasta As Date, tipoUsuario As String, usuario_id As Integer,
                                            lstCategoriaId As List(Of Integer), textoLog As String, supervisadas As Boolean?, auditadas As Boolean?,
                                            notificadoUsuario As Boolean?, notificadoCoordinador As Boolean?, Optional lstUsuarioId As List(Of Integer) = Nothing) As List(Of log)
        Dim colFecha As String = Nothing, colUsuario As String = Nothing
        ' If(tipoFecha, "") turns Nothing into an empty key, because Dictionary.TryGetValue throws
        ' on a null key; any unknown key falls back to fechahora, and the user column likewise to
        ' usuario_id.
        If Not columnaFecha.TryGetValue(If(tipoFecha, ""), colFecha) Then colFecha = "fechahora"
        If Not columnaUsuario.TryGetValue(If(tipoUsuario, ""), colUsuario) Then colUsuario = "usuario_id"
        ' desde and hasta take @p0 and @p1; every later value is appended, so its index in valores
        ' is its parameter number.
        Dim valores As New List(Of Object) From {desde, hasta}
        Dim cond = colFecha & " BETWEEN @p0 AND @p1"
        ' agregar rewrites the placeholder @p to @pN, N being the count before adding, so
        ' placeholders and values stay aligned. E.g. usuario_id 5 and categories 3 and 7 add
        ' "usuario_id = @p2" with 5, then "FIND_IN_SET(log_categoria_id, @p3)" with "3,7".
        Dim agregar = Sub(condicion As String, valor As Object)
                          cond &= " AND " & condicion.Replace("@p", "@p" & valores.Count)
                          valores.Add(valor)
                      End Sub
        ' A usuario_id of 0 or less adds no user filter.
        If usuario_id > 0 Then agregar(colUsuario & " = @p", usuario_id)
        If lstCategoriaId IsNot Nothing AndAlso lstCategoriaId.Count > 0 Then agregar("FIND_IN_SET(log_categoria_id, @p)", String.Join(",", lstCategoriaId))
        ' Unlike the categories, an empty list still adds this filter: FIND_IN_SET against an
        ' empty string matches no user, so no rows come back.
        If lstUsuarioId IsNot Nothing Then agregar("FIND_IN_SET(usuario_id, @p)", String.Join(",", lstUsuarioId))
        ' Each space-separated word adds its own LIKE, so all words must appear, in any order;
        ' e.g. "rol ventas" gives log LIKE '%rol%' AND log LIKE '%ventas%'. Runs of spaces yield
        ' no empty words.
        For Each palabra In If(textoLog, "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            agregar("log LIKE @p", "%" & palabra & "%")
        Next
        For Each f In {Tuple.Create(supervisadas, "supervisado_fechahora"), Tuple.Create(auditadas, "auditado_fechahora"),
                       Tuple.Create(notificadoUsuario, "notificado_usuario_fechahora"), Tuple.Create(notificadoCoordinador, "notificado_coordinador_fechahora")}
            ' True keeps rows whose date is set, False rows where it is NULL; these conditions
            ' take no parameters, so the numbering is unaffected.
            If f.Item1.HasValue Then cond &= " AND " & f.Item2 & If(f.Item1.Value, " IS NOT NULL", " IS NULL")
        Next
        Return Listar(Of log)(conn, cond, valores.ToArray)
    End Function

    Public Shared Function FillListByIds(ids As List(Of Integer), conn As MySqlConnection) As List(Of log)
        ' The ids are joined into one comma list matched with FIND_IN_SET; an empty list gives an
        ' empty string, which matches no id.
        Return Listar(Of log)(conn, "FIND_IN_SET(id, @p0)", String.Join(",", ids))
    End Function

#Region "Valores para mostrar"
    ''' <summary>Surname and name of a user, with " (BAJA)" when inactive.</summary>
    Private Shared Function NombreUsuario(idUsuario As Integer) As String
        ' Looked up in the shared user list; an id not in it yields empty text.
        Dim u = ClsEnumerados.Instancia.lst_Usuario.Find(Function(x) x.id = idUsuario)
        Return If(u Is Nothing, "", u.ApeyNom & If(u.activo, "", " (BAJA)"))
    End Function

    Private Shared Function Revision(idUsuario As Integer, fecha As Date) As String
        ' An unset date (Date.MinValue) gives empty text even when a user id is set; with an
        ' unknown user, Trim drops the leading space and leaves only the dd/MM/yyyy HH:mm stamp.
        Return If(fecha = Date.MinValue, "", Trim(NombreUsuario(idUsuario) & " " & fecha.ToString("dd/MM/yyyy HH:mm")))
    End Function

    Public ReadOnly Property vUsuarioBaja As String
        Get
            Return NombreUsuario(usuario_id)
        End Get
    End Property

    Public ReadOnly Property vCategoriaCompletaBaja As String
        Get
            Dim cat = ClsEnumerados.Instancia.lstLogCategoria.Find(Function(c) c.id = log_categoria_id)
            ' A category not found gives empty text; a retired one gets " (BAJA)" after its full
            ' path, e.g. "ROLES > MODIFICACION ROL (BAJA)".
            Return If(cat Is Nothing, "", cat.vDescripcionCompleta & If(cat.baja, " (BAJA)", ""))
        End Get
    End Property

    ''' <summary>"tabla clave: log", e.g. "rol 4: nombre: VENTAS -> VENTAS 2".</summary>
    Public ReadOnly Property vObjetoYLog As String
        Get
            ' With no table the text is the log alone; with an empty clave, Trim removes the space
            ' before the colon, giving "rol: texto".
            Return If(tabla = "", "", Trim(tabla & " " & clave) & ": ") & log
        End Get
    End Property

    Public ReadOnly Property vPuntos As Decimal
        Get
            Return puntos
        End Get
    End Property

    Public ReadOnly Property vPuntosCotizados As Decimal
        Get
            Return puntos_cotizados
        End Get
    End Property

    Public ReadOnly Property vSupervisadoStr As String
        Get
            Return Revision(supervisado_usuario_id, supervisado_fechahora)
        End Get
    End Property

    Public ReadOnly Property vAuditadoStr As String
        Get
            Return Revision(auditado_usuario_id, auditado_fechahora)
        End Get
    End Property

    Public ReadOnly Property vNotificadoUsuarioStr As String
        Get
            ' No user column exists for this notification, so id 0 is passed; if it is not in the
            ' user list, only the timestamp shows.
            Return Revision(0, notificado_usuario_fechahora)
        End Get
    End Property

    Public ReadOnly Property vNotificadoCoordinadorStr As String
        Get
            Return Revision(notificado_coordinador_id, notificado_coordinador_fechahora)
        End Get
    End Property

    Public ReadOnly Property vUsuarioCargaManualStr As String
        Get
            ' An id not in the user list, such as an unset one, gives empty text.
            Return NombreUsuario(usuario_carga_manual_id)
        End Get
    End Property

    Public ReadOnly Property vFrmOrigen As String
        Get
            Return frm_origen
        End Get
    End Property
#End Region

End Class
