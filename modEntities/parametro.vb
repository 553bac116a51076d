''' <summary>
''' A setting by name. sucursal_id 0 applies to every branch; a row of the session's branch
''' overrides it. aplicable lists the groups it belongs to, separated by "|".
''' </summary>
Public Class parametro : Inherits EntidadBase

    Public Property nombre As String
    Public Property valor As String
    Public Property descripcion As String
    Public Property sucursal_id As Integer
    Public Property acceso As ClsEnumerados.Acceso = ClsEnumerados.Acceso.Total
    Public Property aplicable As String = ""

    Public Shared Function FillList(conn As MySqlConnection) As List(Of parametro)
        Return Listar(Of parametro)(conn, "")
    End Function

    ''' <summary>
    ''' The value of the parameter, the session branch's row before the general one. A missing
    ''' parameter is created with the default value, description and access level.
    ''' </summary>
    Public Shared Function GetValor(nombre As String, valorPorDefecto As Object, descripcion As String, Optional acceso As ClsEnumerados.Acceso = ClsEnumerados.Acceso.Total) As String
        Dim sucursalId = ClsVariablesSesion.Instancia.Sucursal.id
        Dim lst = ClsEnumerados.Instancia.lst_Parametros.FindAll(Function(p) p.nombre.Equals(nombre, StringComparison.OrdinalIgnoreCase) AndAlso (p.sucursal_id = sucursalId OrElse p.sucursal_id = 0))
        Dim par = lst.OrderByDescending(Function(p) p.sucursal_id).FirstOrDefault
        If par Is Nothing Then
            par = New parametro With {.nombre = nombre, .valor = CStr(valorPorDefecto), .descripcion = descripcion, .acceso = acceso}
            par.Insert(Conexion, Nothing)
            ClsEnumerados.Instancia.lst_Parametros.Add(par)
        End If
        Return par.valor
    End Function

    ''' <summary>True when grupo is one of the groups in aplicable.</summary>
    Public Function AplicableA(grupo As String) As Boolean
        Return aplicable.Split("|"c).Any(Function(g) g.Trim.Equals(grupo.Trim, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>True when another parameter has this name for this branch.</summary>
    Public Function ExisteOtroParametro(nombreParametro As String, idSucursal As Integer) As Boolean
        Return Listar(Of parametro)(Conexion, "nombre = @p0 AND sucursal_id = @p1 AND id <> @p2", nombreParametro.Trim, idSucursal, id).Count > 0
    End Function

    Private _Sucursal As sucursal
    Public ReadOnly Property Sucursal As sucursal
        Get
            Return Relacion(_Sucursal, sucursal_id)
        End Get
    End Property

    Public ReadOnly Property vEmpresaSucursal As String
        Get
            Return If(sucursal_id > 0, Sucursal.v_EmpresaSucursal, "(Todas)")
        End Get
    End Property

    Public ReadOnly Property v_acceso As String
        Get
            Return acceso.ToString
        End Get
    End Property

End Class
