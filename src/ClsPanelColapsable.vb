' Builds on a form a right-docked toolbar whose "Buscador" button shows or hides a side panel of
' quick search boxes, each added only when its configuration parameter equals 1. Pressing Enter in
' a box runs the typed number through FuncUtiles.CerosAIzq and queries the matching records.
' Results appear as a context menu under the box, or a not-found message appears in the gray label
' below it. Clicking a result reaches a MustOverride handler, so the subclass decides what opening
' a record does. Layout shares the X, Y cursor and the sep step, so sections stack in the order
' CrearPanelColapsable adds them.
Option Compare Text
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports modFunciones
Imports modEntities
Imports modEstilos
Imports modRedmine
Imports System.Windows.Forms
Public MustInherit Class ClsPanelColapsable

    ''' <summary>
    ''' Side panel that holds every search section. It starts hidden at the end of
    ''' CrearPanelColapsable and is toggled by btnAcceso.
    ''' </summary>
    Protected Friend WithEvents pnlAccesoRapido As New System.Windows.Forms.Panel
    ''' <summary>
    ''' Toolbar docked on the right of the form that carries the toggle button. The panel is placed
    ''' against its left edge.
    ''' </summary>
    Protected Friend WithEvents tsLateral As New ToolStrip
    ''' <summary>
    ''' Screen X of the pointer minus the panel width, recomputed each time the pointer enters
    ''' btnAcceso.
    ''' </summary>
    Private bordeIzq As Decimal
    ''' <summary>
    ''' Layout cursor: X is the fixed left margin (10) and Y only grows as sections are added, so it
    ''' always points below the last control placed.
    ''' </summary>
    Dim X As Integer
    Dim Y As Integer
    ''' <summary>
    ''' Base vertical step of 24 px. Section titles advance 1.3 × sep and link titles 1.5 × sep,
    ''' each rounded to the Integer Y.
    ''' </summary>
    Dim sep As Integer
    ''' <summary>
    ''' AgregarBuscador and the two link sections replace these boxes through ByRef or reassignment,
    ''' so an instance created here stays in use only when its section is off. KeyPress handlers are
    ''' attached after all sections exist, so they land on the boxes actually on the panel.
    ''' </summary>
    Protected Friend WithEvents txtNroOrden As New TextBox
    Protected Friend WithEvents txtProducto As New TextBox
    Protected Friend WithEvents txtTrabajo As New TextBox
    Protected Friend WithEvents txtFactura As New TextBox
    Protected Friend WithEvents txtRecibo As New TextBox
    Protected Friend WithEvents txtPresupuesto As New TextBox
    Protected Friend WithEvents txtFacturaID As New TextBox
    Protected Friend WithEvents txtTramite As New TextBox
    Protected Friend WithEvents txtTicketProf As New TextBox
    Protected Friend WithEvents txtRemitoProveedorCliente As New TextBox
    ''' <summary>
    ''' Each result menu is reused across searches: its items are cleared and rebuilt on every
    ''' Enter.
    ''' </summary>
    Protected Friend WithEvents cmsOrdenesT As New ContextMenuStrip
    Protected Friend WithEvents cmsFacturas As New ContextMenuStrip
    Protected Friend WithEvents cmsRecibos As New ContextMenuStrip
    Protected Friend WithEvents cmsPresupuesto As New ContextMenuStrip
    Protected Friend WithEvents cmsFacturaId As New ContextMenuStrip
    Protected Friend WithEvents cmsTramite As New ContextMenuStrip
    Protected Friend WithEvents cmsRemitoProveedorCliente As New ContextMenuStrip
    ''' <summary>
    ''' Holds the result item most recently built. Every Dibujar method reassigns it once per
    ''' record, so it never refers to a whole menu.
    ''' </summary>
    Protected Friend WithEvents btnItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Single summary item shown instead of the orden list when results exceed the configured
    ''' limit. Its Tag carries the full sorted List(Of orden).
    ''' </summary>
    Protected Friend WithEvents btnAbrirBuscadorGrilla As ToolStripMenuItem
    ''' <summary>
    ''' The text of this link ("Factura Compra" or "Factura Venta") selects which kind of factura
    ''' txtFactura_KeyPress searches.
    ''' </summary>
    Protected Friend WithEvents lklFactura As New LinkLabel
    Protected Friend WithEvents lklRemitoProveedorCliente As New LinkLabel
    ''' <summary>
    ''' Date sent with the comanda search. Enter pressed on it runs the same search as the text box.
    ''' </summary>
    Protected Friend WithEvents dtpTicketProf As New DateTimePicker
    Protected Friend WithEvents btnAcceso As ToolStripButton
    ''' <summary>
    ''' Drop-down that lists every main-menu path from lstItemsMenu and opens the chosen one on
    ''' Enter.
    ''' </summary>
    Protected Friend WithEvents cbxBuscadorMenu As New Telerik.WinControls.UI.RadDropDownList

    ''' <summary>
    ''' Shared tooltip for the two mode links. Its text always names the mode a click switches to.
    ''' </summary>
    Private ttp As New ToolTip
    ''' <summary>
    ''' Reused label: it first holds the panel heading, then CrearLabelTitulo replaces it with each
    ''' section title. The link sections read its ForeColor after styling it.
    ''' </summary>
    Private lbl As New Label
    Private lblMenu As New Label
    Private lblOrden As New Label
    Private lblProducto As New Label
    Private lblTrabajo As New Label
    Private lblFactura As New Label
    Private lblRecibo As New Label
    Private lblPresupuesto As New Label
    Private lblFacturaID As New Label
    Private lblTramite As New Label
    Private lblTicketProf As New Label
    Private lblRemitoProveedorCliente As New Label

    ''' <summary>
    ''' Flat list of main-menu entries with their full paths, rebuilt by ObtenerItemsMenu and bound
    ''' to cbxBuscadorMenu.
    ''' </summary>
    Private lstItemsMenu As New List(Of DatoItem)
    ''' <summary>
    ''' Declared as Object, so the Height reads and writes in MostrarResultadosMenu are resolved
    ''' late-bound.
    ''' </summary>
    Private pnlBuscadorMenu As Object = New System.Windows.Forms.Panel
    Private dgvItemsMenu As New DataGridView

    ''' <summary>
    ''' Prefixes tried in front of the comanda number. When the comanda section is on it holds "E ",
    ''' "L " and "R ", the first letter of each word plus a space.
    ''' </summary>
    Protected lstPrefijosTicketProforma As New List(Of String)

    ''' <summary>
    ''' Every result item's Click is wired to one of these handlers, with the record (orden,
    ''' factura, recibo, presupuesto, tramite, remito) in the sender's Tag.
    ''' </summary>
    Public MustOverride Sub btnItemOrden_Click(sender As Object, e As EventArgs)
    Public MustOverride Sub btnAbrirBuscadorGrilla_Click(sender As Object, e As EventArgs)
    ''' <summary>
    ''' The subclass handles these two boxes entirely. No menu is built for them in this class.
    ''' </summary>
    Public MustOverride Sub txtProducto_KeyPress(sender As Object, e As KeyPressEventArgs)
    Public MustOverride Sub txtTrabajo_KeyPress(sender As Object, e As KeyPressEventArgs)
    ''' <summary>
    ''' Receives clicks from both factura results and comanda results, since both menus are built by
    ''' DibujarMenuFacturas.
    ''' </summary>
    Public MustOverride Sub btnItemFactura_Click(sender As Object, e As EventArgs)
    Public MustOverride Sub btnItemRecibo_Click(sender As Object, e As EventArgs)
    Public MustOverride Sub btnItemPresupuesto_Click(sender As Object, e As EventArgs)
    Public MustOverride Sub btnItemTramite_Click(sender As Object, e As EventArgs)
    Public MustOverride Sub btnItemFacturaID_Click(sender As Object, e As EventArgs)
    Public MustOverride Sub btnItemRemitoProveedorCliente_Click(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Must be called on a form that has a MainMenuStrip, whose Height and Bottom size the panel
    ''' and the button margin. The steps are: read the flags, build the toolbar and panel, add the
    ''' sections in a fixed order, attach the KeyPress handlers, then hide the panel.
    ''' </summary>
    Public Sub CrearPanelColapsable(ByRef frm As Form)

        ' Each flag is true only when the stored value equals 1. Any other value leaves that
        ' section out.
        Dim hayBuscadorMenu As Boolean = parametro.GetValor("BUSCADOR MENU", "0", "1=Agrega al menú colapsable la opción de Buscador de Funciones en el Menu. 0=No lo agrega.") = 1
        Dim hayBuscadorNroOrden As Boolean = parametro.GetValor("BUSCADOR ORDEN TRABAJO", "0", "1=Agrega al menú colapsable la opción de Buscador de Órdenes de Trabajo. 0=No lo agrega.") = 1
        Dim hayBuscadorProducto As Boolean = parametro.GetValor("BUSCADOR PRODUCTO", "0", "1=Agrega al menú colapsable la opción de Buscador de Productos. 0=No lo agrega.") = 1
        Dim hayBuscadorTrabajo As Boolean = parametro.GetValor("BUSCADOR TRABAJO", "0", "1=Agrega al menú colapsable la opción de Buscador de Trabajos. 0=No lo agrega.") = 1
        Dim hayBuscadorPresupuesto As Boolean = parametro.GetValor("BUSCADOR PRESUPUESTO", "0", "1=Agrega al menú colapsable la opción de Buscador de Presupuestos. 0=No lo agrega.") = 1
        Dim hayBuscadorFactura As Boolean = parametro.GetValor("BUSCADOR FACTURA", "0", "1=Agrega al menú colapsable la opción de Buscador de Facturas. 0=No lo agrega.") = 1
        Dim hayBuscadorRecibo As Boolean = parametro.GetValor("BUSCADOR RECIBO", "0", "1=Agrega al menú colapsable la opción de Buscador de Recibos. 0=No lo agrega.") = 1

        Dim hayBuscadorFacturaId As Boolean = parametro.GetValor("BUSCADOR FACTURA ID", "0", "1=Agrega al menú colapsable la opción de Buscador de Factura. 0=No lo agrega.") = 1
        Dim hayBuscadorTramite As Boolean = parametro.GetValor("BUSCADOR TRAMITE", "0", "1=Agrega al menú colapsable la opción de Buscador de Tramites. 0=No lo agrega.") = 1
        Dim hayBuscadorNroComanda As Boolean = parametro.GetValor("BUSCADOR COMANDA", "0", "1=Agrega al menú colapsable la opción de Buscador de Nro de Comanda. 0=No lo agrega.") = 1
        Dim hayBuscadorRemProvCli As Boolean = parametro.GetValor("BUSCADOR REMITO PROVEEDOR CLIENTE", "0", "1=Agrega al menú colapsable la opción de Buscador de Nro de Remito de Proveedor / Cliente. 0=No lo agrega.") = 1

        ' With all eleven of these flags off, the method returns before creating the toolbar or the
        ' panel.
        If Not hayBuscadorMenu And Not hayBuscadorNroOrden And Not hayBuscadorProducto And Not hayBuscadorTrabajo And Not hayBuscadorPresupuesto And Not hayBuscadorFactura And Not hayBuscadorRecibo And Not hayBuscadorFacturaId And Not hayBuscadorTramite And Not hayBuscadorNroComanda And Not hayBuscadorRemProvCli Then Exit Sub

        ' The panel heading sits at (10, 26), and every later section starts below it.
        X = 10
        Y = 26

        sep = 24

        With tsLateral
            .Parent = frm
            .Dock = System.Windows.Forms.DockStyle.Right
            .GripStyle = ToolStripGripStyle.Hidden
            frm.Controls.Add(tsLateral)
        End With
        ' Sized once here: 196 px wide, as tall as the toolbar minus the menu strip, and placed
        ' just left of the toolbar and below the menu. Nothing in this class resizes it
        ' afterwards.
        With pnlAccesoRapido
            .Parent = frm

            .Width = 196
            .Height = tsLateral.Height - frm.MainMenuStrip.Height
            .Left = tsLateral.Left - .Width
            .Top = frm.MainMenuStrip.Bottom

            .BackColor = ColorTranslator.FromOle(RGB(48, 48, 48))

            ' A throwaway form receives the styled BackColor from ClsEstilo, so the panel copies
            ' the same background that styled forms get.
            Dim frmAux As New Form
            ClsEstilo.AplicarPropiedad(frmAux, "BackColor", "BackColor")
            .BackColor = frmAux.BackColor

            AddHandler .MouseEnter, AddressOf pnlAccesoRapido_MouseEnter
            AddHandler .MouseLeave, AddressOf pnlAccesoRapido_MouseLeave
            frm.Controls.Add(pnlAccesoRapido)
        End With

        btnAcceso = New ToolStripButton

        With btnAcceso
            .Text = "Buscador"
            .TextDirection = ToolStripTextDirection.Vertical90
            .Font = New System.Drawing.Font("Times New Roman", 11)
            .ForeColor = Color.Black
            .Image = My.Resources.Resources.buscar
            ' A top margin equal to the menu strip height pushes the button down to the panel's
            ' top edge.
            .Margin = New Padding(1, frm.MainMenuStrip.Height, 1, 1)
            .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            .TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
            AddHandler .MouseEnter, AddressOf btnAcceso_MouseEnter
            AddHandler .Click, AddressOf btnAcceso_Click
            tsLateral.Items.Add(btnAcceso)
        End With

        lbl = New Label

        With lbl
            .Text = "Acceso Rápido"
            .Parent = pnlAccesoRapido
            .Width = pnlAccesoRapido.Width
            .Font = New System.Drawing.Font("Verdana", 11, FontStyle.Bold)
            .Location = New System.Drawing.Point(X, Y)
        End With
        ClsEstilo.AplicarPropiedad(lbl, "ForeColor", "ColorResaltado")
        pnlAccesoRapido.Controls.Add(lbl)

        ' Sections stack top to bottom in the order of these blocks, because each one advances Y.
        ' Moving a block moves its section on the panel.
        If Not hayBuscadorMenu Then
        Else
            AgregarBuscadorMenu()
        End If

        If Not hayBuscadorNroOrden Then
        Else
            AgregarBuscador("Orden de Trabajo", txtNroOrden, lblOrden)
        End If

        If Not hayBuscadorProducto Then
        Else
            AgregarBuscador("Producto", txtProducto, lblProducto)
        End If

        If Not hayBuscadorTrabajo Then
        Else
            AgregarBuscador("Trabajo", txtTrabajo, lblTrabajo)
        End If

        If Not hayBuscadorPresupuesto Then
        Else

            AgregarBuscador("Presupuesto", txtPresupuesto, lblPresupuesto)
        End If

        ' Guarantees txtFactura exists for the AddHandler below, even when the factura section is
        ' off.
        If txtFactura Is Nothing Then txtFactura = New TextBox
        If Not hayBuscadorFactura Then
        Else
            AgregarBuscadorFacturas()
        End If

        If Not hayBuscadorNroComanda Then
        Else
            ' Built only for the comanda section. txtTicketProf_KeyPress falls back to the bare
            ' number when no non-empty prefix exists.
            lstPrefijosTicketProforma = New List(Of String)

            lstPrefijosTicketProforma.Add(("ENVIO").Substring(0, 1) & " ")
            lstPrefijosTicketProforma.Add(("LOCAL").Substring(0, 1) & " ")
            lstPrefijosTicketProforma.Add(("RESERVA").Substring(0, 1) & " ")
            ' The date picker is added after the box because its Top is computed from
            ' txtTicketProf.Top.
            AgregarBuscador("Comanda", txtTicketProf, lblTicketProf)

            AgregarFechaTicketProf()
        End If

        If Not hayBuscadorRecibo Then
        Else
            AgregarBuscador("Recibo", txtRecibo, lblRecibo)
        End If

        If Not hayBuscadorFacturaId Then
        Else
            AgregarBuscador("Factura ID", txtFacturaID, lblFacturaID)
        End If
        If Not hayBuscadorTramite Then
        Else
            AgregarBuscador("Trámite", txtTramite, lblTramite)
        End If

        If Not hayBuscadorRemProvCli Then
        Else
            AgregarBuscadorRemitoProveedorCliente()
        End If

        ' Boxes of disabled sections still get handlers here, but they are never on the panel, so
        ' the handlers cannot fire.
        AddHandler txtNroOrden.KeyPress, AddressOf txtNroOrden_KeyPress
        AddHandler txtProducto.KeyPress, AddressOf txtProducto_KeyPress
        AddHandler txtTrabajo.KeyPress, AddressOf txtTrabajo_KeyPress
        AddHandler txtPresupuesto.KeyPress, AddressOf txtPresupuesto_KeyPress
        AddHandler txtFactura.KeyPress, AddressOf txtFactura_KeyPress
        AddHandler txtRecibo.KeyPress, AddressOf txtRecibo_KeyPress
        AddHandler txtFacturaID.KeyPress, AddressOf txtfacturaId_KeyPress
        AddHandler txtTramite.KeyPress, AddressOf txtTramite_KeyPress


        AddHandler txtTicketProf.KeyPress, AddressOf txtTicketProf_KeyPress

        ' Enter on the date picker repeats the comanda search with the current box text and the
        ' new date.
        AddHandler dtpTicketProf.KeyPress, AddressOf txtTicketProf_KeyPress


        AddHandler txtRemitoProveedorCliente.KeyPress, AddressOf txtRemitoProveedorCliente_KeyPress

        ' The panel stays hidden until the first btnAcceso click.
        pnlAccesoRapido.Visible = False

    End Sub
    ''' <summary>
    ''' Advances Y by 1.3 × sep before placing the title, e.g. from 26 to 57 (26 + 31.2 rounded).
    ''' The title's width runs to the panel's right edge (196 − 10 = 186 px), with ellipsis for
    ''' longer text.
    ''' </summary>
    Private Sub CrearLabelTitulo(titulo As String, unLbl As Label)
        Y += sep * 1.3
        lbl = New Label
        With lbl
            .Text = titulo
            .Parent = pnlAccesoRapido
            .Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
            .Location = New System.Drawing.Point(X, Y)
            .AutoEllipsis = True
            .AutoSize = False
            .Width = pnlAccesoRapido.Width - .Left
        End With
        ClsEstilo.AplicarPropiedad(lbl, "ForeColor", "ColorResaltado2")
        pnlAccesoRapido.Controls.Add(lbl)
    End Sub
    ''' <summary>
    ''' Lays out a title, then the text box one sep lower, then the message label one more sep
    ''' lower. With no menu section, Orden de Trabajo gets its title at 57, its box at 81 and its
    ''' label at 105. Both ByRef arguments receive the new controls, replacing the caller's fields.
    ''' </summary>
    Private Sub AgregarBuscador(titulo As String, ByRef unTxt As TextBox, ByRef unLbl As Label)

        CrearLabelTitulo(titulo, unLbl)

        Y += sep
        unTxt = New TextBox
        With unTxt
            .Parent = pnlAccesoRapido
            .Location = New System.Drawing.Point(X, Y)
            .Width = 152
        End With
        pnlAccesoRapido.Controls.Add(unTxt)

        Y += sep
        ' This is the label that the Dibujar methods clear on success or fill with a "No se
        ' encontró" message.
        unLbl = New Label
        With unLbl
            .Text = ""
            .Parent = pnlAccesoRapido
            .Width = pnlAccesoRapido.Width
            .Font = New System.Drawing.Font("Verdana", 8)
            .Location = New System.Drawing.Point(X, Y)
            .ForeColor = Color.Gray
        End With
        pnlAccesoRapido.Controls.Add(unLbl)

    End Sub
    Private Sub btnAcceso_MouseEnter(sender As Object, e As EventArgs)
        ' The pointer's screen X is used, so the value depends on where the window sits on screen.
        bordeIzq = Control.MousePosition.X - pnlAccesoRapido.Width

    End Sub
    Private Sub btnAcceso_Click(sender As Object, e As EventArgs)
        ' Each click flips visibility, so the button both opens and closes the panel.
        pnlAccesoRapido.Visible = Not pnlAccesoRapido.Visible
    End Sub
    Private Sub pnlAccesoRapido_MouseEnter(sender As Object, e As EventArgs)

    End Sub
    Private Sub pnlAccesoRapido_MouseLeave(sender As Object, e As EventArgs)

    End Sub
    Private Sub txtNroOrden_MouseEnter(sender As Object, e As EventArgs)

    End Sub
    Private Sub txtProducto_MouseEnter(sender As Object, e As EventArgs)

    End Sub
    Private Sub txtTrabajo_MouseEnter(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Places a title, then the combo one sep lower. Y is not advanced past the combo, so the next
    ''' section's title lands 1.3 × sep below the combo's top.
    ''' </summary>
    Public Sub AgregarBuscadorMenu()

        CrearLabelTitulo("Funciones del Menu", lblMenu)

        Y += sep
        ' ObtenerItemsMenu replaces lstItemsMenu with a new list, so it must run before DataSource
        ' is set below; binding first would leave the combo on the old list.
        ObtenerItemsMenu()
        cbxBuscadorMenu = New Telerik.WinControls.UI.RadDropDownList

        With cbxBuscadorMenu
            .FormattingEnabled = True
            .Location = New System.Drawing.Point(X, Y)
            .Name = "cbxBuscadorMenu"

            .DropDownSizingMode = SizingMode.UpDownAndRightBottom

            .Parent = Me.pnlAccesoRapido
            ' The combo's width is the panel's width minus its own left and right margins, with a
            ' fixed height of 21.
            .Size = New System.Drawing.Size(pnlAccesoRapido.Width - .Margin.Left - .Margin.Right, 21)

            .DropDownStyle = RadDropDownStyle.DropDownList
            ' The combo shows the full menu path and keeps the ToolStripMenuItem as its value.
            .DisplayMember = "Nombre"
            .ValueMember = "MenuItem"


            .DataSource = Me.lstItemsMenu

            .AutoCompleteMode = AutoCompleteMode.Suggest

            ' The custom suggest helper is set with SuggestMode.Contains, so typed text can match
            ' anywhere in the path, not only at its start.
            .DropDownListElement.AutoCompleteSuggest = New CustomAutoCompleteSuggestHelper(cbxBuscadorMenu.DropDownListElement)
            .DropDownListElement.AutoCompleteSuggest.SuggestMode = SuggestMode.Contains

            .Visible = True

            AddHandler .KeyDown, AddressOf cbxBuscadorMenu_KeyDown

        End With

        pnlAccesoRapido.Controls.Add(cbxBuscadorMenu)
        ' Set after binding, so this placeholder text is what the user sees until an item is
        ' picked.
        cbxBuscadorMenu.Text = "(Buscador de funciones)"

    End Sub
    ''' <summary>
    ''' Walks the MDI form's main menu depth-first. The path grows on entry and is trimmed back
    ''' after each item. For a menu "Ventas" with child "Facturas", it adds "Ventas", then "Ventas
    ''' -&gt; Facturas", then trims back to "Ventas" and finally to "". Only the top-level call
    ''' (items Nothing) resets the list and sorts it.
    ''' </summary>
    Private Sub ObtenerItemsMenu(Optional items As ToolStripItemCollection = Nothing, Optional strRuta As String = "")

        Dim areInicio As Boolean = False

        If items Is Nothing Then
            Me.lstItemsMenu = New List(Of DatoItem)
            ' The menu comes from the session's MDI form, not from the form this panel was built
            ' on.
            Dim frmMDI As Form = ClsVariablesSesion.Instancia.GetMDI
            items = frmMDI.MainMenuStrip.Items
            areInicio = True
        End If

        For Each item In items

            ' This is an exact type check: separators and any subclass of ToolStripMenuItem are
            ' skipped.
            If item.GetType Is GetType(ToolStripMenuItem) Then

                Dim menuItem As ToolStripMenuItem = item

                ' This local sep is the path separator, not the layout field; it is empty only for
                ' top-level items.
                Dim sep = IIf(Not String.IsNullOrWhiteSpace(strRuta), " -> ", "")
                Dim nom = sep & menuItem.Text
                strRuta = strRuta & nom
                Me.lstItemsMenu.Add(New DatoItem(item, strRuta))
                If menuItem.HasDropDownItems Then
                    ObtenerItemsMenu(menuItem.DropDownItems, strRuta)
                End If

                ' Removes exactly what this item appended, so sibling paths start from the
                ' parent's path.
                strRuta = strRuta.Remove(strRuta.Length - nom.Length)
            End If

        Next

        ' Sorting by the full path keeps each parent just before its children, e.g. "Ventas" ahead
        ' of "Ventas -> Facturas".
        If areInicio Then Me.lstItemsMenu = Me.lstItemsMenu.OrderBy(Function(dato) dato.Nombre).ToList
    End Sub
    ''' <summary>
    ''' The container grows or shrinks by the grid height only when visibility actually changes, so
    ''' repeated calls with the same flag do not resize it again.
    ''' </summary>
    Private Sub MostrarResultadosMenu(mostrar As Boolean)
        If mostrar Then
            If Not dgvItemsMenu.Visible Then
                pnlBuscadorMenu.Height += dgvItemsMenu.Height
                dgvItemsMenu.Visible = True
            End If
        Else
            If dgvItemsMenu.Visible Then
                pnlBuscadorMenu.Height -= dgvItemsMenu.Height
                dgvItemsMenu.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Filters the menu entries whose path contains the typed words and shows the grid. Blank text
    ''' hides it.
    ''' </summary>
    Private Sub txtBuscadorMenu_TextChanged(sender As Object, e As EventArgs)

        Dim txt As TextBox = sender

        If Not String.IsNullOrWhiteSpace(txt.Text) Then
            Dim lstMenuItems = Me.lstItemsMenu.FindAll(Function(dato) FuncUtiles.ContienePalabras(dato.Nombre, txt.Text))
            dgvItemsMenu.DataSource = lstMenuItems

            MostrarResultadosMenu(True)

        Else
            MostrarResultadosMenu(False)

        End If
    End Sub
    ''' <summary>
    ''' Enter opens the first menu item matching the typed text. Down moves focus into the result
    ''' grid.
    ''' </summary>
    Private Sub txtBuscadorMenu_KeyDown(sender As Object, e As KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            Dim txt As TextBox = sender
            BuscarMenu(txt.Text)

        ElseIf e.KeyCode = Keys.Down Then
            dgvItemsMenu.Select()

        End If

    End Sub
    ''' <summary>
    ''' Enter on a grid row opens the item's chain of parent menus, then clicks the item.
    ''' </summary>
    Private Sub dgvItemsMenu_KeyDown(sender As Object, e As KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            Dim row As DataGridViewRow = dgvItemsMenu.CurrentRow

            Dim menu As ToolStripMenuItem = CType(row.DataBoundItem, DatoItem).MenuItem

            AbrirMenu(menu)

            menu.PerformClick()

        End If
    End Sub
    Private Sub cbxBuscadorMenu_KeyDown(sender As Object, e As KeyEventArgs)

        ' Enter with no item chosen does nothing.
        If e.KeyCode = Keys.Enter AndAlso cbxBuscadorMenu.SelectedItem IsNot Nothing Then

            ' The selected item is bound to a DatoItem.
            Dim row As DatoItem = cbxBuscadorMenu.SelectedItem.DataBoundItem

            ' The item's parent menus are expanded by AbrirMenu before any click.
            Dim menu As ToolStripMenuItem = row.MenuItem

            AbrirMenu(menu)

            ' Items with submenus are only shown expanded. Only leaf items are clicked.
            If Not menu.HasDropDownItems Then menu.PerformClick()

        End If
    End Sub
    ''' <summary>
    ''' Depth-first search of the MDI main menu. At each level, the first item whose text matches is
    ''' opened and that level's loop stops; a non-matching item with children is searched
    ''' recursively.
    ''' </summary>
    Public Sub BuscarMenu(texto As String, Optional ItemsDelMenu As ToolStripItemCollection = Nothing)

        If ItemsDelMenu Is Nothing Then

            Dim frmMDI As Form = ClsVariablesSesion.Instancia.GetMDI
            ItemsDelMenu = frmMDI.MainMenuStrip.Items

        End If

        For Each obj In ItemsDelMenu

            If obj.GetType Is GetType(ToolStripMenuItem) Then

                Dim itemAct As ToolStripMenuItem = obj

                If FuncUtiles.ContienePalabras(itemAct.Text, texto) Then

                    AbrirMenu(obj)

                    Exit For

                ElseIf itemAct.HasDropDownItems Then

                    BuscarMenu(texto, itemAct.DropDownItems)

                End If

            End If

        Next

    End Sub
    ''' <summary>
    ''' Recurses up through OwnerItem first, so the outermost menu opens before its children and the
    ''' target item is selected last.
    ''' </summary>
    Private Sub AbrirMenu(i As ToolStripMenuItem)
        If i.OwnerItem IsNot Nothing Then
            AbrirMenu(i.OwnerItem)
        End If

        If i.HasDropDownItems Then
            i.ShowDropDown()
            i.Select()
        Else
            i.Select()
        End If
    End Sub
    ''' <summary>
    ''' Text with a dash is split into two parts that go through CerosAIzq with widths 4 and 8, e.g.
    ''' "3-125" becomes CerosAIzq("3", 4) &amp; "-" &amp; CerosAIzq("125", 8). Text without a dash
    ''' uses width 8. The normalized text is written back into the box before the search.
    ''' </summary>
    Private Sub txtNroOrden_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then

            Dim ipos As Integer = txtNroOrden.Text.Trim.IndexOf("-")
            If ipos > -1 Then
                txtNroOrden.Text = FuncUtiles.CerosAIzq(txtNroOrden.Text.Trim.Substring(0, ipos), 4) _
                    & "-" & FuncUtiles.CerosAIzq(txtNroOrden.Text.Trim.Substring(ipos + 1), 8)

            Else

                txtNroOrden.Text = FuncUtiles.CerosAIzq(txtNroOrden.Text.Trim, 8)


            End If
            Dim lstO As New List(Of orden)
            ' Restricts the search to the branches of the session's company.
            Dim lstSucursalesId As List(Of Integer) = ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(suc) suc.id).ToList

            lstO = orden.FillListByFilter(ClsVariablesSesion.Instancia.getConn, 0, txtNroOrden.Text, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, 0, False, False, False, lstSucursalesId)

            DibujarMenuOrdenes(lstO)

        End If
    End Sub
    ''' <summary>
    ''' Results are sorted by nro_orden. They are listed one item per orden only when the configured
    ''' limit is above 0 and not exceeded. With a limit of 20 and 35 results, a single salmon item
    ''' reads "Se encontraron 35 ordenes de trabajo...Ver resultados". With a limit of 0 or less,
    ''' the summary item appears even for zero results.
    ''' </summary>
    Private Sub DibujarMenuOrdenes(lstO As List(Of orden))

        If Me.cmsOrdenesT Is Nothing Then Me.cmsOrdenesT = New ContextMenuStrip

        cmsOrdenesT.Items.Clear()
        Dim lstOrdenaOrden = lstO.OrderBy(Function(ord) ord.nro_orden).ToList
        Dim nroMax As Integer = cfg_Configuracion.Param_CANTIDAD_RESULTADOS_BUSCADOR_RAPIDO
        If nroMax > 0 AndAlso lstOrdenaOrden.Count <= nroMax Then

            For Each o As orden In lstOrdenaOrden
                btnItem = New ToolStripMenuItem
                ' Item names are numbered by position: btnItem1, btnItem2, and so on.
                btnItem.Name = "btnItem" & cmsOrdenesT.Items.Count + 1
                btnItem.Text = o.nro_orden & " " & o.v_ClienteAyN
                btnItem.Image = My.Resources.Resources.client
                btnItem.Tag = o

                AddHandler btnItem.Click, AddressOf btnItemOrden_Click
                cmsOrdenesT.Items.Add(btnItem)

            Next

        Else
            Me.btnAbrirBuscadorGrilla = New ToolStripMenuItem
            Me.btnAbrirBuscadorGrilla.Name = "btnAbrirBuscadorGrilla" & lstOrdenaOrden.Count
            Me.btnAbrirBuscadorGrilla.Text = String.Format("Se encontraron {0} ordenes de trabajo...Ver resultados", lstOrdenaOrden.Count)
            Me.btnAbrirBuscadorGrilla.Image = My.Resources.Resources.client
            Me.btnAbrirBuscadorGrilla.Tag = lstOrdenaOrden
            Me.btnAbrirBuscadorGrilla.BackColor = Color.Salmon
            AddHandler Me.btnAbrirBuscadorGrilla.Click, AddressOf btnAbrirBuscadorGrilla_Click
            cmsOrdenesT.Items.Add(Me.btnAbrirBuscadorGrilla)
        End If

        If cmsOrdenesT.Items.Count > 0 Then

            lblOrden.Text = ""
            txtNroOrden.ContextMenuStrip = cmsOrdenesT
            ' The menu opens just below the box, at an offset of the box height plus its bottom
            ' margin.
            txtNroOrden.ContextMenuStrip.Show(txtNroOrden, New Point(0, txtNroOrden.Height + txtNroOrden.Margin.Bottom))

        Else
            lblOrden.Text = "No se encontró la orden."

        End If
    End Sub
    ''' <summary>
    ''' Lays out the factura section like AgregarBuscador, but the title is a LinkLabel that
    ''' switches mode, and the section starts 1.5 × sep (36 px) below the previous one.
    ''' </summary>
    Private Sub AgregarBuscadorFacturas()

        Y += sep * 1.5
        lklFactura = New LinkLabel
        With Me.lklFactura
            .Text = "Factura Compra"
            .Parent = pnlAccesoRapido
            .Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
            .Location = New System.Drawing.Point(X, Y)
            ClsEstilo.AplicarPropiedad(lbl, "ForeColor", "ColorResaltado2")

            ' The link color copies the ForeColor just styled onto lbl, so the link matches the
            ' other section titles.
            .LinkColor = lbl.ForeColor
            .Width = pnlAccesoRapido.Width - .Left
            .AutoEllipsis = True
            AddHandler .LinkClicked, AddressOf lklFactura_LinkClicked
            pnlAccesoRapido.Controls.Add(lbl)
            Me.ttp.SetToolTip(Me.lklFactura, "Cambiar a Factura Venta")
        End With


        Y += sep
        txtFactura = New TextBox
        With txtFactura
            .Parent = pnlAccesoRapido
            .Location = New System.Drawing.Point(X, Y)
            .Width = 152
        End With

        pnlAccesoRapido.Controls.Add(txtFactura)

        Y += sep
        lblFactura = New Label
        With lblFactura
            .Text = ""
            .Parent = pnlAccesoRapido
            .Width = pnlAccesoRapido.Width
            .Font = New System.Drawing.Font("Verdana", 8)
            .Location = New System.Drawing.Point(X, Y)
            .ForeColor = Color.Gray
        End With

        pnlAccesoRapido.Controls.Add(lblFactura)

    End Sub
    ''' <summary>
    ''' Switches between Compra and Venta and immediately repeats the search in the new mode by
    ''' passing a synthetic Enter keypress, even when the box is empty.
    ''' </summary>
    Private Sub lklFactura_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        If Me.lklFactura.Text.ToUpper.Contains("COMPRA") Then
            Me.lklFactura.Text = "Factura Venta"
            Me.ttp.SetToolTip(Me.lklFactura, "Cambiar a Factura Compra")
        Else
            Me.lklFactura.Text = "Factura Compra"
            Me.ttp.SetToolTip(Me.lklFactura, "Cambiar a Factura Venta")
        End If
        Dim ev As New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter))
        txtFactura_KeyPress(txtFactura, ev)
    End Sub
    ''' <summary>
    ''' Uses the same dash normalization as the orden box. The search text is passed with a leading
    ''' "%", and the Venta mode adds the extra arguments that include "CLIENTE".
    ''' </summary>
    Private Sub txtFactura_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then

            Dim ipos As Integer = txtFactura.Text.Trim.IndexOf("-")
            If ipos > -1 Then
                txtFactura.Text = FuncUtiles.CerosAIzq(txtFactura.Text.Trim.Substring(0, ipos), 4) _
                    & "-" & FuncUtiles.CerosAIzq(txtFactura.Text.Trim.Substring(ipos + 1), 8)

            Else

                txtFactura.Text = FuncUtiles.CerosAIzq(txtFactura.Text.Trim, 8)


            End If

            Dim lstF As New List(Of factura)

            If Me.lklFactura.Text.ToUpper.Contains("COMPRA") Then

                lstF = factura.FillListByParameters(ClsVariablesSesion.Instancia.getConn, "%" & txtFactura.Text)
            Else
                lstF = factura.FillListByParameters(ClsVariablesSesion.Instancia.getConn, "%" & txtFactura.Text, Nothing, Nothing, 0, True, "CLIENTE")

            End If
            DibujarMenuFacturas(lstF)

        End If
    End Sub
    ''' <summary>
    ''' This overload routes to txtFactura and lblFactura through the Nothing fallbacks below.
    ''' </summary>
    Private Sub DibujarMenuFacturas(lstF As List(Of factura))
        DibujarMenuFacturas(lstF, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Shared by the factura and comanda searches. Results from the comanda box are labeled with
    ''' ticket_proforma, all others with v_PrefijoTipoNro. When nothing is found, the box text is
    ''' selected so the next keystrokes replace it.
    ''' </summary>
    Private Sub DibujarMenuFacturas(lstF As List(Of factura), txt As TextBox, lbl As Label)

        If txt Is Nothing Then txt = txtFactura
        If lbl Is Nothing Then lbl = Me.lblFactura

        If Me.cmsFacturas Is Nothing Then Me.cmsFacturas = New ContextMenuStrip

        cmsFacturas.Items.Clear()

        For Each f In lstF.OrderBy(Function(fac) fac.nro_factura).ToList

            btnItem = New ToolStripMenuItem
            btnItem.Name = "btnItem" & cmsFacturas.Items.Count + 1

            If txt Is Me.txtTicketProf Then
                btnItem.Text = f.ticket_proforma & " " & f.AyNentidad
            Else
                btnItem.Text = f.v_PrefijoTipoNro & " " & f.AyNentidad
            End If

            btnItem.Image = My.Resources.Resources.client
            btnItem.Tag = f

            AddHandler btnItem.Click, AddressOf btnItemFactura_Click
            cmsFacturas.Items.Add(btnItem)

        Next

        If cmsFacturas.Items.Count > 0 Then

            lbl.Text = ""
            txt.ContextMenuStrip = cmsFacturas
            txt.ContextMenuStrip.Show(txt, New Point(0, txt.Height + txt.Margin.Bottom))

        Else

            lbl.Text = "No se encontró la factura."
            txt.SelectAll()

        End If
    End Sub
    ''' <summary>
    ''' Searches facturas by comanda number on the date in dtpTicketProf and lists them through
    ''' DibujarMenuFacturas under the comanda box.
    ''' </summary>
    Private Sub txtTicketProf_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then


            txtTicketProf.Text = FuncUtiles.CerosAIzq(txtTicketProf.Text, 8)

            Dim lstF As New List(Of factura)
            Dim lstStrTickProf As New List(Of String)

            ' If any prefix is non-empty, one search string is built per prefix, e.g. with the
            ' three default prefixes the string T becomes "E T", "L T" and "R T". Otherwise the
            ' bare text is searched.
            If Me.lstPrefijosTicketProforma IsNot Nothing AndAlso Me.lstPrefijosTicketProforma.Exists(Function(pref) pref <> "") Then

                For Each prefijo In lstPrefijosTicketProforma

                    lstStrTickProf.Add(String.Format("{0}{1}", prefijo, txtTicketProf.Text.Trim))

                Next
            Else

                lstStrTickProf.Add(txtTicketProf.Text)

            End If


            Dim fechaTicketProf As Date = dtpTicketProf.Value
            lstF = factura.FillListByTicketProforma(ClsVariablesSesion.Instancia.getConn, lstStrTickProf, fechaTicketProf)


            DibujarMenuFacturas(lstF, txtTicketProf, lblTicketProf)

        End If

    End Sub
    ''' <summary>
    ''' The picker sits on the comanda title row at the panel's right: Left = (196 − 10) − 90 − 3 =
    ''' 93, Top = 5 px above the box minus the picker's height. It starts at the session's current
    ''' date.
    ''' </summary>
    Private Sub AgregarFechaTicketProf()

        dtpTicketProf = New DateTimePicker

        With dtpTicketProf
            .Format = DateTimePickerFormat.Short
            .Parent = pnlAccesoRapido
            .Width = 90
            .Left = (pnlAccesoRapido.Width - X) - .Width - 3
            .Top = Me.txtTicketProf.Top - .Height - 5
            .Value = ClsVariablesSesion.Instancia.FechaHoy
            ' In front of the section title it overlaps (Mono keeps it behind the title otherwise).
            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' Uses the same dash normalization as the orden box. The search is limited to the company's
    ''' branches.
    ''' </summary>
    Private Sub txtRecibo_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Dim ipos As Integer = txtRecibo.Text.Trim.IndexOf("-")
            If ipos > -1 Then
                txtRecibo.Text = FuncUtiles.CerosAIzq(txtRecibo.Text.Trim.Substring(0, ipos), 4) _
                    & "-" & FuncUtiles.CerosAIzq(txtRecibo.Text.Trim.Substring(ipos + 1), 8)

            Else

                txtRecibo.Text = FuncUtiles.CerosAIzq(txtRecibo.Text.Trim, 8)


            End If
            Dim lstR As New List(Of recibo)
            Dim lstSucursalesId As List(Of Integer) = ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(suc) suc.id).ToList
            lstR = recibo.FillListByNro(ClsVariablesSesion.Instancia.getConn, txtRecibo.Text, lstSucursalesId)

            DibujarMenuRecibos(lstR)
        End If
    End Sub
    ''' <summary>
    ''' Items are sorted by nro_recibo and labeled with the prefix-type-number text and the client
    ''' name.
    ''' </summary>
    Private Sub DibujarMenuRecibos(lstR As List(Of recibo))

        If Me.cmsRecibos Is Nothing Then Me.cmsRecibos = New ContextMenuStrip

        cmsRecibos.Items.Clear()

        For Each r In lstR.OrderBy(Function(rec) rec.nro_recibo).ToList

            btnItem = New ToolStripMenuItem
            btnItem.Name = "btnItem" & cmsRecibos.Items.Count + 1
            btnItem.Text = r.v_PrefijoTipoNro & " " & r.Cliente.ApeyNom

            btnItem.Image = My.Resources.Resources.client
            btnItem.Tag = r

            AddHandler btnItem.Click, AddressOf btnItemRecibo_Click
            cmsRecibos.Items.Add(btnItem)

        Next

        If cmsRecibos.Items.Count > 0 Then

            lblRecibo.Text = ""
            txtRecibo.ContextMenuStrip = cmsRecibos
            txtRecibo.ContextMenuStrip.Show(txtRecibo, New Point(0, txtRecibo.Height + txtRecibo.Margin.Bottom))

        Else

            lblRecibo.Text = "No se encontró el recibo."
        End If

    End Sub
    ''' <summary>
    ''' Uses the same dash normalization. Only the last argument carries the typed number; the
    ''' others are passed as Nothing or 0.
    ''' </summary>
    Private Sub txtPresupuesto_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            Dim ipos As Integer = txtPresupuesto.Text.Trim.IndexOf("-")
            If ipos > -1 Then
                txtPresupuesto.Text = FuncUtiles.CerosAIzq(txtPresupuesto.Text.Trim.Substring(0, ipos), 4) _
                    & "-" & FuncUtiles.CerosAIzq(txtPresupuesto.Text.Trim.Substring(ipos + 1), 8)

            Else

                txtPresupuesto.Text = FuncUtiles.CerosAIzq(txtPresupuesto.Text.Trim, 8)


            End If
            Dim lstP As New List(Of presupuesto)
            lstP = presupuesto.FillListByParameters(Nothing, Nothing, 0, 0, 0, 0, False, txtPresupuesto.Text)

            DibujarMenuPresupuestos(lstP)
        End If
    End Sub
    ''' <summary>
    ''' Items are sorted by nro_presupuesto and labeled with the number and the client.
    ''' </summary>
    Private Sub DibujarMenuPresupuestos(lstP As List(Of presupuesto))

        If Me.cmsPresupuesto Is Nothing Then Me.cmsPresupuesto = New ContextMenuStrip

        cmsPresupuesto.Items.Clear()

        For Each p In lstP.OrderBy(Function(pre) pre.nro_presupuesto).ToList

            btnItem = New ToolStripMenuItem
            btnItem.Name = "btnItem" & cmsPresupuesto.Items.Count + 1
            btnItem.Text = p.nro_presupuesto & " " & p.vCliente

            btnItem.Image = My.Resources.Resources.client
            btnItem.Tag = p

            AddHandler btnItem.Click, AddressOf btnItemPresupuesto_Click
            cmsPresupuesto.Items.Add(btnItem)

        Next

        If cmsPresupuesto.Items.Count > 0 Then

            lblPresupuesto.Text = ""
            txtPresupuesto.ContextMenuStrip = cmsPresupuesto
            txtPresupuesto.ContextMenuStrip.Show(txtPresupuesto, New Point(0, txtPresupuesto.Height + txtPresupuesto.Margin.Bottom))

        Else

            lblPresupuesto.Text = "No se encontró el presupuesto."

        End If
    End Sub
    ''' <summary>
    ''' The trimmed text is searched as typed, with no zero normalization.
    ''' </summary>
    Private Sub txtTramite_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then

            Dim lstTram As New List(Of tramite)
            lstTram = tramite.FillListByNro(txtTramite.Text.Trim)

            DibujarMenuTramites(lstTram)

        End If

    End Sub
    ''' <summary>
    ''' Each item reads as the number, the client name, and the beneficiary name in parentheses.
    ''' </summary>
    Private Sub DibujarMenuTramites(lstTram As List(Of tramite))

        If Me.cmsTramite Is Nothing Then Me.cmsTramite = New ContextMenuStrip

        cmsTramite.Items.Clear()

        For Each t In lstTram.OrderBy(Function(tram) tram.numero).ToList
            btnItem = New ToolStripMenuItem
            btnItem.Name = "btnItem" & cmsTramite.Items.Count + 1
            btnItem.Text = t.numero & " " & t.v_ClienteAyN & "(" & t.v_BeneficiarioAyN & ")"


            btnItem.Image = My.Resources.Resources.client
            btnItem.Tag = t

            AddHandler btnItem.Click, AddressOf btnItemTramite_Click
            cmsTramite.Items.Add(btnItem)

        Next
        If cmsTramite.Items.Count > 0 Then

            lblTramite.Text = ""
            txtTramite.ContextMenuStrip = cmsTramite
            txtTramite.ContextMenuStrip.Show(txtTramite, New Point(0, txtTramite.Height + txtTramite.Margin.Bottom))

        Else

            lblTramite.Text = "No se encontró el Trámite."

        End If

    End Sub
    ''' <summary>
    ''' Looks up a single factura by its numeric id.
    ''' </summary>
    Private Sub txtfacturaId_KeyPress(sender As Object, e As KeyPressEventArgs)

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then

            Dim Fac As New factura
            ' Empty or non-numeric text searches id 0, which is never found.
            Dim id As Integer
            Integer.TryParse(txtFacturaID.Text.Trim, id)
            Fac.FillByfactura(id, ClsVariablesSesion.Instancia.getConn)
            DibujarMenuFacturaId(Fac)
        End If

    End Sub
    ''' <summary>
    ''' Builds a menu of at most one item, labeled with the id in parentheses, followed by the
    ''' number and the entity name.
    ''' </summary>
    Private Sub DibujarMenuFacturaId(Fac As factura)

        If Me.cmsFacturaId Is Nothing Then Me.cmsFacturaId = New ContextMenuStrip

        cmsFacturaId.Items.Clear()

        ' One item is built for the factura passed in, when it was found.
        If Fac.id > 0 Then
            btnItem = New ToolStripMenuItem
            btnItem.Name = "btnItem" & cmsFacturas.Items.Count + 1
            btnItem.Text = "(" & Fac.id & ") " & Fac.v_PrefijoTipoNro & " " & Fac.AyNentidad

            btnItem.Image = My.Resources.Resources.client
            btnItem.Tag = Fac

            AddHandler btnItem.Click, AddressOf btnItemFacturaID_Click
            cmsFacturaId.Items.Add(btnItem)
        End If


        If cmsFacturaId.Items.Count > 0 Then

            lblFacturaID.Text = ""
            txtFacturaID.ContextMenuStrip = cmsFacturaId
            txtFacturaID.ContextMenuStrip.Show(txtFacturaID, New Point(0, txtFacturaID.Height + txtFacturaID.Margin.Bottom))

        Else

            lblFacturaID.Text = "No se encontró la factura."

        End If
    End Sub
    ''' <summary>
    ''' Mirrors AgregarBuscadorFacturas: a link title that switches between Proveedor and Cliente,
    ''' then the box and the message label one sep apart.
    ''' </summary>
    Private Sub AgregarBuscadorRemitoProveedorCliente()

        Y += sep * 1.5
        lklRemitoProveedorCliente = New LinkLabel
        With Me.lklRemitoProveedorCliente
            .Text = "Remito Proveedor"
            .Parent = pnlAccesoRapido
            .Font = New System.Drawing.Font("Verdana", 10, FontStyle.Bold)
            .Location = New System.Drawing.Point(X, Y)
            ClsEstilo.AplicarPropiedad(lbl, "ForeColor", "ColorResaltado2")

            .LinkColor = lbl.ForeColor
            .Width = pnlAccesoRapido.Width - .Left
            .AutoEllipsis = True
            AddHandler .LinkClicked, AddressOf lklRemitoProveedorCliente_LinkClicked
            pnlAccesoRapido.Controls.Add(lbl)
            Me.ttp.SetToolTip(Me.lklRemitoProveedorCliente, "Cambiar a Remito Cliente")
        End With


        Y += sep
        txtRemitoProveedorCliente = New TextBox
        With txtRemitoProveedorCliente
            .Parent = pnlAccesoRapido
            .Location = New System.Drawing.Point(X, Y)
            .Width = 152
        End With

        pnlAccesoRapido.Controls.Add(txtRemitoProveedorCliente)

        Y += sep
        lblRemitoProveedorCliente = New Label
        With lblRemitoProveedorCliente
            .Text = ""
            .Parent = pnlAccesoRapido
            .Width = pnlAccesoRapido.Width
            .Font = New System.Drawing.Font("Verdana", 8)
            .Location = New System.Drawing.Point(X, Y)
            .ForeColor = Color.Gray
        End With

        pnlAccesoRapido.Controls.Add(lblRemitoProveedorCliente)

    End Sub
    ''' <summary>
    ''' Switches the mode and repeats the search right away through a synthetic Enter keypress.
    ''' </summary>
    Private Sub lklRemitoProveedorCliente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

        If Me.lklRemitoProveedorCliente.Text.ToUpper.Contains("PROVEEDOR") Then
            Me.lklRemitoProveedorCliente.Text = "Remito Cliente"
            Me.ttp.SetToolTip(Me.lklRemitoProveedorCliente, "Cambiar a Remito Proveedor")
        Else
            Me.lklRemitoProveedorCliente.Text = "Remito Proveedor"
            Me.ttp.SetToolTip(Me.lklRemitoProveedorCliente, "Cambiar a Remito Cliente")
        End If
        Dim ev As New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter))
        txtRemitoProveedorCliente_KeyPress(txtRemitoProveedorCliente, ev)
    End Sub
    ''' <summary>
    ''' The link text picks the side searched. If it contains neither PROVEEDOR nor CLIENTE, the
    ''' list stays empty and the not-found message shows.
    ''' </summary>
    Private Sub txtRemitoProveedorCliente_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then

            Dim ipos As Integer = txtRemitoProveedorCliente.Text.Trim.IndexOf("-")
            If ipos > -1 Then
                txtRemitoProveedorCliente.Text = FuncUtiles.CerosAIzq(txtRemitoProveedorCliente.Text.Trim.Substring(0, ipos), 4) _
                    & "-" & FuncUtiles.CerosAIzq(txtRemitoProveedorCliente.Text.Trim.Substring(ipos + 1), 8)

            Else

                txtRemitoProveedorCliente.Text = FuncUtiles.CerosAIzq(txtRemitoProveedorCliente.Text.Trim, 8)


            End If

            Dim lstR As New List(Of remito)
            Dim lstSucursalesId As List(Of Integer) = ClsVariablesSesion.Instancia.Empresa.lstSucursal.Select(Function(suc) suc.id).ToList
            If Me.lklRemitoProveedorCliente.Text.ToUpper.Contains("PROVEEDOR") Then

                lstR = remito.FillListByNroProveedor(ClsVariablesSesion.Instancia.getConn, txtRemitoProveedorCliente.Text, lstSucursalesId, True, "PROVEEDOR")

            ElseIf Me.lklRemitoProveedorCliente.Text.ToUpper.Contains("CLIENTE") Then

                lstR = remito.FillListByNroProveedor(ClsVariablesSesion.Instancia.getConn, txtRemitoProveedorCliente.Text, lstSucursalesId, True, "CLIENTE")

            End If

            DibujarMenuRemitoProveedor(lstR)
        End If
    End Sub
    ''' <summary>
    ''' Items are sorted by num_remito. The label shows the origin entity's name when
    ''' entidad_origen_id is above 0, otherwise the destination entity's name.
    ''' </summary>
    Private Sub DibujarMenuRemitoProveedor(lstR As List(Of remito))

        If Me.cmsRemitoProveedorCliente Is Nothing Then Me.cmsRemitoProveedorCliente = New ContextMenuStrip

        cmsRemitoProveedorCliente.Items.Clear()

        For Each r In lstR.OrderBy(Function(rmt) rmt.num_remito).ToList

            btnItem = New ToolStripMenuItem
            btnItem.Name = "btnItem" & cmsRemitoProveedorCliente.Items.Count + 1
            btnItem.Text = r.num_remito & " " & If(r.entidad_origen_id > 0, r.EntidadOrigen.ApeyNom, r.EntidadDestino.ApeyNom)

            btnItem.Image = My.Resources.Resources.client
            btnItem.Tag = r

            AddHandler btnItem.Click, AddressOf btnItemRemitoProveedorCliente_Click
            cmsRemitoProveedorCliente.Items.Add(btnItem)

        Next

        If cmsRemitoProveedorCliente.Items.Count > 0 Then

            lblRemitoProveedorCliente.Text = ""
            txtRemitoProveedorCliente.ContextMenuStrip = cmsRemitoProveedorCliente
            txtRemitoProveedorCliente.ContextMenuStrip.Show(txtRemitoProveedorCliente, New Point(0, txtRemitoProveedorCliente.Height + txtRemitoProveedorCliente.Margin.Bottom))

        Else

            lblRemitoProveedorCliente.Text = "No se encontró el remito."
        End If

    End Sub
    ''' <summary>
    ''' Pairs a main-menu item with its full " -&gt; " path. The combo displays Nombre and returns
    ''' MenuItem.
    ''' </summary>
    Public Class DatoItem
        Public Property MenuItem As ToolStripMenuItem
        Public Property Nombre As String
        Public Sub New()
        End Sub
        Public Sub New(item As ToolStripMenuItem, nom As String)
            Me.MenuItem = item
            Me.Nombre = nom
        End Sub
    End Class
End Class
