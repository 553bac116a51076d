Option Compare Text
Imports System.ComponentModel
Imports modFunciones
Imports modEntities
Public Class FrmParametro
    Inherits Telerik.WinControls.UI.RadForm
    ''' <summary>
    ''' Holds the filtered, name-sorted list built by Filtrar. The grid is bound to it only at the
    ''' end of Load, and its current item becomes Cls.Parametro in dgvParametros_SelectionChanged.
    ''' </summary>
    Private bdsParametro As New BindingSource
    ''' <summary>
    ''' Carries the parameter shown in the panel (Parametro) and the transaction that
    ''' btnGuardar_Click and btnEliminar_Click open with IniciarTrn and end through gettrn.
    ''' </summary>
    Private Cls As New ClsSettings
    ''' <summary>
    ''' Only hides the modification panel. It neither sets the session nor fills lstFiltroAplicable,
    ''' so the list is not narrowed by group.
    ''' </summary>
    Public Sub New(ByVal soloLectura As Boolean)
        InitializeComponent()
        Me.panelModificaciones.Visible = Not soloLectura
    End Sub
    Public Sub New(ByVal varSes As ClsVariablesSesion)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Load, Habilitar and Filtrar all read the user from this shared instance.
        ClsVariablesSesion.Instancia = varSes
    End Sub

    ''' <summary>
    ''' Group names, trimmed and upper-cased. An empty list means no group filter, so every group is
    ''' listed and no confirmation is asked in ValidarGrupo.
    ''' </summary>
    Private lstFiltroAplicable As New List(Of String)
    Public Sub New(ByVal aplicable As String)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Example: "ventas| Stock " becomes the entries VENTAS and STOCK.
        Me.lstFiltroAplicable.AddRange(aplicable.Split("|"c).Select(Function(x) x.Trim.ToUpper))
    End Sub

    Private Sub FrmParametro_Load(sender As Object, e As EventArgs) Handles Me.Load
        modEstilos.ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        If lstFiltroAplicable.Count > 0 Then
            ' With the example groups, the title reads "Parámetros de: VENTAS | STOCK".
            Me.Text = "Parámetros de: " & vlstFiltroAplicable
        End If
        pbxGrupo.Image = My.Resources.Resources.info.ToBitmap
        txtInfoGrupo.BackColor = txtInfoGrupo.Parent.BackColor
        txtInfoGrupo.ForeColor = lblGrupo.ForeColor
        btnEliminar.Image = My.Resources.Resources.borrar
        ' The access and group columns of the grid are shown only to superusers.
        If ClsVariablesSesion.Instancia.Usuario.superusuario Then
            colAcceso.Visible = True
            colAplicable.Visible = True
        Else
            colAcceso.Visible = False
            colAplicable.Visible = False
        End If

        dgvParametros.AutoGenerateColumns = False
        With Me.cbxSucursal
            .ValueMember = "id"
            .DisplayMember = "v_EmpresaSucursal"
            Dim lstDatasource As New List(Of sucursal)
            ' Placeholder first entry. Elsewhere "no branch" is written as SelectedValue 0, which
            ' chkSucursal_CheckedChanged sets and cbxSucursal_Validating rejects.
            lstDatasource.Add(New sucursal With {.nombre = "(Todas)"})
            lstDatasource.AddRange(ClsEnumerados.Instancia.lst_Sucursal.OrderBy(Function(x) x.v_EmpresaSucursal).ToList)
            .DataSource = lstDatasource
            modFunciones.FuncUtiles.cbxAjustaAncho(cbxSucursal)
        End With

        ' A level is offered when the user's acceso is not greater than that level. Filtrar uses
        ' the same comparison to show a parameter, so a user can only assign levels whose
        ' parameters they can still see.
        Dim lstFiltroAcceso As New List(Of String)
        With ClsVariablesSesion.Instancia.Usuario
            If .acceso <= modEntities.ClsEnumerados.Acceso.Total Then lstFiltroAcceso.Add(modEntities.ClsEnumerados.Acceso.Total.ToString)
            If .acceso <= modEntities.ClsEnumerados.Acceso.Alto Then lstFiltroAcceso.Add(modEntities.ClsEnumerados.Acceso.Alto.ToString)
            If .acceso <= modEntities.ClsEnumerados.Acceso.Medio Then lstFiltroAcceso.Add(modEntities.ClsEnumerados.Acceso.Medio.ToString)
            If .acceso <= modEntities.ClsEnumerados.Acceso.Bajo Then lstFiltroAcceso.Add(modEntities.ClsEnumerados.Acceso.Bajo.ToString)
            If .acceso <= modEntities.ClsEnumerados.Acceso.MuyBajo Then lstFiltroAcceso.Add(modEntities.ClsEnumerados.Acceso.MuyBajo.ToString)
        End With
        cbxAcceso.DataSource = lstFiltroAcceso
        ' When no level qualifies, the combo is hidden, and btnGuardar_Click then leaves the
        ' parameter's acceso unchanged.
        cbxAcceso.Visible = lstFiltroAcceso.Count > 0
        modFunciones.FuncUtiles.cbxAjustaAncho(cbxAcceso)
        txtGrupo.Visible = ClsVariablesSesion.Instancia.Usuario.superusuario
        lblGrupo.Visible = ClsVariablesSesion.Instancia.Usuario.superusuario
        Me.MostrarGrupos()
        ' The list is filled before the grid is bound, so the first binding already has rows.
        Me.Filtrar()
        ' Bound after the list is loaded: Mono's grid matches its columns to the properties only
        ' when DataSource is set.
        dgvParametros.DataSource = bdsParametro
        ' The form opens in browse mode, with the panel locked and the list usable.
        Me.Habilitar(False)
        Me.txtBuscar.Select()
        If ClsVariablesSesion.Instancia.Usuario.superusuario Then
            txtAdicionales.Visible = True
            lblAdicionales.Visible = True
        Else
            txtAdicionales.Visible = False
            lblAdicionales.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' True switches to edit mode and False to browse mode. The grid and search are locked while
    ''' editing, so the selection, and with it Cls.Parametro, cannot change under the open edit.
    ''' </summary>
    Private Sub Habilitar(ByVal valor As Boolean)

        txtBuscar.Enabled = Not valor
        dgvParametros.Enabled = Not valor

        gpbxParametro.Enabled = valor
        btnNuevo.Enabled = Not valor
        btnModificar.Enabled = Not valor
        ' Deleting also needs the "ELIMINAR PARAMETRO" permission for the session user.
        btnEliminar.Enabled = Not valor AndAlso ClsPermisos.EstaAutorizadoPara(ClsVariablesSesion.Instancia.Usuario, "ELIMINAR PARAMETRO", False, "", "Creado dinamicamente, agregar descripcion")
        btnGuardar.Enabled = valor
        btnCancelar.Enabled = valor
        If Not valor Then
            Me.txtInfoGrupo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passing True clears the fields for a new parameter, defaulting the access to the user's own
    ''' level and the group to the form's filter. Passing False copies every field from
    ''' Cls.Parametro.
    ''' </summary>
    Private Sub CargarPanel(ByVal limpiar As Boolean)
        If limpiar Then
            txtNombre.Text = ""
            txtValor.Text = ""
            txtDescripcion.Text = ""
            txtAdicionales.Text = ""
            chkSucursal.Checked = False
            cbxAcceso.Text = ClsVariablesSesion.Instancia.Usuario.acceso.ToString
            txtGrupo.Text = vlstFiltroAplicable
        Else
            With Cls.Parametro
                txtNombre.Text = .nombre
                txtValor.Text = .valor
                txtDescripcion.Text = .descripcion
                txtAdicionales.Text = .adicionales
                ' A sucursal_id above 0 marks a branch-specific value. Anything else is shown with
                ' the branch box unchecked.
                If .sucursal_id > 0 Then
                    chkSucursal.Checked = True
                    Me.cbxSucursal.SelectedValue = .sucursal_id
                Else
                    chkSucursal.Checked = False
                End If
                cbxAcceso.Text = .acceso.ToString
                txtGrupo.Text = .aplicable
            End With
        End If
        ' Called directly because setting Checked to its current value raises no event. This keeps
        ' the combo's enabled state and its reset to 0 in step with the box.
        chkSucursal_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the help text for the group field, listing every distinct group used by cached
    ''' parameters. It does nothing unless the field is visible, that is, for superusers.
    ''' </summary>
    Private Sub MostrarGrupos()
        If Me.txtGrupo.Visible Then
            Dim leyenda As String = "Para más de un grupo, sepárelos con ""|"""
            Me.ToolTip1.SetToolTip(txtGrupo, leyenda & "" & vbCrLf & "Haga click en ""Info"" para ver los grupos existentes.")
            Dim lstGrupos As New List(Of String)
            For Each par In modEntities.ClsEnumerados.Instancia.lstParametros.Where(Function(p) Not String.IsNullOrWhiteSpace(p.aplicable)).ToList
                For Each vgrupo In par.aplicable.Split("|"c)
                    ' Upper-casing removes duplicates that differ only in case. For example,
                    ' "ventas|Stock" and "VENTAS" give the groups VENTAS and STOCK.
                    If Not lstGrupos.Contains(vgrupo.Trim.ToUpper) Then lstGrupos.Add(vgrupo.Trim.ToUpper)
                Next
            Next
            If lstGrupos.Count > 0 Then
                lstGrupos = lstGrupos.OrderBy(Function(x) x).ToList
                leyenda &= vbCrLf & "Grupos actuales:" & String.Join(" | ", lstGrupos)
            End If
            txtInfoGrupo.Text = leyenda
        End If
    End Sub
    Private ReadOnly Property vlstFiltroAplicable As String
        Get
            Return String.Join(" | ", Me.lstFiltroAplicable)
        End Get
    End Property

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Me.Filtrar()
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the cached parameters on every call. A row passes when the user may
    ''' see its access level, it belongs to one of the filter groups (or there is no filter), and
    ''' the search words occur in its name plus description.
    ''' </summary>
    Private Sub Filtrar()
        ' Back to the first row first: Mono's grid fails on a shorter list with a later row current.
        bdsParametro.Position = 0
        bdsParametro.DataSource = modEntities.ClsEnumerados.Instancia.lst_Parametros.
            Where(Function(p) ClsVariablesSesion.Instancia.Usuario.acceso <= p.acceso _
                             And (lstFiltroAplicable.Count = 0 OrElse lstFiltroAplicable.Exists(AddressOf p.AplicableA)) _
                             And
                             modFunciones.FuncUtiles.ContienePalabras(String.Concat(p.nombre, " ", p.descripcion), txtBuscar.Text)).OrderBy(Function(p) p.nombre).ToList
        ' Passing False refreshes the values without re-reading the list's structure.
        bdsParametro.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' Keeps Cls.Parametro on the selected row. An empty result clears the panel instead.
    ''' </summary>
    Private Sub dgvParametros_SelectionChanged(sender As Object, e As EventArgs) Handles dgvParametros.SelectionChanged
        If bdsParametro.Current IsNot Nothing Then
            Me.Cls.Parametro = bdsParametro.Current
            Me.CargarPanel(False)
        Else
            Me.Cls.Parametro = Nothing
            Me.CargarPanel(True)
        End If
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        Me.Cls.Parametro = Nothing
        ' The row-state flag is set to "N" here, "U" in btnEditar_Click and "D" in
        ' btnEliminar_Click. It is the only difference between the three paths that end in
        ' SaveParametro.
        Me.Cls.Parametro.EstadoFila = "N"c
        CargarPanel(True)
        Me.Habilitar(True)
    End Sub

    Private Sub btnEditar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        ' Editing changes the grid's own object in place, but only when Guardar copies the fields
        ' back.
        Me.Cls.Parametro.EstadoFila = "U"c
        Me.Habilitar(True)
    End Sub

    Private Sub chkSucursal_CheckedChanged(sender As Object, e As EventArgs) Handles chkSucursal.CheckedChanged
        If chkSucursal.Checked = False Then
            ' Unchecking stores no branch as value 0, which becomes sucursal_id 0 when the
            ' parameter is saved.
            Me.cbxSucursal.SelectedValue = 0
        End If
        cbxSucursal.Enabled = chkSucursal.Checked
    End Sub

    Private Sub pbxGrupo_Click(sender As Object, e As EventArgs) Handles pbxGrupo.Click
        Me.txtInfoGrupo.Visible = Not Me.txtInfoGrupo.Visible
    End Sub
    ''' <summary>
    ''' In browse mode the panel is disabled, so no check runs. When editing, the name must be
    ''' non-blank and must not clash with another parameter for the selected branch value. Setting
    ''' Cancel keeps the focus in the field.
    ''' </summary>
    Private Sub txtNombre_Validating(sender As Object, e As CancelEventArgs) Handles txtNombre.Validating
        Me.ErrorProvider1.SetError(sender, Nothing)
        If txtNombre.Enabled Then
            If String.IsNullOrWhiteSpace(txtNombre.Text) Then
                Me.ErrorProvider1.SetError(sender, "Indique el nombre")
                e.Cancel = True
            ElseIf Me.Cls.Parametro.ExisteOtroParametro(txtNombre.Text, CInt(cbxSucursal.SelectedValue)) Then
                Me.ErrorProvider1.SetError(sender, "Ya existe un parámetro con este nombre. Intente con otro.")
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub cbxSucursal_Validating(sender As Object, e As CancelEventArgs) Handles cbxSucursal.Validating
        Me.ErrorProvider1.SetError(sender, Nothing)
        ' The combo is enabled only while the branch box is checked, and a real branch is then
        ' required.
        If cbxSucursal.Enabled Then
            If cbxSucursal.SelectedValue = 0 Then
                Me.ErrorProvider1.SetError(sender, "Indique la sucursal a la que aplica este valor de parámetro, o desmarque la opción ""Sucursal""")
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when a superuser can edit the group, the form was opened for some
    ''' groups, and the typed group matches none of them. It returns False only if the answer is No,
    ''' which is the default button.
    ''' </summary>
    Private Function ValidarGrupo() As Boolean
        If Me.txtGrupo.Visible AndAlso Me.txtGrupo.Enabled Then
            If Me.lstFiltroAplicable.Count > 0 Then
                Dim par As New modEntities.parametro With {.aplicable = txtGrupo.Text}
                If Not lstFiltroAplicable.Exists(AddressOf par.AplicableA) Then
                    If MessageBox.Show("Está configurando parámetros del grupo " & vlstFiltroAplicable & " y ha indicado un grupo diferente. ¿Está seguro de que desea cambiarlo?", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
            End If
        End If
        Return True
    End Function

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' ValidateChildren runs the Validating handlers above, and the group check follows only if
        ' they pass.
        If Me.ValidateChildren AndAlso ValidarGrupo() Then
            With Cls.Parametro
                .descripcion = txtDescripcion.Text
                .valor = txtValor.Text
                .nombre = Me.txtNombre.Text
                If Me.cbxAcceso.SelectedValue IsNot Nothing AndAlso cbxAcceso.SelectedIndex > -1 AndAlso cbxAcceso.Visible Then
                    ' The items are enum names from Load. Under Option Compare Text this Select
                    ' Case ignores case, so "Total" matches "TOTAL".
                    Select Case Me.cbxAcceso.SelectedValue
                        Case "TOTAL"
                            .acceso = ClsEnumerados.Acceso.Total
                        Case "ALTO"
                            .acceso = ClsEnumerados.Acceso.Alto
                        Case "MEDIO"
                            .acceso = ClsEnumerados.Acceso.Medio
                        Case "BAJO"
                            .acceso = ClsEnumerados.Acceso.Bajo
                        Case "MUYBAJO"
                            .acceso = ClsEnumerados.Acceso.MuyBajo
                    End Select
                End If
                ' Extracts the keys of "key=value" pairs. For example, "a = 1, b=2" becomes
                ' "a=1,b=2", then "a =1,b =2", then "a =1, b =2". Splitting on spaces gives a, =1,
                ' , b and =2, and the token before each "=" token is a key (a and b).
                Dim aux As String = Replace(Me.txtAdicionales.Text.Trim, " ", "")
                Dim aux2 As String = Replace(aux, "=", " =")
                Dim aux3 As String = Replace(aux2, ",", ", ")
                Dim wArr() As String = Split(aux3, " ")

                ' The values are read from the original text parsed by adicional, and only the
                ' keys found above are copied onto the parameter.
                Dim adicionales As New adicional(Me.txtAdicionales.Text.Trim)
                Dim lstAdic As New List(Of String)
                For i = 0 To wArr.Length - 1
                    If wArr(i).Contains("=") Then lstAdic.Add(wArr(i - 1))
                Next
                For Each adic In lstAdic
                    .setAdicional(adic.Trim, adicionales.getAdicional(adic.Trim))
                Next
                .sucursal_id = CInt(Me.cbxSucursal.SelectedValue)
                ' A superuser's group is stored upper-cased. Otherwise the existing group is kept,
                ' or the form's filter is used if the group is blank.
                If txtGrupo.Visible Then
                    .aplicable = txtGrupo.Text.ToUpper
                Else
                    If .aplicable.Trim.Length = 0 Then .aplicable = vlstFiltroAplicable
                End If
            End With
            Dim ok = False
            ' The save runs in a transaction. On failure it is rolled back, the message is shown,
            ' and the form stays in edit mode so the user can retry.
            Me.Cls.IniciarTrn()
            Try
                Me.Cls.SaveParametro()
                Me.Cls.gettrn.Commit()
                ok = True
            Catch ex As Exception
                Me.Cls.gettrn.Rollback()
                MessageBox.Show(ex.Message)
            End Try

            ' Groups are refreshed because a save can introduce a new group. The list is then
            ' rebuilt and the form returns to browse mode.
            If ok Then
                Me.MostrarGrupos()
                Me.Filtrar()
                Me.Habilitar(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards the edit by reloading the panel from the current row. Nothing was written to the
    ''' object, since fields are copied only in Guardar.
    ''' </summary>
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Habilitar(False)
        dgvParametros_SelectionChanged(Nothing, Nothing)
    End Sub


    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        ' No is the default button. Deletion goes through the same transactional save, with the
        ' state flag set to "D".
        If MessageBox.Show("¿Está seguro de que desea eliminar el parámetro? Esta acción no puede deshacerse. Utilícela sólo para eliminar parámetros repetidos o mal cargados.", "Atención", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            Me.Cls.Parametro.EstadoFila = "D"c
            Dim ok = False
            Me.Cls.IniciarTrn()
            Try
                Me.Cls.SaveParametro()
                Me.Cls.gettrn.Commit()
                ok = True
            Catch ex As Exception
                Me.Cls.gettrn.Rollback()
                MessageBox.Show(ex.Message)
            End Try
            If ok Then
                ' The list and the group help are rebuilt after deletion so the removed parameter
                ' and any group only it used disappear.
                MessageBox.Show(My.Resources.Resources.EXITO_BAJA, "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.MostrarGrupos()
                Me.Filtrar()
                Me.Habilitar(False)
            End If
        End If
    End Sub

End Class
