Imports modTesoreria
Imports modEntities
Imports modFunciones
Imports modEstilos

Public Class FrmAdministrarLog

    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned. Any member access before that
    ''' throws NullReferenceException.
    ''' </summary>
    Dim Cls As ClsLog
    ''' <summary>
    ''' Starts as False until it is assigned.
    ''' </summary>
    Dim soloUsuarioLogueado As Boolean

    ''' <summary>Whether a log has each review mark: supervisado, auditado, notificado usuario, notificado coordinador.</summary>
    Private Shared ReadOnly Marcas As Func(Of log, Boolean)() = {
        Function(l) l.supervisado_fechahora <> Date.MinValue, Function(l) l.auditado_fechahora <> Date.MinValue,
        Function(l) l.notificado_usuario_fechahora <> Date.MinValue, Function(l) l.notificado_coordinador_fechahora <> Date.MinValue}
    ''' <summary>
    ''' These index into Marcas. Index 3 (notificado coordinador) has no constant, so this form
    ''' shows that mark but never sets it.
    ''' </summary>
    Private Const SUPERVISADO = 0, AUDITADO = 1, NOTIFICADO_USUARIO = 2
    ''' <summary>Review cell images: every log marked, some, none.</summary>
    Private Shared ReadOnly imgTodos As Image = Punto(Color.LimeGreen), imgAlgunos As Image = Punto(Color.Gold), imgNinguno As Image = Punto(Color.Empty)

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

#Region "Carga"
    Private Sub FrmAdministrarLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        Cls = New ClsLog
        Dim usu = ClsVariablesSesion.Instancia.Usuario
        ' Only a superusuario reviews the operations of every user; the others see their own.
        soloUsuarioLogueado = Not usu.superusuario
        ' These are the session user's role ids. A category is available to a superusuario, or
        ' when any of its lstLogCategoriaRol rows names one of these roles.
        Dim roles = usu.lst_UsuarioRol.Select(Function(ur) ur.rol_id).ToList
        Cls.lstLogCategoriaDisponibles = ClsEnumerados.Instancia.lstLogCategoria.FindAll(Function(c) usu.superusuario OrElse
            ClsEnumerados.Instancia.lstLogCategoriaRol.Exists(Function(cr) cr.log_categoria_id = c.id AndAlso roles.Contains(cr.rol_id)))

        dgvResumen.AutoGenerateColumns = False
        dgvDetalle.AutoGenerateColumns = False
        btnBuscar.Image = My.Resources.buscar
        ToolTip1.SetToolTip(btnBuscar, "Buscar")
        grfBuscadorDet.Grilla = dgvDetalle

        ' The chosen item's text goes straight to BuscarLog, so these strings are the values the
        ' search receives.
        cbxBusTipoFecha.Items.AddRange({"OPERACION", "SUPERVISION", "AUDITORIA"})
        cbxBusTipoUsuario.Items.AddRange({"USUARIO", "SUPERVISOR", "AUDITOR", "CARGA MANUAL"})
        cbxBusUsuarioActivo.Items.AddRange({"Activos", "Inactivos", "Todos"})
        For Each cbx In {cbxBusSupervisado, cbxBusAuditado, cbxNotificadoUsuario, cbxNotificadoCoordinador}
            cbx.Items.AddRange({"Todos", "Sí", "No"})
            cbx.SelectedIndex = 0
        Next
        cbxBusTipoFecha.SelectedIndex = 0
        cbxBusTipoUsuario.SelectedIndex = 0
        ' Setting this index raises SelectedIndexChanged, which fills cbxBusUsuario through
        ' CargarUsuarios. soloUsuarioLogueado is already set above, so a user who is not
        ' superusuario gets only himself.
        cbxBusUsuarioActivo.SelectedIndex = 0
        cbxBusTipoUsuario.Enabled = Not soloUsuarioLogueado
        cbxBusUsuarioActivo.Enabled = Not soloUsuarioLogueado
        cbxBusUsuario.Enabled = Not soloUsuarioLogueado

        Dim hoy = ClsVariablesSesion.Instancia.FechaHoy
        dtpBusDesde.Value = hoy.AddMonths(-1)
        ' Hasta is one second before the day after FechaHoy. For example, if hoy is 00:00 of a
        ' day, hasta is 23:59:59 of that same day.
        dtpBusHasta.Value = hoy.AddDays(1).AddSeconds(-1)
        ' The index changes above raised the handlers that set the warning, so it is cleared here
        ' before any search has run.
        erpWarning.SetError(btnBuscar, "")
    End Sub

    ''' <summary>Fills cbxBusUsuario with "(Todos)" and the users active, inactive or all; only the session user when soloUsuarioLogueado.</summary>
    Private Sub CargarUsuarios()
        Dim lst As New List(Of usuario)
        If soloUsuarioLogueado Then
            lst.Add(ClsVariablesSesion.Instancia.Usuario)
        Else
            lst.Add(New usuario With {.apellido = "(Todos)"})
            ' Index 2 keeps every user. Index 0 keeps users with activo = True, and index 1 keeps
            ' users with activo = False, because the comparison is against (SelectedIndex = 0).
            lst.AddRange(From u In ClsEnumerados.Instancia.lst_Usuario
                         Where cbxBusUsuarioActivo.SelectedIndex = 2 OrElse u.activo = (cbxBusUsuarioActivo.SelectedIndex = 0)
                         Order By u.AyN)
        End If
        cbxBusUsuario.DisplayMember = "AyN"
        cbxBusUsuario.DataSource = lst
    End Sub

    Private Sub MarcarBusquedaDesactualizada()
        erpWarning.SetError(btnBuscar, "Los filtros cambiaron: presione Buscar para actualizar los resultados.")
    End Sub

    Private Shared Function Punto(c As Color) As Bitmap
        ' The bitmap is 12×12 and gets a 10-pixel circle inset by one pixel. Color.Empty skips
        ' drawing, which leaves the new ARGB bitmap transparent, so imgNinguno shows as a blank
        ' cell.
        Dim bmp As New Bitmap(12, 12)
        If Not c.IsEmpty Then
            Using g = Graphics.FromImage(bmp), br As New SolidBrush(c)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.FillEllipse(br, 1, 1, 10, 10)
            End Using
        End If
        Return bmp
    End Function
#End Region

#Region "Búsqueda"
    Private Sub cbxBusTipoFecha_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxBusTipoFecha.SelectedIndexChanged
        MarcarBusquedaDesactualizada()
    End Sub

    Private Sub cbxBusUsuarioActivo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxBusUsuarioActivo.SelectedIndexChanged
        CargarUsuarios()
        MarcarBusquedaDesactualizada()
    End Sub

    ''' <summary>The box is multiline and the form has no AcceptButton, so Enter types a new line: it searches instead.</summary>
    Private Sub txtBusDetalle_TextChanged(sender As Object, e As EventArgs) Handles txtBusDetalle.TextChanged
        MarcarBusquedaDesactualizada()
        ' A line feed means Enter was typed, or pasted text had line breaks. Both CR and LF are
        ' stripped, and the caret goes to the end. Setting Text raises TextChanged again, but with
        ' no vbLf left, so the search runs once.
        If txtBusDetalle.Text.Contains(vbLf) Then
            txtBusDetalle.Text = txtBusDetalle.Text.Replace(vbCr, "").Replace(vbLf, "")
            txtBusDetalle.SelectionStart = txtBusDetalle.TextLength
            btnBuscar.PerformClick()
        End If
    End Sub

    ''' <summary>Picks categories in a tree of the available ones; checking a category checks its subcategories.</summary>
    Private Sub lklBusCategoria_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lklBusCategoria.LinkClicked
        Dim ClsCat As New ClsLogCategoria
        Dim trvCategorias As New TreeView With {.Name = "trvCategorias", .Dock = DockStyle.Fill, .CheckBoxes = True}
        Dim btnAceptar As New Button With {.Text = "Aceptar", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
        Using frm As New Form With {.Text = "Categorías", .ClientSize = New Size(320, 400), .StartPosition = FormStartPosition.CenterParent,
                                    .AcceptButton = btnAceptar, .ShowInTaskbar = False, .MinimizeBox = False, .MaximizeBox = False}
            frm.Controls.AddRange({trvCategorias, btnAceptar})
            ClsCat.CrearNodosArbol(trvCategorias, Cls.lstLogCategoriaDisponibles, False, 0)
            Dim lstNodos = Nodos(trvCategorias.Nodes)
            For Each n In lstNodos
                ' Each node's Tag holds its log_categoria. A node starts checked when that id is
                ' in the previous selection.
                n.Checked = Cls.lstLogCategoriaSel.Exists(Function(c) c.id = CType(n.Tag, log_categoria).id)
            Next
            ' The handler is attached only after the initial checks are restored, so restoring
            ' them does not cascade. Checking a node sets its children, whose own AfterCheck
            ' carries the change down the whole subtree.
            AddHandler trvCategorias.AfterCheck, Sub(s, ev) ev.Node.Nodes.Cast(Of TreeNode).ToList.ForEach(Sub(h) h.Checked = ev.Node.Checked)
            ClsEstilo.AplicarEstilo(frm, ClsVariablesSesion.Instancia)
            ' Closing without Aceptar leaves the selection, the label and the warning as they
            ' were.
            If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Cls.lstLogCategoriaSel = (From n In lstNodos Where n.Checked Select CType(n.Tag, log_categoria)).ToList
        End Using
        lblBusCategorias.Text = If(Cls.lstLogCategoriaSel.Count = 0, "(Sin categorías seleccionadas)", String.Join(", ", Cls.lstLogCategoriaSel.Select(Function(c) c.descripcion)))
        MarcarBusquedaDesactualizada()
    End Sub

    Private Function Nodos(col As TreeNodeCollection) As List(Of TreeNode)
        ' The tree is flattened recursively in pre-order, so each node comes before its
        ' descendants.
        Return col.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(Nodos(n.Nodes))).ToList
    End Function

    ''' <summary>"Todos" → Nothing (no filter), "Sí" → True, "No" → False.</summary>
    Private Function TriEstado(cbx As ComboBox) As Boolean?
        Select Case cbx.SelectedIndex
            Case 1 : Return True
            Case 2 : Return False
        End Select
        Return Nothing
    End Function

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        erpError.SetError(dtpBusHasta, "")
        If dtpBusDesde.Value > dtpBusHasta.Value Then
            erpError.SetError(dtpBusHasta, "La fecha hasta debe ser posterior a la fecha desde.")
            Exit Sub
        End If
        ' With nothing selected, Nothing is passed as the user.
        Dim usu = If(cbxBusUsuario.SelectedItem Is Nothing, Nothing, CType(cbxBusUsuario.SelectedItem.DataBoundItem, usuario))
        Try
            Cls.BuscarLog(cbxBusTipoFecha.Text, dtpBusDesde.Value, dtpBusHasta.Value, cbxBusTipoUsuario.Text, usu, Cls.lstLogCategoriaSel, txtBusDetalle.Text,
                          TriEstado(cbxBusSupervisado), TriEstado(cbxBusAuditado), TriEstado(cbxNotificadoUsuario), TriEstado(cbxNotificadoCoordinador))
        Catch ex As Exception
            ' GetBaseException shows the innermost exception's message rather than any wrapper's.
            MessageBox.Show("Ha ocurrido un error." & vbCrLf & ex.GetBaseException.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        erpWarning.SetError(btnBuscar, "")
        ' Clearing the selection first means MostrarResumen finds no keys to restore, so new
        ' results appear with no group selected and an empty detail.
        dgvResumen.ClearSelection()
        MostrarResumen()
    End Sub
#End Region

#Region "Resumen y detalle"
    ''' <summary>Groups Cls.lstLog per user and category into dgvResumen, keeping the selected groups selected.</summary>
    Private Sub MostrarResumen()
        ' The keys are captured before rebinding, because replacing DataSource drops the grid's
        ' selection.
        Dim claves = (From r In ResumenSeleccionado() Select r.Clave).ToList
        ' Grouping by the (usuario_id, log_categoria_id) pair makes every LogResumen hold at least
        ' one log, which lets its properties read lstLog(0).
        dgvResumen.DataSource = (From l In Cls.lstLog Group By l.usuario_id, l.log_categoria_id Into g = Group
                                 Select r = New LogResumen(g.ToList) Order By r.vUsuarioBaja, r.vCategoriaCompletaBaja).ToList
        If claves.Count > 0 Then
            For Each fila As DataGridViewRow In dgvResumen.Rows
                ' A row is reselected when its Clave, for example "7|3" for user 7 in category 3,
                ' was selected before.
                fila.Selected = claves.Contains(CType(fila.DataBoundItem, LogResumen).Clave)
            Next
        End If
        lblResCant.Text = Cls.lstLog.Count.ToString
        lblResPuntos.Text = Cls.lstLog.Sum(Function(l) l.vPuntos).ToString("N2")
        lblResPuntosCotiz.Text = Cls.lstLog.Sum(Function(l) l.vPuntosCotizados).ToString("C2")
        tmrDet.Stop()
        ' Any pending debounce is cancelled and the detail is refreshed at once from the restored
        ' selection.
        tmrDet_Tick(Nothing, Nothing)
    End Sub

    Private Function ResumenSeleccionado() As List(Of LogResumen)
        Return (From fila As DataGridViewRow In dgvResumen.SelectedRows Order By fila.Index Select CType(fila.DataBoundItem, LogResumen)).ToList
    End Function

    Private Function LogsResumenSeleccionado() As List(Of log)
        Return ResumenSeleccionado.SelectMany(Function(r) r.lstLog).ToList
    End Function

    ''' <summary>Paints the review cells: all logs of the group marked, some, none.</summary>
    Private Sub dgvResumen_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvResumen.DataBindingComplete
        Dim cols = {colResSupervisado, colResAuditado, colResNotUsuario, colResNotCoordinador}
        For Each fila As DataGridViewRow In dgvResumen.Rows
            Dim lst = CType(fila.DataBoundItem, LogResumen).lstLog
            For i = 0 To 3
                ' Example: in a group of 5 logs, 2 supervised give the Gold dot, 5 give LimeGreen,
                ' and 0 leave the cell blank. A group is never empty, so n = lst.Count never holds
                ' with 0 logs.
                Dim n = lst.Where(Marcas(i)).Count
                fila.Cells(cols(i).Index).Value = If(n = 0, imgNinguno, If(n = lst.Count, imgTodos, imgAlgunos))
            Next
        Next
    End Sub

    Private Sub dgvResumen_SelectionChanged(sender As Object, e As EventArgs) Handles dgvResumen.SelectionChanged
        tmrDet.Stop()
        ' Restarting the timer on each change debounces the selection, so a quick burst of changes
        ' reloads the detail once, after the timer's interval.
        tmrDet.Start()
    End Sub

    ''' <summary>Shows the logs of the selected summary rows.</summary>
    Private Sub tmrDet_Tick(sender As Object, e As EventArgs) Handles tmrDet.Tick
        ' Stopping the timer first makes each burst of selection changes produce a single reload.
        tmrDet.Stop()
        Dim sel = ResumenSeleccionado()
        dgvDetalle.DataSource = sel.SelectMany(Function(r) r.lstLog).OrderBy(Function(l) l.fechahora).ToList
        ' The title names the user and category only when exactly one group is selected.
        lblDetTitulo.Text = If(sel.Count = 1, "Detalle: " & sel(0).vUsuarioBaja & " - " & sel(0).vCategoriaCompletaBaja, "Detalle")
    End Sub

    Private Sub dgvDetalle_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvDetalle.DataBindingComplete
        Dim cols = {colDetSup, colDetAudit, colDetNotificaUsuario, ColDetNotificaCoordinador}
        For Each fila As DataGridViewRow In dgvDetalle.Rows
            For i = 0 To 3
                fila.Cells(cols(i).Index).Value = If(Marcas(i)(CType(fila.DataBoundItem, log)), imgTodos, imgNinguno)
            Next
        Next
        ' tmrDet_Tick always binds a List(Of log), which makes this cast hold.
        Dim lst = CType(dgvDetalle.DataSource, List(Of log))
        lblDetCant.Text = lst.Count.ToString
        lblDetPuntos.Text = lst.Sum(Function(l) l.vPuntos).ToString("N2")
        lblDetPuntosCotiz.Text = lst.Sum(Function(l) l.vPuntosCotizados).ToString("C2")
    End Sub

    Private Sub dgvDetalle_SelectionChanged(sender As Object, e As EventArgs) Handles dgvDetalle.SelectionChanged
        ' The context menu and the Det* buttons act on this list, so it follows every change of
        ' the detail grid's selection.
        Cls.lstLogSeleccionados = (From fila As DataGridViewRow In dgvDetalle.SelectedRows Select CType(fila.DataBoundItem, log)).ToList
        Cls.Log = If(dgvDetalle.CurrentRow Is Nothing, Nothing, CType(dgvDetalle.CurrentRow.DataBoundItem, log))
    End Sub

    ''' <summary>Shows the log's text with each "campo:" word in its own colour.</summary>
    Private Sub dgvDetalle_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDetalle.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim texto = CType(dgvDetalle.Rows(e.RowIndex).DataBoundItem, log).log
        ' Fields are the distinct space-separated words that end in ":". For example, "monto: 5
        ' cuenta: 2 monto: 7" gives {"monto:", "cuenta:"}.
        Dim campos = texto.Split(" "c).Where(Function(p) p.EndsWith(":")).Distinct.ToList
        Dim paleta = {Color.Gold, Color.LightGreen, Color.SkyBlue, Color.Orange, Color.Violet}
        ' Colours are assigned by the field's position and cycle through the palette, so a sixth
        ' field reuses Gold.
        Dim frm As New FrmDetalleLog(texto, campos, campos.Select(Function(c, i) paleta(i Mod paleta.Length)).ToList, Color.White)
        ' The detail window is modeless and owned by this form, so several can stay open at once.
        frm.Show(Me)
    End Sub
#End Region

#Region "Revisión"
    Private Sub cmsResumen_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsResumen.Opening
        Dim lst = LogsResumenSeleccionado()
        ' The menu does not open when nothing is selected. Each item is enabled only when at least
        ' one log is still eligible for that mark.
        e.Cancel = lst.Count = 0
        btnResSupervisar.Enabled = PuedeMarcar(lst, SUPERVISADO)
        btnResAuditar.Enabled = PuedeMarcar(lst, AUDITADO)
        btnResNotificarse.Enabled = PuedeMarcar(lst, NOTIFICADO_USUARIO)
    End Sub

    Private Sub cmsDetalle_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsDetalle.Opening
        Dim lst = Cls.lstLogSeleccionados
        e.Cancel = lst.Count = 0
        btnDetSupervisar.Enabled = PuedeMarcar(lst, SUPERVISADO)
        btnDetAuditar.Enabled = PuedeMarcar(lst, AUDITADO)
        btnDetNotificarse.Enabled = PuedeMarcar(lst, NOTIFICADO_USUARIO)
        ' Editing points is limited to users who are not soloUsuarioLogueado, and to exactly one
        ' selected log.
        btnDetModificar.Enabled = Not soloUsuarioLogueado AndAlso lst.Count = 1
    End Sub

    ''' <summary>
    ''' The logs that the session user may mark: any unmarked one to supervise or audit (not when
    ''' soloUsuarioLogueado); only their own to be notified of.
    ''' </summary>
    Private Function PorMarcar(lst As List(Of log), marca As Integer) As List(Of log)
        Dim idUsuario = ClsVariablesSesion.Instancia.Usuario.id
        ' A user who sees only his own logs may set only the notification mark.
        If soloUsuarioLogueado AndAlso marca <> NOTIFICADO_USUARIO Then Return New List(Of log)
        ' A log qualifies when it lacks the mark. For the notification mark it must also belong to
        ' the session user. For example, of three unsupervised logs by two users, all three
        ' qualify for SUPERVISADO, but only the session user's own qualify for NOTIFICADO_USUARIO.
        Return lst.FindAll(Function(l) Not Marcas(marca)(l) AndAlso (marca <> NOTIFICADO_USUARIO OrElse l.usuario_id = idUsuario))
    End Function

    Private Function PuedeMarcar(lst As List(Of log), marca As Integer) As Boolean
        Return PorMarcar(lst, marca).Count > 0
    End Function

    ''' <summary>Marks the logs with the session user and the server's time, and saves them.</summary>
    Private Sub Marcar(lst As List(Of log), marca As Integer)
        ' Filtering again drops logs that are already marked, or that belong to others, so their
        ' existing marks and timestamps are never overwritten.
        lst = PorMarcar(lst, marca)
        If lst.Count = 0 Then Exit Sub
        Dim idUsuario = ClsVariablesSesion.Instancia.Usuario.id
        ' The time is read once, so every log in the batch gets the same timestamp.
        Dim ahora = Cls.FechaHora
        For Each l In lst
            Select Case marca
                Case SUPERVISADO
                    l.supervisado_usuario_id = idUsuario
                    l.supervisado_fechahora = ahora
                Case AUDITADO
                    l.auditado_usuario_id = idUsuario
                    l.auditado_fechahora = ahora
                Case NOTIFICADO_USUARIO
                    ' The notification stores only the time; PorMarcar has already limited these
                    ' logs to the session user's own.
                    l.notificado_usuario_fechahora = ahora
            End Select
            l.EstadoFila = "U"c
        Next
        Guardar(lst)
    End Sub

    ''' <summary>Saves the logs in one transaction and shows them as read again.</summary>
    Private Sub Guardar(lst As List(Of log))
        Try
            Cls.IniciarTrn()
            Cls.PersistirLogs(lst)
            Cls.gettrn.Commit()
        Catch ex As Exception
            ' The rollback and the message do not skip what follows: RefrescarLogs and
            ' MostrarResumen run after a failure as well as after a commit.
            Cls.gettrn.Rollback()
            MessageBox.Show("Ha ocurrido un error." & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cls.RefrescarLogs(lst)
        ' MostrarResumen restores the selected groups by Clave, so the same groups stay selected
        ' after saving.
        MostrarResumen()
    End Sub

    Private Sub btnResSupervisar_Click(sender As Object, e As EventArgs) Handles btnResSupervisar.Click
        Marcar(LogsResumenSeleccionado(), SUPERVISADO)
    End Sub

    Private Sub btnResAuditar_Click(sender As Object, e As EventArgs) Handles btnResAuditar.Click
        Marcar(LogsResumenSeleccionado(), AUDITADO)
    End Sub

    Private Sub btnResNotificarse_Click(sender As Object, e As EventArgs) Handles btnResNotificarse.Click
        Marcar(LogsResumenSeleccionado(), NOTIFICADO_USUARIO)
    End Sub

    Private Sub btnDetSupervisar_Click(sender As Object, e As EventArgs) Handles btnDetSupervisar.Click
        Marcar(Cls.lstLogSeleccionados, SUPERVISADO)
    End Sub

    Private Sub btnDetAuditar_Click(sender As Object, e As EventArgs) Handles btnDetAuditar.Click
        Marcar(Cls.lstLogSeleccionados, AUDITADO)
    End Sub

    Private Sub btnDetNotificarse_Click(sender As Object, e As EventArgs) Handles btnDetNotificarse.Click
        Marcar(Cls.lstLogSeleccionados, NOTIFICADO_USUARIO)
    End Sub

    ''' <summary>Changes the log's points by hand (keeping its value per point) and records who did it.</summary>
    Private Sub btnDetModificar_Click(sender As Object, e As EventArgs) Handles btnDetModificar.Click
        Dim l = Cls.Log
        Using frm As New FrmIngresar("Indique los puntos de la operación:", "Modificar operación", l.puntos.ToString, "N"c, 0, False, True)
            If frm.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            ' The entered amount is read from frm.Tag as a Decimal.
            Dim puntos = CDec(frm.Tag)
            ' The value per point is kept. For example, 4 points quoted at 100 become 6 points
            ' quoted at 100 / 4 × 6 = 150. With 0 points there is no ratio, so puntos_cotizados
            ' stays as it was.
            If l.puntos <> 0 Then l.puntos_cotizados = l.puntos_cotizados / l.puntos * puntos
            l.puntos = puntos
        End Using
        ' The session user is recorded as the one who loaded this change by hand.
        l.usuario_carga_manual_id = ClsVariablesSesion.Instancia.Usuario.id
        l.EstadoFila = "U"c
        Guardar(New List(Of log) From {l})
    End Sub
#End Region

End Class

''' <summary>A row of dgvResumen: the logs of one user in one category.</summary>
Public Class LogResumen

    Public Property lstLog As List(Of log)

    Public Sub New(lstLog As List(Of log))
        Me.lstLog = lstLog
    End Sub

    ''' <summary>
    ''' The key joins the two grouping fields, so it is unique per summary row and survives
    ''' rebinding.
    ''' </summary>
    Public ReadOnly Property Clave As String
        Get
            ' The key reads the first log, which is safe because every group holds at least one
            ' log.
            Return lstLog(0).usuario_id & "|" & lstLog(0).log_categoria_id
        End Get
    End Property

    Public ReadOnly Property vUsuarioBaja As String
        Get
            Return lstLog(0).vUsuarioBaja
        End Get
    End Property

    Public ReadOnly Property vCant As Integer
        Get
            Return lstLog.Count
        End Get
    End Property

    Public ReadOnly Property vCategoriaCompletaBaja As String
        Get
            Return lstLog(0).vCategoriaCompletaBaja
        End Get
    End Property

    Public ReadOnly Property vPuntos As Decimal
        Get
            Return lstLog.Sum(Function(l) l.vPuntos)
        End Get
    End Property

    Public ReadOnly Property vPuntosCotizados As Decimal
        Get
            Return lstLog.Sum(Function(l) l.vPuntosCotizados)
        End Get
    End Property

End Class
