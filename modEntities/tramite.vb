''' <summary>A procedure carried out for a client on behalf of a beneficiary.</summary>
Public Class tramite : Inherits EntidadBase

    Public Property sucursal_id As Integer
    Public Property numero As Integer
    Public Property cliente_id As Integer
    Public Property beneficiario_id As Integer

    ''' <summary>The procedures numbered nro in the session company's branches.</summary>
    Public Shared Function FillListByNro(nro As String) As List(Of tramite)
        Return Listar(Of tramite)(Conexion, "numero = @p0 AND FIND_IN_SET(sucursal_id, @p1)", nro, String.Join(",", ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(s) s.id)))
    End Function

    Private _Cliente As entidad
    Public ReadOnly Property v_ClienteAyN As String
        Get
            Return Relacion(_Cliente, cliente_id).ApeyNom
        End Get
    End Property

    Private _Beneficiario As entidad
    Public ReadOnly Property v_BeneficiarioAyN As String
        Get
            Return Relacion(_Beneficiario, beneficiario_id).ApeyNom
        End Get
    End Property

End Class
