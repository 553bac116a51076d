''' <summary>A user of the system. password holds the MD5 hex of the lower-cased password.</summary>
Public Class usuario : Inherits EntidadBase

    Public Property usuario As String
    Public Property nombre As String
    Public Property apellido As String
    Public Property password As String
    ''' <summary>
    ''' A new usuario starts active, at the Acceso.MuyBajo level, and not a superuser, until it is
    ''' loaded or set.
    ''' </summary>
    Public Property activo As Boolean = True
    Public Property superusuario As Boolean
    Public Property acceso As ClsEnumerados.Acceso = ClsEnumerados.Acceso.MuyBajo

    Public Sub FillByUsuario(idUsuario As Integer, conn As MySqlConnection)
        Llenar(idUsuario, conn)
    End Sub

    Public Shared Function FillList(conn As MySqlConnection) As List(Of usuario)
        Return Listar(Of usuario)(conn, "")
    End Function

    ''' <summary>Surname and name, e.g. "Pérez, Juan".</summary>
    Public ReadOnly Property ApeyNom As String
        Get
            ' VB's & treats Nothing as empty, so a missing part still keeps the separator:
            ' apellido "Pérez" with no nombre gives "Pérez, ".
            Return apellido & ", " & nombre
        End Get
    End Property

    ''' <summary>Surname and name without the comma, e.g. "Pérez Juan".</summary>
    Public ReadOnly Property AyN As String
        Get
            Return apellido & " " & nombre
        End Get
    End Property

    Private _lst_UsuarioRol As List(Of usuario_rol)
    Public Property lst_UsuarioRol As List(Of usuario_rol)
        Get
            ' Queried on the first read with this user's id and the shared Conexion, then cached.
            ' Assigning Nothing makes the next read query again.
            If _lst_UsuarioRol Is Nothing Then _lst_UsuarioRol = usuario_rol.FillListByUsuario(id, Conexion)
            Return _lst_UsuarioRol
        End Get
        Set(value As List(Of usuario_rol))
            _lst_UsuarioRol = value
        End Set
    End Property

    Private _lst_UsuarioSucursal As List(Of usuario_sucursal)
    Public Property lst_UsuarioSucursal As List(Of usuario_sucursal)
        Get
            ' The same load-once cache as lst_UsuarioRol. A user whose id is still 0 queries
            ' usuario_id = 0.
            If _lst_UsuarioSucursal Is Nothing Then _lst_UsuarioSucursal = usuario_sucursal.FillListByUsuario(id, Conexion)
            Return _lst_UsuarioSucursal
        End Get
        Set(value As List(Of usuario_sucursal))
            _lst_UsuarioSucursal = value
        End Set
    End Property

    Private _lst_usuarioAutorizado As List(Of usuario_autorizado)
    Public Property lst_usuarioAutorizado As List(Of usuario_autorizado)
        Get
            ' ClsAutorizaciones.CargarAutorizaciones sets this to Nothing on every cached user, so
            ' grants saved since the last read are fetched again.
            If _lst_usuarioAutorizado Is Nothing Then _lst_usuarioAutorizado = usuario_autorizado.FillListByUsuario(id, Conexion)
            Return _lst_usuarioAutorizado
        End Get
        Set(value As List(Of usuario_autorizado))
            _lst_usuarioAutorizado = value
        End Set
    End Property

End Class
