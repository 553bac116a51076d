' Maintains a list of form records, each with a name, texts, order, icon, group, project and a
' list of call arguments, all reached through the one cls object. That object also supplies the
' lookups, persists inside a transaction and moves entries up or down. The grid is bound through a
' BindingSource, and selecting a row makes that entry current in cls and copies it into the edit
' fields. Habilitar switches between browsing and editing. Saving and deleting open a transaction,
' persist, commit and then run the cancel routine, which reloads the list and returns to browse
' mode. When a group is given, its rows are painted apart and new entries go into it.
Option Compare Text

Imports System.ComponentModel
Imports modEntities
Imports modEstilos
Imports modFunciones

Public Class FrmFormulario
    ''' <summary>
    ''' Holds the group given to the constructor, the current entry and the current argument; every
    ''' handler reads and writes through it, so they all share this state.
    ''' </summary>
    Dim cls As New ClsFormularioGrupo
    Dim bgsFormularios As New BindingSource
    ''' <summary>
    ''' True only when the picture box shows an icon the user picked rather than the add
    ''' placeholder, so saving knows whether to store bytes or Nothing.
    ''' </summary>
    Dim tieneImagen As Boolean = False

#Region "Constructores"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub


    Public Sub New(grupo As formulario_grupo)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        cls.formularioGrupo = grupo

    End Sub

    ''' <summary>
    ''' Sets the shared session instance before Load runs, because Load passes
    ''' ClsVariablesSesion.Instancia to the style routine.
    ''' </summary>
    Public Sub New(varSes As ClsVariablesSesion, Optional grupo As formulario_grupo = Nothing)
        InitializeComponent()
        ClsVariablesSesion.Instancia = varSes
        cls.formularioGrupo = grupo
    End Sub

#End Region

#Region "Métodos"

    Private Sub FrmFormulario_Load(sender As Object, e As EventArgs) Handles Me.Load
        'cargar las configuraciones del estilo visual y del formulario
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        ' The columns come from the designer; turning off generation stops each entity property
        ' from adding its own column.
        dgvArgumentos.AutoGenerateColumns = False
        dgvFormularios.AutoGenerateColumns = False

        ' Both lookup lists are bound before the group is preselected below, so SelectedValue can
        ' find the id among the items.
        With cbxGrupo
            .ValueMember = "id"
            .DisplayMember = "v_DescripcionCompleta"
            .DataSource = cls.GetGrupos
        End With

        With cbxProyecto
            .ValueMember = "id"
            .DisplayMember = "nombre"
            .DataSource = cls.GetProyectos
        End With
        ' An id above zero means the screen was opened for one group: the title names it and the
        ' combo starts on it.
        If cls.formularioGrupo.id > 0 Then
            Text = "Administrar Formularios - Grupo " & cls.formularioGrupo.descripcion
            cbxGrupo.SelectedValue = cls.formularioGrupo.id
        End If

        bgsFormularios.DataSource = cls.GetFormularios
        dgvFormularios.DataSource = bgsFormularios
        Habilitar(False)
        PintarFormularios()
    End Sub

    ''' <summary>
    ''' Edit controls and browse controls always take opposite states, so the selection can't change
    ''' while an entry is half edited. Focus goes to the name field or to the search box.
    ''' </summary>
    Private Sub Habilitar(valor As Boolean)
        gbxFormulario.Enabled = valor
        btnGuardar.Enabled = valor
        btnCancelar.Enabled = valor

        dgvFormularios.Enabled = Not valor
        btnAgregar.Enabled = Not valor
        btnModificar.Enabled = Not valor
        btnBorrar.Enabled = Not valor
        tsBuscar.Enabled = Not valor

        If valor Then
            txtNombre.Select()
        Else
            txtBuscar.Select()
        End If
    End Sub

    ''' <summary>
    ''' Copies cls.Formulario into the edit fields; it runs on every selection change and again when
    ''' adding, after the entry has been reset.
    ''' </summary>
    Private Sub CargarDatos()
        With cls.Formulario
            txtNombre.Text = .nombre_form
            txtDetalle.Text = .detalle
            txtObservacion.Text = .observacion
            txtToolTip.Text = .tooltip
            nudOrden.Value = .orden
            ' With no stored icon the add image is shown as a clickable placeholder, and
            ' tieneImagen is cleared so the placeholder is never saved.
            If .icono Is Nothing Then
                tieneImagen = False
                pbxIcono.Image = My.Resources.add
            Else
                tieneImagen = True
                pbxIcono.Image = GetImageFromBytes(.icono)
            End If
            cbxGrupo.Enabled = True
            cbxGrupo.SelectedValue = .formulario_grupo_id
            cbxProyecto.SelectedValue = .proyecto_id
            ' Arguments flagged "D" stay in the list for the next persist but are hidden here;
            ' under Option Compare Text the test also ignores case. A new List is bound each time,
            ' which is why every change to the arguments rebinds the grid.
            dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
        End With
    End Sub

    ''' <summary>
    ''' Runs only when a group is set. Rows of that group get dark slate gray, and all others get a
    ''' dark gray (64 per channel) with a lighter selection (84).
    ''' </summary>
    Private Sub PintarFormularios()
        If cls.formularioGrupo.id > 0 Then
            For Each r As DataGridViewRow In dgvFormularios.Rows
                With r.DefaultCellStyle
                    If CType(r.DataBoundItem, formulario).formulario_grupo_id = cls.formularioGrupo.id Then
                        .BackColor = Color.DarkSlateGray
                        .SelectionBackColor = Color.DarkSlateGray
                    Else
                        .BackColor = ColorTranslator.FromOle(RGB(64, 64, 64))
                        .SelectionBackColor = ColorTranslator.FromOle(RGB(84, 84, 84))
                    End If
                End With
            Next
        End If
    End Sub

#End Region

#Region "Formulario Argumentos"

    ''' <summary>
    ''' Modify and remove are enabled only with a current row, so their handlers can read CurrentRow
    ''' without a check.
    ''' </summary>
    Private Sub cmsArgumentos_Opening(sender As Object, e As CancelEventArgs) Handles cmsArgumentos.Opening
        If dgvArgumentos.CurrentRow IsNot Nothing Then
            btnModificarArgumento.Enabled = True
            btnQuitarArgumento.Enabled = True
        Else
            btnModificarArgumento.Enabled = False
            btnQuitarArgumento.Enabled = False
        End If
    End Sub

    Private Sub btnAgregarArgumento_Click(sender As Object, e As EventArgs) Handles btnAgregarArgumento.Click

    End Sub

    Private Sub btnModificarArgumento_Click(sender As Object, e As EventArgs) Handles btnModificarArgumento.Click
        cls.FormularioArgumento = dgvArgumentos.CurrentRow.DataBoundItem
        ' When the dialog returns OK, the typed value comes back in its Tag.
        Dim frmI As New FrmIngresar("Indique el valor del argumento de la llamada:", "Argumento", cls.FormularioArgumento.argumento, "S"c, 0, True, True)
        If frmI.ShowDialog = Windows.Forms.DialogResult.OK Then
            cls.FormularioArgumento.argumento = frmI.Tag
            dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
        End If
    End Sub

    Private Sub btnQuitarArgumento_Click(sender As Object, e As EventArgs) Handles btnQuitarArgumento.Click
        If MessageBox.Show("¿Está seguro que desea quitar el argumento?", "Quitar argumento", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            cls.FormularioArgumento = dgvArgumentos.CurrentRow.DataBoundItem
            With cls.FormularioArgumento
                ' Arguments already stored (id above zero) are only flagged "D" so the persist
                ' step can delete them; ones never saved are simply removed from the list.
                If .id > 0 Then
                    .EstadoFila = "D"
                Else
                    cls.Formulario.lst_FormularioArgumento.Remove(cls.FormularioArgumento)
                End If
            End With
            dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
        End If
    End Sub

    Private Sub btnOtro_Click(sender As Object, e As EventArgs) Handles btnOtro.Click

        Dim frmI As New FrmIngresar("Indique el valor del argumento de la llamada:", "Argumento", "", "S"c, 0, True, True)
        If frmI.ShowDialog = Windows.Forms.DialogResult.OK Then
            cls.FormularioArgumento = Nothing
            cls.FormularioArgumento.argumento = frmI.Tag
            cls.Formulario.lst_FormularioArgumento.Add(cls.FormularioArgumento)
            dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
        End If
    End Sub

    Private Sub btnVarSesion_Click(sender As Object, e As EventArgs) Handles btnVarSesion.Click
        cls.FormularioArgumento = Nothing
        With cls.FormularioArgumento
            .argumento = "ClsVariablesSesion.Instancia"
        End With

        ' The quick buttons store a fixed text as the argument: the session instance expression,
        ' or the words True, False or Nothing, not the values themselves.
        cls.Formulario.lst_FormularioArgumento.Add(cls.FormularioArgumento)
        dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
    End Sub

    Private Sub btnTrue_Click(sender As Object, e As EventArgs) Handles btnTrue.Click
        cls.FormularioArgumento = Nothing
        With cls.FormularioArgumento
            .argumento = "True"
        End With

        cls.Formulario.lst_FormularioArgumento.Add(cls.FormularioArgumento)
        dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
    End Sub

    Private Sub btnFalse_Click(sender As Object, e As EventArgs) Handles btnFalse.Click
        cls.FormularioArgumento = Nothing
        With cls.FormularioArgumento
            .argumento = "False"
        End With

        cls.Formulario.lst_FormularioArgumento.Add(cls.FormularioArgumento)
        dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
    End Sub

    Private Sub btnNothing_Click(sender As Object, e As EventArgs) Handles btnNothing.Click
        cls.FormularioArgumento = Nothing
        With cls.FormularioArgumento
            .argumento = "Nothing"
        End With

        cls.Formulario.lst_FormularioArgumento.Add(cls.FormularioArgumento)
        dgvArgumentos.DataSource = cls.Formulario.lst_FormularioArgumento.Where(Function(a) a.EstadoFila <> "D").ToList
    End Sub


#End Region

#Region "Formulario"

    ''' <summary>
    ''' Also called directly by the cancel routine after a reload; with no current row the entry is
    ''' cleared and the fields are filled from that.
    ''' </summary>
    Private Sub dgvFormularios_SelectionChanged(sender As Object, e As EventArgs) Handles dgvFormularios.SelectionChanged

        If dgvFormularios.CurrentRow IsNot Nothing Then
            cls.Formulario = bgsFormularios(bgsFormularios.Position)
        Else
            cls.Formulario = Nothing
        End If

        CargarDatos()
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        cls.Formulario = Nothing
        CargarDatos()
        Habilitar(True)

        ' The order field suggests the next order after the group's highest one. For example,
        ' orders 1, 2 and 5 give 6, which is clamped to the maximum if that is below 6; an empty
        ' group starts at 1.
        If cls.formularioGrupo.id > 0 Then
            cbxGrupo.SelectedValue = cls.formularioGrupo.id
            cbxGrupo.Enabled = False
            If cls.formularioGrupo.lstFormulario.Count > 0 Then
                Dim idx As Integer = cls.formularioGrupo.lstFormulario.Max(Function(x) x.orden) + 1
                If idx > nudOrden.Maximum Then
                    nudOrden.Value = nudOrden.Maximum
                Else
                    nudOrden.Value = idx
                End If
            Else
                nudOrden.Value = 1
            End If
        End If
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        If dgvFormularios.CurrentRow IsNot Nothing Then
            Habilitar(True)
            ' Only an entry with no group yet is locked to the current group; an entry already in
            ' some group keeps a free choice.
            If cls.formularioGrupo.id > 0 AndAlso cls.Formulario.formulario_grupo_id = 0 Then
                cbxGrupo.SelectedValue = cls.formularioGrupo.id
                cbxGrupo.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnBorrar_Click(sender As Object, e As EventArgs) Handles btnBorrar.Click
        If dgvFormularios.CurrentRow IsNot Nothing Then
            If MessageBox.Show("¿Está seguro que desea eliminar el formulario?", "Eliminar formulario", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                ' Deleting uses the same persist path as saving, and the "D" flag selects the
                ' delete.
                cls.Formulario.EstadoFila = "D"
                cls.IniciarTrn()
                Try
                    cls.PersistirFormulario()
                    cls.gettrn.Commit()
                    ' Reuses the cancel routine to reload the list from the database and return to
                    ' browse mode.
                    btnCancelar_Click(Nothing, Nothing)
                Catch ex As Exception
                    cls.gettrn.Rollback()
                    ' Not deleted: a later save of this entry updates it.
                    cls.Formulario.EstadoFila = " "c
                    MessageBox.Show("Ha ocurrido un error." & vbNewLine & ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' ValidateChildren runs the controls' Validating handlers; if any of them cancels, nothing
        ' is copied and nothing is saved.
        If ValidateChildren Then
            With cls.Formulario
                .nombre_form = txtNombre.Text.Trim
                .detalle = txtDetalle.Text.Trim
                .observacion = txtObservacion.Text.Trim
                .tooltip = txtToolTip.Text.Trim
                .orden = nudOrden.Value
                ' Only an icon the user picked is turned into bytes; the placeholder is stored as
                ' Nothing.
                If tieneImagen Then
                    .icono = Image2Bytes(pbxIcono.Image)
                Else
                    .icono = Nothing
                End If
                .formulario_grupo_id = cbxGrupo.SelectedValue
                .proyecto_id = cbxProyecto.SelectedValue
                ' Persist and commit share one transaction; any exception rolls it back and leaves
                ' the edit fields as they are, so the user can correct them and retry.
                cls.IniciarTrn()
                Try
                    cls.PersistirFormulario()
                    cls.gettrn.Commit()
                    btnCancelar_Click(Nothing, Nothing)
                Catch ex As Exception
                    cls.gettrn.Rollback()
                    MessageBox.Show("Ha ocurrido un error." & vbNewLine & ex.Message)
                End Try
            End With
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' The arguments were changed in place on the cached entry: they are read again from the
        ' database.
        cls.Formulario.lst_FormularioArgumento = Nothing
        cls.Formulario = Nothing
        ' Under Mono a position past the end of the new, shorter list throws on rebinding.
        bgsFormularios.Position = 0
        ' Reads a fresh list rather than reusing the old one, so the grid shows what the database
        ' now holds after a save or delete.
        bgsFormularios.DataSource = cls.GetFormularios
        bgsFormularios.ResetBindings(False)

        PintarFormularios()

        ' Reloads the edit fields from whatever row is current after the rebinding.
        dgvFormularios_SelectionChanged(Nothing, Nothing)

        Habilitar(False)

    End Sub

    ''' <summary>
    ''' Rebinding rebuilds the rows and loses their styles, so the colours are applied again after
    ''' each binding.
    ''' </summary>
    Private Sub dgvFormularios_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles dgvFormularios.DataBindingComplete
        PintarFormularios()
    End Sub

    Private Sub btnSubir_Click(sender As Object, e As EventArgs) Handles btnSubirF.Click
        cls.SubirFormulario()

        ' ResetBindings makes the grid read the list again after cls has changed the order.
        bgsFormularios.ResetBindings(False)
    End Sub

    Private Sub btnBajar_Click(sender As Object, e As EventArgs) Handles btnBajarF.Click
        cls.BajarFormulario()

        bgsFormularios.ResetBindings(False)
    End Sub

#End Region

#Region "Buscar"

    ''' <summary>
    ''' Rows matching the current search; pressing Enter walks through them one by one.
    ''' </summary>
    Dim lstFilas As New List(Of DataGridViewRow)
    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Enter drops the current row from the matches and moves to the next one. For example,
        ' with matches A, B and C and A current, Enter goes to B, then to C; once C is dropped the
        ' list is empty and the search runs again, landing on A.
        If e.KeyChar = Chr(Keys.Enter) And lstFilas.Count > 0 Then
            If txtBuscar.Text.Trim <> "" Then
                If lstFilas.Count > 0 Then
                    lstFilas.Remove(dgvFormularios.CurrentRow)
                    If lstFilas.Count > 0 Then bgsFormularios.Position = bgsFormularios.IndexOf(CType(lstFilas.First.DataBoundItem, formulario)) Else txtBuscar_TextChanged(Nothing, Nothing)
                Else
                End If
            End If
            txtBuscar.Select()
        End If
    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        If txtBuscar.Text.Trim <> "" Then
            ' A row matches when its name or detail contains the search text, ignoring case.
            Dim qry = From r As DataGridViewRow In dgvFormularios.Rows Where CType(r.DataBoundItem, formulario).nombre_form.ToLower.Contains(txtBuscar.Text.ToLower) OrElse CType(r.DataBoundItem, formulario).detalle.ToLower.Contains(txtBuscar.Text.ToLower)
            If qry.Count > 0 Then
                lstFilas = qry.ToList
                bgsFormularios.Position = bgsFormularios.IndexOf(CType(lstFilas.First.DataBoundItem, formulario))
            Else
                ' An empty list makes Enter do nothing until the text matches something.
                lstFilas = New List(Of DataGridViewRow)
            End If
        End If
    End Sub
#End Region

#Region "Formulario Ícono"
    Private Sub pbxIcono_Click(sender As Object, e As EventArgs) Handles pbxIcono.Click
        Dim img As Image = NewImage()
        ' Only an image actually returned replaces the icon and marks it for saving.
        If img IsNot Nothing Then
            pbxIcono.Image = img
            tieneImagen = True
        Else

        End If
    End Sub

    Private Sub cmsIcono_Opening(sender As Object, e As CancelEventArgs) Handles cmsIcono.Opening
        btnQuitarIcono.Enabled = (pbxIcono.Image IsNot Nothing)
    End Sub

    Private Sub btnQuitarIcono_Click(sender As Object, e As EventArgs) Handles btnQuitarIcono.Click
        ' Restores the placeholder and clears the flag, so the next save stores Nothing for the
        ' icon.
        pbxIcono.Image = Nothing
        pbxIcono.Image = My.Resources.add
        tieneImagen = False
    End Sub

#End Region

End Class
