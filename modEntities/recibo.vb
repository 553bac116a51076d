''' <summary>A receipt of a client, e.g. "RC X 0001-00000045".</summary>
Public Class recibo : Inherits EntidadBase

    Public Property sucursal_id As Integer
    Public Property prefijo As String
    Public Property tipo As String
    Public Property nro_recibo As String
    Public Property cliente_id As Integer

    ''' <summary>The receipts numbered nro (whole, or the part after the dash) in the branches given.</summary>
    Public Shared Function FillListByNro(conn As MySqlConnection, nro As String, lstSucursalesId As List(Of Integer)) As List(Of recibo)
        Return Listar(Of recibo)(conn, "(nro_recibo = @p0 OR nro_recibo LIKE CONCAT('%-', @p0)) AND FIND_IN_SET(sucursal_id, @p1)", nro, String.Join(",", lstSucursalesId))
    End Function

    Private _Cliente As entidad
    Public ReadOnly Property Cliente As entidad
        Get
            Return Relacion(_Cliente, cliente_id)
        End Get
    End Property

    Public ReadOnly Property v_PrefijoTipoNro As String
        Get
            Return prefijo & " " & tipo & " " & nro_recibo
        End Get
    End Property

End Class
