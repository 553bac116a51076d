''' <summary>The operations screen, used as the admin (superusuario) uses it.</summary>
Public Class FrmAdministrarLogTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    Private Shared Function Ctl(Of T As Control)(frm As Form, nombre As String) As T
        ' Searches nested containers too. It throws when no control has that name, since index 0
        ' of an empty result is read.
        Return CType(frm.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Opcion(grilla As DataGridView, nombre As String) As ToolStripItem
        ' Items are looked up by Name in the grid's ContextMenuStrip, and an unknown name gives
        ' Nothing.
        Return grilla.ContextMenuStrip.Items(nombre)
    End Function

    ''' <summary>Runs accion on the next modal dialog, once it is open.</summary>
    Private Shared Sub AlAbrirDialogo(accion As Action(Of Form))
        ' The timer must be started before the click that opens the dialog, because ShowDialog
        ' blocks. Its ticks still run in the dialog's message loop, looking for the last open
        ' modal form every 100 ms.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 Dim dlg = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                 If dlg Is Nothing Then Exit Sub
                                 ' The timer is disposed before accion runs, so accion runs only
                                 ' once even if it opens another dialog.
                                 tmr.Dispose()
                                 accion(dlg)
                             End Sub
        tmr.Start()
    End Sub

    Private Shared Function Abrir() As FrmAdministrarLog
        Dim frm As New FrmAdministrarLog
        frm.Show()
        ' One search with the form's default filters fills the grids, and the assertions take
        ' those defaults to cover the last month.
        Ctl(Of Button)(frm, "btnBuscar").PerformClick()
        Return frm
    End Function

    ''' <summary>Selects every summary row and lets the detail's debounce timer run.</summary>
    Private Shared Sub SeleccionarTodo(frm As Form)
        Ctl(Of DataGridView)(frm, "dgvResumen").SelectAll()
        ' Pumping messages for one second lets the debounce timer fire and fill dgvDetalle.
        Dim hasta = Now.AddSeconds(1)
        While Now < hasta
            Application.DoEvents()
        End While
    End Sub

    Private Shared Function Ids(lst As IEnumerable(Of log)) As String
        ' Joining the ids with commas lets two log lists be compared as one string, with their
        ' order included.
        Return String.Join(",", lst.Select(Function(l) l.id))
    End Function

    <Fact>
    Public Sub Buscar_ResumePorUsuarioYCategoria_YLaSeleccionLlenaElDetalle()
        Using frm = Abrir()
            Dim dgvResumen = Ctl(Of DataGridView)(frm, "dgvResumen"), dgvDetalle = Ctl(Of DataGridView)(frm, "dgvDetalle")
            Dim resumen = CType(dgvResumen.DataSource, List(Of LogResumen))
            Dim desde = Now.Date.AddMonths(-1)
            ' There is one summary row per distinct pair of usuario_id and log_categoria_id, and
            ' the vCant values add up to every log in range.
            Assert.Equal(CLng(Consultar("SELECT COUNT(DISTINCT usuario_id, log_categoria_id) FROM log WHERE fechahora >= @p0", desde)), resumen.Count)
            Assert.Equal(CLng(Consultar("SELECT COUNT(*) FROM log WHERE fechahora >= @p0", desde)), resumen.Sum(Function(r) r.vCant))
            Assert.All(resumen, Sub(r) Assert.True(r.lstLog.All(Function(l) l.usuario_id = r.lstLog(0).usuario_id AndAlso l.log_categoria_id = r.lstLog(0).log_categoria_id)))

            Dim grupo = resumen.First(Function(r) r.vCant > 1)
            dgvResumen.ClearSelection()
            dgvResumen.Rows(resumen.IndexOf(grupo)).Selected = True
            ' The test waits up to 3 seconds for the detail to reach the group's size, then
            ' expects its logs ordered by fechahora.
            Dim hasta = Now.AddSeconds(3)
            While dgvDetalle.Rows.Count <> grupo.vCant AndAlso Now < hasta
                Application.DoEvents()
            End While
            Assert.Equal(Ids(grupo.lstLog.OrderBy(Function(l) l.fechahora)), Ids(CType(dgvDetalle.DataSource, List(Of log))))
        End Using
    End Sub

    <Fact>
    Public Sub SupervisarAuditarYNotificarse_GuardanLasMarcasDelUsuario()
        Using frm = Abrir()
            Dim dgvResumen = Ctl(Of DataGridView)(frm, "dgvResumen"), dgvDetalle = Ctl(Of DataGridView)(frm, "dgvDetalle")
            SeleccionarTodo(frm)
            Opcion(dgvResumen, "btnResSupervisar").PerformClick()
            ' Supervisar on every summary row leaves no log from the last month without a
            ' supervision mark.
            Assert.Equal(0L, CLng(Consultar("SELECT COUNT(*) FROM log WHERE supervisado_fechahora IS NULL AND fechahora >= @p0", Now.Date.AddMonths(-1))))

            ' Notificarse marks only the session user's own logs.
            Opcion(dgvResumen, "btnResNotificarse").PerformClick()
            Assert.Equal(0L, CLng(Consultar("SELECT COUNT(*) FROM log WHERE notificado_usuario_fechahora IS NULL AND usuario_id = 1")))
            Assert.NotEqual(0L, CLng(Consultar("SELECT COUNT(*) FROM log WHERE notificado_usuario_fechahora IS NULL AND usuario_id <> 1")))

            dgvDetalle.ClearSelection()
            ' A detail row not yet audited (auditado_usuario_id 0) is picked. After Auditar, the
            ' stored auditado_usuario_id is 1 and it has a timestamp.
            Dim fila = dgvDetalle.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, log).auditado_usuario_id = 0)
            fila.Selected = True
            Dim id = CType(fila.DataBoundItem, log).id
            Opcion(dgvDetalle, "btnDetAuditar").PerformClick()
            Assert.Equal(1, Consultar("SELECT auditado_usuario_id FROM log WHERE id = @p0 AND auditado_fechahora IS NOT NULL", id))
        End Using
    End Sub

    <Fact>
    Public Sub Modificar_GuardaLosPuntosConSuValorPorPuntoYQuienLosCargo()
        Using frm = Abrir()
            SeleccionarTodo(frm)
            Dim dgvDetalle = Ctl(Of DataGridView)(frm, "dgvDetalle")
            Dim fila = dgvDetalle.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, log).puntos <> 0)
            Dim l = CType(fila.DataBoundItem, log)
            ' The ratio per punto must be kept. For example, 2 puntos with 10 cotizados give 5 per
            ' punto, so entering 4 should store 20 cotizados.
            Dim porPunto = l.puntos_cotizados / l.puntos
            dgvDetalle.ClearSelection()
            dgvDetalle.CurrentCell = fila.Cells("colDetUsuario")
            ' The handler is registered before Modificar opens the modal input. It types 4 in the
            ' dialog's first TextBox and accepts.
            AlAbrirDialogo(Sub(dlg)
                               dlg.Controls.OfType(Of TextBox).First.Text = "4"
                               dlg.AcceptButton.PerformClick()
                           End Sub)
            Opcion(dgvDetalle, "btnDetModificar").PerformClick()
            Assert.Equal(4D, CDec(Consultar("SELECT puntos FROM log WHERE id = @p0", l.id)))
            Assert.Equal(4 * porPunto, CDec(Consultar("SELECT puntos_cotizados FROM log WHERE id = @p0", l.id)))
            Assert.Equal(1, Consultar("SELECT usuario_carga_manual_id FROM log WHERE id = @p0", l.id))
        End Using
    End Sub

    <Fact>
    Public Sub Categorias_ElegirUnaCategoriaConSusSubcategoriasRestringeLaBusqueda()
        Using frm = Abrir()
            AlAbrirDialogo(Sub(dlg)
                               Dim trv = CType(dlg.Controls("trvCategorias"), TreeView)
                               trv.Nodes.Cast(Of TreeNode).First(Function(n) CType(n.Tag, log_categoria).descripcion = "VENTAS").Checked = True
                               dlg.AcceptButton.PerformClick()
                           End Sub)
            ' The link handler is private, so it is invoked through reflection with null
            ' arguments. The pending AlAbrirDialogo then ticks VENTAS and accepts.
            frm.GetType.GetMethod("lklBusCategoria_LinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, Nothing})
            Ctl(Of Button)(frm, "btnBuscar").PerformClick()
            Dim resumen = CType(Ctl(Of DataGridView)(frm, "dgvResumen").DataSource, List(Of LogResumen))
            Assert.NotEmpty(resumen)
            ' Every resulting row's full category starts with "VENTAS > ", and the totals equal
            ' the logs whose category has parent id 9.
            Assert.All(resumen, Sub(r) Assert.StartsWith("VENTAS > ", r.vCategoriaCompletaBaja))
            Assert.Equal(CLng(Consultar("SELECT COUNT(*) FROM log l JOIN log_categoria c ON c.id = l.log_categoria_id WHERE c.log_categoria_padre_id = 9 AND l.fechahora >= @p0", Now.Date.AddMonths(-1))),
                         resumen.Sum(Function(r) r.vCant))
        End Using
    End Sub

End Class
