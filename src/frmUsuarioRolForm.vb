' Lets a user browse people, the roles and active authorizations each one holds, and the forms
' reachable through the selected roles. Load styles the form and fills the user grid from the
' search box. Selecting a user fills the authorization and role grids. Selecting roles merges
' their forms into lstFormulario, which cargarForm filters into the form grid. Dialog handlers
' open an editor, set cached lists to Nothing, then rerun a selection handler to rebind.
Imports System.String
Imports modEntities
Imports modFunciones
Imports modEstilos
Imports System.Linq
Imports Telerik.WinControls

Public Class frmUsuarioRolForm
    ''' <summary>
    ''' Holds the user or role being acted on. Handlers assign it before opening dialogs, and
    ''' Button1_Click uses cls.Usuario as left by an earlier selection.
    ''' </summary>
    Private cls As New ClsPermisos
    Private bgsUsuario As New BindingSource
    Private bgsRol As New BindingSource
    Private bgsAutorizacion As New BindingSource
    Private bgsForm As New BindingSource
    ''' <summary>
    ''' Union of the forms of every selected role, rebuilt on each role selection change; cargarForm
    ''' only filters and sorts it.
    ''' </summary>
    Private lstFormulario As New List(Of formulario)

    Public Sub New(VariableSesion As ClsVariablesSesion)
        InitializeComponent()
        ' Replaces the shared session instance, which incilizar then passes to the styling call.
        ClsVariablesSesion.Instancia = VariableSesion
    End Sub

    Private Sub frmUsuarioRolForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Styling and turning off generated columns come before the first binding, so the grids
        ' show only their designer columns.
        incilizar()
        cargarUsuario()
    End Sub

    Public Sub incilizar()
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        dgvUsuario.AutoGenerateColumns = False
        dgvRol.AutoGenerateColumns = False
        dgvForm.AutoGenerateColumns = False
        dgvAutorizacion.AutoGenerateColumns = False
    End Sub

    Public Sub cargarUsuario()
        ' Under Mono a grid fails when a shorter list arrives while a later row is current.
        bgsUsuario.Position = 0
        ' Each keystroke in the search box rebinds a fresh filtered list sorted by ApeyNom.
        bgsUsuario.DataSource = ClsEnumerados.Instancia.lst_Usuario.Where(Function(u) u.ApeyNom.ContienePalabras(tbxBuscarUsuario.Text)).OrderBy(Function(u) u.ApeyNom).ToList
        dgvUsuario.DataSource = bgsUsuario
    End Sub

    Private Sub dgvUsuario_SelectionChanged(sender As Object, e As EventArgs) Handles dgvUsuario.SelectionChanged
        ' The guard covers a grid being emptied or rebound, and calls from btnAgregarAuto_Click
        ' with Nothing arguments.
        If dgvUsuario.CurrentRow IsNot Nothing AndAlso dgvUsuario.CurrentRow.DataBoundItem IsNot Nothing Then
            cls.Usuario = dgvUsuario.CurrentRow.DataBoundItem
            bgsAutorizacion.Position = 0
            ' Only active authorizations are kept, shown as the Autorizacion objects sorted by
            ' name.
            bgsAutorizacion.DataSource = cls.Usuario.lst_usuarioAutorizado.Where(Function(au) au.Autorizacion.activo).OrderBy(Function(au) au.Autorizacion.nombre).Select(Function(au) au.Autorizacion).ToList
            dgvAutorizacion.DataSource = bgsAutorizacion
            bgsAutorizacion.ResetBindings(False)

            bgsRol.Position = 0
            bgsRol.DataSource = DirectCast(dgvUsuario.CurrentRow.DataBoundItem, usuario).lst_UsuarioRol.Select(Function(ur) ur.Rol).OrderBy(Function(Rol) Rol.nombre).ToList
            dgvRol.DataSource = bgsRol
            bgsRol.ResetBindings(False)
        End If
    End Sub

    Private Sub dgvRol_SelectionChanged(sender As Object, e As EventArgs) Handles dgvRol.SelectionChanged
        ' Cleared first so forms of deselected roles drop out.
        lstFormulario.Clear()
        If dgvRol.SelectedRows.Count > 0 Then
            For Each row As DataGridViewRow In dgvRol.SelectedRows
                If row.DataBoundItem IsNot Nothing Then
                    For Each formR In DirectCast(row.DataBoundItem, rol).lst_FormularioRol
                        ' Skips a form already added through another role. For example, roles with
                        ' forms {1,2} and {2,3} give the list 1, 2, 3.
                        If lstFormulario.Find(Function(x) x.id = formR.formulario_id And formR.Formulario.id > 0) Is Nothing Then lstFormulario.Add(formR.Formulario)
                    Next
                End If
            Next
            cargarForm()
        Else
            ' With no role selected, the form grid is emptied.
            bgsForm.DataSource = Nothing
            dgvForm.DataSource = bgsForm
            bgsForm.ResetBindings(False)
        End If
    End Sub

    Private Sub cargarForm()
        ' Also reached from the form search box, so the role selection is checked again here.
        If dgvRol.SelectedRows.Count > 0 Then
            bgsForm.Position = 0
            ' Filters and sorts on v_GrupoYFormulario.
            bgsForm.DataSource = lstFormulario.Where(Function(f) f.v_GrupoYFormulario.ContienePalabras(tbxBuscarForm.Text)).OrderBy(Function(f) f.v_GrupoYFormulario).ToList
            dgvForm.DataSource = bgsForm
            bgsForm.ResetBindings(False)
        Else
            bgsForm.DataSource = Nothing
            dgvForm.DataSource = bgsForm
            bgsForm.ResetBindings(False)
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles tbxBuscarUsuario.TextChanged
        cargarUsuario()
    End Sub

    Private Sub tbxBuscarForm_TextChanged(sender As Object, e As EventArgs) Handles tbxBuscarForm.TextChanged
        cargarForm()
    End Sub

    Private Sub btnNuevoUser_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub AdminsitrarRolesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdminsitrarRolesToolStripMenuItem.Click
        ' Only RowCount is checked; CurrentRow is then read as a user.
        If dgvUsuario.RowCount > 0 Then
            cls.Usuario = dgvUsuario.CurrentRow.DataBoundItem
            Dim Adm As New FrmCambiarRolSucursal(cls.Usuario, "ERP")
            Adm.ShowDialog()
            ' Both the shared Usuario_Roles list and the user's own role list are set to Nothing
            ' before lst_UsuarioRol is read again to rebind the role grid.
            ClsEnumerados.Instancia.Usuario_Roles = Nothing
            cls.Usuario.lst_UsuarioRol = Nothing

            bgsRol.Position = 0
            bgsRol.DataSource = DirectCast(dgvUsuario.CurrentRow.DataBoundItem, usuario).lst_UsuarioRol.Select(Function(ur) ur.Rol).OrderBy(Function(Rol) Rol.nombre).ToList
            dgvRol.DataSource = bgsRol
            bgsRol.ResetBindings(False)
        End If
    End Sub

    Private Sub AutorizarUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If dgvUsuario.RowCount > 0 Then
            cls.Usuario = dgvUsuario.CurrentRow.DataBoundItem
            Dim UsuarioAutorizado As New FrmUsuariosAutorizados(cls.Usuario)
            UsuarioAutorizado.ShowDialog()
        End If
    End Sub

    Private Sub ModificarToolStripMenuItem2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Dim Formulario As New FrmFormulario
        Formulario.Show()
    End Sub

    Private Sub btnGrupo_Click(sender As Object, e As EventArgs) Handles btnGrupo.Click
        ' Opened non-modally, so nothing here is refreshed afterwards.
        Dim Grupo As New FrmFormularioGrupo
        Grupo.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim nombre As String = InputBox("Ingrese el nombre del nuevo Rol", "Nuevo Rol")
        ' InputBox returns an empty string on cancel, so a cancelled or blank name creates no
        ' role.
        If nombre.Trim.Length > 0 Then
            cls.AltaRol(nombre)
        End If
        ' These lists are set to Nothing even when no role was created.
        ClsEnumerados.Instancia.RolesTodos = Nothing
        cls.Usuario.lst_UsuarioRol = Nothing
    End Sub

    Private Sub FormulariosDelRolToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormulariosDelRolToolStripMenuItem.Click
        If dgvRol.RowCount > 0 Then
            cls.Rol = dgvRol.CurrentRow.DataBoundItem
            Dim AgregarForm As New FrmAdmForms(cls.Rol)
            AgregarForm.ShowDialog()
            ClsEnumerados.Instancia.Formularios_Roles = Nothing
            cls.Rol.lst_FormularioRol = Nothing
            ' Rebuilds the form list from the roles still selected.
            dgvRol_SelectionChanged(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnAgregarAuto_Click(sender As Object, e As EventArgs) Handles btnAgregarAuto.Click
        If dgvUsuario.RowCount > 0 Then
            cls.Usuario = dgvUsuario.CurrentRow.DataBoundItem
            Dim UsuarioAutorizado As New FrmUsuariosAutorizados(cls.Usuario)
            UsuarioAutorizado.ShowDialog()
            ClsEnumerados.Instancia.lst_usuarioAutorizado = Nothing
            cls.Usuario.lst_usuarioAutorizado = Nothing
            ' Rebinds the authorization and role grids for the current user.
            dgvUsuario_SelectionChanged(Nothing, Nothing)
        End If
    End Sub
End Class
