''' <summary>
''' Finds rows of a grid by typed text: typing selects the first row with the text in any visible
''' cell (case ignored); Enter goes to the next match, wrapping round.
''' </summary>
Public Class GridFinder
    Inherits UserControl

    ''' <summary>The grid searched.</summary>
    Public Property Grilla As DataGridView

    Private ReadOnly lblBuscar As New Label With {.Text = "Buscar en la grilla:", .AutoSize = True, .Location = New Point(0, 2)}
    Private ReadOnly txtBuscar As New TextBox With {.Location = New Point(0, 20), .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top}
    Private ReadOnly lblResultado As New Label With {.AutoSize = True, .Location = New Point(0, 44)}

    Public Sub New()
        Size = New Size(190, 64)
        txtBuscar.Width = Width
        Controls.AddRange(New Control() {lblBuscar, txtBuscar, lblResultado})
        AddHandler txtBuscar.TextChanged, Sub() Buscar(0)
        AddHandler txtBuscar.KeyDown, AddressOf txtBuscar_KeyDown
    End Sub

    Private Sub txtBuscar_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode <> Keys.Enter OrElse Grilla Is Nothing Then Exit Sub
        e.SuppressKeyPress = True
        Buscar(If(Grilla.CurrentRow Is Nothing, 0, Grilla.CurrentRow.Index + 1))
    End Sub

    ''' <summary>Selects the first matching row from fila on, wrapping round.</summary>
    Private Sub Buscar(fila As Integer)
        lblResultado.Text = ""
        If Grilla Is Nothing OrElse txtBuscar.Text = "" OrElse Grilla.Rows.Count = 0 Then Exit Sub
        Dim n = Grilla.Rows.Count
        For i = 0 To n - 1
            Dim row = Grilla.Rows((fila + i) Mod n)
            Dim celda = row.Cells.Cast(Of DataGridViewCell).FirstOrDefault(Function(c) c.Visible AndAlso TypeOf c.FormattedValue Is String AndAlso
                CStr(c.FormattedValue).IndexOf(txtBuscar.Text, StringComparison.CurrentCultureIgnoreCase) >= 0)
            If row.Visible AndAlso celda IsNot Nothing Then
                Grilla.ClearSelection()
                Grilla.CurrentCell = celda
                row.Selected = True
                lblResultado.Text = "Fila " & (row.Index + 1) & " de " & n
                Exit Sub
            End If
        Next
        lblResultado.Text = "Sin coincidencias"
    End Sub

End Class
