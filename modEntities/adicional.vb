''' <summary>
''' Extra values of a row, kept in one text column as "clave1=valor1,clave2=valor2". A key with
''' several values keeps them separated by ";" (e.g. "PERMISOS=VER;ANULAR").
''' </summary>
Public Class adicional

    Private ReadOnly valores As New List(Of KeyValuePair(Of String, String))

    Public Sub New(texto As String)
        If String.IsNullOrWhiteSpace(texto) Then Exit Sub
        For Each par In texto.Split(","c)
            Dim i = par.IndexOf("="c)
            If i > 0 Then setAdicional(par.Substring(0, i).Trim, par.Substring(i + 1).Trim)
        Next
    End Sub

    ''' <summary>The value of the key; "" when absent.</summary>
    Public Function getAdicional(clave As String) As String
        Dim i = valores.FindIndex(Function(x) x.Key.Equals(clave, StringComparison.OrdinalIgnoreCase))
        Return If(i < 0, "", valores(i).Value)
    End Function

    ''' <summary>The values of the key one by one; {""} when absent, so never empty.</summary>
    Public Function getAdicionales(clave As String) As List(Of String)
        Return getAdicional(clave).Split(";"c).Select(Function(v) v.Trim).ToList
    End Function

    ''' <summary>Sets the key's value; a list or array of values is kept as several values.</summary>
    Public Sub setAdicional(clave As String, valor As Object)
        Dim texto As String
        If TypeOf valor Is String OrElse Not TypeOf valor Is IEnumerable Then
            texto = If(valor Is Nothing, "", valor.ToString)
        Else
            texto = String.Join(";", CType(valor, IEnumerable).Cast(Of Object))
        End If
        Dim i = valores.FindIndex(Function(x) x.Key.Equals(clave, StringComparison.OrdinalIgnoreCase))
        If i < 0 Then
            valores.Add(New KeyValuePair(Of String, String)(clave, texto))
        Else
            valores(i) = New KeyValuePair(Of String, String)(clave, texto)
        End If
    End Sub

    Public Overrides Function ToString() As String
        Return String.Join(",", valores.Select(Function(x) x.Key & "=" & x.Value))
    End Function

End Class
