' Shows or hides every control, menu item and tab page whose name contains "_pruebav", according
' to visiblePrueba, and marks the form title with a prefix read from a parameter.
' MostrarOcultarPrueba walks the form tree through VisibleHijos, which applies VisibleControl to
' each node. Tab pages are not hidden: they are collected in bkpTabs with their parent TabControl
' kept in Tag, then removed or re-added.
Option Compare Text

Imports System.Windows.Forms

Public Class ClsVisibilidadCtrl

    Public Property visiblePrueba As Boolean
    Dim bkpTabs As New List(Of TabPage)
    Dim TituloOriginal As String

    Public Sub MostrarOcultarPrueba(ByVal Frm As Form)
        Dim prefijoPrueba As String = modEntities.parametro.GetValor(
            "PREFIJO ID PRUEBA",
            "#",
            "Caracter que identifica si el formulario esta en modo prueba o no",
            modEntities.ClsEnumerados.Acceso.Gestion)
        If visiblePrueba Then
            ' Each call in test mode appends the marker, so "Clientes" with prefix "#" becomes
            ' "Clientes(#)".
            Frm.Text = String.Format("{0}({1})", Frm.Text, prefijoPrueba)
        Else
            Frm.Text = Frm.Text.Replace("(" & prefijoPrueba & ")", "")
        End If

        For Each c As Control In Frm.Controls
            VisibleHijos(c)
        Next

        If visiblePrueba Then
            ' TabPages.Add appends, so restored tabs go to the end of their TabControl.
            For Each tp As TabPage In bkpTabs
                DirectCast(tp.Tag, TabControl).TabPages.Add(tp)
            Next
            ' Emptied after restoring, so the next hide starts collecting from scratch.
            bkpTabs.Clear()
        Else
            ' Se recorre la la lista copiada y se eliminan los tabpage
            For Each tp As TabPage In bkpTabs
                If tp.Name.ToLower.Contains("_pruebav") Then
                    DirectCast(tp.Tag, TabControl).TabPages.Remove(tp)
                End If
            Next
        End If
    End Sub

    Private Sub VisibleHijos(ByVal c As Object)
        VisibleControl(c)
        ' Any exception while enumerating Controls is swallowed, and the remaining checks still
        ' run.
        Try
            If c.GetType().GetProperty("Controls") Is Nothing = False Then
                For Each cc In c.GetType().GetProperty("Controls").GetValue(c, Nothing)
                    VisibleHijos(cc)
                Next
            End If
        Catch ex As Exception

        End Try

        If c.GetType().GetProperty("ContextMenuStrip") Is Nothing = False AndAlso c.GetType().GetProperty("ContextMenuStrip").GetValue(c, Nothing) Is Nothing = False Then
            For Each mi As ToolStripItem In CType(c.GetType().GetProperty("ContextMenuStrip").GetValue(c, Nothing), ContextMenuStrip).Items
                VisibleHijos(mi)
            Next
        End If

        ' Items also matches lists whose entries lack a Name property; VisibleControl skips those.
        ' This block is outside the Try.
        If c.GetType().GetProperty("Items") Is Nothing = False Then
            For Each cT In c.GetType().GetProperty("Items").GetValue(c, Nothing)
                VisibleHijos(cT)
            Next
        End If

        If c.GetType().GetProperty("DropDownItems") Is Nothing = False Then
            For Each cT In c.GetType().GetProperty("DropDownItems").GetValue(c, Nothing)
                VisibleHijos(cT)
            Next
        End If

    End Sub

    Private Sub VisibleControl(ByVal c As Object)
        If c.GetType().GetProperty("Name") Is Nothing = False AndAlso
            CType(c.GetType().GetProperty("Name").GetValue(c, Nothing), String).ToLower.Contains("_pruebav") Then
            If TypeOf (c) Is TabPage Then
                With DirectCast(c, TabPage)
                    If visiblePrueba = False Then
                        If bkpTabs.Contains(c) = False Then
                            bkpTabs.Add(c)
                        End If
                        ' The parent is kept here so MostrarOcultarPrueba can later remove or
                        ' re-add the tab.
                        .Tag = .Parent
                    End If
                End With
            Else
                ' Late-bound: each named object reached this way is assumed to have a Visible
                ' property.
                c.Visible = visiblePrueba
            End If
        End If
    End Sub

End Class
