''' <summary>
''' A delivery note received from a supplier (tipo PROVEEDOR, from entidad_origen_id) or sent to a
''' client (CLIENTE, to entidad_destino_id); 0 is the branch itself.
''' </summary>
Public Class remito : Inherits EntidadBase

    Public Property sucursal_id As Integer
    Public Property tipo As String
    Public Property num_remito As String
    Public Property entidad_origen_id As Integer
    Public Property entidad_destino_id As Integer

    ''' <summary>
    ''' The delivery notes of the type numbered nro (whole, or the part after the dash) in the
    ''' branches given. The one caller always passes True for b.
    ''' </summary>
    Public Shared Function FillListByNroProveedor(conn As MySqlConnection, nro As String, lstSucursalesId As List(Of Integer), b As Boolean, tipo As String) As List(Of remito)
        Return Listar(Of remito)(conn, "(num_remito = @p0 OR num_remito LIKE CONCAT('%-', @p0)) AND FIND_IN_SET(sucursal_id, @p1) AND tipo = @p2", nro, String.Join(",", lstSucursalesId), tipo)
    End Function

    Private _EntidadOrigen As entidad
    Public ReadOnly Property EntidadOrigen As entidad
        Get
            Return Relacion(_EntidadOrigen, entidad_origen_id)
        End Get
    End Property

    Private _EntidadDestino As entidad
    Public ReadOnly Property EntidadDestino As entidad
        Get
            Return Relacion(_EntidadDestino, entidad_destino_id)
        End Get
    End Property

End Class
