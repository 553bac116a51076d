''' <summary>
''' Base of the program's business classes: the session's shared connection, the transaction
''' they open on it, and the server's date and time.
''' </summary>
Public Class ClsMain

    ''' <summary>The transaction last opened by IniciarTrn; the caller commits or rolls it back.</summary>
    Public gettrn As MySqlTransaction

    Public Sub New()
    End Sub

    Public ReadOnly Property getConn As MySqlConnection
        Get
            Return ClsVariablesSesion.Instancia.getConn
        End Get
    End Property

    Public Sub IniciarTrn()
        gettrn = getConn.BeginTransaction()
    End Sub

    Public ReadOnly Property FechaHora As Date
        Get
            Return ClsVariablesSesion.Instancia.FechaHora
        End Get
    End Property

End Class
