' Manages roles through a searchable grid and an edit panel that holds the role's name, a
' permissions checklist and a web flag. Load reads the system parameters, fills the binding source
' through BuscarRoles and starts in browse mode. Selecting a row puts that role in Cls.Rol, and
' CargarRol copies it into the controls. New, modify and save all work on Cls.Rol. Save writes the
' controls back, persists the role, reloads the list through the cancel handler and reselects the
' role by name. Option Compare Text makes every string comparison in the file case-insensitive.
Option Compare Text

Imports modEntities
Imports modFunciones

Public Class FrmRoles

#Region "CONSTANTES, PROPIEDADES Y ATRIBUTOS"
    Const BUSCAR_ROL As String = "Buscar rol ..."
    Const NUEVO_ROL As String = " NUEVO ROL "

    ''' <summary>
    ''' Data source of the grid; BuscarRoles replaces its list on every search, reload and cancel.
    ''' </summary>
    Dim bgsRol As New BindingSource
    ''' <summary>
    ''' Its Rol property is the role shared by selection, editing, saving, deleting and the popups.
    ''' </summary>
    Dim Cls As New ClsRol

    ''' <summary>
    ''' Permission names read from a parameter at load and used to build the permissions checklist.
    ''' </summary>
    Private parPermisos As String

#End Region

#Region "CONSTRUCTOR Y DESTRUCTOR"
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmRoles_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call modEstilos.ClsEstilo.AplicarEstilo(Me, modEntities.ClsVariablesSesion.Instancia)
        ' Limits the name box to the length of the nombre column of rol.
        txtRol.MaxLength = ClsEnumerados.Instancia.getLengthColumn("rol", "nombre")


        'buscar el parámetro de que permisos estan disponibles
        parPermisos = parametro.GetValor("PERMISOS ROLES", "", "Conjunto nombres de Permisos que maneja el sistema (en diferentes lugares, formularios, etc) que se asignan a los roles.")

        ' The web checkbox and the web column in the grid are shown only when this parameter
        ' equals 1.
        If 1 = parametro.GetValor("USA AUTOGESTION WEB", 0, "") Then
            chkEsWeb.Visible = True
        End If
        
        If 1 = parametro.GetValor("USA AUTOGESTION WEB", 0, "") Then
            dgvRol.Columns(esWebCol.Index).Visible = True
        End If

        BuscarRoles()
        dgvRol.DataSource = bgsRol

        Call Habilitar(False)

        txtBuscar.Focus()

    End Sub

#End Region

#Region "Métodos Privados"
    ''' <summary>
    ''' Walks the grid rows and stops at the first whose name cell equals nombre, ignoring case,
    ''' then makes that row current.
    ''' </summary>
    Private Sub PosicionarGrillaEn(ByVal nombre As String)
        Dim fila As Integer = 0

        For Each row As DataGridViewRow In dgvRol.Rows
            If row.Cells(nombreRolCol.Index).Value = nombre Then
                dgvRol.CurrentCell = (row.Cells(nombreRolCol.Index))
                ' Loads Cls.Rol and the edit controls from the matched row.
                Call dgvRol_SelectionChanged(Nothing, Nothing)
                fila = row.Index
                Exit For
            Else
                bgsRol.MoveNext()
            End If
        Next
    End Sub


    ''' <summary>
    ''' True gives edit mode: only save, cancel and the edit group are enabled. False gives browse
    ''' mode, with the opposite controls enabled. Focus moves to the name box or to the search box.
    ''' </summary>
    Private Sub Habilitar(ByVal valor As Boolean)
        btnNuevo.Enabled = Not valor
        btnModificar.Enabled = Not valor
        btnEliminar.Enabled = Not valor
        btnSalir.Enabled = Not valor
        dgvRol.Enabled = Not valor
        txtBuscar.Enabled = Not valor

        btnGuardar.Enabled = valor
        btnCancelar.Enabled = valor
        gbxABM.Enabled = valor

        If valor Then
            txtRol.Focus()
        Else
            txtBuscar.Focus()
        End If
    End Sub
    ''' <summary>
    ''' When the web parameter is 1 the list comes from RolesTodos, otherwise from Roles. Rows are
    ''' kept when the search text matches the name plus its PERMISOS text, so permission names are
    ''' also searchable. The result is sorted by name.
    ''' </summary>
    Private Sub BuscarRoles()
        ' Under Mono the grid fails when a shorter list arrives while a later row is current.
        bgsRol.Position = 0
        If 1 = parametro.GetValor("USA AUTOGESTION WEB", 0, "") Then
            bgsRol.DataSource = New SortList(Of rol)(ClsEnumerados.Instancia.RolesTodos.Where(Function(r) FuncUtiles.ContienePalabras(r.nombre + " " + r.getAdicional("PERMISOS"), txtBuscar.Text)).OrderBy(Function(r) r.nombre).ToList())
        Else
            bgsRol.DataSource = New SortList(Of rol)(ClsEnumerados.Instancia.Roles.Where(Function(r) FuncUtiles.ContienePalabras(r.nombre + " " + r.getAdicional("PERMISOS"), txtBuscar.Text)).OrderBy(Function(r) r.nombre).ToList()) 'con esto traigo todos los roles del sistema, y filtro segun la palabra buscada
        End If
        ' False asks the grid to reread the items only, not the list's schema.
        bgsRol.ResetBindings(False)
    End Sub

    ''' <summary>
    ''' With no current row Cls.Rol becomes Nothing, and CargarRol then blanks the panel.
    ''' </summary>
    Private Sub dgvRol_SelectionChanged(sender As Object, e As EventArgs) Handles dgvRol.SelectionChanged
        If (dgvRol.CurrentRow IsNot Nothing) Then 'verifica si hay una fila seleccionada
            Cls.Rol = CType(dgvRol.CurrentRow.DataBoundItem, rol)
        Else
            Cls.Rol = Nothing
        End If

        Call CargarRol()

    End Sub

    Private Sub CargarRol()
        ' Runs before the Nothing check, so the checklist is refreshed even when no role is
        ' selected.
        Call FuncUtiles.CargarCheckAdicionales("PERMISOS", parPermisos, clbPermisos, Cls.Rol)
        If Cls.Rol Is Nothing Then
            txtRol.Text = ""
            chkEsWeb.Checked = False
            Exit Sub
        End If
        With Cls.Rol
            txtRol.Text = .nombre
            ' traer campo es_web
            chkEsWeb.Checked = (.getAdicional("es_web") = "1")

        End With
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        ' Save treats a role whose id is not above 0 as a new one.
        Cls.Rol = New rol
        Call CargarRol()
        Call Habilitar(True)
    End Sub

    Private Sub tspBtnModificar_Click(sender As System.Object, e As System.EventArgs) Handles btnModificar.Click
        ' Edits Cls.Rol in place, which is the role of the selected row.
        Call Habilitar(True)
    End Sub

    Private Sub tspBtnEliminar_Click(sender As System.Object, e As System.EventArgs) Handles btnEliminar.Click
        If dgvRol.CurrentRow IsNot Nothing AndAlso Not dgvRol.CurrentRow.DataBoundItem Is Nothing Then
            ' Deletion goes ahead only when the held role and the current row have the same id.
            If Me.Cls.Rol.id = DirectCast(dgvRol.CurrentRow.DataBoundItem, rol).id Then
                ' The popup must return OK before the delete is run. It is disposed because it was
                ' shown with ShowDialog.
                Dim popUp As New popUpRol(Cls.Rol, True)
                Dim answer = popUp.ShowDialog()
                popUp.Dispose()

                If answer = DialogResult.OK Then
                    If Me.Cls.EliminarRol() Then
                        MessageBox.Show("El rol se ha eliminado correctamente", "Rol Eliminado", MessageBoxButtons.OK)

                        ' Reloads the list and returns to browse mode.
                        Call btnCancelar_Click(Nothing, Nothing)
                    End If
                End If
            Else
                MessageBox.Show("Datos inconsistentes, cierre y vuelva a abrir la ventana.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            btnEliminar.Enabled = False
        End If

    End Sub

    Private Sub tspBtnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        Dim question As String = ""
        ' For an existing role, the new name line is added only when the trimmed names differ.
        ' "Ventas" against " ventas " adds no line, because the comparison ignores case.
        If Cls.Rol.id > 0 Then
            question = "Ud. va a modificar el rol: " & Cls.Rol.nombre & "." & vbCrLf
            If Cls.Rol.nombre.Trim <> txtRol.Text.Trim Then
                question &= "Nuevo nombre del rol: " + txtRol.Text + vbCrLf
            End If
            question &= "¿Está seguro? "
        Else
            question = "Ud. va a crear un nuevo rol con el nombre: " & txtRol.Text & vbCrLf & "¿Está seguro? "
        End If

        Dim result = MessageBox.Show(question, "* Advertencia ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If result = DialogResult.Yes Then
            Cls.Rol.nombre = txtRol.Text.Trim
            ' PERMISOS is stored as the array of the checked item texts.
            Cls.Rol.setAdicional("PERMISOS", clbPermisos.CheckedItems.Cast(Of Object).Select(Function(i) CStr(i)).ToArray)
            Cls.Rol.setAdicional("es_web", CStr(If(chkEsWeb.Checked, 1, 0)))

            Cls.PersistirRol()

            ' Clears the session user's role list and the user-role cache, so neither holds data
            ' read before the save.
            ClsVariablesSesion.Instancia.Usuario.lst_UsuarioRol = Nothing
            ClsEnumerados.Instancia.Usuario_Roles = Nothing

            ' The name is kept before the reload so the saved role can be reselected afterwards.
            Dim nombre As String = Cls.Rol.nombre
            Call btnCancelar_Click(Nothing, Nothing)
            Call PosicionarGrillaEn(nombre)
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        ' Clearing RolesTodos makes the web branch of BuscarRoles read a fresh list; Roles is not
        ' cleared here.
        ClsEnumerados.Instancia.RolesTodos = Nothing
        Call BuscarRoles()

        Call Habilitar(False)
    End Sub

    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub tbxBuscar_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuscar.KeyUp
        ' Up, Down and Tab move focus from the search box to the grid.
        If (e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Tab) Then
            dgvRol.Focus()
        End If
    End Sub

    Private Sub tbxBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        ' Every keystroke filters the grid again.
        Call BuscarRoles()
    End Sub

    Private Sub cmsRol_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles cmsRol.Opening
        ' Without a current row the context menu does not open.
        If dgvRol.CurrentRow Is Nothing Then
            e.Cancel = True
        End If
    End Sub

    Private Sub btnDetalle_Click(sender As System.Object, e As System.EventArgs) Handles btnDetalle.Click
        ' Only a saved role (id above 0) has details; the popup opens non-modal.
        If Cls.Rol.id > 0 Then
            Dim f As New popUpRol(Cls.Rol, False)
            f.Show()
        End If
    End Sub
    ''' <summary>
    ''' True only when the name is longer than one character and RolesTodos holds a role with that
    ''' name, ignoring case.
    ''' </summary>
    Private Function ExisteNombre(nombre As String) As Boolean
        If nombre.Length > 1 Then
            Return (ClsEnumerados.Instancia.RolesTodos.Find(Function(x) x.nombre = nombre) IsNot Nothing)
        Else
            Return False
        End If
    End Function

    Private Sub AsignarRolesYSucursalesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarRolesYSucursalesToolStripMenuItem.Click
        ' The roles-by-branch form gets the current role. Its MDI parent is cleared because an MDI
        ' child cannot be shown modally.
        Dim f = ClsPermisos.loadForm(New FrmRolesSucursal(Cls.Rol), False)
        f.MdiParent = Nothing
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            'no habría que hacer nada, porque se hacer directamente con la clase
        End If
    End Sub

#End Region

End Class
