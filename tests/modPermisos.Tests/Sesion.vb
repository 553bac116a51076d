<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Connects the session as Form1's CONECTAR does (branch 3, user 1) to the test database that
''' tests/run loads; the tests run one at a time on that one connection.
''' </summary>
Public Module Sesion

    Public Sub Conectar()
        If ClsVariablesSesion.DbPass IsNot Nothing Then Exit Sub
        ClsVariablesSesion.DbDomain = "127.0.0.1"
        ClsVariablesSesion.Db = If(Environment.GetEnvironmentVariable("PERMISOS_DB_TEST"), "permisos_test")
        ClsVariablesSesion.DbUser = "permisos"
        ClsVariablesSesion.DbPass = "permisos"
        With ClsVariablesSesion.Instancia
            .Sucursal.FillBysucursal(3, .getConn)
            .Usuario.FillByUsuario(1, .getConn)
            .Empresa.FillByempresa(.Sucursal.empresa_id, .getConn)
        End With
    End Sub

    ''' <summary>Runs a query on the test database and returns its first value.</summary>
    Public Function Consultar(sql As String, ParamArray valores() As Object) As Object
        Using cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, ClsVariablesSesion.Instancia.getConn)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
