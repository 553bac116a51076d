Imports System.ComponentModel

''' <summary>A binding list that a DataGridView can sort by any column.</summary>
Public Class SortList(Of T) : Inherits BindingList(Of T)

    ''' <summary>
    ''' Set by ApplySortCore. RemoveSortCore clears only this flag, so propiedad and direccion keep
    ''' their last values and the items stay in sorted order.
    ''' </summary>
    Private ordenado As Boolean
    Private propiedad As PropertyDescriptor
    Private direccion As ListSortDirection

    Public Sub New(lst As List(Of T))
        MyBase.New(lst)
    End Sub

    Protected Overrides ReadOnly Property SupportsSortingCore As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides ReadOnly Property IsSortedCore As Boolean
        Get
            Return ordenado
        End Get
    End Property

    Protected Overrides ReadOnly Property SortPropertyCore As PropertyDescriptor
        Get
            Return propiedad
        End Get
    End Property

    Protected Overrides ReadOnly Property SortDirectionCore As ListSortDirection
        Get
            Return direccion
        End Get
    End Property

    Protected Overrides Sub ApplySortCore(prop As PropertyDescriptor, direction As ListSortDirection)
        ' The cast holds because the constructor only accepts a List(Of T). Sorting reorders that
        ' same list, so the caller's list changes too.
        Dim lst = CType(Items, List(Of T))
        ' Compares the property values through Comparer.Default, which places Nothing before any
        ' value.
        Dim comparar As Comparison(Of T) = Function(a, b) Comparer.Default.Compare(prop.GetValue(a), prop.GetValue(b))
        ' Descending order swaps the arguments of the ascending comparison.
        lst.Sort(If(direction = ListSortDirection.Ascending, comparar, Function(a, b) comparar(b, a)))
        propiedad = prop
        direccion = direction
        ordenado = True
        ' A Reset change tells the bound grid to redraw every row after the reorder.
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
    End Sub

    Protected Overrides Sub RemoveSortCore()
        ordenado = False
    End Sub

End Class
