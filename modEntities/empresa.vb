''' <summary>
''' Holds a company and its branches, which lstSucursal loads from the sucursal rows with this
''' empresa_id on first read and then keeps.
''' </summary>
Public Class empresa : Inherits EntidadBase

    Public Property razonsocial As String

    Public Sub FillByempresa(idEmpresa As Integer, conn As MySqlConnection)
        Llenar(idEmpresa, conn)
        ' Clearing the cached branches makes the next read of lstSucursal query them again for the
        ' newly filled id.
        lstSucursal = Nothing
    End Sub

    Public Shared Function FillList(conn As MySqlConnection) As List(Of empresa)
        Return Listar(Of empresa)(conn, "")
    End Function

    Private _lstSucursal As List(Of sucursal)
    Public Property lstSucursal As List(Of sucursal)
        Get
            If _lstSucursal Is Nothing Then _lstSucursal = Listar(Of sucursal)(Conexion, "empresa_id = @p0", id)
            Return _lstSucursal
        End Get
        Set(value As List(Of sucursal))
            _lstSucursal = value
        End Set
    End Property

End Class
