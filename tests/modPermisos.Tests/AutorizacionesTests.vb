''' <summary>
''' Checks authorizations against the database opened by Sesion.Conectar, which the constructor
''' calls again for every test. One test grants and removes a user's authorization through
''' ClsAutorizaciones, and the others drive FrmUsuariosAutorizados and FrmTransferirAutorizaciones
''' through their controls. Saving follows one order: the row's EstadoFila is set ('N' inserts a row
''' and 'D' removes it, as the counts show), IniciarTrn opens the transaction,
''' PersistirUsuarioAutorizado writes, and the test commits through gettrn. Results are read back as
''' SQL counts with Consultar. Message boxes raised inside a Mensajes block get the DialogResult
''' passed to it.
''' </summary>
Public Class AutorizacionesTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub ClsAutorizaciones_OtorgarYQuitarQuedanGuardados()
        Dim cls As New ClsAutorizaciones
        cls.CargarAutorizaciones("CERRAR CAJA")
        cls.Autorizacion = cls.lstAutorizacion.Single
        ' The With below sets fields right after Nothing is assigned, so the test depends on
        ' UsuarioAutorizado yielding a fresh object at that point.
        cls.UsuarioAutorizado = Nothing
        With cls.UsuarioAutorizado
            .Usuario = ClsEnumerados.Instancia.lst_Usuario.Find(Function(u) u.id = 5)
            .Autorizacion = cls.Autorizacion
            .EstadoFila = "N"c
        End With
        cls.IniciarTrn()
        cls.PersistirUsuarioAutorizado()
        cls.gettrn.Commit()
        ' This count pins the granted row: user 5, authorization 4 and the vencimiento stored when
        ' none was chosen. That same row is later reported with v_vencimiento "Permanente".
        Const sql = "SELECT COUNT(*) FROM usuario_autorizado WHERE usuario_id = 5 AND autorizado_id = 4 AND vencimiento = '1900-01-01'"
        Assert.Equal(1L, CLng(Consultar(sql)))

        ' The list is reloaded without the name filter and CERRAR CAJA is found again by nombre,
        ' so the delete acts on the row read back rather than on the object just saved.
        cls.CargarAutorizaciones(Nothing)
        cls.Autorizacion = cls.lstAutorizacion.Find(Function(a) a.nombre = "CERRAR CAJA")
        cls.UsuarioAutorizado = cls.Autorizacion.lst_UsuarioAutorizado.Find(Function(x) x.usuario_id = 5)
        Assert.Equal("Permanente", cls.UsuarioAutorizado.v_vencimiento)
        cls.UsuarioAutorizado.EstadoFila = "D"c
        cls.IniciarTrn()
        cls.PersistirUsuarioAutorizado()
        cls.gettrn.Commit()
        Assert.Equal(0L, CLng(Consultar(sql)))
    End Sub

    <Fact>
    Public Sub FrmUsuariosAutorizados_AbiertoParaUnUsuarioSoloOfreceEseUsuario()
        Using f As New FrmUsuariosAutorizados(ClsEnumerados.Instancia.lst_Usuario.Find(Function(u) u.id = 2))
            f.Show()
            ' Opened for user 2, the combo holds only that user and has it selected.
            Assert.Equal(2, CType(f.Controls.Find("cbxUsuarios", True).Single, ComboBox).SelectedValue)
            Assert.Equal(1, CType(f.Controls.Find("cbxUsuarios", True).Single, ComboBox).Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FrmUsuariosAutorizados_LosBuscadoresDeCandidatosConLaGrillaVacia()
        Using f As New FrmUsuariosAutorizados
            f.Show()
            ' The "zzzz" searches leave the grids empty, and the "a" searches then run against
            ' those empty grids. The test passes when none of this throws and both grids end with
            ' no rows.
            f.txtBuscarAutorizacion.Text = "zzzz"
            f.txtBuscarUsuarioNoAutorizado.Text = "a"
            f.txtBuscarUsuario.Text = "zzzz"
            f.txtBuscarAutorizacionNoUsuario.Text = "a"
            Assert.Equal(0, f.dgvAutorizaciones.Rows.Count + f.dgvUsuarios.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub FrmTransferirAutorizaciones_PrestaUnaPropiaYRechazaLaQueElUsuarioYaTiene()
        Dim f As New FrmTransferirAutorizaciones
        f.Show()
        ' elegir makes the row whose bound item has that nombre current, picks the user in
        ' cbxUsuario and clicks Agregar. Each call either adds one transfer or sets an error on
        ' btnAgregar.
        Dim elegir = Sub(nombre As String, usuarioId As Integer)
                         f.dgvAutorizaciones.CurrentCell = f.dgvAutorizaciones.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem.nombre = nombre).Cells(0)
                         f.cbxUsuario.SelectedValue = usuarioId
                         f.btnAgregar.PerformClick()
                     End Sub
        ' User 2 already holds MODIFICAR PRECIOS, so it is refused with the ErrorProvider message.
        ' The next valid pick adds one row and clears that error.
        elegir("MODIFICAR PRECIOS", 2)
        Assert.Equal("El usuario ya posee esta autorización.", f.ErrorProvider1.GetError(f.btnAgregar))
        elegir("ELIMINAR PARAMETRO", 2)
        Assert.Equal(1, f.dgvTraspasos.Rows.Count)
        Assert.Equal("", f.ErrorProvider1.GetError(f.btnAgregar))
        Using m As New Mensajes(DialogResult.Yes)
            f.btnConfirmar.PerformClick()
        End Using
        Assert.True(f.IsDisposed)
        ' After confirming, the form is disposed and the loan is stored with user 1 as
        ' usuario_autoriza_id and a vencimiento later than inicio.
        Assert.Equal(1L, Consultar("SELECT COUNT(*) FROM usuario_autorizado WHERE usuario_id = 2 AND autorizado_id = 1 AND usuario_autoriza_id = 1 AND vencimiento > inicio"))
    End Sub

    <Fact>
    Public Sub FrmTransferirAutorizaciones_FinalizarQuitaElPrestamoDeLasActivas()
        Dim f As New FrmTransferirAutorizaciones(ClsVariablesSesion.Instancia, False)
        f.Show()
        Try
            Dim antes = f.dgvActivas.Rows.Count
            f.dgvActivas.CurrentCell = f.dgvActivas.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem.usuario_id = 2 AndAlso r.DataBoundItem.autorizado_id = 4).Cells(0)
            Using m As New Mensajes(DialogResult.Yes)
                f.btnFinalizar.PerformClick()
            End Using
            ' Finalizar takes the row out of dgvActivas and leaves no row for that user and
            ' authorization whose vencimiento is still ahead.
            Assert.Equal(antes - 1, f.dgvActivas.Rows.Count)
            Assert.Equal(0L, Consultar("SELECT COUNT(*) FROM usuario_autorizado WHERE usuario_id = 2 AND autorizado_id = 4 AND vencimiento > NOW()"))
        Finally
            f.Close()
        End Try
    End Sub

End Class
