''' <summary>A budget for a client. nro_presupuesto is "0000-00000000".</summary>
Public Class presupuesto : Inherits EntidadBase

    Public Property sucursal_id As Integer
    Public Property nro_presupuesto As String
    Public Property cliente_id As Integer

    ''' <summary>
    ''' The budgets numbered nro (whole, or the part after the dash) in the session company's
    ''' branches. Only nro filters: the one caller passes Nothing, 0 or False for the rest.
    ''' </summary>
    Public Shared Function FillListByParameters(o1 As Object, o2 As Object, n1 As Integer, n2 As Integer, n3 As Integer, n4 As Integer, b As Boolean, nro As String) As List(Of presupuesto)
        Return Listar(Of presupuesto)(Conexion, "(nro_presupuesto = @p0 OR nro_presupuesto LIKE CONCAT('%-', @p0)) AND FIND_IN_SET(sucursal_id, @p1)", nro, String.Join(",", ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(s) s.id)))
    End Function

    Private _Cliente As entidad
    Public ReadOnly Property vCliente As String
        Get
            Return Relacion(_Cliente, cliente_id).ApeyNom
        End Get
    End Property

End Class
