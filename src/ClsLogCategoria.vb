Option Compare Text

Imports modEntities
Imports MySql.Data.MySqlClient
Imports modFunciones

''' <summary>
''' Keeps the log category and category role being edited, builds the category tree, and writes
''' categories with their roles, cascading deactivation down the tree and reactivation up it.
''' </summary>
Public Class ClsLogCategoria
    Inherits ClsMain

    Private _LogCategoria As log_categoria

    ''' <summary>
    ''' Created empty on first read, so callers never get Nothing.
    ''' </summary>
    Public Property LogCategoria() As log_categoria
        Get
            If _LogCategoria Is Nothing Then
                _LogCategoria = New log_categoria
            End If
            Return _LogCategoria
        End Get
        Set(value As log_categoria)
            _LogCategoria = value
        End Set
    End Property

    Private _LogCategoriaRol As log_categoria_rol
    Public Property LogCategoriaRol() As log_categoria_rol
        Get
            If _LogCategoriaRol Is Nothing Then
                _LogCategoriaRol = New log_categoria_rol
            End If
            Return _LogCategoriaRol
        End Get
        Set(ByVal value As log_categoria_rol)
            _LogCategoriaRol = value
        End Set
    End Property

    ''' <summary>
    ''' The outermost call (nodoPadre Nothing) clears the tree first, then at the end expands all
    ''' nodes and selects the first root. With mostrarInactivos False only categories with baja
    ''' False pass; with True all pass. Each node's children are taken from that category's
    ''' lstLogCategoria and filtered by its id.
    ''' </summary>
    Public Sub CrearNodosArbol(ByRef trvArbol As TreeView, ByVal lstLogCat As List(Of log_categoria), ByVal mostrarInactivos As Boolean, ByVal padreId As Integer, Optional ByVal nodoPadre As TreeNode = Nothing)

        If nodoPadre Is Nothing Then
            trvArbol.Nodes.Clear()
        End If

        For Each logCategoria As log_categoria In (From cat As log_categoria In lstLogCat
                                  Where
                                    (mostrarInactivos OrElse cat.baja = mostrarInactivos) AndAlso
                                    cat.log_categoria_padre_id = padreId
                                  Select cat
                                  Order By cat.orden).ToList

            Dim nodoHijo As New TreeNode
            nodoHijo.Tag = logCategoria
            nodoHijo.Text = logCategoria.vOrdenDescripcionBaja

            If nodoPadre IsNot Nothing Then
                nodoPadre.Nodes.Add(nodoHijo)
            Else
                trvArbol.Nodes.Add(nodoHijo)
            End If

            CrearNodosArbol(trvArbol, logCategoria.lstLogCategoria, mostrarInactivos, logCategoria.id, nodoHijo)
        Next

        If nodoPadre Is Nothing Then
            trvArbol.ExpandAll()
            If trvArbol.Nodes.Count > 0 Then
                trvArbol.SelectedNode = trvArbol.Nodes.Item(0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' With no lc the edited LogCategoria is used. Recursive calls pass False, so the shared lists
    ''' are cleared once, by the outermost call. EstadoFila values other than N, U and D write
    ''' nothing.
    ''' </summary>
    Public Sub PersistirLogCategoria(Optional lc As log_categoria = Nothing, Optional limpiarEnumerados As Boolean = True)
        If lc Is Nothing Then
            lc = LogCategoria
        End If
        With lc
            Select Case .EstadoFila
                Case "N"c
                    ' The id returned by Insert is stored before the roles are written, so new
                    ' roles can be linked to it.
                    .id = .Insert(getConn, gettrn)
                    PersistirLogCategoriaRoles(lc)

                Case "U"c
                    .Update(getConn, gettrn)
                    PersistirLogCategoriaRoles(lc)
                    ' Deactivating sets each active child to baja and persists it, and that call
                    ' repeats the step for the child's own children, so the whole subtree is
                    ' deactivated.
                    If .baja Then

                        For Each hijo As log_categoria In .lstLogCategoria.FindAll(Function(x) x.baja = False)
                            hijo.baja = True
                            hijo.EstadoFila = "U"
                            PersistirLogCategoria(hijo, False)
                        Next
                    Else
                        'Si el padre está de baja, lo doy de alta
                        If .LogCategoriaPadre.baja Then
                            .LogCategoriaPadre.baja = False
                            .LogCategoriaPadre.EstadoFila = "U"
                            ' The recursive call applies the same rule to that parent, so inactive
                            ' ancestors are reactivated one level at a time.
                            PersistirLogCategoria(.LogCategoriaPadre, False)
                        End If
                    End If

                Case "D"c
                    ' Every role is marked "D" and deleted before the category row.
                    For Each logCatRol In .lstLogCategoriaRol
                        logCatRol.EstadoFila = "D"
                    Next

                    PersistirLogCategoriaRoles(lc)
                    .Delete(getConn, gettrn)
            End Select
        End With

        If limpiarEnumerados Then
            ClsEnumerados.Instancia.lstLogCategoria = Nothing
            ClsEnumerados.Instancia.lstLogCategoriaRol = Nothing
            ClsEnumerados.Instancia.lstArbolLogCategoria = Nothing
            ClsEnumerados.Instancia.RolesTodos = Nothing
            ClsEnumerados.Instancia.Usuario_Roles = Nothing
            ClsVariablesSesion.Instancia.Usuario.lst_UsuarioRol = Nothing
        End If
    End Sub

    Private Sub PersistirLogCategoriaRoles(ByRef lc As log_categoria)
        For Each logCatRol In lc.lstLogCategoriaRol
            ' Only a role with no category yet (0) is linked, which covers roles of a category
            ' that was just inserted.
            If logCatRol.log_categoria_id = 0 Then
                logCatRol.log_categoria_id = lc.id
            End If
            Select Case logCatRol.EstadoFila
                Case "N"c
                    logCatRol.Insert(getConn, gettrn)

                Case "U"c
                    logCatRol.Update(getConn, gettrn)

                Case "D"c
                    logCatRol.Delete(getConn, gettrn)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Collects the "log_categoria" values of each rubro whose first value is not empty, and checks
    ''' whether any of them, converted with CInt, equals the edited category's id. For example,
    ''' values "4", "7" and "4" group to keys 4 and 7, so id 7 gives True.
    ''' </summary>
    Public Function tieneRubroAsociado() As Boolean
        Dim lst As New List(Of String)

        For Each rub In ClsEnumerados.Instancia.lst_Rubro
            If rub.getAdicionales("log_categoria").First <> "" Then
                lst.AddRange(rub.getAdicionales("log_categoria"))
            End If
        Next
        Return lst.GroupBy(Function(x) x).ToList.Exists(Function(x) CInt(x.Key) = Me.LogCategoria.id)
    End Function

    ''' <summary>
    ''' A category with registered logs cannot be deleted; otherwise each category in
    ''' vLstHijosRecursivos is checked the same way without a message, and the first one that fails
    ''' stops the loop. The message is shown only when mostrarMensaje is True and deletion is
    ''' refused.
    ''' </summary>
    Friend Function SePuedeEliminar(ByVal logCategoria As log_categoria, ByVal mostrarMensaje As Boolean) As Boolean
        Dim puedeEliminar As Boolean = True
        Dim CantEjecuciones As Integer
        CantEjecuciones = log_categoria.getCantLogsRegistrados(getConn, logCategoria.id)
        If CantEjecuciones > 0 Then
            puedeEliminar = False
        Else
            For Each lc As log_categoria In logCategoria.vLstHijosRecursivos
                If Not SePuedeEliminar(lc, False) Then
                    puedeEliminar = False
                    Exit For
                End If
            Next
        End If
        If Not puedeEliminar And mostrarMensaje Then
            MessageBox.Show(String.Format("No se puede eliminar la categoría {0} porque tiene operaciones registradas.", logCategoria.descripcion), "Atención", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Return puedeEliminar
    End Function

End Class
