Imports System.Reflection

''' <summary>
''' The screens that give forms, roles and branches to a role, the authorization catalogue, the
''' projects, the version offer and the role pop-up, driven through their controls as a user would.
''' </summary>
Public Class PantallasRolTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    ''' <summary>
    ''' Every item's check is set from the predicate, so items it rejects are unchecked as well.
    ''' </summary>
    Private Shared Sub Marcar(clb As CheckedListBox, marcar As Func(Of Object, Boolean))
        For i = 0 To clb.Items.Count - 1
            clb.SetItemChecked(i, marcar(clb.Items(i)))
        Next
    End Sub

    <Fact>
    Public Sub FrmAdmForms_GuardaLosFormulariosMarcadosComoFilasDelRol()
        Try
            Using msj As New Mensajes(DialogResult.OK), frm As New FrmAdmForms
                frm.Show()
                ' Saving before a role is chosen only sets the error on cbxRol.
                frm.btnGuardar.PerformClick()
                Assert.Equal("Indique el rol", frm.ErrorProvider1.GetError(frm.cbxRol))

                ' CAJA has forms 7 and 16.
                frm.cbxRol.SelectedItem = frm.cbxRol.Items.Cast(Of rol).First(Function(r) r.id = 3)
                ' Form 1 is added, 7 kept and 16 dropped, so "1,7" shows the save replaces the
                ' role's rows with exactly the checked forms.
                Marcar(frm.clbFormularios, Function(f) {1, 7}.Contains(CType(f, formulario).id))
                frm.btnGuardar.PerformClick()
                ' Textos holds only the success text, so the first save showed no message box.
                Assert.Equal({"Los datos se guardaron con éxito."}, msj.Textos)
            End Using
            Assert.Equal("1,7", Consultar("SELECT GROUP_CONCAT(formulario_id ORDER BY formulario_id) FROM formulario_rol WHERE rol_id = 3"))
        Finally
            ' Restores CAJA's forms 7 and 16 whether or not the test passed.
            Consultar("DELETE FROM formulario_rol WHERE rol_id = 3; INSERT INTO formulario_rol (formulario_id, rol_id) VALUES (7, 3), (16, 3)")
        End Try
    End Sub

    <Fact>
    Public Sub FrmRolesSucursal_GuardaLoQueFrmCambiarRolSucursalOfrece()
        Dim adm = ClsEnumerados.Instancia.RolesTodos.Find(Function(r) r.id = 1)
        ' The form changes adicionales on role 1, so the old value is kept and written back in
        ' Finally.
        Dim antes = adm.adicionales
        Try
            Using frm As New FrmRolesSucursal(adm)
                ClsPermisos.loadForm(frm, False).Show()
                ' Role 1 is given roles 2 and 3 and branch 3 to offer.
                Marcar(frm.clbRoles, Function(r) {2, 3}.Contains(CType(r, rol).id))
                Marcar(frm.clbSucursales, Function(s) CType(s, sucursal).id = 3)
                frm.btnGuardar.PerformClick()
                Assert.Equal(DialogResult.OK, frm.DialogResult)
            End Using

            Dim usu = ClsEnumerados.Instancia.lst_Usuario.Find(Function(u) u.id = 2)
            ' The form opened for user 2 selects that user's row, and its lists offer only what
            ' role 1 was just given.
            Using msj As New Mensajes(DialogResult.Yes), frm As New FrmCambiarRolSucursal(usu, "ERP")
                frm.Show()
                Assert.Equal(2, CType(frm.dgvUsuario.CurrentRow.DataBoundItem, usuario).id)
                frm.FormulariosDelRolSucursalToolStripMenuItem.PerformClick()
                frm.AsignarSucursalToolStripMenuItem.PerformClick()
                Assert.Equal({"CAJA", "VENTAS"}, frm.CheckedListBoxRol.Items.Cast(Of rol).Select(Function(r) r.nombre))
                Assert.Equal({"Sucursal Centro"}, frm.CheckedListBoxSucursal.Items.Cast(Of sucursal).Select(Function(s) s.nombre))
            End Using
        Finally
            adm.adicionales = antes
            adm.Update(ClsVariablesSesion.Instancia.getConn, Nothing)
            ClsVariablesSesion.Instancia.Usuario.lst_UsuarioRol = Nothing
        End Try
    End Sub

    <Theory>
    <InlineData("btnActualizar", 0)>
    <InlineData("btnPosponer", 45)>
    <InlineData("btnOmitir", -1)>
    Public Sub FrmVersion_DevuelveEnTagLosMinutosDeLaOpcion(boton As String, minutos As Integer)
        Using frm As New FrmVersion(ClsVariablesSesion.Instancia, "1.0.17.16")
            frm.Show()
            ' The minutes are set to 45 in every case, yet only btnPosponer returns them;
            ' btnActualizar returns 0 and btnOmitir -1, all with OK.
            frm.nudMinutos.Value = 45
            CType(frm.Controls(boton), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Assert.Equal(minutos, frm.Tag)
        End Using
    End Sub

    <Fact>
    Public Sub FrmAutorizacion_CreaModificaYEliminaConSusUsuarios()
        Using msj As New Mensajes(DialogResult.Yes), frm As New FrmAutorizacion
            frm.Show()
            frm.btnNuevo.PerformClick()
            frm.btnGuardar.PerformClick()
            ' Saving a new record without a name sets the error on txtNombre and inserts nothing.
            Assert.Equal("Indique el nombre", frm.ErrorProvider1.GetError(frm.txtNombre))

            frm.txtNombre.Text = "PRUEBA PANTALLA"
            frm.txtDescripcion.Text = "Alta desde la pantalla"
            frm.btnGuardar.PerformClick()
            ' Looking up by name with activo = 1 shows the record was created active.
            Dim id = Consultar("SELECT id FROM autorizacion WHERE nombre = 'PRUEBA PANTALLA' AND activo = 1")
            Assert.NotNull(id)

            frm.btnModificar.PerformClick()
            frm.chkActivo.Checked = False
            frm.btnGuardar.PerformClick()
            Assert.Equal(0, Convert.ToInt32(Consultar("SELECT activo FROM autorizacion WHERE id = @p0", id)))

            ' A user is linked to the authorization first, so a total of 0 shows that deleting
            ' also removed the usuario_autorizado rows.
            Consultar("INSERT INTO usuario_autorizado (usuario_id, autorizado_id) VALUES (2, @p0)", id)
            frm.btnEliminar.PerformClick()
            Assert.Equal(0, Convert.ToInt32(Consultar("SELECT (SELECT COUNT(*) FROM autorizacion WHERE id = @p0) + (SELECT COUNT(*) FROM usuario_autorizado WHERE autorizado_id = @p0)", id)))
        End Using
    End Sub

    <Fact>
    Public Sub FrmProyectos_ListaLosProyectosPorNombre()
        Using frm As New FrmProyectos
            frm.Show()
            ' Rows are sorted by name, which is in the first column.
            Assert.Equal({"ERP Comercial", "modPermisos", "Tesorería"}, frm.dgvProyectos.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        End Using
    End Sub

    <Fact>
    Public Sub popUpRol_MuestraElRolYConfirmaSoloConAceptar()
        Dim rol = ClsEnumerados.Instancia.RolesTodos.Find(Function(r) r.id = 2)
        For Each boton In {"btnAceptar", "btnCancelar"}
            Using frm As New popUpRol(rol, True)
                ' ShowDialog blocks the test, so the button is clicked from the Shown event; only
                ' Aceptar returns OK, and the user list is filled either way.
                AddHandler frm.Shown, Sub() CType(frm.Controls(boton), Button).PerformClick()
                Assert.Equal(If(boton = "btnAceptar", DialogResult.OK, DialogResult.Cancel), frm.ShowDialog())
                Assert.Equal({"jperez - Pérez, Juan", "mgomez - Gómez, María"}, frm.lstUsuarios.Items.Cast(Of String))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub FrmRoles_MuestraYFiltraLosRolesConUnaFilaPosteriorActual()
        Using frm As New FrmRoles
            frm.Show()
            ' Making the last row current before filtering checks that the grid survives losing
            ' its current row.
            frm.dgvRol.CurrentCell = frm.dgvRol.Rows(frm.dgvRol.Rows.Count - 1).Cells(0)
            frm.txtBuscar.Text = "caja"
            Assert.Equal({"ADMINISTRADOR", "CAJA"}, frm.dgvRol.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(frm.nombreRolCol.Index).Value)))
        End Using
    End Sub

    <Fact>
    Public Sub frmUsuarioRolForm_PasaAUnUsuarioConMenosRolesDesdeUnaFilaPosterior()
        Using frm As New frmUsuarioRolForm(ClsVariablesSesion.Instancia)
            frm.Show()
            Dim fila = Function(login As String) frm.dgvUsuario.Rows.Cast(Of DataGridViewRow).First(Function(r) CType(r.DataBoundItem, usuario).usuario = login)
            frm.dgvUsuario.CurrentCell = fila("mgomez").Cells(0)
            ' The role grid's second row is made current for mgomez; switching to jperez, who has
            ' only VENTAS, must reload the role grid to one row even though that current row no
            ' longer exists.
            frm.dgvRol.CurrentCell = frm.dgvRol.Rows(1).Cells(0)
            frm.dgvUsuario.CurrentCell = fila("jperez").Cells(0)
            Assert.Equal({"VENTAS"}, frm.dgvRol.Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, rol).nombre))
        End Using
    End Sub

End Class

''' <summary>Answers every message box shown while it lives, and keeps their texts.</summary>
Public Class Mensajes : Implements IDisposable

    ''' <summary>
    ''' Texts of the answered boxes, in the order the timer found them.
    ''' </summary>
    Public ReadOnly Textos As New List(Of String)
    ''' <summary>
    ''' This WinForms timer ticks on the UI thread, which keeps pumping messages while a modal box
    ''' is open, so the box can be found and answered.
    ''' </summary>
    Private WithEvents tmr As New Timer With {.Interval = 100, .Enabled = True}
    Private ReadOnly respuesta As DialogResult

    Public Sub New(respuesta As DialogResult)
        Me.respuesta = respuesta
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        ' Only open forms whose type name is MessageBoxForm are answered; ToList takes a snapshot
        ' because setting DialogResult closes the form while OpenForms is being read.
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType.Name = "MessageBoxForm").ToList
            ' The box text is read by reflection from its non-public field msgbox_text.
            Textos.Add(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
            f.DialogResult = respuesta
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing stops the timer, so boxes shown after the Using block are no longer answered.
        tmr.Dispose()
    End Sub

End Class
