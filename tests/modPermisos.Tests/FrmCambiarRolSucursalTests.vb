''' <summary>
''' Drives FrmCambiarRolSucursal through its controls over a live connection opened in the
''' constructor. Each test filters the user grid by typing a login into txtUsuarios, opens the role
''' or branch list from its menu item, checks items, and saves while a Mensajes instance answers Yes
''' to every confirmation. The assertions read usuario_rol and usuario_sucursal back with
''' GROUP_CONCAT ordered by id, so a result like "2,3,4" shows both the added row and the rows that
''' were already there. Each Finally block closes the form and deletes only the rows the test could
''' have added, which leaves the shared database as it was for the other tests.
''' </summary>
Public Class FrmCambiarRolSucursalTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub Guardar_AgregaElRolMarcadoConservaLosQueTeniaYDejaElLog()
        Dim f As New FrmCambiarRolSucursal
        f.Show()
        Try
            ' Making the last row current before filtering checks that the grid keeps working when
            ' the current row disappears; after filtering by mgomez only one row is left.
            f.dgvUsuario.CurrentCell = f.dgvUsuario.Rows(f.dgvUsuario.Rows.Count - 1).Cells(0)
            f.txtUsuarios.Text = "mgomez"
            Assert.Equal(1, f.dgvUsuario.Rows.Count)

            f.FormulariosDelRolSucursalToolStripMenuItem.PerformClick()
            Dim i = f.CheckedListBoxRol.Items.Cast(Of rol).ToList.FindIndex(Function(r) r.nombre = "GERENCIA")
            f.CheckedListBoxRol.SetItemChecked(i, True)
            Using m As New Mensajes(DialogResult.Yes)
                f.btnGuardar.PerformClick()
            End Using
            ' The cleanup removes only role 4, so roles 2 and 3 were already held; "2,3,4" shows
            ' GERENCIA was added and nothing was removed.
            Assert.Equal("2,3,4", Consultar("SELECT GROUP_CONCAT(rol_id ORDER BY rol_id) FROM usuario_rol WHERE usuario_id = 3"))
            ' The log row stores the user id as text in clave, and its text must name the added
            ' role.
            Assert.Equal(1L, Consultar("SELECT COUNT(*) FROM log l JOIN log_categoria c ON c.id = l.log_categoria_id WHERE c.descripcion = 'CAMBIO DE ROL Y SUCURSAL' AND l.clave = '3' AND l.log LIKE '%GERENCIA%'"))
        Finally
            f.Close()
            Consultar("DELETE FROM usuario_rol WHERE usuario_id = 3 AND rol_id = 4")
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_SoloAgregaLasSucursalesMarcadasParaEseUsuario()
        Dim f As New FrmCambiarRolSucursal
        f.Show()
        Try
            f.txtUsuarios.Text = "jperez"
            f.AsignarSucursalToolStripMenuItem.PerformClick()
            f.CheckedListBoxSucursal.SetItemChecked(f.CheckedListBoxSucursal.Items.Cast(Of sucursal).ToList.FindIndex(Function(s) s.nombre = "Casa Central"), True)
            Using m As New Mensajes(DialogResult.Yes)
                f.btnGuardar.PerformClick()
                ' The branch list is reopened for mgomez and saved without new marks, so the Casa
                ' Central check made for jperez must not carry over to her.
                f.txtUsuarios.Text = "mgomez"
                f.AsignarSucursalToolStripMenuItem.PerformClick()
                f.btnGuardar.PerformClick()
            End Using
            ' User 2 gains branch 1 beside the branch 3 it already had, while user 3 keeps only
            ' branch 3.
            Assert.Equal("1,3", Consultar("SELECT GROUP_CONCAT(sucursal_id ORDER BY sucursal_id) FROM usuario_sucursal WHERE usuario_id = 2"))
            Assert.Equal("3", Consultar("SELECT GROUP_CONCAT(sucursal_id) FROM usuario_sucursal WHERE usuario_id = 3"))
        Finally
            f.Close()
            Consultar("DELETE FROM usuario_sucursal WHERE usuario_id IN (2, 3) AND sucursal_id = 1")
        End Try
    End Sub

    <Fact>
    Public Sub Guardar_ConservaLasSucursalesYRolesQueNoPuedeAsignar()
        ' Gives user 3 a branch (4) and a role (9, AUDITOR) that the form is expected not to
        ' offer, so a save must leave them untouched.
        Consultar("INSERT INTO usuario_sucursal (usuario_id, sucursal_id) VALUES (3, 4); INSERT INTO rol (id, nombre) VALUES (9, 'AUDITOR'); INSERT INTO usuario_rol (usuario_id, rol_id) VALUES (3, 9)")
        Dim f As New FrmCambiarRolSucursal
        f.Show()
        Try
            f.txtUsuarios.Text = "mgomez"
            f.AsignarSucursalToolStripMenuItem.PerformClick()
            ' Both lists are opened but nothing new is checked, so the save writes back only what
            ' the lists show.
            f.FormulariosDelRolSucursalToolStripMenuItem.PerformClick()
            Using m As New Mensajes(DialogResult.Yes)
                f.btnGuardar.PerformClick()
            End Using
            Assert.Equal("3,4", Consultar("SELECT GROUP_CONCAT(sucursal_id ORDER BY sucursal_id) FROM usuario_sucursal WHERE usuario_id = 3"))
            Assert.Equal("2,3,9", Consultar("SELECT GROUP_CONCAT(rol_id ORDER BY rol_id) FROM usuario_rol WHERE usuario_id = 3"))
        Finally
            f.Close()
            Consultar("DELETE FROM usuario_sucursal WHERE usuario_id = 3 AND sucursal_id = 4; DELETE FROM rol WHERE id = 9; DELETE FROM usuario_rol WHERE rol_id = 9")
        End Try
    End Sub

End Class
