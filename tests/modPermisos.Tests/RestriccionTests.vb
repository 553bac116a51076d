''' <summary>
''' Tests that saving a role restriction rewrites its lines and changes which form sections count as
''' restricted, and that the restriction form brings back a removed line on cancel. Each test
''' constructor connects the shared session, and the tests rely on rows already in the test
''' database: restrictions 1 and 3, and role 1 as the session user's role.
''' </summary>
Public Class RestriccionTests

    Public Sub New()
        ' Conectar returns early once DbPass is set, so every test reuses the one session
        ' connection.
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub PreservarRolRestriccion_ReescribeLasLineasYRestringeLaSeccion()
        Dim cls As New ClsRestriccion
        Dim r = cls.RolRestriccion
        With r
            .rol_id = 1 : .nombre = "Administrador sin guardar" : .observaciones = "" : .EstadoFila = "N"c
            ' One line restricts section 4 from the enumerated list, and the other restricts
            ' supplier category 2.
            .lstRolRestriccionLinea.Add(New rol_restriccion_linea With {.Rol_restriccion_seccion = ClsEnumerados.Instancia.lst_RolRestriccionSeccion.Find(Function(s) s.id = 4)})
            .lstRolRestriccionLinea.Add(New rol_restriccion_linea With {.proveedor_categoria_id = 2})
        End With
        ' The save runs inside the transaction opened here and is committed through gettrn.
        cls.IniciarTrn()
        cls.PreservarRolRestriccion()
        cls.gettrn.Commit()

        Assert.Equal(2L, CLng(Consultar("SELECT COUNT(*) FROM rol_restriccion_linea WHERE rol_restriccion_id = @p0", r.id)))
        Assert.True(ClsRestriccion.SeccionRestringida("FrmCambiarRolSucursal", "btnGuardar"))
        ' Restricted for VENTAS only, not for the session user's ADMINISTRADOR role.
        Assert.False(ClsRestriccion.SeccionRestringida("FrmParametro", "btnEliminar"))

        ' The section-4 line is dropped before the second save, which is marked as an update.
        r.lstRolRestriccionLinea.RemoveAt(0)
        r.EstadoFila = "U"c
        cls.RolRestriccion = r
        cls.IniciarTrn()
        cls.PreservarRolRestriccion()
        cls.gettrn.Commit()

        ' A sum of 2 shows the lines were replaced: if they had been appended, the two category-2
        ' lines would sum to 4.
        Assert.Equal(2, CInt(Consultar("SELECT SUM(proveedor_categoria_id) FROM rol_restriccion_linea WHERE rol_restriccion_id = @p0", r.id)))
        Assert.Equal("Prov.: Alimentos", ClsEnumerados.Instancia.lst_RolRestriccion.Find(Function(x) x.id = r.id).v_Restriccion)
        Assert.False(ClsRestriccion.SeccionRestringida("FrmCambiarRolSucursal", "btnGuardar"))
    End Sub

    <Fact>
    Public Sub FrmRolRestriccion_CancelarDevuelveLaLineaQuitada()
        Dim f As New FrmRolRestriccion
        f.Show()
        Try
            Dim fila = f.dgvRolRestriccion.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem.id = 1)
            f.dgvRolRestriccion.CurrentCell = fila.Cells(0)
            f.btnModificar.PerformClick()
            f.dgvRestriccionLinea.CurrentCell = f.dgvRestriccionLinea.Rows(2).Cells(0)
            Using m As New Mensajes(DialogResult.Yes)
                f.QuitarToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal(2, f.dgvRestriccionLinea.Rows.Count)
            f.btnCancelar.PerformClick()
            ' Cancel undoes the removal, taking the grid from 2 rows back to 3.
            Assert.Equal(3, f.dgvRestriccionLinea.Rows.Count)
            f.btnModificar.PerformClick()
            f.btnGuardar.PerformClick()
            Assert.Equal(3L, Consultar("SELECT COUNT(*) FROM rol_restriccion_linea WHERE rol_restriccion_id = 1"))

            ' A restriction with fewer lines, while a later line is current.
            f.dgvRestriccionLinea.CurrentCell = f.dgvRestriccionLinea.Rows(2).Cells(0)
            ' Restriction 3 has only one line, so row index 2 no longer exists once the line grid
            ' rebinds.
            f.dgvRolRestriccion.CurrentCell = f.dgvRolRestriccion.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem.id = 3).Cells(0)
            Assert.Equal(1, f.dgvRestriccionLinea.Rows.Count)

            ' A new restriction has no line to remove: Quitar asks nothing.
            f.btnNuevo.PerformClick()
            Using m As New Mensajes(DialogResult.Yes)
                f.QuitarToolStripMenuItem.PerformClick()
                Assert.Empty(m.Textos)
            End Using
        Finally
            ' The form is closed even when an assertion fails.
            f.Close()
        End Try
    End Sub

End Class
