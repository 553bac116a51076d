''' <summary>
''' Tests the menu setup in four parts: saving a formulario with its argumentos, deleting it
''' together with its argumento and rol rows, building the group tree, and the FrmFormulario and
''' FrmFormularioGrupo screens driven by their buttons. The constructor reconnects through
''' Sesion.Conectar, and stored results are checked with Consultar.
''' </summary>
Public Class FormularioGrupoTests

    Public Sub New()
        Sesion.Conectar()
    End Sub

    Private Function Contar(tabla As String, formularioId As Integer) As Long
        ' The formulario table is counted by its own id and any other table by formulario_id. The
        ' id travels as parameter @p0, and only the table name is joined into the SQL.
        Return CLng(Consultar("SELECT COUNT(*) FROM " & tabla & " WHERE " & If(tabla = "formulario", "id", "formulario_id") & " = @p0", formularioId))
    End Function

    <Fact>
    Public Sub PersistirFormulario_GuardaConArgumentosYBorraEnCascada()
        Dim cls As New ClsFormularioGrupo
        With cls.Formulario
            .nombre_form = "FrmPrueba" : .detalle = "Prueba" : .observacion = "" : .tooltip = ""
            .formulario_grupo_id = 7 : .proyecto_id = 1
            .lst_FormularioArgumento.Add(New formulario_argumento With {.argumento = "ClsVariablesSesion.Instancia"})
            .lst_FormularioArgumento.Add(New formulario_argumento With {.argumento = "True"})
        End With
        cls.IniciarTrn()
        cls.PersistirFormulario()
        cls.gettrn.Commit()

        Dim id = cls.Formulario.id
        Assert.True(id > 0)
        Dim f = ClsEnumerados.Instancia.Formularios.Find(Function(x) x.id = id)
        ' v_argumentos joins the argumentos in the order they were added, separated by ", ".
        Assert.Equal("ClsVariablesSesion.Instancia, True", f.v_argumentos)
        Assert.Equal("Configuración / Menú y formularios - Prueba", f.v_GrupoYFormulario)

        ' A formulario_rol row is inserted with no transaction so the delete has a dependent row.
        ' The zero total over all three tables then shows all of them were removed.
        Call New formulario_rol With {.formulario_id = id, .rol_id = 2}.Insert(cls.getConn, Nothing)
        cls.Formulario = f
        f.EstadoFila = "D"c
        cls.IniciarTrn()
        cls.PersistirFormulario()
        cls.gettrn.Commit()
        Assert.Equal(0L, Contar("formulario", id) + Contar("formulario_argumento", id) + Contar("formulario_rol", id))
    End Sub

    <Fact>
    Public Sub ArmarArbolFormularioGrupo_AnidaLosGruposPorOrden()
        Dim tv As New TreeView
        Call New ClsFormularioGrupo().ArmarArbolFormularioGrupo(tv)

        ' Top-level nodes, and the children of the first one, read "orden - name" in ascending
        ' orden.
        Assert.Equal({"1 - SEGURIDAD", "2 - CONFIGURACION"}, tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal({"1 - USUARIOS", "2 - AUTORIZACIONES", "3 - RESTRICCIONES", "4 - AUDITORIA"}, tv.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub

    <Fact>
    Public Sub FrmFormulario_CancelarDescartaLosArgumentosAgregados()
        Dim f As New FrmFormulario
        f.Show()
        Try
            Dim fila = Function() f.dgvFormularios.Rows.Cast(Of DataGridViewRow).First(Function(r) r.DataBoundItem.id = 9)
            f.dgvFormularios.CurrentCell = fila().Cells(0)
            f.btnModificar.PerformClick()
            f.btnTrue.PerformClick()
            Assert.Equal(1, f.dgvArgumentos.Rows.Count)
            ' Cancelar must discard the argument that btnTrue added. After the row is reselected
            ' the grid is empty, and saving the unchanged form stores no argumento for formulario
            ' 9.
            f.btnCancelar.PerformClick()
            f.dgvFormularios.CurrentCell = fila().Cells(0)
            Assert.Equal(0, f.dgvArgumentos.Rows.Count)
            f.btnModificar.PerformClick()
            f.btnGuardar.PerformClick()
            Assert.Equal(0L, Contar("formulario_argumento", 9))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FrmFormularioGrupo_AgregarNoTomaElOrdenNiElIconoDelGrupoElegido()
        Dim f As New FrmFormularioGrupo
        f.Show()
        Dim grupo = CType(f.trvGrupo.Nodes(0).Nodes(0).Tag, formulario_grupo)
        grupo.icono = modFunciones.FuncUtiles.Image2Bytes(New Bitmap(16, 16))
        Dim tieneImagen = GetType(FrmFormularioGrupo).GetField("tieneImagen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Try
            f.trvGrupo.SelectedNode = f.trvGrupo.Nodes(0).Nodes(0)
            Assert.True(tieneImagen.GetValue(f))
            ' Agregar starts a blank group (orden 0, no image, no parent) even though the selected
            ' group has an icon. The icon is reset in Finally because it was set on the group
            ' object itself.
            f.btnAgregar.PerformClick()
            Assert.Equal(0D, f.nudOrden.Value)
            Assert.False(tieneImagen.GetValue(f))
            Assert.Equal("", f.cbxPadres.Text)
        Finally
            grupo.icono = Nothing
            f.Close()
        End Try
    End Sub

End Class
