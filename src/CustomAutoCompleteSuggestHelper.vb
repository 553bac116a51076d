Imports Telerik.WinControls.UI
Imports modFunciones

''' <summary>Suggests the items whose text holds every word typed, in any order (ContienePalabras).</summary>
Public Class CustomAutoCompleteSuggestHelper : Inherits AutoCompleteSuggestHelper

    Public Sub New(owner As RadDropDownListElement)
        MyBase.New(owner)
    End Sub

    Protected Overrides Function DefaultFilter(item As RadListDataItem) As Boolean
        Return item.Text.ContienePalabras(Filter)
    End Function

End Class
