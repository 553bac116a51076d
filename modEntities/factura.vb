''' <summary>
''' A sale (tipo_entidad CLIENTE) or purchase (PROVEEDOR) invoice, e.g. "FC A 0001-00000123";
''' ticket_proforma is the order ticket it was made from, e.g. "E 00000012".
''' </summary>
Public Class factura : Inherits EntidadBase

    Public Property sucursal_id As Integer
    Public Property prefijo As String
    Public Property tipo As String
    Public Property nro_factura As String
    Public Property ticket_proforma As String
    Public Property fecha As Date
    Public Property tipo_entidad As String
    Public Property entidad_id As Integer

    Public Sub FillByfactura(idFactura As Integer, conn As MySqlConnection)
        Llenar(idFactura, conn)
    End Sub

    ''' <summary>
    ''' The invoices of the entity type whose number is LIKE nro, in the session company's branches.
    ''' The arguments between them are always left at their defaults by the one caller.
    ''' </summary>
    Public Shared Function FillListByParameters(conn As MySqlConnection, nro As String, Optional o1 As Object = Nothing, Optional o2 As Object = Nothing,
                                                Optional n As Integer = 0, Optional b As Boolean = True, Optional tipoEntidad As String = "PROVEEDOR") As List(Of factura)
        Return Listar(Of factura)(conn, "nro_factura LIKE @p0 AND tipo_entidad = @p1 AND FIND_IN_SET(sucursal_id, @p2)", nro, tipoEntidad, String.Join(",", ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(s) s.id)))
    End Function

    ''' <summary>The invoices of the day fecha made from one of the tickets, in the session company's branches.</summary>
    Public Shared Function FillListByTicketProforma(conn As MySqlConnection, lstTickets As List(Of String), fecha As Date) As List(Of factura)
        Return Listar(Of factura)(conn, "FIND_IN_SET(ticket_proforma, @p0) AND DATE(fecha) = @p1 AND FIND_IN_SET(sucursal_id, @p2)", String.Join(",", lstTickets), fecha.Date, String.Join(",", ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(s) s.id)))
    End Function

    Private _Entidad As entidad
    Public ReadOnly Property AyNentidad As String
        Get
            Return Relacion(_Entidad, entidad_id).ApeyNom
        End Get
    End Property

    Public ReadOnly Property v_PrefijoTipoNro As String
        Get
            Return prefijo & " " & tipo & " " & nro_factura
        End Get
    End Property

End Class
