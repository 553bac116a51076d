' Lets the session user lend authorizations they hold permanently to other users for a
' start-to-expiry window, and lists temporary grants that are still running. Load binds the grids
' and fills the lists through BuscarTodo. Picking an authorization, a user and two dates, then
' Agregar, validates the record and puts it on a pending list shown in dgvTraspasos. Confirmar
' saves that whole list in one transaction. The constructor taking verTodas turns the form into a
' view of active transfers, where the only action is ending a grant early. Cls carries the lists,
' the current selections and the transaction shared by every handler.
Imports modEntities
Imports modFunciones
Public Class FrmTransferirAutorizaciones
    ''' <summary>
    ''' Shared state: the SelectionChanged handlers write the current selections here, and the
    ''' button handlers read them back.
    ''' </summary>
    Dim Cls As New ClsAutorizaciones
    ''' <summary>
    ''' Wraps Cls.lstUsuarioAutorizado, so ResetBindings after an Add or Remove redraws
    ''' dgvTraspasos.
    ''' </summary>
    Dim bgsTraspaso As New BindingSource
    ''' <summary>
    ''' When True, the active list also shows grants made by other users, and the column naming who
    ''' granted them stays visible.
    ''' </summary>
    Dim verTodas As Boolean = False

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    ''' <summary>
    ''' Stores the session in the shared singleton, which Load and every query read through
    ''' ClsVariablesSesion.Instancia.
    ''' </summary>
    Public Sub New(ByVal clsVarSes As ClsVariablesSesion)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ClsVariablesSesion.Instancia = clsVarSes
    End Sub

    Public Sub New(ByVal clsVarSes As ClsVariablesSesion, ByVal verTodas As Boolean)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.Text = "Transferencias Activas"
        Me.verTodas = verTodas
        If Not verTodas Then Me.colUsuarioAutoriza.Visible = False
        ' Hiding these panels removes authorization picking and the pending list.
        ' cmsActivas_Opening and btnCancelar_Click read spcDerecha.Panel1Collapsed to tell which
        ' mode the form is in.
        Me.spcTodo.Panel1Collapsed = True
        Me.spcDerecha.Panel1Collapsed = True
        Me.btnConfirmar.Visible = False
        Me.btnCancelar.Text = "Cerrar"
    End Sub

    ''' <summary>
    ''' The binding source is attached before BuscarTodo fills the grids, and
    ''' ValueMember/DisplayMember are set before CargarUsuarios assigns the combo's DataSource.
    ''' </summary>
    Private Sub FrmTransferirAutorizaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modEstilos.ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        Me.lblAutorizacion.ForeColor = ColorTranslator.FromOle(RGB(240, 204, 0))
        Me.lblDisponibles.ForeColor = Color.LightSteelBlue
        Me.lblTransferir.ForeColor = Color.LightSteelBlue
        Me.lblActivas.ForeColor = Color.LightSteelBlue
        Me.dgvActivas.AutoGenerateColumns = False
        Me.dgvAutorizaciones.AutoGenerateColumns = False
        Me.dgvTraspasos.AutoGenerateColumns = False
        Me.bgsTraspaso.DataSource = Me.Cls.lstUsuarioAutorizado
        Me.dgvTraspasos.DataSource = bgsTraspaso
        BuscarTodo()
        With Me.cbxUsuario
            .ValueMember = "id"
            .DisplayMember = "ApeyNom"
            CargarUsuarios()
        End With
        ' By default the window starts at Cls.FechaHora and ends one hour later; for example,
        ' 10:00 gives 11:00. Neither picker accepts a date before the session's FechaHora.
        With Me.dtpInicio
            .MinDate = ClsVariablesSesion.Instancia.FechaHora
            .Value = Me.Cls.FechaHora
        End With
        With Me.dtpVencimiento
            .MinDate = ClsVariablesSesion.Instancia.FechaHora
            .Value = Me.Cls.FechaHora.AddHours(1)
        End With
    End Sub

    Private Sub BuscarTodo()
        ' Only active authorizations the session user holds permanently can be transferred.
        Me.Cls.lstAutorizacion =
            ClsVariablesSesion.Instancia.Usuario.lst_usuarioAutorizado.FindAll(Function(x) _
                                                            x.Autorizacion.activo And
                                                            x.vencimiento = usuario_autorizado.Permanente).Select(Function(x) x.Autorizacion).ToList
        ' Read once, so every grant is compared against the same instant.
        Dim ahora As Date = Cls.FechaHora
        ' Active transfers are grants whose target user has a branch in the current company, made
        ' by the session user (unless verTodas), on an active authorization, temporary and not yet
        ' expired.
        Cls.lstUsuarioAutorizadoActivas =
            ClsEnumerados.Instancia.lst_usuarioAutorizado.FindAll(
                Function(x) x.Usuario.lst_UsuarioSucursal.Exists(Function(y) y.Sucursal.empresa_id = ClsVariablesSesion.Instancia.Empresa.id) _
                              And (verTodas OrElse x.usuario_autoriza_id = ClsVariablesSesion.Instancia.Usuario.id) _
                              And x.Autorizacion.activo _
                              And x.vencimiento <> usuario_autorizado.Permanente _
                              And x.vencimiento > ahora)
        CargarAutorizaciones()
    End Sub

    Private Sub CargarAutorizaciones()
        Me.dgvAutorizaciones.DataSource =
            (From a As autorizacion In Me.Cls.lstAutorizacion
             Where a.nombre.ContienePalabras(Me.txtBuscarAutorizacion.Text) Or
                     a.descripcion.ContienePalabras(Me.txtBuscarAutorizacion.Text)).OrderBy(Function(a) a.nombre).ToList
        ' Called directly so Cls.Autorizacion and the label follow the grid's current row after
        ' rebinding.
        dgvAutorizaciones_SelectionChanged(Nothing, Nothing)
        Me.dgvActivas.DataSource =
            (From x As usuario_autorizado In Me.Cls.lstUsuarioAutorizadoActivas
             Order By x.inicio).ToList
    End Sub

    Private Sub CargarUsuarios()
        Me.cbxUsuario.DataSource =
            (From u As usuario In ClsEnumerados.Instancia.lst_UsuariosSucursal
             Where u.id <> ClsVariablesSesion.Instancia.Usuario.id And
                     u.ApeyNom.ContienePalabras(Me.txtBuscarUsuario.Text)).OrderBy(Function(u) u.ApeyNom).ToList
    End Sub

    Private Sub dgvAutorizaciones_SelectionChanged(sender As Object, e As EventArgs) Handles dgvAutorizaciones.SelectionChanged
        Me.ErrorProvider1.Clear()
        If Me.dgvAutorizaciones.CurrentRow IsNot Nothing Then
            ' This is the authorization that btnAgregar_Click copies into the new grant.
            Me.Cls.Autorizacion = CType(Me.dgvAutorizaciones.CurrentRow.DataBoundItem, autorizacion)
            Me.lblAutorizacion.Text = Me.Cls.Autorizacion.nombre
        Else
            Me.Cls.Autorizacion = Nothing
            Me.lblAutorizacion.Text = "(Seleccione una autorización)"
        End If
    End Sub

    Private Sub dgvTraspasos_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTraspasos.SelectionChanged
        If Me.dgvTraspasos.CurrentRow IsNot Nothing Then
            ' Remembers the pending row that btnQuitarTraspaso_Click removes.
            Me.Cls.UsuarioAutorizado = CType(Me.dgvTraspasos.CurrentRow.DataBoundItem, usuario_autorizado)
        Else
            Me.Cls.UsuarioAutorizado = Nothing
        End If
    End Sub

    Private Sub cbxUsuario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxUsuario.SelectedIndexChanged
        Me.ErrorProvider1.Clear()
    End Sub

    Private Sub txtBuscarUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarUsuario.TextChanged
        CargarUsuarios()
    End Sub

    Private Sub txtBuscarAutorizacion_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarAutorizacion.TextChanged
        CargarAutorizaciones()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        Me.Cls.UsuarioAutorizado = Nothing
        ' Builds the grant from the current selections and stamps the session user as the grantor.
        With Me.Cls.UsuarioAutorizado
            .Autorizacion = Me.Cls.Autorizacion
            .autorizado_id = .Autorizacion.id
            .Usuario = CType(Me.cbxUsuario.SelectedItem, usuario)
            .usuario_id = .Usuario.id
            .inicio = Me.dtpInicio.Value
            .vencimiento = Me.dtpVencimiento.Value
            .usuario_autoriza_id = ClsVariablesSesion.Instancia.Usuario.id
        End With
        ' Only records that pass validation join the pending list; nothing is saved until
        ' Confirmar.
        If TraspasoValido() Then
            Me.Cls.lstUsuarioAutorizado.Add(Me.Cls.UsuarioAutorizado)
            Me.bgsTraspaso.ResetBindings(False)
            ' Clears the error marks and re-syncs the selected authorization after the add.
            dgvAutorizaciones_SelectionChanged(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The three basic checks all run, so every error shows at once. The duplicate checks run only
    ''' when those pass, and the first duplicate found wins.
    ''' </summary>
    Private Function TraspasoValido() As Boolean
        ErrorProvider1.Clear()
        Dim valido As Boolean = True

        If Me.Cls.Autorizacion.id = 0 Then
            ErrorProvider1.SetError(Me.dgvAutorizaciones, "Seleccione una autorización")
            valido = False
        End If
        If Me.cbxUsuario.SelectedItem Is Nothing Then
            ErrorProvider1.SetError(Me.cbxUsuario, "Seleccione un usuario")
            valido = False
        End If
        If Me.dtpInicio.Value > Me.dtpVencimiento.Value Then
            ErrorProvider1.SetError(Me.dtpInicio, "El inicio debe ser anterior al fin")
            valido = False
        End If
        If valido Then
            With Me.Cls.UsuarioAutorizado
                ' A user who already holds this authorization, either permanently or with an
                ' expiry later than now, is rejected. With now at 09:30, a saved grant ending
                ' 10:00 blocks; one that ended 09:00 does not. The ElseIf applies the same test to
                ' the unsaved pending list.
                If ClsEnumerados.Instancia.lst_usuarioAutorizado.Exists(
                    Function(x)
                        Return x.usuario_id = .usuario_id And
                            x.autorizado_id = .autorizado_id And
                            (x.vencimiento = usuario_autorizado.Permanente Or x.vencimiento > Me.Cls.FechaHora)
                    End Function) Then
                    Me.ErrorProvider1.SetError(Me.btnAgregar, "El usuario ya posee esta autorización.")
                    valido = False
                ElseIf Me.Cls.lstUsuarioAutorizado.Exists(
                    Function(x)
                        Return x.usuario_id = .usuario_id And
                            x.autorizado_id = .autorizado_id And
                            (x.vencimiento = usuario_autorizado.Permanente Or x.vencimiento > Me.Cls.FechaHora)
                    End Function) Then
                    Me.ErrorProvider1.SetError(Me.btnAgregar, "Ya se agregó esta autorización al usuario.")
                    valido = False
                End If
            End With
        End If
        Return valido
    End Function

    Private Sub cmsTraspaso_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsTraspaso.Opening
        ' The menu opens only when a pending row is selected to remove.
        If Me.dgvTraspasos.CurrentRow Is Nothing Then e.Cancel = True
    End Sub

    Private Sub btnQuitarTraspaso_Click(sender As Object, e As EventArgs) Handles btnQuitarTraspaso.Click
        ' Removes the row that dgvTraspasos_SelectionChanged recorded.
        Me.Cls.lstUsuarioAutorizado.Remove(Me.Cls.UsuarioAutorizado)
        Me.bgsTraspaso.ResetBindings(False)
    End Sub
    Private Sub dgvActivas_SelectionChanged(sender As Object, e As EventArgs) Handles dgvActivas.SelectionChanged
        If Me.dgvActivas.CurrentRow IsNot Nothing Then
            ' Remembers the grant that btnFinalizar_Click ends.
            Me.Cls.UsuarioAutorizadoActivo = CType(Me.dgvActivas.CurrentRow.DataBoundItem, usuario_autorizado)
        Else
            Me.Cls.UsuarioAutorizadoActivo = Nothing
        End If
    End Sub

    Private Sub cmsActivas_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmsActivas.Opening
        ' Ending grants is offered only in the view-only mode, and only when a row is selected.
        If Me.dgvActivas.CurrentRow Is Nothing Or Not Me.spcDerecha.Panel1Collapsed Then e.Cancel = True
    End Sub

    Private Sub btnFinalizar_Click(sender As Object, e As EventArgs) Handles btnFinalizar.Click
        If MessageBox.Show("¿Está seguro de que desea finalizar esta autorización?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            ' Ending a grant sets its expiry to now, and the "U" state marks it to be saved as an
            ' update. BuscarTodo then leaves it out, because its expiry is no longer later than
            ' now.
            Me.Cls.UsuarioAutorizadoActivo.vencimiento = Me.Cls.FechaHora
            Me.Cls.UsuarioAutorizadoActivo.EstadoFila = "U"c
            Dim ok As Boolean = False
            ' The save runs inside a transaction: a failure rolls back, shows the message and
            ' skips the reload.
            Me.Cls.IniciarTrn()
            Try
                Me.Cls.PersistirUsuarioAutorizadoActivo()
                Me.Cls.gettrn.Commit()
                ok = True
            Catch ex As Exception
                Me.Cls.gettrn.Rollback()
                MessageBox.Show("Ha ocurrido un error. " & vbCrLf & ex.Message)
            End Try
            If ok Then
                MessageBox.Show("La autorización transferida ha sido finalizada.", "Éxito")
                BuscarTodo()
            End If
        End If
    End Sub

    Private Sub btnConfirmar_Click(sender As Object, e As EventArgs) Handles btnConfirmar.Click
        ' An empty list marks the grid with an error instead of asking for confirmation.
        If Me.Cls.lstUsuarioAutorizado.Count = 0 Then
            ErrorProvider1.SetError(Me.dgvTraspasos, "Agregue algún usuario.")
        Else
            If MessageBox.Show("¿Está seguro de que desea traspasar las autorizaciones?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Dim ok As Boolean = False
                ' Every pending grant is saved in one transaction, so either all are stored or
                ' none are. On failure the form stays open with the list intact, ready for another
                ' try.
                Me.Cls.IniciarTrn()
                Try
                    Me.Cls.PersistirUsuariosAutorizados()
                    Me.Cls.gettrn.Commit()
                    ok = True
                Catch ex As Exception
                    Me.Cls.gettrn.Rollback()
                    MessageBox.Show("Ha ocurrido un error." & vbCrLf & ex.Message)
                End Try
                If ok Then
                    MessageBox.Show("Se han transferido las autorizaciones con éxito.", "Éxito")
                    Me.Close()
                End If
            End If
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Asks before closing only in transfer mode with pending rows, which would otherwise be
        ' lost; the view-only mode or an empty list closes at once.
        If Not Me.spcDerecha.Panel1Collapsed AndAlso Me.Cls.lstUsuarioAutorizado.Count <> 0 Then
            If MessageBox.Show("¿Está seguro de que desea salir?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

End Class
