Imports modEntities
Imports modEstilos
''' <summary>
''' Asks for one value. OK leaves the text in Tag. tipo "S"c takes any text, "N"c only a number;
''' largoMaximo 0 = no limit; permiteVacio allows an empty value; permiteCancelar shows Cancelar.
''' </summary>
Public Class FrmIngresar
    Inherits Form

    Private ReadOnly txtValor As New TextBox
    Private ReadOnly tipo As Char
    Private ReadOnly permiteVacio As Boolean

    ''' <summary>
    ''' The whole dialog is built in code. The caller reads Tag once ShowDialog returns OK.
    ''' </summary>
    Public Sub New(mensaje As String, titulo As String, valor As String, tipo As Char, largoMaximo As Integer, permiteVacio As Boolean, permiteCancelar As Boolean)
        Me.tipo = tipo
        Me.permiteVacio = permiteVacio
        Text = titulo
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        ' When cancelling isn't allowed, the title-bar close box is hidden as well as the Cancelar
        ' button.
        ControlBox = permiteCancelar
        ClientSize = New Size(360, 110)
        Dim lblMensaje As New Label With {.Text = mensaje, .Location = New Point(12, 10), .Size = New Size(336, 30)}
        With txtValor
            .Text = valor
            .MaxLength = largoMaximo
            .Location = New Point(12, 44)
            .Width = 336
        End With
        Dim btnAceptar As New Button With {.Text = "Aceptar", .Location = New Point(192, 76), .Size = New Size(75, 23)}
        ' DialogResult.Cancel closes the modal dialog without any handler, and Tag is left unset.
        Dim btnCancelar As New Button With {.Text = "Cancelar", .Location = New Point(273, 76), .Size = New Size(75, 23), .DialogResult = DialogResult.Cancel, .Visible = permiteCancelar}
        AddHandler btnAceptar.Click, AddressOf btnAceptar_Click
        Controls.AddRange(New Control() {lblMensaje, txtValor, btnAceptar, btnCancelar})
        ' Enter runs the same checks as a click because it is routed to btnAceptar.
        AcceptButton = btnAceptar
        CancelButton = btnCancelar
    End Sub

    Private Sub FrmIngresar_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Styling runs in Load, after the constructor has added every control, so AplicarEstilo
        ' reaches them all.
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs)
        ' Trim is used only for this check: spaces alone count as empty, but Tag keeps the text
        ' exactly as typed.
        If Not permiteVacio AndAlso txtValor.Text.Trim = "" Then
            MessageBox.Show("Indique un valor.", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf tipo = "N"c AndAlso Not IsNumeric(txtValor.Text) Then
            MessageBox.Show("Indique un valor numérico.", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Tag = txtValor.Text
            ' Setting DialogResult on a modal form closes it. After either warning the form stays
            ' open for another try.
            DialogResult = DialogResult.OK
        End If
    End Sub

End Class
