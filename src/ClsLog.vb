' Keeps the state behind a log search screen: the current entry, the result list, the selected
' entries and two category lists. BuscarLog runs a filtered query on a background task and fills
' lstLog, while the UI thread pumps messages and shows a progress bar. RefrescarLogs reloads
' chosen entries by id and swaps them into lstLog. PersistirLog(s) save entries by row state on
' the inherited connection and transaction. The shared Loguear writes one entry on a connection
' and transaction the caller supplies.
Imports modEntities
Imports modFunciones
Imports MySql.Data.MySqlClient

Public Class ClsLog : Inherits ClsMain
  Public ClsL As New ClsLayout

  Private _Log As log
  Public Property Log() As log
    Get
      If _Log Is Nothing Then _Log = New log
      Return _Log
    End Get
    Set(ByVal value As log)
      _Log = value
    End Set
  End Property

  ''' <summary>
  ''' BuscarLog replaces this list as a whole, and RefrescarLogs edits it in place; the lazy getter
  ''' gives an empty list before the first search.
  ''' </summary>
  Private _lstLog As List(Of log)
  Public Property lstLog() As List(Of log)
    Get
      If _lstLog Is Nothing Then _lstLog = New List(Of log)
      Return _lstLog
    End Get
    Set(ByVal value As List(Of log))
      _lstLog = value
    End Set
  End Property

  Private _lstLogSeleccionados As List(Of log)
  Public Property lstLogSeleccionados() As List(Of log)
    Get
      If _lstLogSeleccionados Is Nothing Then _lstLogSeleccionados = New List(Of log)
      Return _lstLogSeleccionados
    End Get
    Set(ByVal value As List(Of log))
      _lstLogSeleccionados = value
    End Set
  End Property

  Private _lstLogCategoriaSel As List(Of log_categoria)
  Public Property lstLogCategoriaSel() As List(Of log_categoria)
    Get
      If _lstLogCategoriaSel Is Nothing Then _lstLogCategoriaSel = New List(Of log_categoria)
      Return _lstLogCategoriaSel
    End Get
    Set(ByVal value As List(Of log_categoria))
      _lstLogCategoriaSel = value
    End Set
  End Property

  Private _lstLogCategoriaDisponibles As List(Of log_categoria)
  Public Property lstLogCategoriaDisponibles() As List(Of log_categoria)
    Get
      If _lstLogCategoriaDisponibles Is Nothing Then _lstLogCategoriaDisponibles = New List(Of log_categoria)
      Return _lstLogCategoriaDisponibles
    End Get
    Set(ByVal value As List(Of log_categoria))
      _lstLogCategoriaDisponibles = value
    End Set
  End Property

  Public Sub New()

  End Sub

  ''' <summary>
  ''' The entry is tagged with the category's description, so LogCategoria must not be Nothing; it
  ''' uses the caller's transaction, so the entry commits or rolls back with the caller's own work.
  ''' </summary>
  Public Shared Sub Loguear(ByVal Descripcion As String, ByVal Tabla As String, ByVal ID As String, ByVal Usuario As usuario, ByVal LogCategoria As log_categoria,
                            ByVal _conn As MySqlConnection, ByVal _trn As MySqlTransaction)

    Dim l As New log(LogCategoria.descripcion, Tabla, ID, Descripcion)
    l.Insert(_conn, _trn)

  End Sub

  Public Sub BuscarLog(ByVal tipoFecha As String, ByVal desde As Date, ByVal hasta As Date, Optional tipoUsuario As String = "", Optional Usuario As usuario = Nothing, Optional lstCategoria As List(Of log_categoria) = Nothing, Optional textoLog As String = "",
                       Optional supervisadas As Boolean? = Nothing, Optional auditadas As Boolean? = Nothing, Optional notificadoUsuario As Boolean? = Nothing, Optional notificadoCoordinador As Boolean? = Nothing)

    ' It is opened before any work so that the loop below can close it on both the success path
    ' and the failure path.
    ClsL.AbrirBarraProgreso(100, "Buscando datos...", ProgressBarStyle.Marquee)

    ' A blank user stands in so that Usuario.id can be read inside the task without dereferencing
    ' Nothing.
    If Usuario Is Nothing Then Usuario = New usuario

    Dim lstCategoriaId As New List(Of Integer)

    ' Duplicate categories collapse to one id, so ids 3, 3, 7 give [3, 7]; with no categories an
    ' empty id list is passed.
    If lstCategoria IsNot Nothing AndAlso lstCategoria.Any Then
      lstCategoriaId = (From itm In lstCategoria Select itm.id Distinct).ToList
    End If

    ' The lambda assigns lstLog on the worker thread; the loop below returns only after the task
    ' has run to completion, so the caller sees the finished list.
    Dim tarea = New Task(Sub() lstLog = log.FillListByFilter(getConn(), tipoFecha, desde, hasta, tipoUsuario, Usuario.id, lstCategoriaId, textoLog, supervisadas, auditadas, notificadoUsuario, notificadoCoordinador, Nothing))
    tarea.Start()

    ' Pumps the message loop so the window keeps responding while the query runs on another
    ' thread. A failure closes the progress bar and is rethrown as an AggregateException.
    While tarea.Status <> TaskStatus.RanToCompletion
      Application.DoEvents()
      If tarea.IsFaulted Then
        ClsL.CerrarBarraProgreso()
        Throw tarea.Exception
      End If
    End While

    ClsL.CerrarBarraProgreso()
  End Sub

  Public Sub RefrescarLogs(lstL As List(Of log))
    ' The given entries are reloaded by their deduplicated ids, and their old copies are removed
    ' from lstLog before the fresh ones are appended, so refreshed entries move to the end. For
    ' example, lstLog ids [1, 2, 3] refreshed with [2] become [1, 3, 2], and an id no longer in
    ' the database drops out.
    Dim l_ids As List(Of Integer) = (From itm In lstL Select itm.id Distinct).ToList
    lstL = log.FillListByIds(l_ids, getConn)

    lstLog.RemoveAll(Function(x) l_ids.Contains(x.id))
    lstLog.AddRange(lstL)
  End Sub

  ''' <summary>
  ''' The parameter shadows the lstLog property, so the list saved is the one passed in.
  ''' </summary>
  Friend Sub PersistirLogs(lstLog As List(Of log))
    For Each l In lstLog
      PersistirLog(l)
    Next
  End Sub

  ''' <summary>
  ''' It writes through the inherited gettrn transaction and leaves commit or rollback to the
  ''' caller; any state other than N, U or D is skipped.
  ''' </summary>
  Friend Sub PersistirLog(l As log)
    Select Case l.EstadoFila
      Case "N"c
        l.Insert(getConn, gettrn)
      Case "U"c
        l.Update(getConn, gettrn)
      Case "D"c
        l.Delete(getConn, gettrn)
    End Select
  End Sub

End Class
