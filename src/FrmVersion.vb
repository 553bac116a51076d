Imports modEntities
Imports modEstilos

''' <summary>
''' Offers a new version: closes with OK and, in Tag, 0 to update now, the minutes to postpone,
''' or -1 to skip it.
''' </summary>
Public Class FrmVersion

    Private ses As ClsVariablesSesion

    Public Sub New(ses As ClsVariablesSesion, version As String)
        InitializeComponent()
        Me.ses = ses
        lblVersion.Text = "Hay una nueva versión del sistema disponible: " & version & vbCrLf & "¿Desea actualizar ahora?"
    End Sub

    Private Sub FrmVersion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ses)
    End Sub

    Private Sub Elegir(minutos As Integer)
        Me.Tag = minutos
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnActualizar_Click(sender As Object, e As EventArgs) Handles btnActualizar.Click
        Elegir(0)
    End Sub

    Private Sub btnPosponer_Click(sender As Object, e As EventArgs) Handles btnPosponer.Click
        Elegir(CInt(nudMinutos.Value))
    End Sub

    Private Sub btnOmitir_Click(sender As Object, e As EventArgs) Handles btnOmitir.Click
        Elegir(-1)
    End Sub

End Class
