''' <summary>
''' Drives the connection form Form1. A wrong password shows a single message starting "No se pudo
''' abrir la conexion" and leaves GroupBox1 disabled. The right one enables GroupBox1, disables
''' Conectar and loads the session's sucursal, usuario and empresa, and Desconectar reverses the
''' enabled states. Host, database and user come from ClsVariablesSesion's shared settings, and
''' Finally closes the form even when an assertion fails.
''' </summary>
Public Class Form1Tests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub Conectar_ConClaveErradaQuedaDeshabilitadoYConLaCorrectaCargaLaSesion()
        Dim f As New Form1
        f.Show()
        Try
            f.txtHost.Text = ClsVariablesSesion.DbDomain
            f.txtDb.Text = ClsVariablesSesion.Db
            f.txtUser.Text = ClsVariablesSesion.DbUser
            f.txtPass.Text = "errada"
            Using m As New Mensajes(DialogResult.OK)
                f.btnConectar.PerformClick()
                Assert.StartsWith("No se pudo abrir la conexion", Assert.Single(m.Textos))
            End Using
            Assert.False(f.GroupBox1.Enabled)

            f.txtPass.Text = "permisos"
            f.btnConectar.PerformClick()
            Assert.True(f.GroupBox1.Enabled)
            Assert.False(f.btnConectar.Enabled)
            With ClsVariablesSesion.Instancia
                Assert.Equal("Sucursal Centro", .Sucursal.nombre)
                Assert.Equal("admin", .Usuario.usuario)
                Assert.Equal("Comercial del Sur S.A.", .Empresa.razonsocial)
            End With

            f.btnDesconectar.PerformClick()
            Assert.False(f.GroupBox1.Enabled)
            Assert.True(f.btnConectar.Enabled)
        Finally
            f.Close()
        End Try
    End Sub

End Class
