''' <summary>
''' A grant of an autorizacion (autorizado_id) to a user. vencimiento 1900-01-01 00:00:00 means
''' permanent; a loan has inicio and vencimiento and the user who lent it (usuario_autoriza_id).
''' </summary>
Public Class usuario_autorizado : Inherits EntidadBase

    ''' <summary>
    ''' The end date that marks a grant as having no end. v_vencimiento compares with =, so only
    ''' exactly midnight of that day counts as permanent.
    ''' </summary>
    Public Shared ReadOnly Permanente As Date = #1/1/1900#

    Public Property usuario_id As Integer
    Public Property autorizado_id As Integer
    Public Property inicio As Date
    ''' <summary>
    ''' A new grant is permanent until a loan's vencimiento is assigned.
    ''' </summary>
    Public Property vencimiento As Date = Permanente
    Public Property usuario_autoriza_id As Integer

    Public Shared Function FillList(conn As MySqlConnection) As List(Of usuario_autorizado)
        Return Listar(Of usuario_autorizado)(conn, "")
    End Function

    Public Shared Function FillListByUsuario(usuario_id As Integer, conn As MySqlConnection) As List(Of usuario_autorizado)
        ' The parameter @p0 is bound to usuario_id. This is the query behind
        ' usuario.lst_usuarioAutorizado.
        Return Listar(Of usuario_autorizado)(conn, "usuario_id = @p0", usuario_id)
    End Function

    ''' <summary>Setting the related object also sets its key.</summary>
    Private _Usuario As usuario
    Public Property Usuario As usuario
        Get
            Return Relacion(_Usuario, usuario_id)
        End Get
        Set(value As usuario)
            _Usuario = value
            usuario_id = If(value Is Nothing, 0, value.id)
        End Set
    End Property

    Private _Autorizacion As autorizacion
    Public Property Autorizacion As autorizacion
        Get
            Return Relacion(_Autorizacion, autorizado_id)
        End Get
        Set(value As autorizacion)
            _Autorizacion = value
            autorizado_id = If(value Is Nothing, 0, value.id)
        End Set
    End Property

    Private _UsuarioAutoriza As usuario
    ''' <summary>
    ''' There is no setter, unlike Usuario and Autorizacion, so the lender is chosen by setting
    ''' usuario_autoriza_id directly.
    ''' </summary>
    Public ReadOnly Property UsuarioAutoriza As usuario
        Get
            Return Relacion(_UsuarioAutoriza, usuario_autoriza_id)
        End Get
    End Property

    Public ReadOnly Property v_usuario As String
        Get
            Return Usuario.usuario
        End Get
    End Property

    Public ReadOnly Property v_AyN As String
        Get
            Return Usuario.AyN
        End Get
    End Property

    Public ReadOnly Property v_vencimiento As String
        Get
            ' Any other date shows as day/month/year with 24-hour time, so an expiry at 9:05 PM
            ' reads "... 21:05".
            Return If(vencimiento = Permanente, "Permanente", vencimiento.ToString("dd/MM/yyyy HH:mm"))
        End Get
    End Property

    Public ReadOnly Property v_AutorizacionNombre As String
        Get
            Return Autorizacion.nombre
        End Get
    End Property

    Public ReadOnly Property v_AutorizacionDescripcion As String
        Get
            Return Autorizacion.descripcion
        End Get
    End Property

    Public ReadOnly Property vUsuarioAutoriza As String
        Get
            ' The lender is looked up only when its id is set, so a grant with usuario_autoriza_id
            ' 0 shows "" without reading UsuarioAutoriza.
            Return If(usuario_autoriza_id > 0, UsuarioAutoriza.ApeyNom, "")
        End Get
    End Property

End Class
