' Provides a maintenance screen for role restriction sections, each tied to a form chosen from a
' combo box. A grid lists the sections, and selecting a row copies it into the shared Cls object
' and into the edit fields. The New, Modify and Delete buttons set a row-state letter on that
' object and switch the screen into editing mode. Save writes the fields back and persists them
' inside a transaction from Cls, then returns to browse mode.
Option Compare Text

Imports modEntities
Imports Telerik.WinControls

Public Class FrmRolRestriccionSeccion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the section being shown or edited and the transaction used by save; every handler
    ''' reads or replaces its RolRestriccionSeccion.
    ''' </summary>
    Private Cls As New ClsRestriccion

    'Evento Load.
    Private Sub FrmRolRestriccionSeccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modEstilos.ClsEstilo.AplicarEstilo(Me, modEntities.ClsVariablesSesion.Instancia)

        Init()

        With cbxFormulario
            .ValueMember = "id"
            .DisplayMember = "nombre_form"
            ' Sorts the forms by display name and copies them into a list, so the combo box's
            ' order does not depend on the source collection.
            .DataSource = modEntities.ClsEnumerados.Instancia.Formularios.OrderBy(Function(x) x.nombre_form).ToList()
        End With

        dgvRestriccionSeccion.DataSource = ClsEnumerados.Instancia.lst_RolRestriccionSeccion

        ' Reuses the cancel logic to start in browse mode and load whichever grid row is current.
        btnCancelar_Click(Nothing, Nothing)
    End Sub

    'Funcion para inicializar opciones del DataGrid y Propiedades del Formulario.
    Private Sub Init()
        dgvRestriccionSeccion.AutoGenerateColumns = False
        Me.Icon = modFunciones.FuncUtiles.Bytes2Icon(ClsVariablesSesion.Instancia.Sucursal.pic_icon)
    End Sub

    Private Sub CargarDatos()
        With Cls.RolRestriccionSeccion
            txtNombre.Text = .nombre
            txtDescripcion.Text = .descripcion
            ' A form id of zero or less counts as unset, so the first form in the combo box is
            ' preselected.
            If .formulario_id > 0 Then
                cbxFormulario.SelectedValue = .formulario_id
            Else
                cbxFormulario.SelectedIndex = 0
            End If
        End With
    End Sub

    Private Sub Habilitar(ByVal valor As Boolean)
        pnlSeccion.Enabled = valor
        btnGuardar.Enabled = valor
        btnCancelar.Enabled = valor
        btnNuevo.Enabled = Not valor
        btnModificar.Enabled = Not valor
        btnEliminar.Enabled = Not valor
        ' The grid is locked while editing so a selection change cannot overwrite the section
        ' being edited.
        dgvRestriccionSeccion.Enabled = Not valor
    End Sub

    Private Sub dgvRestriccionSeccion_SelectionChanged(sender As Object, e As EventArgs) Handles dgvRestriccionSeccion.SelectionChanged
        If dgvRestriccionSeccion.CurrentRow IsNot Nothing Then
            Cls.RolRestriccionSeccion = dgvRestriccionSeccion.CurrentRow.DataBoundItem
            CargarDatos()
        Else
            Cls.RolRestriccionSeccion = Nothing
        End If
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Cls.RolRestriccionSeccion = Nothing
        ' The letters N, U and D mark the row as new, updated or deleted before it is saved.
        Cls.RolRestriccionSeccion.EstadoFila = "N"c
        CargarDatos()
        Habilitar(True)
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Cls.RolRestriccionSeccion.EstadoFila = "U"c
        Habilitar(True)
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        If MessageBox.Show("¿Está seguro de que desea eliminar la sección?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Cls.RolRestriccionSeccion.EstadoFila = "D"c

            ' A delete goes through the normal save path; the fields are disabled in browse mode,
            ' so the validators below let it through.
            btnGuardar_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtNombre_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtNombre.Validating
        ' Enabled is false while the panel is disabled, so this check only applies in editing
        ' mode; Trim rejects names made only of spaces.
        If txtNombre.Enabled AndAlso txtNombre.Text.Trim = "" Then
            ErrorProvider1.SetError(sender, "Indique un nombre")
            e.Cancel = True
        Else
            ErrorProvider1.SetError(sender, Nothing)
        End If
    End Sub

    Private Sub cbxFormulario_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cbxFormulario.Validating
        If cbxFormulario.Enabled AndAlso cbxFormulario.SelectedItem Is Nothing Then
            ErrorProvider1.SetError(sender, "Indique un formulario")
            e.Cancel = True
        Else
            ErrorProvider1.SetError(sender, Nothing)
        End If
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Controls are copied into the section only if every validator passes.
        If Me.ValidateChildren Then
            With Cls.RolRestriccionSeccion
                .nombre = txtNombre.Text
                .descripcion = txtDescripcion.Text
                .formulario_id = CInt(cbxFormulario.SelectedValue)
            End With

            Cls.IniciarTrn()

            Try
                Cls.PreservarRolRestriccionSeccion()

                Cls.gettrn.Commit()

                dgvRestriccionSeccion.DataSource = ClsEnumerados.Instancia.lst_RolRestriccionSeccion

                btnCancelar_Click(Nothing, Nothing)
            Catch ex As Exception
                ' Any failure in persist, commit or refresh rolls back the transaction and keeps
                ' the screen in editing mode.
                Cls.gettrn.Rollback()
                MessageBox.Show("Ha ocurrido un error." & vbCrLf & vbCrLf & ex.Message)
            End Try
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Habilitar(False)
        Cls.RolRestriccionSeccion = Nothing
        ' Called with no sender just to reload the current grid row, or clear the section when
        ' there is none.
        dgvRestriccionSeccion_SelectionChanged(Nothing, Nothing)
    End Sub

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

    End Sub
    Public Sub New(ByVal clsVarSes As ClsVariablesSesion)
        ' Sets the shared session before the designer code runs, so Load can use it for styling
        ' and the icon.
        ClsVariablesSesion.Instancia = clsVarSes
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

    End Sub
End Class
