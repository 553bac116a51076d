Imports modEntities

''' <summary>What the session user may open and do: permitted forms, authorizations; roles.</summary>
Public Class ClsPermisos : Inherits ClsMain

  Private Shared _Instancia As ClsPermisos
  Public Shared Property Instancia() As ClsPermisos
    Get
      If _Instancia Is Nothing Then _Instancia = New ClsPermisos
      Return _Instancia
    End Get
    Set(ByVal value As ClsPermisos)
      _Instancia = value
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

  Private _Rol As rol
  Public Property Rol() As rol
    Get
      If _Rol Is Nothing Then _Rol = New rol
      Return _Rol
    End Get
    Set(ByVal value As rol)
      _Rol = value
    End Set
  End Property

  Public Sub New()

  End Sub

  ''' <summary>The forms of every role of the session user (a form of two roles comes twice).</summary>
  Public Function FormsPermitidos(ByVal ses As ClsVariablesSesion) As List(Of formulario)
    Return usuario_rol.FillListByUsuario(ses.Usuario.id, ses.getConn).SelectMany(Function(ur) ur.Rol.lst_FormularioRol).Select(Function(fr) fr.Formulario).ToList
  End Function

  ''' <summary>The class names of the permitted forms.</summary>
  Public Function FormulariosPermitidos(ByVal ses As ClsVariablesSesion) As List(Of String)
    Return FormsPermitidos(ses).Select(Function(f) f.nombre_form).Distinct.ToList
  End Function

  Public Sub AltaRol(ByVal nombre As String)
    Dim c As New ClsRol
    c.Rol.nombre = nombre.Trim
    c.GuardarNuevoRol()
    Rol = c.Rol
  End Sub

  ''' <summary>Makes the form a child of the open MDI form, if any, and shows it when mostrar.</summary>
  Public Shared Function loadForm(ByVal frm As Form, ByVal mostrar As Boolean) As Form
    Dim mdi = ClsVariablesSesion.Instancia.GetMDI
    If mdi IsNot Nothing AndAlso mdi IsNot frm Then frm.MdiParent = mdi
    If mostrar Then frm.Show()
    Return frm
  End Function

  ''' <summary>
  ''' True when the user holds the authorization (permanent, or a loan in course). A missing
  ''' authorization is created with the description. With pedirAutorizacion, a user who lacks it
  ''' may go on when one who holds it types his password (FrmUsuarioPass, titled mensaje if given).
  ''' </summary>
  Public Shared Function EstaAutorizadoPara(ByVal usuario As usuario, ByVal nombreAutorizacion As String, ByVal pedirAutorizacion As Boolean,
                                            ByVal mensaje As String, ByVal descripcion As String) As Boolean
    Dim conn = ClsVariablesSesion.Instancia.getConn
    Dim aut = autorizacion.FillList(conn).Find(Function(a) a.nombre.Equals(nombreAutorizacion, StringComparison.OrdinalIgnoreCase))
    If aut Is Nothing Then
      aut = New autorizacion With {.nombre = nombreAutorizacion, .descripcion = descripcion}
      aut.Insert(conn, Nothing)
      ClsEnumerados.Instancia.lst_autorizacion = Nothing
    End If

    Dim ahora = ClsVariablesSesion.Instancia.FechaHora
    Dim autorizados = aut.lst_UsuarioAutorizado.FindAll(Function(ua) aut.activo AndAlso (ua.vencimiento = usuario_autorizado.Permanente OrElse (ua.inicio <= ahora AndAlso ua.vencimiento > ahora)))
    If autorizados.Exists(Function(ua) ua.usuario_id = usuario.id) Then Return True
    If Not pedirAutorizacion Then Return False

    Dim lst = autorizados.GroupBy(Function(ua) ua.usuario_id).Select(Function(g) g.First.Usuario).Where(Function(u) u.activo).ToList
    If lst.Count = 0 Then Return False
    Using frm As New FrmUsuarioPass(lst)
      If Not String.IsNullOrEmpty(mensaje) Then frm.Text = mensaje
      Return frm.ShowDialog = DialogResult.OK
    End Using
  End Function

End Class
