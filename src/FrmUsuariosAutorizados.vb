' Maintains the links between users and authorizations through two tabs over the same data. One
' tab lists authorizations, each with its authorized users. The other lists users, each with their
' authorizations. Each grid is filtered from lists held by Cls and ClsEnumerados.Instancia and
' re-bound as a sortable list. A selection change fills a caption, a combo of candidates not yet
' linked, and a detail grid. Adding or removing a link sets a row state on Cls.UsuarioAutorizado,
' persists it inside a transaction, then reloads the authorizations and re-runs both filters so
' every grid shows the new state.
Option Compare Text
Imports modEntities
Imports modFunciones
Imports modEstilos
Public Class FrmUsuariosAutorizados

    ''' <summary>
    ''' Holds the state shared by every handler: the authorization list, the selected Autorizacion
    ''' and Usuario, the link being saved in UsuarioAutorizado, and the transaction reached through
    ''' IniciarTrn and gettrn.
    ''' </summary>
    Private Cls As New ClsAutorizaciones
    ''' <summary>
    ''' Set only by the string constructor. Load and every reload after a change pass it to
    ''' CargarAutorizaciones, and when it is not blank Load removes the users tab.
    ''' </summary>
    Private nombreAutorizacionBuscar As String

    'Aunque no debería usar el constructor con paramtetros, no puedo romper la compatibilidad actual.
    <Obsolete("Utilizar New() sin parámetros, ya que no es necesario con Variables de Sesión.")>
    Public Sub New(clsVarSes As ClsVariablesSesion)
        InitializeComponent()
        ' Stores the caller's session in the shared singleton, so later reads of
        ' ClsVariablesSesion.Instancia, such as the styling in Load, see it.
        ClsVariablesSesion.Instancia = clsVarSes
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Locks the candidate combo and its search box and seeds that box with the user's name. That
    ''' text then narrows the candidates built in AutorizacionSeleccionada.
    ''' </summary>
    Public Sub New(u As usuario)
        InitializeComponent()
        cbxUsuarios.Enabled = False
        txtBuscarUsuarioNoAutorizado.Enabled = False
        txtBuscarUsuarioNoAutorizado.Text = u.ApeyNom
        AutorizacionSeleccionada()
    End Sub

    Public Sub New(nombreAutorizacion As String)
        InitializeComponent()
        nombreAutorizacionBuscar = nombreAutorizacion
    End Sub

    ''' <summary>
    ''' Styles the form, reloads the data, fills both grids and then decides which tab and search
    ''' box get focus.
    ''' </summary>
    Private Sub FrmUsuariosAutorizados_Load(sender As Object, e As EventArgs) Handles Me.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        ' The cached authorization list is cleared before Cls reloads, and both filters run only
        ' after the reload because they read Cls.lstAutorizacion and the user list.
        ClsEnumerados.Instancia.lst_autorizacion = Nothing
        Cls.CargarAutorizaciones(nombreAutorizacionBuscar)
        FiltrarAutorizaciones()
        FiltrarUsuarios()

        ' With a fixed authorization name only the authorizations tab stays, so focus goes to the
        ' box that searches authorizations not yet given to the user.
        If Not String.IsNullOrWhiteSpace(nombreAutorizacionBuscar) Then
            tbcPpal.SelectedTab = tabAutorizaciones
            tbcPpal.TabPages.Remove(tabUsuarios)
            txtBuscarAutorizacionNoUsuario.Select()
        Else
            If tbcPpal.SelectedTab Is tabAutorizaciones Then
                txtBuscarAutorizacion.Select()
            Else
                txtBuscarUsuario.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the authorization grid from Cls.lstAutorizacion and tries to keep the same row
    ''' index current. It then refreshes the detail once by hand, because SelectionChanged is muted
    ''' while re-binding.
    ''' </summary>
    Private Sub FiltrarAutorizaciones()
        ' The filter keeps rows whose activo equals this value. With the box unchecked only active
        ' authorizations show; with it checked only inactive ones show, never both.
        Dim verInactivos = Not chkMostrarAutorizacionesInactivas.Checked
        Dim currIndex = -1
        Dim hadSelectionChanged = False

        ' The row index is remembered and the handler detached only if the selected tab index
        ' equals tabAutorizaciones.TabIndex and a row is current. hadSelectionChanged records that
        ' the handler must be reattached.
        If tbcPpal.SelectedIndex = tabAutorizaciones.TabIndex AndAlso dgvAutorizaciones.CurrentRow IsNot Nothing Then
            currIndex = dgvAutorizaciones.CurrentRow.Index
            RemoveHandler dgvAutorizaciones.SelectionChanged, AddressOf dgvAutorizaciones_SelectionChanged
            hadSelectionChanged = True
        End If

        Try
            ' A row passes if the search words match either its description or its name, so a
            ' search that matches only the name still keeps the row.
            Dim lst = Cls.lstAutorizacion.FindAll(Function(x) x.activo = verInactivos AndAlso (ContienePalabras(x.descripcion, txtBuscarAutorizacion.Text) OrElse ContienePalabras(x.nombre, txtBuscarAutorizacion.Text)))
            dgvAutorizaciones.DataSource = New SortList(Of autorizacion)(lst)
            dgvAutorizaciones.Sort(colAutorizacionNombre, System.ComponentModel.ListSortDirection.Ascending)

            ' An empty result also empties the users-of-authorization grid and clears
            ' Cls.Autorizacion, so the add button cannot act on a row that is no longer shown.
            If dgvAutorizaciones.RowCount = 0 Then
                dgvUsuariosAurorizados.DataSource = New SortList(Of usuario_autorizado)(New List(Of usuario_autorizado))
                Cls.Autorizacion = Nothing
                btnAgregarUsuario.Enabled = False
            Else
                btnAgregarUsuario.Enabled = True
            End If

            ' The restored position is a row index, not an item. If row 3 was current and the new
            ' filter leaves 2 rows, nothing is restored; if it leaves 5, row 3 may now hold a
            ' different authorization.
            If dgvAutorizaciones.CurrentRow IsNot Nothing AndAlso currIndex > -1 AndAlso currIndex < dgvAutorizaciones.Rows.Count AndAlso dgvAutorizaciones.Rows(currIndex) IsNot Nothing Then
                dgvAutorizaciones.ClearSelection()
                dgvAutorizaciones.Rows(currIndex).Selected = True
                dgvAutorizaciones.CurrentCell = dgvAutorizaciones.Rows(currIndex).Cells(0)
            End If
        Finally
            ' Runs in Finally so the handler is reattached even if re-binding throws.
            If hadSelectionChanged Then
                AddHandler dgvAutorizaciones.SelectionChanged, AddressOf dgvAutorizaciones_SelectionChanged
            End If
        End Try

        ' Called directly with Nothing arguments so the detail matches the rows now shown, whether
        ' or not the handler was detached.
        dgvAutorizaciones_SelectionChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same flow as FiltrarAutorizaciones for the users grid, with its own search and checkbox.
    ''' </summary>
    Private Sub FiltrarUsuarios()
        Dim verInactivos = Not chkMostrarUsuariosInactivos.Checked
        Dim currIndex = -1
        Dim hadSelectionChanged = False

        If tbcPpal.SelectedIndex = tabUsuarios.TabIndex AndAlso dgvUsuarios.CurrentRow IsNot Nothing Then
            currIndex = dgvUsuarios.CurrentRow.Index
            RemoveHandler dgvUsuarios.SelectionChanged, AddressOf dgvUsuarios_SelectionChanged
            hadSelectionChanged = True
        End If

        Try
            ' The length test uses the raw text, but matching uses the trimmed upper-case text. A
            ' search of only spaces therefore becomes an empty string that every name contains.
            If txtBuscarUsuario.Text.Length > 0 Then
                dgvUsuarios.DataSource = New SortList(Of usuario)(ClsEnumerados.Instancia.lst_Usuario.FindAll(Function(x) x.activo = verInactivos AndAlso (x.nombre.ToUpper.Contains(txtBuscarUsuario.Text.Trim.ToUpper) OrElse x.ApeyNom.ToUpper.Contains(txtBuscarUsuario.Text.Trim.ToUpper))))
            Else
                dgvUsuarios.DataSource = New SortList(Of usuario)(ClsEnumerados.Instancia.lst_Usuario.FindAll(Function(x) x.activo = verInactivos))
            End If

            dgvUsuarios.Sort(colUsuarioApeyNom, System.ComponentModel.ListSortDirection.Ascending)

            ' No users left means no current user, so the user's authorizations grid is emptied,
            ' Cls.Usuario is cleared and adding an authorization is disabled.
            If dgvUsuarios.RowCount = 0 Then
                dgvAutorizacionesUsuario.DataSource = New SortList(Of usuario_autorizado)(New List(Of usuario_autorizado))
                Cls.Usuario = Nothing
                btnAgregarAutorizacion.Enabled = False
            Else
                btnAgregarAutorizacion.Enabled = True
            End If

            If dgvUsuarios.CurrentRow IsNot Nothing AndAlso currIndex > -1 AndAlso currIndex < dgvUsuarios.Rows.Count AndAlso dgvUsuarios.Rows(currIndex) IsNot Nothing Then
                dgvUsuarios.ClearSelection()
                dgvUsuarios.Rows(currIndex).Selected = True
                dgvUsuarios.CurrentCell = dgvUsuarios.Rows(currIndex).Cells(0)
            End If
        Finally
            If hadSelectionChanged Then
                AddHandler dgvUsuarios.SelectionChanged, AddressOf dgvUsuarios_SelectionChanged
            End If
        End Try

        dgvUsuarios_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub chkMostrarAutorizacionesInactivas_CheckedChanged(sender As Object, e As EventArgs) Handles chkMostrarAutorizacionesInactivas.CheckedChanged
        FiltrarAutorizaciones()
    End Sub

    ''' <summary>
    ''' Reached both from the grid and from the direct calls in the filter methods. With no current
    ''' row the selected authorization is dropped instead of kept stale.
    ''' </summary>
    Private Sub dgvAutorizaciones_SelectionChanged(sender As Object, e As EventArgs) Handles dgvAutorizaciones.SelectionChanged
        If dgvAutorizaciones.RowCount > 0 AndAlso dgvAutorizaciones.CurrentRow IsNot Nothing Then
            AutorizacionSeleccionada()
        Else
            Cls.Autorizacion = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Reads dgvAutorizaciones.CurrentRow; does nothing while the grid has no current row.
    ''' </summary>
    Private Sub AutorizacionSeleccionada()
        If dgvAutorizaciones.CurrentRow Is Nothing Then Exit Sub
        ' The bound item is stored in Cls, and the add and remove handlers read it from there
        ' afterwards.
        Cls.Autorizacion = dgvAutorizaciones.CurrentRow.DataBoundItem
        gbxAutorizacion.Text = "Usuario Autorizados para: " + Cls.Autorizacion.nombre

        cbxUsuarios.ValueMember = "id"
        cbxUsuarios.DisplayMember = "ApeyNom"
        ' Candidates are users with no existing link to this authorization, whose full name
        ' matches the search box and who are active, sorted by full name. The Not and = False pair
        ' reduces to "Find returned Nothing".
        cbxUsuarios.DataSource = ClsEnumerados.Instancia.lst_Usuario.Where(Function(u As usuario) _
                                                                               (Not (Cls.Autorizacion.lst_UsuarioAutorizado.Find(Function(x) x.usuario_id = u.id) Is Nothing) = False _
                                                                                And ContienePalabras(u.ApeyNom, txtBuscarUsuarioNoAutorizado.Text) _
                                                                                And u.activo = True
                                                                            )).OrderBy(Function(u) u.ApeyNom).ToList
        ' The detail grid binds straight to the authorization's own link list, so rows removed
        ' there are the same objects Cls persists.
        dgvUsuariosAurorizados.DataSource = Cls.Autorizacion.lst_UsuarioAutorizado
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregarUsuario.Click
        ' An id above zero is required before a link can point at the authorization.
        If Cls.Autorizacion Is Nothing OrElse Not Cls.Autorizacion.id > 0 Then
            MessageBox.Show("Seleccione una autorización de la grilla antes de agregar el usuario.", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Without a selected user with a positive id the click does nothing and shows no message.
        If cbxUsuarios.SelectedValue > 0 Then
            Cls.UsuarioAutorizado = Nothing
            With Cls.UsuarioAutorizado
                .usuario_id = cbxUsuarios.SelectedValue
                .Usuario = cbxUsuarios.SelectedItem
                .autorizado_id = Cls.Autorizacion.id
                .Autorizacion = Cls.Autorizacion
                ' The add paths set "N" and the remove paths set "D". PersistirUsuarioAutorizado
                ' takes the link from Cls.UsuarioAutorizado, not as an argument.
                .EstadoFila = "N"
            End With


            ' The flag keeps the success message and the reload outside the Try, so an error while
            ' refreshing is neither reported as a save failure nor followed by a rollback of a
            ' committed transaction.
            Dim persistido = False
            ' IniciarTrn must run first so gettrn returns the transaction that is then committed,
            ' or rolled back on any exception.
            Cls.IniciarTrn()
            Try
                Cls.PersistirUsuarioAutorizado()
                Cls.gettrn.Commit()
                persistido = True
            Catch ex As Exception
                Cls.gettrn.Rollback()
                MessageBox.Show("Ha ocurrido un error al intentar agregar el usuario." & vbNewLine & ex.Message)
            End Try

            If persistido Then
                MessageBox.Show("El usuario " + Cls.UsuarioAutorizado.v_usuario + " se ha agregado con éxito.", "Éxito")
                ' After the reload the selected authorization is cleared, and both filters re-run
                ' to re-bind the grids and pick the current row again.
                Cls.CargarAutorizaciones(nombreAutorizacionBuscar)
                Cls.Autorizacion = Nothing
                FiltrarUsuarios()
                FiltrarAutorizaciones()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only clicks on the remove column of a data row count; a header click has RowIndex -1.
    ''' </summary>
    Private Sub dgvUsuariosAurorizados_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvUsuariosAurorizados.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = colQuitarUsuario.Index Then
            Cls.UsuarioAutorizado = dgvUsuariosAurorizados.CurrentRow.DataBoundItem

            ' Button2 makes "No" the default answer, so pressing Enter does not remove the link.
            If MessageBox.Show("¿Seguro que desea quitar el usuario " + Cls.UsuarioAutorizado.Usuario.usuario + " a " + Cls.Autorizacion.nombre + "?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Cls.UsuarioAutorizado.EstadoFila = "D"

                Dim persistido = False
                Cls.IniciarTrn()
                Try
                    Cls.PersistirUsuarioAutorizado()
                    Cls.gettrn.Commit()
                    persistido = True
                Catch ex As Exception
                    Cls.gettrn.Rollback()
                    MessageBox.Show("Ha ocurrido un error al intentar quitar el usuario." & vbNewLine & ex.Message)
                End Try

                If persistido Then
                    MessageBox.Show("El usuario " + Cls.UsuarioAutorizado.v_usuario + "se ha quitado con éxito.", "Éxito")
                    ' Same refresh sequence as after an add, so both tabs drop the removed link.
                    Cls.CargarAutorizaciones(nombreAutorizacionBuscar)
                    Cls.Autorizacion = Nothing
                    FiltrarUsuarios()
                    FiltrarAutorizaciones()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke re-filters the authorization grid and, through the direct handler call, its
    ''' detail.
    ''' </summary>
    Private Sub txtBuscarAutorizacion_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarAutorizacion.TextChanged
        FiltrarAutorizaciones()
    End Sub

    ''' <summary>
    ''' Rebuilds only the candidate combo and detail for the current authorization, without touching
    ''' the authorization grid.
    ''' </summary>
    Private Sub txtBuscarUsuarioNoAutorizado_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarUsuarioNoAutorizado.TextChanged
        AutorizacionSeleccionada()
    End Sub


    Private Sub chkMostrarUsuariosInactivos_CheckedChanged(sender As Object, e As EventArgs) Handles chkMostrarUsuariosInactivos.CheckedChanged
        FiltrarUsuarios()
    End Sub

    ''' <summary>
    ''' Mirrors the authorization handler for the users grid, clearing Cls.Usuario when no row is
    ''' current.
    ''' </summary>
    Private Sub dgvUsuarios_SelectionChanged(sender As Object, e As EventArgs) Handles dgvUsuarios.SelectionChanged
        If dgvUsuarios.RowCount > 0 AndAlso dgvUsuarios.CurrentRow IsNot Nothing Then
            UsuarioSeleccionado()
        Else
            Cls.Usuario = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Mirror of AutorizacionSeleccionada for the users tab, reading dgvUsuarios.CurrentRow and
    ''' exiting while it has none.
    ''' </summary>
    Private Sub UsuarioSeleccionado()
        If dgvUsuarios.CurrentRow Is Nothing Then Exit Sub
        Cls.Usuario = dgvUsuarios.CurrentRow.DataBoundItem
        gbxAutorizacionesUsuario.Text = String.Format("Autorizaciones del Usuario: {0}", Cls.Usuario.ApeyNom)

        cbxAutorizaciones.ValueMember = "id"
        cbxAutorizaciones.DisplayMember = "nombre"
        ' Candidates come from the whole loaded authorization list, not the filtered grid. They
        ' keep only active authorizations not yet linked to this user whose description or name
        ' matches the search box, sorted by name.
        cbxAutorizaciones.DataSource = Cls.lstAutorizacion.Where(Function(a As autorizacion) _
                                                                               (Not (Cls.Usuario.lst_usuarioAutorizado.Find(Function(x) x.autorizado_id = a.id) Is Nothing) = False _
                                                                                And (ContienePalabras(a.descripcion, txtBuscarAutorizacionNoUsuario.Text) Or ContienePalabras(a.nombre, txtBuscarAutorizacionNoUsuario.Text)) _
                                                                                And a.activo = True
                                                                            )).OrderBy(Function(a) a.nombre).ToList
        dgvAutorizacionesUsuario.DataSource = Cls.Usuario.lst_usuarioAutorizado
    End Sub


    Private Sub btnAgregarAutorizacion_Click(sender As Object, e As EventArgs) Handles btnAgregarAutorizacion.Click
        ' A saved user with an id above zero is required before a link can point at it.
        If Cls.Usuario Is Nothing OrElse Not Cls.Usuario.id > 0 Then
            MessageBox.Show("Seleccione un usuario de la grilla antes de agregar la autorización.", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Here the user comes from the grid and the authorization from the combo, the reverse of
        ' the add on the other tab.
        If cbxAutorizaciones.SelectedValue > 0 Then
            Cls.UsuarioAutorizado = Nothing
            With Cls.UsuarioAutorizado
                .usuario_id = Cls.Usuario.id
                .Usuario = Cls.Usuario
                .autorizado_id = cbxAutorizaciones.SelectedValue
                .Autorizacion = cbxAutorizaciones.SelectedItem
                .EstadoFila = "N"
            End With

            Dim persistido = False
            Cls.IniciarTrn()
            Try
                Cls.PersistirUsuarioAutorizado()
                Cls.gettrn.Commit()
                persistido = True
            Catch ex As Exception
                Cls.gettrn.Rollback()
                MessageBox.Show("Ha ocurrido un error al intentar agregar la autorización." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try

            If persistido Then
                MessageBox.Show("Se ha agragado la autorizacion con éxito.", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Cls.CargarAutorizaciones(nombreAutorizacionBuscar)
                ' Clears the selected user rather than the authorization, since this action
                ' belongs to the users tab.
                Cls.Usuario = Nothing
                FiltrarUsuarios()
                FiltrarAutorizaciones()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removal from the users tab, taking the link from the user's authorizations grid and naming
    ''' the user held in Cls.Usuario.
    ''' </summary>
    Private Sub dgvAutorizacionesUsuario_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAutorizacionesUsuario.CellClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = colQuitarAutorizacion.Index Then
            Cls.UsuarioAutorizado = dgvAutorizacionesUsuario.CurrentRow.DataBoundItem

            If MessageBox.Show("¿Seguro que desea quitar la autorizacion " + Cls.UsuarioAutorizado.v_AutorizacionNombre + " al Usuario " + Cls.Usuario.ApeyNom + " ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                Cls.UsuarioAutorizado.EstadoFila = "D"

                Dim persistido = False
                Cls.IniciarTrn()
                Try
                    Cls.PersistirUsuarioAutorizado()
                    Cls.gettrn.Commit()
                    persistido = True
                Catch ex As Exception
                    Cls.gettrn.Rollback()
                    MessageBox.Show("Ha ocurrido un error al intentar quitar la autorización." & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try

                If persistido Then
                    MessageBox.Show("Se ha quitado la autorización con éxito. ", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' The authorizations are filtered before the users here, the reverse of the
                    ' other handlers. Both grids are rebuilt either way.
                    Cls.CargarAutorizaciones(nombreAutorizacionBuscar)
                    Cls.Usuario = Nothing
                    FiltrarAutorizaciones()
                    FiltrarUsuarios()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every keystroke re-filters the users grid and its detail.
    ''' </summary>
    Private Sub txtBuscarUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarUsuario.TextChanged
        FiltrarUsuarios()
    End Sub

    ''' <summary>
    ''' Rebuilds only the authorization candidates and detail for the current user.
    ''' </summary>
    Private Sub txtBuscarAutorizacionNoUsuario_TextChanged(sender As Object, e As EventArgs) Handles txtBuscarAutorizacionNoUsuario.TextChanged
        UsuarioSeleccionado()
    End Sub

End Class
