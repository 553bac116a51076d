Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' The differences between two objects of one type, property by property, over their plain
''' values (not the v_ display values nor the row state).
''' </summary>
Public Class ClsDiffObject

    Public Property lstDiferencias As New List(Of String)

    Public Sub New(anterior As Object, nuevo As Object)
        For Each p In nuevo.GetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance)
            Dim t = p.PropertyType
            If p.GetIndexParameters.Length > 0 OrElse p.Name = "EstadoFila" OrElse Regex.IsMatch(p.Name, "^v_?[A-Z]") Then Continue For
            If Not (t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Decimal)) Then Continue For
            Dim antes = If(anterior Is Nothing, Nothing, p.GetValue(anterior))
            Dim despues = p.GetValue(nuevo)
            If Not Equals(If(antes, "").ToString, If(despues, "").ToString) Then
                lstDiferencias.Add(String.Format("{0}: {1} -> {2}", p.Name, antes, despues))
            End If
        Next
    End Sub

    ''' <summary>The differences in one line, e.g. "nombre: VENTAS -> VENTAS 2 | adicionales: ... -> ...".</summary>
    Public ReadOnly Property vDiferenciasEnLinea As String
        Get
            Return String.Join(" | ", lstDiferencias)
        End Get
    End Property

End Class
