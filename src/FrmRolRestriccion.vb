' Maintains role restrictions in a form with two modes. It starts in browse mode, where selecting
' a row in dgvRolRestriccion puts that restriction into Cls and shows it with its lines. Nuevo,
' Modificar and Eliminar set a row-state flag ("N", "U" or "D") on the current restriction.
' Guardar sends the restriction through Cls in one transaction. Cancelar goes back to browse mode
' by reloading the selected row. Option Compare Text makes string comparisons such as the
' blank-name check ignore case.
Option Compare Text
Imports System.ComponentModel
Imports modEntities
Imports modFunciones
Imports modEstilos
Public Class FrmRolRestriccion
    ''' <summary>
    ''' Holds the restriction being shown or edited and the transaction used by Guardar. Every
    ''' handler reads and writes its RolRestriccion.
    ''' </summary>
    Dim Cls As New ClsRestriccion
    ''' <summary>
    ''' Sits between the restriction's line list and dgvRestriccionLinea. The list does not announce
    ''' its own changes, so each edit calls ResetBindings on it.
    ''' </summary>
    Dim BSRolRestriccionLinea As New BindingSource

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' Stores the session in the shared instance before the designer code runs. Load, the style
    ''' helper and the category dialogs all read it from there.
    ''' </summary>
    Public Sub New(ByVal clsVarSes As ClsVariablesSesion)

        ClsVariablesSesion.Instancia = clsVarSes

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    ''' <summary>
    ''' The order matters. Cancelar at the end leaves the form in browse mode and loads whichever
    ''' row the grid has selected.
    ''' </summary>
    Private Sub FrmRolRestriccion_Load(sender As Object, e As EventArgs) Handles Me.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        Init()

        CerrarTodo()

        With Me.cbxRol
            .ValueMember = "id"
            .DisplayMember = "nombre"
            .DataSource = (From x In ClsEnumerados.Instancia.Roles
                            Order By x.nombre
                           Select x).ToList
        End With

        Me.dgvRolRestriccion.DataSource = ClsEnumerados.Instancia.lst_RolRestriccion

        Me.btnCancelar_Click(Nothing, Nothing)
    End Sub
    Private Sub Init()
        Me.dgvRolRestriccion.AutoGenerateColumns = False
        Me.dgvRestriccionLinea.AutoGenerateColumns = False

        ' The window icon comes from the bytes stored on the session's branch.
        Me.Icon = FuncUtiles.Bytes2Icon(ClsVariablesSesion.Instancia.Sucursal.pic_icon)

    End Sub
    ''' <summary>
    ''' Puts the form into its initial browse state and resets the three link captions.
    ''' </summary>
    Private Sub CerrarTodo()
        Me.dgvRolRestriccion.Enabled = True
        Me.pnlRestriccion.Enabled = False
        Me.lklCategoriaProv.Text = "Seleccionar Categoria"
        Me.lklCategoriaCli.Text = "Seleccionar Categoria"
        Me.lklSeccion.Text = "Seleccionar Seccion"
    End Sub

    ''' <summary>
    ''' Copies the current restriction into the editors. A restriction with no role yet (rol_id 0)
    ''' shows the first role in alphabetical order.
    ''' </summary>
    Private Sub CargarDatos()

        With Me.Cls.RolRestriccion
            Me.txtNombre.Text = .nombre
            Me.txtObservaciones.Text = .observaciones

            If .rol_id > 0 Then
                Me.cbxRol.SelectedValue = .rol_id
            Else
                Me.cbxRol.SelectedIndex = 0
            End If

            ' Back to the first row first: Mono's grid fails on a shorter list with a later row current.
            Me.BSRolRestriccionLinea.Position = 0
            Me.BSRolRestriccionLinea.DataSource = Me.Cls.RolRestriccion.lstRolRestriccionLinea
            Me.dgvRestriccionLinea.DataSource = BSRolRestriccionLinea
        End With
    End Sub

    ''' <summary>
    ''' Switches between edit mode (True) and browse mode (False). The grid is disabled while
    ''' editing, so its selection cannot replace Cls.RolRestriccion halfway through an edit.
    ''' </summary>
    Private Sub Habilitar(ByVal valor As Boolean)
        Me.pnlRestriccion.Enabled = valor
        Me.btnGuardar.Enabled = valor
        Me.btnCancelar.Enabled = valor

        Me.btnNuevo.Enabled = Not valor
        Me.btnModificar.Enabled = Not valor
        Me.btnEliminar.Enabled = Not valor
        Me.dgvRolRestriccion.Enabled = Not valor
    End Sub

    ''' <summary>
    ''' Called both by the grid and directly by Cancelar. When no row is current, Cls ends up
    ''' holding no restriction.
    ''' </summary>
    Private Sub dgvRolRestriccion_SelectionChanged(sender As Object, e As EventArgs) Handles dgvRolRestriccion.SelectionChanged
        If Me.dgvRolRestriccion.CurrentRow IsNot Nothing Then
            Me.Cls.RolRestriccion = Me.dgvRolRestriccion.CurrentRow.DataBoundItem
            Me.CargarDatos()
        Else
            Me.Cls.RolRestriccion = Nothing
        End If

    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' The "N" flag is set on whatever RolRestriccion returns after being cleared, and the
        ' panel is then filled from that same object.
        Me.Cls.RolRestriccion = Nothing
        Me.Cls.RolRestriccion.EstadoFila = "N"c
        Me.CargarDatos()
        Me.Habilitar(True)
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Me.Cls.RolRestriccion.EstadoFila = "U"c
        Me.Habilitar(True)
    End Sub

    ''' <summary>
    ''' Deleting skips edit mode. The panel stays disabled, so the Validating checks see disabled
    ''' controls and let Guardar proceed.
    ''' </summary>
    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        If MessageBox.Show("¿Está seguro de que desea eliminar la restricción?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Me.Cls.RolRestriccion.EstadoFila = "D"c
            Me.btnGuardar_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub lklSeccion_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lklSeccion.LinkClicked
        Dim dlg As New DlgRolRestriccionSeccion(ClsVariablesSesion.Instancia)
        With dlg
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Each line has one slot for a section, one for a supplier category and one for a
                ' client category. A new section fills the first line whose section slot is 0, and
                ' a line is added only when none has an empty slot. Example: with a single line
                ' {supplier 5, section 0}, choosing section 3 gives {supplier 5, section 3}.
                If Me.Cls.RolRestriccion.lstRolRestriccionLinea.Count = 0 Or Me.Cls.RolRestriccion.lstRolRestriccionLinea.Find(Function(x) x.rol_restriccion_seccion_id = 0) Is Nothing Then
                    Dim rollin As New rol_restriccion_linea
                    ' The dialog returns the chosen section in its Tag. Its id is copied into the
                    ' foreign-key field.
                    rollin.Rol_restriccion_seccion = .Tag
                    rollin.rol_restriccion_seccion_id = rollin.Rol_restriccion_seccion.id
                    Me.Cls.RolRestriccion.lstRolRestriccionLinea.Add(rollin)
                Else
                    With Me.Cls.RolRestriccion.lstRolRestriccionLinea.Find(Function(x) x.rol_restriccion_seccion_id = 0)
                        .Rol_restriccion_seccion = dlg.Tag
                        .rol_restriccion_seccion_id = .Rol_restriccion_seccion.id
                    End With
                End If
                Me.BSRolRestriccionLinea.ResetBindings(False)
            End If
        End With
    End Sub

    Private Sub lklCategoriaProv_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lklCategoriaProv.LinkClicked
        Dim dlg As New DlgCategoriaProveedor(ClsVariablesSesion.Instancia)
        With dlg
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Same slot-filling rule as sections, applied to the supplier-category slot of
                ' each line.
                If Me.Cls.RolRestriccion.lstRolRestriccionLinea.Count = 0 Or Me.Cls.RolRestriccion.lstRolRestriccionLinea.Find(Function(x) x.proveedor_categoria_id = 0) Is Nothing Then
                    Dim rollin As New rol_restriccion_linea
                    rollin.Proveedor_categoria = .Tag
                    rollin.proveedor_categoria_id = rollin.Proveedor_categoria.id
                    Me.Cls.RolRestriccion.lstRolRestriccionLinea.Add(rollin)
                Else
                    With Me.Cls.RolRestriccion.lstRolRestriccionLinea.Find(Function(x) x.proveedor_categoria_id = 0)
                        .Proveedor_categoria = dlg.Tag
                        .proveedor_categoria_id = .Proveedor_categoria.id
                    End With
                End If
                Me.BSRolRestriccionLinea.ResetBindings(False)
            End If
        End With

    End Sub

    Private Sub lklCategoriaCli_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lklCategoriaCli.LinkClicked
        Dim dlg As New DlgCategoriaCliente(ClsVariablesSesion.Instancia)
        With dlg
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Same slot-filling rule as sections, applied to the client-category slot of each
                ' line.
                If Me.Cls.RolRestriccion.lstRolRestriccionLinea.Count = 0 Or Me.Cls.RolRestriccion.lstRolRestriccionLinea.Find(Function(x) x.cliente_categoria_id = 0) Is Nothing Then
                    Dim rollin As New rol_restriccion_linea
                    rollin.Cliente_categoria = .Tag
                    rollin.cliente_categoria_id = rollin.Cliente_categoria.id
                    Me.Cls.RolRestriccion.lstRolRestriccionLinea.Add(rollin)
                Else
                    With Me.Cls.RolRestriccion.lstRolRestriccionLinea.Find(Function(x) x.cliente_categoria_id = 0)
                        .Cliente_categoria = dlg.Tag
                        .cliente_categoria_id = .Cliente_categoria.id
                    End With
                End If
                Me.BSRolRestriccionLinea.ResetBindings(False)
            End If
        End With

    End Sub

    Private Sub btnQuitarSeccion_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub btnQuitarProvCat_Click(sender As Object, e As EventArgs)
        Me.Cls.ProveedorCategoria = Nothing
        Me.lklCategoriaProv.Text = "Seleccionar Categoría"
        sender.Visible = False
    End Sub

    Private Sub btnQuitarCliCat_Click(sender As Object, e As EventArgs)
        Me.Cls.ClienteCategoria = Nothing
        Me.lklCategoriaCli.Text = "Seleccionar Categoría"
        sender.Visible = False
    End Sub

    Private Sub txtNombre_Validating(sender As Object, e As CancelEventArgs) Handles txtNombre.Validating
        ' The check only runs while the textbox is effectively enabled, which is only in edit
        ' mode. A name that is blank after trimming keeps focus on the box.
        If Me.txtNombre.Enabled AndAlso Me.txtNombre.Text.Trim = "" Then
            Me.ErrorProvider1.SetError(Me.txtNombre, "Indique un nombre")
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(Me.txtNombre, Nothing)
        End If
    End Sub

    Private Sub cbxRol_Validating(sender As Object, e As CancelEventArgs) Handles cbxRol.Validating
        ' Requires a role to be selected, again only in edit mode.
        If Me.cbxRol.Enabled AndAlso Me.cbxRol.SelectedItem Is Nothing Then
            Me.ErrorProvider1.SetError(sender, "Indique un rol")
            e.Cancel = True
        Else
            Me.ErrorProvider1.SetError(sender, Nothing)
        End If
    End Sub


    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' ValidateChildren runs the two Validating handlers above. Nothing is written to the
        ' restriction unless both pass.
        If MyBase.ValidateChildren Then


            With Me.Cls.RolRestriccion
                .nombre = Me.txtNombre.Text
                .rol_id = CInt(Me.cbxRol.SelectedValue)
                .observaciones = Me.txtObservaciones.Text
            End With

            ' PreservarRolRestriccion runs inside the transaction opened here. Any exception rolls
            ' the transaction back and shows the message. The form then stays in edit mode with
            ' the user's input intact.
            Me.Cls.IniciarTrn()
            Try
                Me.Cls.PreservarRolRestriccion()
                Me.Cls.gettrn.Commit()

                ' The grid is rebound to the shared restriction list after the commit, and
                ' Cancelar then reloads the selected row in browse mode.
                Me.dgvRolRestriccion.DataSource = ClsEnumerados.Instancia.lst_RolRestriccion
                Me.btnCancelar_Click(Nothing, Nothing)
            Catch ex As Exception
                Me.Cls.gettrn.Rollback()
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Habilitar(False)
        ' Clearing the current restriction and then replaying the selection handler reloads the
        ' selected grid row and discards unsaved edits, its lines read again from the database. If
        ' no row is selected, it stays Nothing.
        Me.Cls.RolRestriccion.lstRolRestriccionLinea = Nothing
        Me.Cls.RolRestriccion = Nothing
        Me.dgvRolRestriccion_SelectionChanged(Nothing, Nothing)
    End Sub

    Private Sub QuitarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitarToolStripMenuItem.Click
        ' Removes the selected line from the restriction's list only, after the user confirms. The
        ' change reaches the database only if the restriction is saved later.
        If Me.dgvRestriccionLinea.CurrentRow IsNot Nothing AndAlso MessageBox.Show("Esta seguro que desea eliminar la linea?", "Quitar", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Cls.RolRestriccion.lstRolRestriccionLinea.Remove(Me.dgvRestriccionLinea.CurrentRow.DataBoundItem)
            Me.BSRolRestriccionLinea.ResetBindings(False)
        End If
    End Sub
End Class
