''' <summary>Category trees for the pickers; each node's Tag is its category.</summary>
Public Class ClsEntidades

    ''' <summary>
    ''' Kept for a caller to hold the category chosen in the picker; nothing in this class reads or
    ''' sets it.
    ''' </summary>
    Public Property Cliente_cat As cliente_categoria
    Public Property Proveedor_cat As proveedor_categoria

    ''' <summary>
    ''' Roots are the categories whose parent id is 0. Nodes are added after any already in the
    ''' TreeView, and the list is read from the database again on each call.
    ''' </summary>
    Public Sub ArmarArbolClienteCategorias(tv As TreeView)
        Dim lst = cliente_categoria.FillList(ClsVariablesSesion.Instancia.getConn)
        AgregarNodos(tv.Nodes, lst, 0, Function(c) c.cliente_categoria_padre_id)
    End Sub

    Public Sub ArmarArbolProveedorCategorias(tv As TreeView)
        Dim lst = proveedor_categoria.FillList(ClsVariablesSesion.Instancia.getConn)
        AgregarNodos(tv.Nodes, lst, 0, Function(c) c.proveedor_categoria_padre_id)
    End Sub

    ''' <summary>
    ''' Recursive: adds the items whose parent, as given by padreDe, equals padre, sorted by
    ''' descripcion, then calls itself with each item's id to add its children under its node. E.g.
    ''' categories 1 (parent 0) and 2 (parent 1) give node 1 at the root with node 2 beneath it.
    ''' </summary>
    Private Sub AgregarNodos(Of T As EntidadBase)(nodos As TreeNodeCollection, lst As List(Of T), padre As Integer, padreDe As Func(Of T, Integer))
        ' descripcion is read late-bound through CObj, because the constraint type EntidadBase has
        ' no such member.
        For Each c In lst.Where(Function(x) padreDe(x) = padre).OrderBy(Function(x) CObj(x).descripcion)
            Dim n As TreeNode = nodos.Add(CStr(CObj(c).descripcion))
            n.Tag = c
            AgregarNodos(n.Nodes, lst, c.id, padreDe)
        Next
    End Sub

End Class
