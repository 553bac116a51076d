Public Class ParametroTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    <Fact>
    Public Sub SaveParametro_GuardaElParametroNuevoYRefrescaLaLista()
        Dim cls As New ClsSettings
        Dim antes = ClsEnumerados.Instancia.lst_Parametros
        With cls.Parametro
            .nombre = "PRUEBA GUARDAR"
            .valor = "7"
            .aplicable = "REPORTES"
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
