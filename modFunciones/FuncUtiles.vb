Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography
''' <summary>Shared helpers: text search, padding, images and icons, combos and check lists, MD5.</summary>
Public Module FuncUtiles

    ''' <summary>True when every word of buscar occurs in texto, in any order, ignoring case. An empty search matches.</summary>
    <Extension>
    Public Function ContienePalabras(texto As String, buscar As String) As Boolean
        Dim palabras = If(buscar, "").Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
        Return palabras.All(Function(p) If(texto, "").IndexOf(p, StringComparison.CurrentCultureIgnoreCase) >= 0)
    End Function

    ''' <summary>Left-pads s with "0" up to largo characters.</summary>
    Public Function CerosAIzq(s As String, largo As Integer) As String
        Return If(s, "").PadLeft(largo, "0"c)
    End Function

    Public Function Bytes2Icon(b As Byte()) As Icon
        If b Is Nothing OrElse b.Length = 0 Then Return Nothing
        Return New Icon(New MemoryStream(b))
    End Function

    Public Function Bytes2Image(b As Byte()) As Image
        If b Is Nothing OrElse b.Length = 0 Then Return Nothing
        ' The stream stays open: GDI+ reads from it for the image's life.
        Return Image.FromStream(New MemoryStream(b))
    End Function

    Public Function GetImageFromBytes(b As Byte()) As Image
        Return Bytes2Image(b)
    End Function

    Public Function Image2Bytes(img As Image) As Byte()
        If img Is Nothing Then Return Nothing
        Using ms As New MemoryStream
            img.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray
        End Using
    End Function

    ''' <summary>Asks for an image file; Nothing when cancelled.</summary>
    Public Function NewImage() As Image
        Using dlg As New OpenFileDialog With {.Title = "Seleccione una imagen", .Filter = "Imágenes|*.png;*.jpg;*.jpeg;*.bmp;*.gif;*.ico|Todos los archivos|*.*"}
            If dlg.ShowDialog <> DialogResult.OK Then Return Nothing
            Return Bytes2Image(File.ReadAllBytes(dlg.FileName))
        End Using
    End Function

    ''' <summary>Widens the drop-down list to its widest item text.</summary>
    Public Sub cbxAjustaAncho(cbx As ComboBox)
        Dim ancho = cbx.Width
        For Each item In cbx.Items
            ancho = Math.Max(ancho, TextRenderer.MeasureText(cbx.GetItemText(item), cbx.Font).Width + SystemInformation.VerticalScrollBarWidth)
        Next
        cbx.DropDownWidth = ancho
    End Sub

    ''' <summary>
    ''' Lists in clb the options ("A;B;C") and checks those that entidad holds under clave
    ''' (entidad.getAdicionales); entidad may be Nothing.
    ''' </summary>
    Public Sub CargarCheckAdicionales(clave As String, opciones As String, clb As CheckedListBox, entidad As Object)
        Dim marcados As List(Of String) = If(entidad Is Nothing, New List(Of String), entidad.getAdicionales(clave))
        clb.Items.Clear()
        For Each op In If(opciones, "").Split(";"c).Select(Function(o) o.Trim).Where(Function(o) o <> "")
            clb.Items.Add(op, marcados.Contains(op, StringComparer.OrdinalIgnoreCase))
        Next
    End Sub

    ''' <summary>Lower-case hex MD5 of s (UTF-8).</summary>
    Public Function generarMD5(s As String) As String
        Using hash = MD5.Create
            Return String.Concat(hash.ComputeHash(Text.Encoding.UTF8.GetBytes(s)).Select(Function(x) x.ToString("x2")))
        End Using
    End Function

End Module
