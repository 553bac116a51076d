''' <summary>
''' Checks parameter saving at two levels. ClsSettings.SaveParametro inserts a new parameter inside
''' a transaction that the test commits, then replaces the cached parameter list with a new one that
''' includes it. FrmParametroTests drives FrmParametro through searching, creating, rejecting a
''' repeated name and deleting after a confirmation.
''' </summary>
Public Class ParametroTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub SaveParametro_GuardaElParametroNuevoYRefrescaLaLista()
        Dim cls As New ClsSettings
        ' The old list reference is kept to prove SaveParametro assigns a new list rather than
        ' adding to this one.
        Dim antes = ClsEnumerados.Instancia.lst_Parametros
        With cls.Parametro
            .nombre = "PRUEBA GUARDAR"
            .valor = "7"
            .aplicable = "REPORTES"
            ' EstadoFila "N" marks the row as new, so it is inserted.
            .EstadoFila = "N"c
        End With
        cls.IniciarTrn()
        cls.SaveParametro()
        cls.gettrn.Commit()

        Assert.Equal("7", Consultar("SELECT valor FROM parametro WHERE nombre = @p0", "PRUEBA GUARDAR"))
        Assert.NotSame(antes, ClsEnumerados.Instancia.lst_Parametros)
        Assert.True(ClsEnumerados.Instancia.lst_Parametros.Exists(Function(p) p.nombre = "PRUEBA GUARDAR"))
    End Sub

End Class

Public Class FrmParametroTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub FrmParametro_BuscaCreaRechazaElNombreRepetidoYEliminaConAutorizacion()
        Dim f As New FrmParametro("MARCACION | REPORTES")
        f.Show()
        Try
            ' The last row is made current before filtering; "tolerancia marcacion" then matches
            ' two parameters, and "zzzz" matches none and also clears the detail boxes.
            f.dgvParametros.CurrentCell = f.dgvParametros.Rows(f.dgvParametros.Rows.Count - 1).Cells(0)
            f.txtBuscar.Text = "tolerancia marcacion"
            Assert.Equal(2, f.dgvParametros.Rows.Count)
            f.txtBuscar.Text = "zzzz"
            Assert.Equal(0, f.dgvParametros.Rows.Count)
            Assert.Equal("", f.txtNombre.Text)
            f.txtBuscar.Text = ""

            f.btnNuevo.PerformClick()
            Assert.Equal("", f.txtAdicionales.Text)
            f.txtNombre.Text = "PRUEBA PANTALLA"
            f.txtValor.Text = "3"
            f.btnGuardar.PerformClick()
            ' The new parameter takes its aplicable value from the form's constructor argument.
            Assert.Equal("MARCACION | REPORTES", Consultar("SELECT aplicable FROM parametro WHERE nombre = @p0 AND valor = '3'", "PRUEBA PANTALLA"))

            f.btnNuevo.PerformClick()
            f.txtNombre.Text = "PRUEBA PANTALLA"
            f.btnGuardar.PerformClick()
            ' The repeated name is stopped by validation, so only one row exists; Cancelar then
            ' leaves edit mode.
            Assert.Equal("Ya existe un parámetro con este nombre. Intente con otro.", f.ErrorProvider1.GetError(f.txtNombre))
            Assert.Equal(1L, Consultar("SELECT COUNT(*) FROM parametro WHERE nombre = @p0", "PRUEBA PANTALLA"))
            f.btnCancelar.PerformClick()

            f.dgvParametros.CurrentCell = f.dgvParametros.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem.nombre = "PRUEBA PANTALLA").Cells(0)
            ' Delete is enabled because the session user holds the authorization to delete.
            Assert.True(f.btnEliminar.Enabled)
            Using m As New Mensajes(DialogResult.Yes)
                f.btnEliminar.PerformClick()
            End Using
            Assert.Equal(0L, Consultar("SELECT COUNT(*) FROM parametro WHERE nombre = @p0", "PRUEBA PANTALLA"))
        Finally
            f.Close()
        End Try
    End Sub

End Class
