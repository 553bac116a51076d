Imports modFunciones

Public Class FuncionesTests

    <Fact>
    Public Sub ContienePalabrasYGenerarMD5_ReglasQueUsanLosBuscadoresYElLogin()
        ' An empty word list matches any text; words match ignoring case and as parts of words,
        ' every word must appear, and a Nothing text never matches.
        Assert.True(FuncUtiles.ContienePalabras("Juan Pérez", ""))
        Assert.True("Administración -> Parámetros".ContienePalabras("PARÁMETROS admin"))
        Assert.False("Juan Pérez".ContienePalabras("juan gómez"))
        Assert.False(CStr(Nothing).ContienePalabras("x"))
        Sesion.Conectar()
        ' The stored admin password equals the MD5 of the lowercased password.
        Assert.Equal(Consultar("SELECT password FROM usuario WHERE usuario = @p0", "admin"), FuncUtiles.generarMD5("Admin".ToLower))
    End Sub

End Class
