''' <summary>
''' Checks the permission helpers against users loaded in ClsEnumerados. EstaAutorizadoPara is
''' tested with permanent, expired and current loans, with a name that does not exist yet, and with
''' confirmation by another user's password through FrmUsuarioPass. FormsPermitidos and
''' FormulariosPermitidos list what the user's roles open.
''' </summary>
Public Class PermisosTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    Private Function Usuario(id As Integer) As usuario
        Return ClsEnumerados.Instancia.lst_Usuario.Find(Function(u) u.id = id)
    End Function

    <Fact>
    Public Sub EstaAutorizadoPara_PermanenteSiVencidaNoYLaQueFaltaSeCrea()
        Assert.True(ClsPermisos.EstaAutorizadoPara(Usuario(1), "ELIMINAR PARAMETRO", False, "", ""))
        ' mgomez: CERRAR CAJA was lent to her and has expired; ANULAR FACTURA is lent until later.
        Assert.False(ClsPermisos.EstaAutorizadoPara(Usuario(3), "CERRAR CAJA", False, "", ""))
        Assert.True(ClsPermisos.EstaAutorizadoPara(Usuario(3), "ANULAR FACTURA", False, "", ""))

        ' An unknown name returns False and creates the authorization with the description passed.
        Assert.False(ClsPermisos.EstaAutorizadoPara(Usuario(1), "PRUEBA NUEVA", False, "", "Creado dinamicamente"))
        Assert.Equal("Creado dinamicamente", Consultar("SELECT descripcion FROM autorizacion WHERE nombre = 'PRUEBA NUEVA'"))
    End Sub

    <Fact>
    Public Sub FormsPermitidos_LosFormulariosDeCadaRolDelUsuario()
        ' mgomez has VENTAS and CAJA; both roles have form 7.
        Dim ses As New ClsVariablesSesion With {.Usuario = Usuario(3)}
        Dim forms = ClsPermisos.Instancia.FormsPermitidos(ses)
        ' FormsPermitidos returns one entry per role and form, so form 7, shared by both roles,
        ' appears twice.
        Assert.Equal({6, 7, 7, 16}, forms.Select(Function(f) f.id).OrderBy(Function(i) i).ToArray)
        Assert.Equal({"FrmParametro", "FrmTransferirAutorizaciones"}, ClsPermisos.Instancia.FormulariosPermitidos(ses).OrderBy(Function(n) n).ToArray)
    End Sub

    <Fact>
    Public Sub EstaAutorizadoPara_SinAutorizacionLaConfirmaOtroAutorizadoConSuClave()
        ' Passwords are tried in order: first a wrong one, then the right one.
        Dim claves As New Queue(Of String)({"errada", "ADMIN"})
        Dim ocupado = False
        Using m As New Mensajes(DialogResult.OK), tmr As New Timer With {.Interval = 150, .Enabled = True}
            AddHandler tmr.Tick, Sub()
                                     Dim dlg = Application.OpenForms.OfType(Of FrmUsuarioPass).FirstOrDefault
                                     ' The error box shown by a wrong password keeps pumping
                                     ' messages, so ocupado stops a new tick from entering while
                                     ' PerformClick is still running.
                                     If ocupado OrElse dlg Is Nothing OrElse claves.Count = 0 Then Exit Sub
                                     ocupado = True
                                     dlg.cbxUsuario.SelectedValue = 1
                                     dlg.txtContrasena.Text = claves.Dequeue
                                     dlg.btnAceptar.PerformClick()
                                     ocupado = False
                                 End Sub
            ' Passing True lets a user without the authorization be confirmed by another
            ' authorized user's password.
            Assert.True(ClsPermisos.EstaAutorizadoPara(Usuario(3), "ELIMINAR PARAMETRO", True, "", ""))
            ' The wrong password produced exactly one error box, which Mensajes answered with OK.
            Assert.Equal({"Contraseña incorrecta, intente nuevamente"}, m.Textos)
        End Using
    End Sub

End Class
