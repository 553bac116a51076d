' Shows a log line in a read-only rich text box, colouring its space-separated words by pairing
' search values with colours. The constructor stores the line, lists and default colour. The Load
' handler applies the session style and then writes the text. Each word takes the colour of the
' first value it contains, and that colour lasts until a word containing a colon restores the
' default.
Option Compare Text
Imports System.Collections.Generic
Imports System.Drawing
Imports modEntities.ClsVariablesSesion
Imports modEstilos.ClsEstilo

Public Class FrmDetalleLog
    Private cadena As String
    Private lstValores As List(Of String)
    Private lstColores As List(Of Color)
    Private colorDefecto As Color
    Sub New(cadena As String, lstValores As List(Of String), lstColores As List(Of Color), colorDefecto As Color)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        Me.cadena = cadena
        Me.lstValores = lstValores
        Me.lstColores = lstColores
        Me.colorDefecto = colorDefecto
    End Sub
    Private Sub FrmDetalleLog_Load(sender As Object, e As EventArgs) Handles Me.Load
        AplicarEstilo(Me, Instancia)
        convertirCadena(cadena, lstValores, lstColores, colorDefecto)
        rtbDetalle.ReadOnly = True
    End Sub
    Private Sub convertirCadena(cadena As String, lstValores As List(Of String), lstColores As List(Of Color), colorDefecto As Color)
        rtbDetalle.SelectionFont = (New Font("Arial", 12))
        rtbDetalle.SelectionColor = colorDefecto
        Dim partes = Split(cadena, " ")
        Dim dtBusqueda As DataTable = CrearDataTableBusqueda(lstValores, lstColores)
        For indexParte = 0 To partes.GetUpperBound(0)
            ' Only the first word is tested: if it has neither a colon nor a full stop, the whole
            ' line is written once in the default colour and nothing is coloured.
            If Not partes(0).Contains(":") AndAlso Not partes(0).Contains(".") Then
                rtbDetalle.SelectionStart = rtbDetalle.TextLength
                rtbDetalle.SelectionColor = colorDefecto
                rtbDetalle.AppendText($"{cadena}")
                Exit For
            End If
            For indexLista = 0 To dtBusqueda.Rows.Count - 1
                Dim value As String = dtBusqueda.Rows(indexLista)("valor").ToString
                ' Substring match, case-insensitive, first row wins. A word that matches nothing
                ' keeps whatever colour is active. So in "Estado: ERROR fallo", with "ERROR"
                ' mapped to red, "fallo" is also red.
                If InStr(partes(indexParte), value, CompareMethod.Text) > 0 Then
                    rtbDetalle.SelectionStart = rtbDetalle.TextLength
                    rtbDetalle.SelectionColor = dtBusqueda.Rows(indexLista)("color")
                    Exit For
                End If
            Next
            rtbDetalle.AppendText($"{partes(indexParte)} ")
            If partes(indexParte).Contains(":") Then
                rtbDetalle.SelectionStart = rtbDetalle.TextLength
                rtbDetalle.SelectionColor = colorDefecto
            End If
        Next

    End Sub
    Private Function CrearDataTableBusqueda(valoresBuscados As List(Of String), lstColores As List(Of Color)) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(New DataColumn("valor", GetType(String)))
        dt.Columns.Add(New DataColumn("color", GetType(Color)))
        For index = 0 To valoresBuscados.Count - 1
            ' Colours pair with values by index, so lstColores needs at least as many items; an
            ' empty colour becomes black.
            dt.Rows.Add(valoresBuscados(index), IIf(lstColores(index).IsEmpty, Color.Black, lstColores(index)))
        Next
        Return dt
    End Function
End Class
