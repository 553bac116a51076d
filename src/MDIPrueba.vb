Option Compare Text

Imports modEntities
Imports modEstilos

''' <summary>
''' MDI host of the main menu built from the user's permitted forms, the session status bar and the
''' quick-search panel. A menu item opens the form that its formulario (Tag) names, as a child.
''' </summary>
Public Class MDIPrueba

    Private Sub MDIPrueba_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        Me.MainMenuStrip = ClsMenuPrincipal.Instancia.MenuPrincipal(ClsVariablesSesion.Instancia.Usuario)
        Me.Controls.Add(Me.MainMenuStrip)
        AgregarClickItems(Me.MainMenuStrip.Items)

        ClsMenuPrincipal.Instancia.BarraDeEstado(Me.StatusStrip, My.Application.Info.Version.ToString)

        Dim panel As New ClsPanelBuscador
        panel.CrearPanelColapsable(Me)
    End Sub

    ''' <summary>ClsMenuPrincipal attaches no Click handler: every item that carries a formulario gets one.</summary>
    Private Sub AgregarClickItems(items As ToolStripItemCollection)
        For Each item In items.OfType(Of ToolStripMenuItem)()
            If TypeOf item.Tag Is formulario Then AddHandler item.Click, AddressOf ItemMenu_Click
            AgregarClickItems(item.DropDownItems)
        Next
    End Sub

    ''' <summary>
    ''' Opens as a child the class of this program named nombre_form, created with the formulario's
    ''' arguments in order.
    ''' </summary>
    Private Sub ItemMenu_Click(sender As Object, e As EventArgs)
        Dim frm As formulario = CType(sender, ToolStripMenuItem).Tag
        Dim tipo = GetType(MDIPrueba).Assembly.GetTypes.FirstOrDefault(Function(t) t.Name = frm.nombre_form AndAlso GetType(Form).IsAssignableFrom(t))
        If tipo Is Nothing Then
            MessageBox.Show("No se encontró el formulario " & frm.nombre_form & ".", "Menú", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim argumentos = frm.lst_FormularioArgumento.Select(Function(a) ValorArgumento(a.argumento)).ToArray
        Dim hijo As Form = Activator.CreateInstance(tipo, argumentos)
        hijo.MdiParent = Me
        hijo.Show()
    End Sub

    Private Function ValorArgumento(argumento As String) As Object
        Select Case argumento
            Case "ClsVariablesSesion.Instancia" : Return ClsVariablesSesion.Instancia
            Case "True" : Return True
            Case "False" : Return False
            Case "Nothing" : Return Nothing
            Case Else : Return argumento
        End Select
    End Function

End Class
