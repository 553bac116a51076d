' Lets the session user change which branches and roles another active user holds, limited to what
' the session user's own roles allow them to grant. The grid lists active users, filtered by the
' search box. Selecting a row loads that user into cls.Usuario and empties both checked lists; the
' context menu then fills each list, pre-checked where the edited user already has the item.
' ItemCheck marks items "N" or "D", and btnGuardar_Click turns the marks into deletes and inserts
' in one transaction, writes a log row and clears the shared caches. FlagCambios, set when either
' list is opened, drives the discard prompts on row change and on close, and Option Compare Text
' makes string = comparisons here case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports modEntities
Imports modEstilos
Imports modFunciones.FuncUtiles
Public Class FrmCambiarRolSucursal
    Private bgsUsuario As New BindingSource
    Private cls As New ClsPermisos
    ''' <summary>
    ''' True from the moment either context-menu list is filled, even if nothing is then checked;
    ''' reset by borrarListBox and after a save.
    ''' </summary>
    Private FlagCambios As Boolean = False

    Private Sub FrmCambiarRolSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        ' Same active-only, ApeyNom-ordered list that the search box restores when emptied.
        bgsUsuario.DataSource = ClsEnumerados.Instancia.lst_Usuario.Where(Function(user) user.activo).OrderBy(Function(u) u.ApeyNom).ToList
        dgvUsuario.DataSource = bgsUsuario

        ' Lists hold whole sucursal and rol objects, so ItemCheck and save can cast items back and
        ' read id and EstadoFila.
        CheckedListBoxSucursal.DisplayMember = "nombre"
        CheckedListBoxSucursal.ValueMember = "id"
        CheckedListBoxRol.DisplayMember = "nombre"
        CheckedListBoxRol.ValueMember = "id"
    End Sub

    ' User busca por usuario o nombre apellido
    Private Sub txtUsuarios_TextChanged(sender As Object, e As EventArgs) Handles txtUsuarios.TextChanged
        ' Any non-empty text, including spaces, goes through ContienePalabras, which matches
        ' against the login and the full name together.
        ' Back to the first row first: Mono's grid fails on a shorter list with a later row current.
        bgsUsuario.Position = 0
        If txtUsuarios.Text.Length > 0 Then

            bgsUsuario.DataSource = ClsEnumerados.Instancia.lst_Usuario.Where(Function(u) ContienePalabras(u.usuario & " " & u.ApeyNom, txtUsuarios.Text) And u.activo).OrderBy(Function(u) u.ApeyNom).ToList
        Else
            ' Empty search restores the full active list, as on Load.
            bgsUsuario.DataSource = ClsEnumerados.Instancia.lst_Usuario.Where(Function(u) u.activo).OrderBy(Function(u) u.ApeyNom).ToList

        End If

    End Sub

    Private Sub cargarUsuario()
        ' Lists are emptied first, so a previous user's checks never carry over. If no bound row
        ' is current, cls.Usuario keeps the earlier user while the lists stay empty.
        borrarListBox()
        If dgvUsuario.CurrentRow IsNot Nothing AndAlso dgvUsuario.CurrentRow.DataBoundItem IsNot Nothing Then
            cls.Usuario = dgvUsuario.CurrentRow.DataBoundItem

        End If
    End Sub

    Private Sub borrarListBox()
        CheckedListBoxRol.Items.Clear()
        CheckedListBoxSucursal.Items.Clear()

        FlagCambios = False
    End Sub

    Private Sub dgvUsuario_SelectionChanged(sender As Object, e As EventArgs) Handles dgvUsuario.SelectionChanged
        Dim msg As String = "Los cambios realizados en el usuario " & cls.Usuario.ApeyNom & " se perderán si no guarda, desea continuar? "
        ' Answering No leaves cls.Usuario and the lists on the earlier user even though the grid
        ' now shows another row; a save still acts on cls.Usuario.
        If FlagCambios Then
            If MessageBox.Show(msg, "* Advertencia ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                cargarUsuario()

            End If
        Else
            cargarUsuario()
        End If

    End Sub

    Private Sub AsignarSucursalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarSucursalToolStripMenuItem.Click


        FlagCambios = True

        CheckedListBoxSucursal.Items.Clear()

        Dim lst_rol As List(Of rol) = ObtenerListadoRolUsuarioActual()
        Dim lst_sucursal As List(Of sucursal) = obtenerListadoSucursalUsuarioActual()

        ' Offered branches are the session user's own branches whose id, as text, appears among
        ' the "administrarSucursales" values of any of the session user's roles. For example, with
        ' own branches 3 and 7 and values {"7","9"}, only 7 is listed.
        Dim lst_suc As List(Of String) = listadoSucursalesPuedeAsignar(lst_rol)

        'Verifica si el usuario tiene asignada la sucursal del listado del roles que puede asignar

        For Each suc In lst_sucursal.Where(Function(x) lst_suc.Any(Function(s) s = x.id.ToString)).ToList
            Dim asignado As Boolean = cls.Usuario.lst_UsuarioSucursal.Any(Function(x) x.sucursal_id = suc.id)
            ' The branches are the session's own objects: a mark left by another user is cleared,
            ' and adding the item checked marks it "N" through ItemCheck.
            suc.EstadoFila = " "c
            CheckedListBoxSucursal.Items.Add(suc, asignado)
        Next

    End Sub

    Private Sub FormulariosDelRolSucursalToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles FormulariosDelRolSucursalToolStripMenuItem.Click
        'cargo todos los roles que el usuario actual puede asignar
        FlagCambios = True

        CheckedListBoxRol.Items.Clear()

        Dim lst_rol As List(Of rol) = ObtenerListadoRolUsuarioActual()

        ' Roles come only from "administrarRoles" values, not from the session user's own roles;
        ' the edited user's roles outside this set are never listed and so never touched by save.
        Dim lst_rolesAsignacion As List(Of rol) = listadoRolesPuedeAsignar(lst_rol)

        For Each rol_u In lst_rolesAsignacion
            ' A checked add raises ItemCheck and marks the role "N"; roles added unchecked keep
            ' whatever EstadoFila FillByrol left.
            Dim asignado As Boolean = cls.Usuario.lst_UsuarioRol.Any(Function(x) x.rol_id = rol_u.id)


            CheckedListBoxRol.Items.Add(rol_u, asignado)
        Next
    End Sub

    ''' <summary>
    ''' Values from all roles are concatenated without de-duplication; callers only test membership
    ''' with Any, so repeats are harmless.
    ''' </summary>
    Private Shared Function listadoSucursalesPuedeAsignar(lst_rol As List(Of rol)) As List(Of String)
        Dim lst_sucursales_puedeAsignar As New List(Of String)

        For Each rolItem In lst_rol
            lst_sucursales_puedeAsignar.AddRange(rolItem.getAdicionales("administrarSucursales"))

        Next

        Return lst_sucursales_puedeAsignar
    End Function

    Private Shared Function listadoRolesPuedeAsignar(lst_rol As List(Of rol)) As List(Of rol)

        Dim lst_listadoRol As New List(Of rol)
        Dim lst_adicionales_rolasSuperiores As New List(Of String)

        For Each rolItem In lst_rol
            ' Each role may contribute several ids; all are gathered before any role is loaded.
            lst_adicionales_rolasSuperiores.AddRange(rolItem.getAdicionales("administrarRoles"))
        Next

        'asumo que pueden tener varios adicionales administrarRoles, calado
        For Each item In lst_adicionales_rolasSuperiores
            Dim nuevoRol As New rol
            ' Empty entries are skipped. A non-numeric entry makes Integer.Parse throw. No
            ' de-duplication is done, so an id given by two roles is loaded and listed twice.
            If Not String.IsNullOrEmpty(item) Then
                nuevoRol.FillByrol(Integer.Parse(item), ClsVariablesSesion.Instancia.getConn)
                lst_listadoRol.Add(nuevoRol)

            End If

        Next

        Return lst_listadoRol
    End Function

    ''' <summary>
    ''' Reads the session user, not the edited one; AsignarSucursal uses it to bound what can be
    ''' granted.
    ''' </summary>
    Private Shared Function obtenerListadoSucursalUsuarioActual() As List(Of sucursal)
        Dim lst_rol As New List(Of sucursal)
        For Each item In ClsVariablesSesion.Instancia.Usuario.lst_UsuarioSucursal
            lst_rol.Add(item.Sucursal)

        Next
        Return lst_rol
    End Function

    Private Shared Function ObtenerListadoRolUsuarioActual() As List(Of rol)
        Dim lst_rol As New List(Of rol)
        For Each item In ClsVariablesSesion.Instancia.Usuario.lst_UsuarioRol
            lst_rol.Add(item.Rol)

        Next
        Return lst_rol
    End Function

    Private Sub CheckedListBoxSucursal_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBoxSucursal.ItemCheck
        Dim clb As CheckedListBox = sender
        ' Checked means the link must exist after save, whether it is new or already held: save
        ' deletes the listed links and re-inserts every "N".
        If e.NewValue = CheckState.Checked Then 'el usuario eligio agregar el item
            CType(clb.Items(e.Index), sucursal).EstadoFila = "N"c


        Else 'El usuario decidio quitar el item del listado
            ' "D" has no handling of its own in save; any item not marked "N" is simply not
            ' re-inserted after the delete.
            CType(clb.Items(e.Index), sucursal).EstadoFila = "D"c


        End If
    End Sub

    Private Sub CheckedListBoxRol_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBoxRol.ItemCheck
        Dim clb As CheckedListBox
        clb = CType(sender, CheckedListBox)
        If e.NewValue = CheckState.Checked Then 'el usuario eligio agregar el item
            CType(clb.Items(e.Index), rol).EstadoFila = "N"c


        Else 'El usuario decidio quitar el item del listado
            CType(clb.Items(e.Index), rol).EstadoFila = "D"c


        End If
    End Sub

    Private Sub cmsRol_Opening(sender As Object, e As CancelEventArgs) Handles cmsRol.Opening
        ' Disabling the menu when no bound row is current keeps the list fills from reading a
        ' missing cls.Usuario.
        cmsRol.Enabled = (dgvUsuario.CurrentRow IsNot Nothing AndAlso dgvUsuario.CurrentRow.DataBoundItem IsNot Nothing)
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim lst_sucursales As New List(Of String)
        Dim lst_roles As New List(Of String)

        Dim flag_sucursales_nuevas As New List(Of String)
        Dim flag_roles_nuevos As New List(Of String)

        Dim flag_cambios As Boolean = False
        'Pregunto al usuario si realmente desea modificar las asignaciones

        Dim msg As String = "Ud. modificó el Rol y la Sucursal asociadas al usuario " & cls.Usuario.ApeyNom & vbCrLf & "¿Está seguro? "

        If MessageBox.Show(msg, "* Advertencia ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            cls.IniciarTrn()
            Try
                ' Old branch names are read before any delete, for the log's "tenia" part.
                For Each u In usuario_sucursal.FillListByUsuario(cls.Usuario.id, ClsVariablesSesion.Instancia.getConn)

                    lst_sucursales.Add(u.Sucursal.nombre)

                Next
                Dim borrados_sucA As Boolean = True


                ' If the branch list was never opened it is empty, this loop body never runs and
                ' the user's branch links are left untouched; the same holds for roles below.
                For Each suc As sucursal In CheckedListBoxSucursal.Items
                    ' Deletion runs once, on the first item, and only for links whose branch is in
                    ' the list; branches the session user cannot grant are kept.
                    If borrados_sucA Then
                        'borro las sucursales del listado; las que no puede asignar quedan
                        For Each u In usuario_sucursal.FillListByUsuario(cls.Usuario.id, ClsVariablesSesion.Instancia.getConn).Where(Function(x) CheckedListBoxSucursal.Items.Cast(Of sucursal).Any(Function(s) s.id = x.sucursal_id))
                            u.Delete(ClsVariablesSesion.Instancia.getConn, cls.gettrn)
                        Next
                        borrados_sucA = False
                    End If


                    ' Built for every item but written only when marked "N".
                    Dim us As New usuario_sucursal
                    us.sucursal_id = suc.id
                    us.usuario_id = cls.Usuario.id


                    'Si es nueva la sucursal ( EstadoFila = 'N') se agrega al listado

                    If suc.EstadoFila = "N" Then

                        us.InsertUpdate(ClsVariablesSesion.Instancia.getConn, cls.gettrn)

                        flag_sucursales_nuevas.Add(us.Sucursal.nombre)

                    End If


                Next

                ' Old role names are read before deletion, for the log.
                For Each u In usuario_rol.FillListByUsuario(cls.Usuario.id, ClsVariablesSesion.Instancia.getConn)

                    lst_roles.Add(u.Rol.nombre)

                Next
                Dim borrados_rolA As Boolean = True
                For Each rolItem As rol In CheckedListBoxRol.Items
                    ' Same single pass as for branches: only links to roles shown in the list are
                    ' removed.
                    If borrados_rolA Then
                        'borro los roles del listado; los que no puede asignar quedan
                        For Each u In usuario_rol.FillListByUsuario(cls.Usuario.id, ClsVariablesSesion.Instancia.getConn).Where(Function(x) CheckedListBoxRol.Items.Cast(Of rol).Any(Function(r) r.id = x.rol_id))

                            u.Delete(ClsVariablesSesion.Instancia.getConn, cls.gettrn)
                        Next
                        borrados_rolA = False
                    End If

                    Dim ur As New usuario_rol
                    ur.rol_id = rolItem.id
                    ur.usuario_id = cls.Usuario.id


                    'Si es nuevo el rol ( EstadoFila = 'N') se agrega al listado

                    If rolItem.EstadoFila = "N" Then

                        ur.InsertUpdate(ClsVariablesSesion.Instancia.getConn, cls.gettrn)

                        flag_roles_nuevos.Add(ur.Rol.nombre)

                    End If


                Next

                ' Set once both link loops finish, so a failure while building or inserting the
                ' log still rolls back yet leads to the cache reset below.
                flag_cambios = True

                Dim log_mensaje As String = "El usuario " & cls.Usuario.AyN.ToUpper & " tenia lo siguiente"

                If lst_sucursales.Count > 0 Then
                    ' Sections read "tenia" (before), then new branches and roles; each falls back
                    ' to a fixed text when its list is empty.
                    log_mensaje &= (", en sucursales: " & concatenarNombres(lst_sucursales) & vbCrLf).ToString
                Else
                    log_mensaje &= ", en sucursales: NO TENIA SUCURSALES ASIGNADAS," & vbCrLf
                End If

                If lst_roles.Count > 0 Then
                    log_mensaje &= "en roles:  " & concatenarNombres(lst_roles) & vbCrLf
                Else
                    log_mensaje &= "en roles:  NO TENIA ROLES ASIGNADOS," & vbCrLf
                End If

                If flag_sucursales_nuevas.Count > 0 Then
                    log_mensaje &= "  sucursales nuevas:  " & concatenarNombres(flag_sucursales_nuevas) & vbCrLf
                Else
                    log_mensaje &= " sucursales nuevas:  NO SE ASIGNO," & vbCrLf
                End If

                If flag_roles_nuevos.Count > 0 Then
                    log_mensaje &= " roles nuevos:  " & concatenarNombres(flag_roles_nuevos) & vbCrLf

                Else
                    log_mensaje &= " roles nuevos:  NO SE ASIGNO,"
                End If
                log_mensaje &= " por el usuario " & ClsVariablesSesion.Instancia.Usuario.AyN.ToUpper


                'INSERTO EN EL LOG el cambio de rol
                'CARGAMOS CATEGORIA PARA EL LOG
                Dim nuevo_log As New log
                With nuevo_log
                    ' clave is the edited user; usuario_id below is the session user who made the
                    ' change.
                    .clave = cls.Usuario.id
                    .fechahora = cls.FechaHora

                    ' The category is matched by description, case-insensitively under Option
                    ' Compare Text; if absent it is created inside the same transaction, so a
                    ' rollback also discards it.
                    If ClsEnumerados.Instancia.lstLogCategoria.Find(Function(x) x.descripcion = "CAMBIO DE ROL Y SUCURSAL") IsNot Nothing Then
                        .log_categoria_id = ClsEnumerados.Instancia.lstLogCategoria.Find(Function(x) x.descripcion = "CAMBIO DE ROL Y SUCURSAL").id
                    Else

                        Dim nuevo_cate As New log_categoria
                        nuevo_cate.descripcion = "CAMBIO DE ROL Y SUCURSAL"
                        ' The value returned by Insert is used as the new category id.
                        .log_categoria_id = nuevo_cate.Insert(ClsVariablesSesion.Instancia.getConn, cls.gettrn)

                    End If

                    .log = log_mensaje
                    ' Fixed table name, used even though branch links were changed too.
                    .tabla = "usuario_rol"

                    .usuario_id = ClsVariablesSesion.Instancia.Usuario.id

                    .Insert(ClsVariablesSesion.Instancia.getConn, cls.gettrn)
                End With

                'Si llego hasta aqui, todo salio bien!
                cls.gettrn.Commit()
                ' Reached only after Commit; any exception from the deletes, inserts or log jumps
                ' to Rollback instead.
                MessageBox.Show(My.Resources.Resources.EXITO_GUARDAR, "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                cls.gettrn.Rollback()
                MessageBox.Show("Ha ocurrido un error." & vbCrLf & vbCrLf & ex.Message)
            End Try

            ' Cleared cached lists drop stale user, branch and role data held by ClsEnumerados for
            ' other screens.
            If flag_cambios Then
                'REFRESCAR ENUMERADO USUARIO SUCURSAL

                ClsEnumerados.Instancia.lst_Usuario_Sucursal = Nothing
                ClsEnumerados.Instancia.Usuario_Roles = Nothing
                ClsEnumerados.Instancia.lst_Usuario = Nothing
                ' Read again, so a log category created by this save is found by the next one.
                ClsEnumerados.Instancia.lstLogCategoria = Nothing

                FlagCambios = False

                CheckedListBoxSucursal.Items.Clear()
                CheckedListBoxRol.Items.Clear()
                ' Clear raises TextChanged only when there was text; the explicit call refreshes
                ' the grid from the reset cache in the empty case too.
                txtUsuarios.Clear()
                txtUsuarios_TextChanged(Nothing, Nothing)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds in reverse order with a trailing comma: for {"a","b"}, t goes "" → "A," → "B,A,".
    ''' </summary>
    Private Function concatenarNombres(list As List(Of String)) As String
        Dim t As String = ""
        For Each item In list
            t = item.ToUpper & "," & t

        Next

        Return t
    End Function

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click

        Me.Close()

    End Sub

    Private Sub FrmCambiarRolSucursal_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        Dim msg As String = "Los cambios realizados en el usuario " & cls.Usuario.ApeyNom & " se perderán si no guarda, desea continuar? "
        If FlagCambios Then
            ' Only Yes lets the form close; No cancels the close and keeps the unsaved checks.
            If Not MessageBox.Show(msg, "* Advertencia ", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                e.Cancel = True

            End If
        End If

    End Sub

End Class
