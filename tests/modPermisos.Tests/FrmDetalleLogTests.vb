''' <summary>
''' Checks that FrmDetalleLog colours each listed field name, up to and including its colon, with
''' the colour at the same position in the colour list. The text after a field name keeps the
''' default colour given as the last argument.
''' </summary>
Public Class FrmDetalleLogTests

    <Fact>
    Public Sub Load_ColoreaCadaCampoHastaSusDosPuntos()
        Using frm As New FrmDetalleLog("Cliente: Juan Monto: 5", New List(Of String) From {"Cliente", "Monto"}, New List(Of Color) From {Color.Red, Color.Green}, Color.White)
            frm.Show()
            Dim rtb = CType(frm.Controls("rtbDetalle"), RichTextBox)
            ' Selects the first occurrence of the word and compares colours as ARGB, because Color
            ' equality also compares names.
            Dim colorDe = Function(palabra As String)
                            rtb.Select(rtb.Text.IndexOf(palabra), palabra.Length)
                            Return rtb.SelectionColor.ToArgb
                        End Function
            Assert.Equal(Color.Red.ToArgb, colorDe("Cliente:"))
            Assert.Equal(Color.White.ToArgb, colorDe("Juan"))
            Assert.Equal(Color.Green.ToArgb, colorDe("Monto:"))
            Assert.Equal(Color.White.ToArgb, colorDe("5"))
        End Using
    End Sub

End Class
