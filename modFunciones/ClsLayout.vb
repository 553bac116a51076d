''' <summary>A small modeless progress window, shown while a long task runs.</summary>
Public Class ClsLayout

    Private frmProgreso As Form

    Public Sub AbrirBarraProgreso(maximo As Integer, texto As String, estilo As ProgressBarStyle)
        ' Any window still open is closed and disposed first, so repeated calls leave only the
        ' newest one.
        CerrarBarraProgreso()
        frmProgreso = New Form With {.FormBorderStyle = FormBorderStyle.FixedToolWindow, .ControlBox = False,
            .StartPosition = FormStartPosition.CenterScreen, .ShowInTaskbar = False, .TopMost = True, .ClientSize = New Size(300, 60)}
        frmProgreso.Controls.Add(New Label With {.Text = texto, .Location = New Point(10, 8), .AutoSize = True})
        frmProgreso.Controls.Add(New ProgressBar With {.Maximum = maximo, .Style = estilo, .Location = New Point(10, 28), .Size = New Size(280, 20)})
        frmProgreso.Show()
        ' Show returns before the window is painted. Refresh draws the label and bar immediately,
        ' before the caller's work takes over the UI thread.
        frmProgreso.Refresh()
    End Sub

    Public Sub CerrarBarraProgreso()
        If frmProgreso Is Nothing Then Exit Sub
        frmProgreso.Close()
        frmProgreso.Dispose()
        ' Clearing the field makes a second close, or a close with nothing open, do nothing.
        frmProgreso = Nothing
    End Sub

End Class
