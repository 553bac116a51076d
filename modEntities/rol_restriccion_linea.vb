''' <summary>A line of a rol_restriccion; each id is 0 when not set.</summary>
Public Class rol_restriccion_linea : Inherits EntidadBase

    Public Property rol_restriccion_id As Integer
    Public Property rol_restriccion_seccion_id As Integer
    Public Property proveedor_categoria_id As Integer
    Public Property cliente_categoria_id As Integer

    ' Setting a related object sets its id too, so the lazy getter keeps it.
    Private _Rol_restriccion_seccion As rol_restriccion_seccion
    Public Property Rol_restriccion_seccion As rol_restriccion_seccion
        Get
            ' The same lazy pattern is used for all three relations: the cached field plus its id
            ' go to Relacion, and each setter keeps the id in step with the assigned object.
            Return Relacion(_Rol_restriccion_seccion, rol_restriccion_seccion_id)
        End Get
        Set(value As rol_restriccion_seccion)
            _Rol_restriccion_seccion = value
            ' Assigning Nothing resets the id to 0, the "not set" value that the v_ properties
            ' test with > 0.
            rol_restriccion_seccion_id = If(value Is Nothing, 0, value.id)
        End Set
    End Property

    Private _Proveedor_categoria As proveedor_categoria
    Public Property Proveedor_categoria As proveedor_categoria
        Get
            Return Relacion(_Proveedor_categoria, proveedor_categoria_id)
        End Get
        Set(value As proveedor_categoria)
            _Proveedor_categoria = value
            proveedor_categoria_id = If(value Is Nothing, 0, value.id)
        End Set
    End Property

    Private _Cliente_categoria As cliente_categoria
    Public Property Cliente_categoria As cliente_categoria
        Get
            Return Relacion(_Cliente_categoria, cliente_categoria_id)
        End Get
        Set(value As cliente_categoria)
            _Cliente_categoria = value
            cliente_categoria_id = If(value Is Nothing, 0, value.id)
        End Set
    End Property

    Public ReadOnly Property v_seccion As String
        Get
            ' The test is on the id rather than the object, so a line with no section returns ""
            ' without going through the Rol_restriccion_seccion getter at all.
            Return If(rol_restriccion_seccion_id > 0, Rol_restriccion_seccion.descripcion, "")
        End Get
    End Property

    Public ReadOnly Property v_categoria_proveedor As String
        Get
            Return If(proveedor_categoria_id > 0, Proveedor_categoria.descripcion, "")
        End Get
    End Property

    Public ReadOnly Property v_categoria_cliente As String
        Get
            Return If(cliente_categoria_id > 0, Cliente_categoria.descripcion, "")
        End Get
    End Property

    Friend ReadOnly Property v_Linea As String
        Get
            ' Example: section "Ventas", supplier category "Insumos", no client category gives
            ' "Ventas, Prov.: Insumos". Where drops the empty parts, so no separators are doubled.
            ' A line with all three ids at 0 gives "".
            Return String.Join(", ", {v_seccion, If(proveedor_categoria_id > 0, "Prov.: " & v_categoria_proveedor, ""), If(cliente_categoria_id > 0, "Cli.: " & v_categoria_cliente, "")}.Where(Function(t) t <> ""))
        End Get
    End Property

End Class
