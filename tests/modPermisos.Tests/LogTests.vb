''' <summary>
''' Exercises the audit log. ClsRol writes a log row when a role is modified or deleted; log.Insert
''' finds or creates its category inside the caller's transaction; FillListByFilter narrows entries
''' by several criteria; ClsLogCategoria carries deactivation down to child categories and refuses
''' deletion once entries exist. UltimoLog reads one column of a category's newest row, ordered by
''' descending id, so each assertion sees the row the preceding action wrote.
''' </summary>
Public Class LogTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    Private Function UltimoLog(categoria As String, campo As String) As Object
        Return Consultar("SELECT l." & campo & " FROM log l JOIN log_categoria c ON c.id = l.log_categoria_id WHERE c.descripcion = @p0 ORDER BY l.id DESC LIMIT 1", categoria)
    End Function

    <Fact>
    Public Sub ClsRol_ModificarYEliminarDejanSuLog()
        Dim cls As New ClsRol
        cls.Rol.nombre = "PRUEBA LOG"
        cls.GuardarNuevoRol()
        cls.Rol.nombre = "PRUEBA LOG 2"
        cls.PersistirRol()

        ' Each changed field is logged as "field: old -> new", adicionales holds the row id, and
        ' usuario_id is the session user, 1 here.
        Assert.Equal("nombre: PRUEBA LOG -> PRUEBA LOG 2", UltimoLog("MODIFICACION ROL", "log"))
        Assert.Equal("id=" & cls.Rol.id, UltimoLog("MODIFICACION ROL", "adicionales"))
        Assert.Equal(1, CInt(UltimoLog("MODIFICACION ROL", "usuario_id")))

        Assert.True(cls.EliminarRol())
        Assert.Equal("Rol eliminado: PRUEBA LOG 2", UltimoLog("ELIMINACION ROL", "log"))
        ' Consultar yields Nothing when no row matches, so the deleted role reads as Null.
        Assert.Null(Consultar("SELECT id FROM rol WHERE id = @p0", cls.Rol.id))
    End Sub

    <Fact>
    Public Sub Log_LaCategoriaNuevaSeCreaDentroDeLaTransaccion()
        Dim cls As New ClsRol
        cls.IniciarTrn()
        Dim l As New log("CATEGORIA EN TRANSACCION", "rol", "texto")
        l.Insert(cls.getConn, cls.gettrn)
        Assert.Equal("CATEGORIA EN TRANSACCION", Consultar("SELECT descripcion FROM log_categoria WHERE id = @p0", l.log_categoria_id))
        ' After the rollback neither the new category nor the log row remains, which shows both
        ' were written through the transaction passed to Insert.
        cls.gettrn.Rollback()

        Assert.Equal(0L, CLng(Consultar("SELECT COUNT(*) FROM log_categoria WHERE descripcion = 'CATEGORIA EN TRANSACCION'")))
        Assert.Equal(0L, CLng(Consultar("SELECT COUNT(*) FROM log WHERE id = @p0", l.id)))
        ' Resolved again, not from a stale cache, after the rollback.
        Dim l2 As New log("CATEGORIA EN TRANSACCION", "rol", "texto")
        ' Nothing is passed as the transaction, so this insert and the category it recreates stay
        ' in the database.
        l2.Insert(cls.getConn, Nothing)
        Assert.Equal(1L, CLng(Consultar("SELECT COUNT(*) FROM log_categoria WHERE id = @p0", l2.log_categoria_id)))
    End Sub

    <Fact>
    Public Sub FillListByFilter_FiltraPorFechaUsuarioCategoriaTextoYRevision()
        ' All three queries share the same 30-day window, so their results differ only by the
        ' other filters.
        Dim desde = Now.AddDays(-30), hasta = Now.AddDays(1)
        Assert.Equal(2, log.FillListByFilter(Conexion, "", desde, hasta, "", 2, New List(Of Integer) From {1}, "", Nothing, Nothing, Nothing, Nothing, Nothing).Count)
        Assert.Equal(3, log.FillListByFilter(Conexion, "SUPERVISION", desde, hasta, "SUPERVISOR", 5, Nothing, "", True, Nothing, Nothing, Nothing, Nothing).Count)
        ' Single also asserts that exactly one entry matches the text "error importe" with these
        ' flags.
        Dim auditadaSinNotificar = log.FillListByFilter(Conexion, "", desde, hasta, "", 0, Nothing, "error importe", Nothing, True, False, Nothing, Nothing).Single
        ' The full category name joins parent and child with " > ".
        Assert.Equal("VENTAS > ANULACION FACTURA", auditadaSinNotificar.vCategoriaCompletaBaja)
        Assert.StartsWith("Sistema, Administrador ", auditadaSinNotificar.vAuditadoStr)
    End Sub

    Private ReadOnly Property Conexion As MySql.Data.MySqlClient.MySqlConnection
        Get
            Return ClsVariablesSesion.Instancia.getConn
        End Get
    End Property

    <Fact>
    Public Sub ClsLogCategoria_LaBajaPasaALosHijosYConOperacionesNoSePuedeEliminar()
        Dim cls As New ClsLogCategoria
        Dim padre As New log_categoria With {.descripcion = "PRUEBA PADRE", .EstadoFila = "N"c}
        Dim hijo As New log_categoria With {.descripcion = "PRUEBA HIJO", .EstadoFila = "N"c}
        cls.IniciarTrn()
        ' The parent is persisted first so that its id exists to set on the child.
        cls.PersistirLogCategoria(padre)
        hijo.log_categoria_padre_id = padre.id
        cls.PersistirLogCategoria(hijo)
        cls.gettrn.Commit()
        Assert.True(cls.SePuedeEliminar(padre, False))

        Dim l As New log("PRUEBA HIJO", "", "operación")
        l.Insert(cls.getConn, Nothing)
        ' One entry logged under the child is enough to make the parent non-deletable.
        Assert.False(cls.SePuedeEliminar(padre, False))

        ' EstadoFila "U" makes PersistirLogCategoria update the parent; reading the child's baja
        ' shows the flag was passed down.
        padre.baja = True
        padre.EstadoFila = "U"c
        cls.IniciarTrn()
        cls.PersistirLogCategoria(padre)
        cls.gettrn.Commit()
        Assert.True(CBool(Consultar("SELECT baja FROM log_categoria WHERE id = @p0", hijo.id)))
    End Sub

End Class
