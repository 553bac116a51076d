''' <summary>A work order of a client. nro_orden is "0000-00000000".</summary>
Public Class orden : Inherits EntidadBase

    Public Property sucursal_id As Integer
    Public Property nro_orden As String
    Public Property cliente_id As Integer

    ''' <summary>
    ''' The orders numbered nro (whole, or the part after the dash) in the branches given. Only nro
    ''' and the branches filter: the one caller passes 0, Nothing or False for the other arguments.
    ''' </summary>
    Public Shared Function FillListByFilter(conn As MySqlConnection, n1 As Integer, nro As String, o1 As Object, o2 As Object, o3 As Object, o4 As Object, o5 As Object, o6 As Object,
                                            n2 As Integer, b1 As Boolean, b2 As Boolean, b3 As Boolean, lstSucursalesId As List(Of Integer)) As List(Of orden)
        Return Listar(Of orden)(conn, "(nro_orden = @p0 OR nro_orden LIKE CONCAT('%-', @p0)) AND FIND_IN_SET(sucursal_id, @p1)", nro, String.Join(",", lstSucursalesId))
    End Function

    Private _Cliente As entidad
    Public ReadOnly Property v_ClienteAyN As String
        Get
            Return Relacion(_Cliente, cliente_id).ApeyNom
        End Get
    End Property

End Class
