' Stand-in for Telerik's AutoCompleteSuggestHelper, written from this program's uses: while the
' user types in the owner RadDropDownList, a list under it shows the items that match the text
' (by SuggestMode, or by a subclass's DefaultFilter). Up/Down move in it; Enter or a click selects
' the item in the owner; Escape or leaving the box closes it.

Namespace Telerik.WinControls.UI

    Public Class AutoCompleteSuggestHelper

        Public Property SuggestMode As SuggestMode = SuggestMode.StartsWith

        Public ReadOnly Property Owner As RadDropDownListElement

        ''' <summary>The text typed, that items are matched against.</summary>
        Public ReadOnly Property Filter As String = ""

        Private ReadOnly lstSugerencias As New ListBox With {.Visible = False, .TabStop = False}
        Private ReadOnly indices As New List(Of Integer)

        Public Sub New(owner As RadDropDownListElement)
            Me.Owner = owner
            AddHandler owner.Lista.TextUpdate, AddressOf Lista_TextUpdate
            AddHandler owner.Lista.KeyDown, AddressOf Lista_KeyDown
            AddHandler owner.Lista.Leave, Sub() owner.Lista.BeginInvoke(Sub() If Not lstSugerencias.Focused Then Cerrar())
            AddHandler lstSugerencias.MouseClick, Sub() Elegir()
        End Sub

        ''' <summary>Whether item is suggested for Filter; override to match another way.</summary>
        Protected Overridable Function DefaultFilter(item As RadListDataItem) As Boolean
            If SuggestMode = SuggestMode.Contains Then Return item.Text.IndexOf(Filter, StringComparison.CurrentCultureIgnoreCase) >= 0
            Return item.Text.StartsWith(Filter, StringComparison.CurrentCultureIgnoreCase)
        End Function

        Private Sub Lista_TextUpdate(sender As Object, e As EventArgs)
            If Owner.AutoCompleteSuggest IsNot Me Then Exit Sub
            Dim lista = Owner.Lista
            _Filter = lista.Text
            indices.Clear()
            lstSugerencias.Items.Clear()
            If Filter <> "" Then
                For i = 0 To lista.Items.Count - 1
                    Dim item As New RadListDataItem(lista.Items(i), lista.GetItemText(lista.Items(i)))
                    If DefaultFilter(item) Then
                        indices.Add(i)
                        lstSugerencias.Items.Add(item.Text)
                    End If
                Next
            End If
            Dim frm = lista.FindForm
            If indices.Count = 0 OrElse frm Is Nothing Then
                Cerrar()
                Exit Sub
            End If
            If lstSugerencias.Parent IsNot frm Then frm.Controls.Add(lstSugerencias)
            lstSugerencias.Location = frm.PointToClient(lista.PointToScreen(New Point(0, lista.Height)))
            lstSugerencias.Size = New Size(Math.Max(lista.Width, lista.DropDownWidth), Math.Min(indices.Count, 8) * lstSugerencias.ItemHeight + 6)
            lstSugerencias.SelectedIndex = 0
            lstSugerencias.Visible = True
            lstSugerencias.BringToFront()
        End Sub

        Private Sub Lista_KeyDown(sender As Object, e As KeyEventArgs)
            If Not lstSugerencias.Visible Then Exit Sub
            Select Case e.KeyCode
                Case Keys.Down, Keys.Up
                    lstSugerencias.SelectedIndex = Math.Max(0, Math.Min(lstSugerencias.Items.Count - 1, lstSugerencias.SelectedIndex + If(e.KeyCode = Keys.Down, 1, -1)))
                Case Keys.Enter
                    Elegir()
                Case Keys.Escape
                    Cerrar()
                Case Else
                    Exit Sub
            End Select
            e.Handled = True
            e.SuppressKeyPress = True
        End Sub

        Private Sub Elegir()
            If lstSugerencias.SelectedIndex < 0 Then Exit Sub
            Dim i = indices(lstSugerencias.SelectedIndex)
            Cerrar()
            Owner.Lista.SelectedIndex = i
            Owner.Lista.Focus()
        End Sub

        Private Sub Cerrar()
            lstSugerencias.Visible = False
        End Sub

    End Class

End Namespace
