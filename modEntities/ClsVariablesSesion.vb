''' <summary>
''' The session: connection values, the one shared connection built from them, and the user,
''' branch and company working with the program.
''' </summary>
Public Class ClsVariablesSesion

    Private Shared _Instancia As ClsVariablesSesion
    Public Shared Property Instancia As ClsVariablesSesion
        Get
            If _Instancia Is Nothing Then _Instancia = New ClsVariablesSesion
            Return _Instancia
        End Get
        Set(value As ClsVariablesSesion)
            _Instancia = value
        End Set
    End Property

    Public Shared DbDomain As String
    Public Shared Db As String
    Public Shared DbUser As String

    Private Shared _DbPass As String
    ''' <summary>
    ''' The password is copied last, so setting it opens the connection with the four values: a
    ''' wrong value fails here.
    ''' </summary>
    Public Shared Property DbPass As String
        Get
            Return _DbPass
        End Get
        Set(value As String)
            _DbPass = value
            Instancia.getConn.Ping()
        End Set
    End Property

    Private _conn As MySqlConnection
    Private _cadena As String

    ''' <summary>The shared connection, opened (again) on demand; rebuilt when the values change.</summary>
    Public ReadOnly Property getConn As MySqlConnection
        Get
            Dim cadena = String.Format("server={0};database={1};user id={2};password={3};SslMode=None;CharSet=utf8mb4;Convert Zero Datetime=True", DbDomain, Db, DbUser, _DbPass)
            If _conn Is Nothing OrElse cadena <> _cadena Then
                If _conn IsNot Nothing Then _conn.Dispose()
                _conn = New MySqlConnection(cadena)
                _cadena = cadena
            End If
            If _conn.State <> ConnectionState.Open Then
                _conn.Close()
                _conn.Open()
            End If
            Return _conn
        End Get
    End Property

    Private _Usuario As usuario
    Public Property Usuario As usuario
        Get
            If _Usuario Is Nothing Then _Usuario = New usuario
            Return _Usuario
        End Get
        Set(value As usuario)
            _Usuario = value
        End Set
    End Property

    Private _Sucursal As sucursal
    Public Property Sucursal As sucursal
        Get
            If _Sucursal Is Nothing Then _Sucursal = New sucursal
            Return _Sucursal
        End Get
        Set(value As sucursal)
            _Sucursal = value
        End Set
    End Property

    Private _Empresa As empresa
    Public Property Empresa As empresa
        Get
            If _Empresa Is Nothing Then _Empresa = New empresa
            Return _Empresa
        End Get
        Set(value As empresa)
            _Empresa = value
        End Set
    End Property

    Private _CajaOperacion As caja_operacion
    ''' <summary>The session's cash-register operation; id 0 when none is open.</summary>
    Public Property CajaOperacion As caja_operacion
        Get
            If _CajaOperacion Is Nothing Then _CajaOperacion = New caja_operacion
            Return _CajaOperacion
        End Get
        Set(value As caja_operacion)
            _CajaOperacion = value
        End Set
    End Property

    ''' <summary>The server's date and time.</summary>
    Public ReadOnly Property FechaHora As Date
        Get
            Using cmd As New MySqlCommand("SELECT NOW()", getConn)
                Return CDate(cmd.ExecuteScalar())
            End Using
        End Get
    End Property

    Public ReadOnly Property FechaHoy As Date
        Get
            Return FechaHora.Date
        End Get
    End Property

    ''' <summary>The open MDI main form, if any.</summary>
    Public ReadOnly Property GetMDI As Form
        Get
            Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.IsMdiContainer)
        End Get
    End Property

End Class
