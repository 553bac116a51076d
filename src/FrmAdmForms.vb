Imports modEntities
Imports modEstilos

''' <summary>The forms (formulario) a role may open, saved as its formulario_rol rows.</summary>
Public Class FrmAdmForms

    ''' <summary>
    ''' Cls holds the role being edited in Cls.Rol, and the connection and transaction that
    ''' btnGuardar opens on it.
    ''' </summary>
    Dim Cls As New ClsPermisos
    Private rolFijo As rol

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Only for this role: the combo shows it and is locked.</summary>
    Public Sub New(rol As rol)
        InitializeComponent()
        ' Load reads rolFijo to bind the combo to a one-item list holding this role instead of
        ' every role.
        rolFijo = rol
        cbxRol.Enabled = False
    End Sub

    Private Sub FrmAdmForms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        clbFormularios.DisplayMember = "v_GrupoYFormulario"
        With cbxRol
            .DisplayMember = "nombre"
            .DataSource = If(rolFijo IsNot Nothing, New List(Of rol) From {rolFijo}, ClsEnumerados.Instancia.RolesTodos.OrderBy(Function(r) r.nombre).ToList)
            ' Without a fixed role the combo starts with nothing selected, so no forms are listed
            ' until a role is picked.
            If rolFijo Is Nothing Then .SelectedIndex = -1
        End With
    End Sub

    Private Sub cbxRol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxRol.SelectedIndexChanged
        ' With SelectedIndex -1 this assigns Nothing, and CargarFormularios clears the list and
        ' stops before it reads Cls.Rol.
        Cls.Rol = cbxRol.SelectedItem
        CargarFormularios()
    End Sub

    ''' <summary>Every form, checked where the role has a formulario_rol row for it.</summary>
    Private Sub CargarFormularios()
        clbFormularios.Items.Clear()
        If cbxRol.SelectedItem Is Nothing Then Exit Sub
        ErrorProvider1.SetError(cbxRol, Nothing)
        For Each f In ClsEnumerados.Instancia.Formularios.OrderBy(Function(x) x.v_GrupoYFormulario)
            ' An item is checked when the role already has a formulario_rol row whose
            ' formulario_id is this form's id.
            clbFormularios.Items.Add(f, Cls.Rol.lst_FormularioRol.Exists(Function(fr) fr.formulario_id = f.id))
        Next
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If cbxRol.SelectedItem Is Nothing Then
            ErrorProvider1.SetError(cbxRol, "Indique el rol")
            Exit Sub
        End If
        Cls.IniciarTrn()
        Try
            ' Each item's check is compared with the role's rows. A checked item with no row
            ' inserts one, an unchecked item with a row deletes it, and unchanged items touch
            ' nothing, so saving twice adds no duplicate row.
            For i = 0 To clbFormularios.Items.Count - 1
                Dim f As formulario = clbFormularios.Items(i)
                Dim fr = Cls.Rol.lst_FormularioRol.Find(Function(x) x.formulario_id = f.id)
                If clbFormularios.GetItemChecked(i) AndAlso fr Is Nothing Then
                    Dim nuevo As New formulario_rol With {.rol_id = Cls.Rol.id, .formulario_id = f.id}
                    nuevo.Insert(Cls.getConn, Cls.gettrn)
                ElseIf Not clbFormularios.GetItemChecked(i) AndAlso fr IsNot Nothing Then
                    fr.Delete(Cls.getConn, Cls.gettrn)
                End If
            Next
            Cls.gettrn.Commit()
            MessageBox.Show(My.Resources.Resources.EXITO_GUARDAR, "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Cls.gettrn.Rollback()
            MessageBox.Show("Ha ocurrido un error." & vbCrLf & vbCrLf & ex.Message)
        End Try
        ' Both lists are set to Nothing after a commit and after a rollback, before
        ' CargarFormularios rebuilds the checks from Cls.Rol.lst_FormularioRol.
        ClsEnumerados.Instancia.Formularios_Roles = Nothing
        Cls.Rol.lst_FormularioRol = Nothing
        CargarFormularios()
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

End Class
