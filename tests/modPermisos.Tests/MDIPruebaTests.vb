Imports System.Reflection

Public Class MDIPruebaTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    ''' <summary>
    ''' Flattens the menu tree depth-first: each menu item, then every item under its drop-down,
    ''' recursively. OfType skips separators and other non-menu items.
    ''' </summary>
    Private Shared Function Items(coleccion As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        Return coleccion.OfType(Of ToolStripMenuItem).SelectMany(Function(i) {i}.Concat(Items(i.DropDownItems))).ToList
    End Function

    <Fact>
    Public Sub Menu_TieneLosFormulariosPermitidosYAbreElElegidoConSusArgumentosComoHijo()
        Dim mdi As New MDIPrueba
        mdi.Show()
        Try
            ' Only items tagged with a formulario open a form; grouping items are left out.
            Dim lstItems = Items(mdi.MainMenuStrip.Items).Where(Function(i) TypeOf i.Tag Is formulario).ToList
            ' A form granted by several roles appears once per role, so ids are made distinct
            ' before being compared with the menu.
            Dim permitidos = ClsPermisos.Instancia.FormsPermitidos(ClsVariablesSesion.Instancia).Select(Function(f) f.id).Distinct
            Assert.Equal(permitidos.OrderBy(Function(i) i), lstItems.Select(Function(i) CType(i.Tag, formulario).id).OrderBy(Function(i) i))

            ' Tag is typed Object, so nombre_form is resolved late-bound.
            lstItems.First(Function(i) i.Tag.nombre_form = "FrmParametro").PerformClick()
            Dim hijo = Assert.IsType(Of FrmParametro)(Assert.Single(mdi.MdiChildren))
            ' The menu opens the form with its argument, and the caption shows it.
            Assert.Equal("Parámetros de: MARCACION | REPORTES", hijo.Text)
        Finally
            mdi.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BarraDeEstado_RegistraElIngresoYAlCerrarElEgreso()
        Dim mdi As New MDIPrueba
        mdi.Show()
        ' The session id is read after Show, when the ingreso row already exists.
        Dim id = ClsMenuPrincipal.Instancia.Sesion.id
        Assert.True(mdi.StatusStrip.Items.OfType(Of ToolStripStatusLabel).Any(Function(l) l.Text = "admin (Administrador)"))
        ' While the window is open the row holds user 1 at branch 3 with no egreso.
        Assert.Equal(1, CInt(Consultar("SELECT usuario_id FROM usuario_sesion WHERE id = @p0 AND sucursal_id = 3 AND ingreso IS NOT NULL AND egreso IS NULL", id)))
        mdi.Close()
        ' Closing the MDI sets egreso, which must not be earlier than ingreso.
        Assert.Equal(1L, Consultar("SELECT COUNT(*) FROM usuario_sesion WHERE id = @p0 AND egreso >= ingreso", id))
    End Sub

    ''' <summary>Types texto in the panel's box and Enter, as the user does; returns the results menu's entities.</summary>
    Private Shared Function Buscar(panel As ClsPanelColapsable, caja As String, texto As String) As List(Of Object)
        ' Miembro returns Object, which is converted late-bound to TextBox here.
        Dim txt As TextBox = Miembro(panel, caja)
        ' The results menu is cleared first, so a menu found after the key press can only come
        ' from this search; no menu means no results.
        txt.ContextMenuStrip = Nothing
        txt.Text = texto
        ' OnKeyPress is protected, so it is invoked by reflection to raise KeyPress as a real
        ' Enter would.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(txt, {New KeyPressEventArgs(ChrW(Keys.Enter))})
        If txt.ContextMenuStrip Is Nothing Then Return New List(Of Object)
        ' Each result item carries its entity in Tag.
        Return txt.ContextMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Tag).ToList
    End Function

    Private Shared Function Miembro(panel As ClsPanelColapsable, nombre As String) As Object
        ' The panel's controls are non-public instance properties of ClsPanelColapsable, read by
        ' reflection.
        Return GetType(ClsPanelColapsable).GetProperty(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel)
    End Function

    <Fact>
    Public Sub Buscadores_EncuentranPorNumeroSoloEnLasSucursalesDeLaEmpresa()
        Dim mdi As New MDIPrueba
        mdi.Show()
        Try
            Dim panel As New ClsPanelBuscador
            panel.CrearPanelColapsable(mdi)
            Assert.Contains("Seguridad -> Autorizaciones -> Usuarios autorizados", CType(Miembro(panel, "cbxBuscadorMenu").DataSource, List(Of ClsPanelColapsable.DatoItem)).Select(Function(d) d.Nombre))
            ' Enter with no function chosen does nothing.
            Dim cbx As ComboBox = Miembro(panel, "cbxBuscadorMenu")
            cbx.SelectedIndex = -1
            ' The test passes if this Enter completes without an exception.
            GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cbx, {New KeyEventArgs(Keys.Enter)})

            ' Results are limited to the company's branches, and the same number can match once
            ' per branch, as order 123 does in branches 1 and 2.
            Assert.Equal({1, 2}, Buscar(panel, "txtNroOrden", "123").Select(Function(o) CType(o, orden).sucursal_id))
            Assert.Equal({"0002-00000078"}, Buscar(panel, "txtPresupuesto", "78").Select(Function(p) CType(p, presupuesto).nro_presupuesto))
            Assert.Equal({1}, Buscar(panel, "txtRecibo", "1-45").Select(Function(r) CType(r, recibo).sucursal_id))
            Assert.Equal({3}, Buscar(panel, "txtTramite", "31").Select(Function(t) CType(t, tramite).sucursal_id))
            Assert.Equal({1, 3}, Buscar(panel, "txtTicketProf", "12").Select(Function(f) CType(f, factura).sucursal_id))
            Assert.Equal({2}, Buscar(panel, "txtFactura", "123").Select(Function(f) CType(f, factura).sucursal_id))
            Assert.Equal({"FC A 0001-00000123"}, Buscar(panel, "txtFacturaID", "1").Select(Function(f) CType(f, factura).v_PrefijoTipoNro))
            Assert.Equal({1}, Buscar(panel, "txtRemitoProveedorCliente", "7-89").Select(Function(r) CType(r, remito).sucursal_id))

            ' The links switch to sale invoices and client delivery notes.
            Miembro(panel, "lklFactura").Text = "Factura Venta"
            Assert.Equal({1}, Buscar(panel, "txtFactura", "123").Select(Function(f) CType(f, factura).sucursal_id))
            Miembro(panel, "lklRemitoProveedorCliente").Text = "Remito Cliente"
            Assert.Equal({"López, Marta"}, Buscar(panel, "txtRemitoProveedorCliente", "89").Select(Function(r) CType(r, remito).EntidadDestino.ApeyNom))
            ' In client mode "89" finds the client note, but "7-89", which found a provider note,
            ' now finds nothing.
            Assert.Empty(Buscar(panel, "txtRemitoProveedorCliente", "7-89"))
        Finally
            mdi.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Buscadores_ConSoloElDeFacturaIdSeArmaYSinNumeroNoLaEncuentra()
        ' Only parameters that are switched on are captured, so Finally switches back exactly
        ' those.
        Dim encendidos = ClsEnumerados.Instancia.lst_Parametros.FindAll(Function(p) p.nombre.StartsWith("BUSCADOR ") AndAlso p.valor = "1")
        Dim mdi As New MDIPrueba
        mdi.Show()
        Try
            ' The values change after the MDI is shown but before the panel is built, so the panel
            ' is built with only the invoice id search enabled.
            encendidos.ForEach(Sub(p) p.valor = If(p.nombre = "BUSCADOR FACTURA ID", "1", "0"))
            Dim panel As New ClsPanelBuscador
            panel.CrearPanelColapsable(mdi)
            Assert.Empty(Buscar(panel, "txtFacturaID", ""))
            ' lblFacturaID is a field rather than a property, so it is read with GetField instead
            ' of Miembro.
            Assert.Equal("No se encontró la factura.", CType(GetType(ClsPanelColapsable).GetField("lblFacturaID", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(panel), Label).Text)
        Finally
            encendidos.ForEach(Sub(p) p.valor = "1")
            mdi.Close()
        End Try
    End Sub

End Class
