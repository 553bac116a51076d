Imports modEntities

''' <summary>
''' Backend of FrmUsuariosAutorizados and FrmTransferirAutorizaciones: the authorizations, the
''' current authorization, user and grant, the loans being queued and the active loans.
''' </summary>
Public Class ClsAutorizaciones : Inherits ClsMain

  Private _lstAutorizacion As List(Of autorizacion)
  Public Property lstAutorizacion() As List(Of autorizacion)
    Get
      If _lstAutorizacion Is Nothing Then _lstAutorizacion = New List(Of autorizacion)
      Return _lstAutorizacion
    End Get
    Set(ByVal value As List(Of autorizacion))
      _lstAutorizacion = value
    End Set
  End Property

  Private _Autorizacion As autorizacion
  Public Property Autorizacion() As autorizacion
    Get
      If _Autorizacion Is Nothing Then _Autorizacion = New autorizacion
      Return _Autorizacion
    End Get
    Set(ByVal value As autorizacion)
      _Autorizacion = value
    End Set
  End Property

  Private _Usuario As usuario
  Public Property Usuario() As usuario
    Get
      If _Usuario Is Nothing Then _Usuario = New usuario
      Return _Usuario
    End Get
    Set(ByVal value As usuario)
      _Usuario = value
    End Set
  End Property

  Private _UsuarioAutorizado As usuario_autorizado
  Public Property UsuarioAutorizado() As usuario_autorizado
    Get
      If _UsuarioAutorizado Is Nothing Then _UsuarioAutorizado = New usuario_autorizado
      Return _UsuarioAutorizado
    End Get
    Set(ByVal value As usuario_autorizado)
      _UsuarioAutorizado = value
    End Set
  End Property

  Private _UsuarioAutorizadoActivo As usuario_autorizado
  Public Property UsuarioAutorizadoActivo() As usuario_autorizado
    Get
      If _UsuarioAutorizadoActivo Is Nothing Then _UsuarioAutorizadoActivo = New usuario_autorizado
      Return _UsuarioAutorizadoActivo
    End Get
    Set(ByVal value As usuario_autorizado)
      _UsuarioAutorizadoActivo = value
    End Set
  End Property

  ''' <summary>Loans queued to be saved by PersistirUsuariosAutorizados.</summary>
  Private _lstUsuarioAutorizado As List(Of usuario_autorizado)
  Public Property lstUsuarioAutorizado() As List(Of usuario_autorizado)
    Get
      If _lstUsuarioAutorizado Is Nothing Then _lstUsuarioAutorizado = New List(Of usuario_autorizado)
      Return _lstUsuarioAutorizado
    End Get
    Set(ByVal value As List(Of usuario_autorizado))
      _lstUsuarioAutorizado = value
    End Set
  End Property

  Private _lstUsuarioAutorizadoActivas As List(Of usuario_autorizado)
  Public Property lstUsuarioAutorizadoActivas() As List(Of usuario_autorizado)
    Get
      If _lstUsuarioAutorizadoActivas Is Nothing Then _lstUsuarioAutorizadoActivas = New List(Of usuario_autorizado)
      Return _lstUsuarioAutorizadoActivas
    End Get
    Set(ByVal value As List(Of usuario_autorizado))
      _lstUsuarioAutorizadoActivas = value
    End Set
  End Property

  Public Sub New()

  End Sub

  ''' <summary>
  ''' Reads the authorizations again (only the one of that name when given) and drops the grants
  ''' cached on the users, so both views show what is stored.
  ''' </summary>
  Public Sub CargarAutorizaciones(ByVal nombre As String)
    lstAutorizacion = autorizacion.FillList(getConn).FindAll(Function(a) String.IsNullOrWhiteSpace(nombre) OrElse a.nombre.Equals(nombre.Trim, StringComparison.OrdinalIgnoreCase))
    For Each u In ClsEnumerados.Instancia.lst_Usuario
      u.lst_usuarioAutorizado = Nothing
    Next
  End Sub

  ''' <summary>Inserts, updates or deletes UsuarioAutorizado by its EstadoFila, in the open transaction.</summary>
  Public Sub PersistirUsuarioAutorizado()
    Persistir(UsuarioAutorizado)
  End Sub

  Public Sub PersistirUsuarioAutorizadoActivo()
    Persistir(UsuarioAutorizadoActivo)
  End Sub

  ''' <summary>Inserts every queued loan in the open transaction.</summary>
  Public Sub PersistirUsuariosAutorizados()
    For Each ua In lstUsuarioAutorizado
      ua.Insert(getConn, gettrn)
    Next
    ClsEnumerados.Instancia.lst_usuarioAutorizado = Nothing
  End Sub

  Private Sub Persistir(ua As usuario_autorizado)
    Select Case ua.EstadoFila
      Case "N"c
        ua.Insert(getConn, gettrn)
      Case "U"c
        ua.Update(getConn, gettrn)
      Case "D"c
        ua.Delete(getConn, gettrn)
    End Select
    ClsEnumerados.Instancia.lst_usuarioAutorizado = Nothing
  End Sub

End Class
