Option Compare Text

Imports modEntities
Imports MySql.Data.MySqlClient
Imports modFunciones

''' <summary>
''' Keeps the group, form and form argument currently being edited, and builds the group tree and
''' the lists for choosing groups, forms and projects from the shared ClsEnumerados.Instancia data.
''' </summary>
Public Class ClsFormularioGrupo
    Inherits ClsMain

    Private _formularioGrupo As formulario_grupo
    ''' <summary>
    ''' The getter creates an empty formulario_grupo on first read, so callers never get Nothing;
    ''' assigning Nothing makes the next read create a fresh empty group.
    ''' </summary>
    Public Property formularioGrupo As formulario_grupo
        Get
            If _formularioGrupo Is Nothing Then
                _formularioGrupo = New formulario_grupo
            End If
            Return _formularioGrupo
        End Get
        Set(value As formulario_grupo)
            _formularioGrupo = value
        End Set
    End Property

    Private _Formulario As formulario
    Public Property Formulario As formulario
        Get
            If _Formulario Is Nothing Then
                _Formulario = New formulario
            End If
            Return _Formulario
        End Get
        Set(value As formulario)
            _Formulario = value
        End Set
    End Property

    Private _FormularioArgumento As formulario_argumento
    Public Property FormularioArgumento As formulario_argumento
        Get
            If _FormularioArgumento Is Nothing Then
                _FormularioArgumento = New formulario_argumento
            End If
            Return _FormularioArgumento
        End Get
        Set(value As formulario_argumento)
            _FormularioArgumento = value
        End Set
    End Property

    ''' <summary>
    ''' Roots are the groups whose formulario_grupo_id is 0, ordered by orden; agregarHijos then
    ''' fills each root's subtree. A group with orden 3 and nombre "Ventas" shows as "3 - Ventas".
    ''' </summary>
    Public Sub ArmarArbolFormularioGrupo(ByVal TrV As TreeView)
        Dim n As TreeNode

        With ClsEnumerados.Instancia
            For Each fxg In (From fg As formulario_grupo In .lstFormularioGrupo
                             Where
                                fg.formulario_grupo_id = 0
                             Order By fg.orden).ToList
                n = New TreeNode
                n.Tag = fxg
                n.Text = fxg.orden.ToString & " - " & fxg.nombre
                TrV.Nodes.Add(n)

                agregarHijos(n, .lstFormularioGrupo)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Children are the groups whose formulario_grupo_id equals the id of the group stored in the
    ''' parent node's Tag, read late-bound; recursion stops at a node with no matching children. A
    ''' group whose parent is never reached from a root is not shown.
    ''' </summary>
    Private Sub agregarHijos(ByVal nodoPadre As TreeNode, lst As List(Of formulario_grupo))
        Dim n As TreeNode

        For Each fxg In (From fg As formulario_grupo In lst
                         Where
                            fg.formulario_grupo_id = nodoPadre.Tag.id
                         Order By fg.orden).ToList
            n = New TreeNode
            n.Tag = fxg
            n.Text = fxg.orden.ToString & " - " & fxg.nombre
            nodoPadre.Nodes.Add(n)

            agregarHijos(n, lst)
        Next

    End Sub

    ''' <summary>
    ''' EstadoFila "D" deletes the group and any other value goes to InsertUpdate, both on the
    ''' inherited connection and transaction; the shared group list is then set to Nothing.
    ''' </summary>
    Public Sub PersistirFormularioGrupo()
        With formularioGrupo
            Select Case .EstadoFila
                Case "D"
                    .Delete(getConn, gettrn)
                Case Else
                    .InsertUpdate(getConn, gettrn)
            End Select
        End With
        ClsEnumerados.Instancia.lstFormularioGrupo = Nothing
    End Sub

    ''' <summary>
    ''' A blank group comes first, then every group except the one being edited, ordered by nombre,
    ''' so the edited group cannot be picked from this list.
    ''' </summary>
    Public Function getListaFormularioGrupoModificar() As List(Of formulario_grupo)
        Dim fgNull As New formulario_grupo
        Dim lst As New List(Of formulario_grupo)
        lst.Add(fgNull)

        Dim lstFxG = (From fg As formulario_grupo In ClsEnumerados.Instancia.lstFormularioGrupo
                      Where
                        fg.id <> formularioGrupo.id
                      Order By fg.nombre)

        lst.AddRange(lstFxG)

        Return lst
    End Function

    ''' <summary>
    ''' Same as getListaFormularioGrupoModificar but without excluding the edited group.
    ''' </summary>
    Public Function getListaFormularioGrupo() As List(Of formulario_grupo)
        Dim fgNull As New formulario_grupo
        Dim lst As New List(Of formulario_grupo)
        lst.Add(fgNull)

        Dim lstFxG = (From fg As formulario_grupo In ClsEnumerados.Instancia.lstFormularioGrupo
                      Order By fg.nombre)

        lst.AddRange(lstFxG)

        Return lst
    End Function

    ''' <summary>
    ''' For a saved group (id &gt; 0), the group's own forms come first by orden, then all other
    ''' forms by nombre_form; Union also drops repeated entries. For an unsaved group, the shared
    ''' Formularios list is returned as is.
    ''' </summary>
    Public Function GetFormularios() As List(Of formulario)
        If formularioGrupo.id > 0 Then
            Dim lstFxG = (From f As formulario In ClsEnumerados.Instancia.Formularios
                          Where
                            f.formulario_grupo_id = formularioGrupo.id
                          Order By f.orden)

            Dim lst_form = (From f As formulario In ClsEnumerados.Instancia.Formularios
                            Where
                             f.formulario_grupo_id <> formularioGrupo.id
                            Order By f.nombre_form)

            Return lstFxG.Union(lst_form).ToList
        Else
            Return ClsEnumerados.Instancia.Formularios
        End If
    End Function

    ''' <summary>
    ''' The placeholder is sorted together with the projects by Nombre, so it lands wherever its
    ''' text sorts, not necessarily first.
    ''' </summary>
    Public Function GetProyectos() As List(Of proyecto)
        Dim lst As New List(Of proyecto)
        Dim pNull As New proyecto
        pNull.Nombre = "(Indique el proyecto)"
        lst.Add(pNull)
        lst.AddRange(ClsEnumerados.Instancia.lstProyecto)

        Return lst.OrderBy(Function(x) x.Nombre).ToList
    End Function

    ''' <summary>
    ''' Here the placeholder is added before the sorted groups, so it stays first; the groups are
    ''' ordered by v_DescripcionCompleta.
    ''' </summary>
    Public Function GetGrupos() As List(Of formulario_grupo)
        Dim lst As New List(Of formulario_grupo)
        Dim FxG As New formulario_grupo
        FxG.descripcion = "(Indique el grupo)"
        lst.Add(FxG)
        lst.AddRange(ClsEnumerados.Instancia.lstFormularioGrupo.OrderBy(Function(fg) fg.v_DescripcionCompleta))
        Return lst

    End Function

    ''' <summary>
    ''' On delete, the roles and arguments are deleted before the form itself. Otherwise the form is
    ''' written first, so each argument can take Formulario.id when it is saved.
    ''' </summary>
    Public Sub PersistirFormulario()
        With Formulario
            If .EstadoFila = "D" Then
                For Each ur As formulario_rol In .lst_FormularioRol
                    ur.Delete(getConn, gettrn)
                Next
                For Each fa As formulario_argumento In .lst_FormularioArgumento
                    fa.Delete(getConn, gettrn)
                Next
                .Delete(getConn, gettrn)
            Else
                .InsertUpdate(getConn, gettrn)
                For Each fa In Formulario.lst_FormularioArgumento
                    ' Arguments marked "D" are deleted; all others are linked to the form and
                    ' inserted or updated.
                    If fa.EstadoFila = "D" Then
                        fa.Delete(getConn, gettrn)
                    Else
                        If .EstadoFila <> "D" Then
                            fa.formulario_id = Formulario.id
                            fa.InsertUpdate(getConn, gettrn)
                        End If
                    End If
                Next
            End If
        End With
        ' All three shared lists that depend on forms are set to Nothing after writing.
        ClsEnumerados.Instancia.Formularios = Nothing
        ClsEnumerados.Instancia.lstFormularioGrupo = Nothing
        ClsEnumerados.Instancia.lst_formulario_argumento = Nothing
    End Sub

    ''' <summary>
    ''' orden never goes below 0: at 0 nothing is written. Only this row is updated, so a sibling
    ''' with the same orden is not shifted. For example, 2 becomes 1.
    ''' </summary>
    Public Sub SubirGrupo()
        If formularioGrupo.orden > 0 Then
            formularioGrupo.orden -= 1
            formularioGrupo.Update(getConn, gettrn)
        End If
    End Sub

    ''' <summary>
    ''' There is no upper bound: each call adds 1 and writes the row.
    ''' </summary>
    Public Sub BajarGrupo()
        formularioGrupo.orden += 1
        formularioGrupo.Update(getConn, gettrn)
    End Sub

    ''' <summary>
    ''' Same rule as SubirGrupo, applied to the current form.
    ''' </summary>
    Public Sub SubirFormulario()
        If Formulario.orden > 0 Then
            Formulario.orden -= 1
            Formulario.Update(getConn, gettrn)
        End If
    End Sub

    Public Sub BajarFormulario()
        Formulario.orden += 1
        Formulario.Update(getConn, gettrn)
    End Sub

End Class
