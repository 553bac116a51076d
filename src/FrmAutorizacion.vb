Option Compare Text

Imports System.ComponentModel
Imports modEntities
Imports modEstilos

''' <summary>Catalogue of authorizations (autorizacion): list, create, edit and delete.</summary>
Public Class FrmAutorizacion

    ''' <summary>
    ''' Cls keeps the current Autorizacion, the loaded list and the transaction used by Persistir.
    ''' </summary>
    Dim Cls As New ClsAutorizaciones
    Dim bgsAutorizacion As New BindingSource

    Private Sub FrmAutorizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        ' The name box cannot take more characters than the autorizacion.nombre column holds.
        txtNombre.MaxLength = ClsEnumerados.Instancia.getLengthColumn("autorizacion", "nombre")
        dgvAutorizacion.AutoGenerateColumns = False
        CargarAutorizaciones(0)
        dgvAutorizacion.DataSource = bgsAutorizacion
        ' The form opens in browse mode, with the grid and the Nuevo, Modificar and Eliminar
        ' buttons enabled.
        Habilitar(False)
    End Sub

    ''' <summary>Reads the list again and positions the grid on the row of id idActual.</summary>
    Private Sub CargarAutorizaciones(idActual As Integer)
        ClsEnumerados.Instancia.lst_autorizacion = Nothing
        ClsEnumerados.Instancia.lst_usuarioAutorizado = Nothing
        Cls.CargarAutorizaciones(Nothing)
        Dim lst = Cls.lstAutorizacion.OrderBy(Function(a) a.nombre).ToList
        ' Under Mono the grid fails when a shorter list arrives while a later row is current.
        bgsAutorizacion.Position = 0
        bgsAutorizacion.DataSource = lst
        ' FindIndex returns -1 when idActual is not in the list, for example 0 after a delete.
        ' Math.Max turns that into 0, the first row.
        bgsAutorizacion.Position = Math.Max(0, lst.FindIndex(Function(a) a.id = idActual))
    End Sub

    ''' <summary>
    ''' In edit mode the grid is disabled, so a selection change cannot replace Cls.Autorizacion in
    ''' the middle of an edit.
    ''' </summary>
    Private Sub Habilitar(valor As Boolean)
        btnNuevo.Enabled = Not valor
        btnModificar.Enabled = Not valor
        btnEliminar.Enabled = Not valor
        dgvAutorizacion.Enabled = Not valor
        btnGuardar.Enabled = valor
        btnCancelar.Enabled = valor
        gbxABM.Enabled = valor
    End Sub

    Private Sub dgvAutorizacion_SelectionChanged(sender As Object, e As EventArgs) Handles dgvAutorizacion.SelectionChanged
        If dgvAutorizacion.CurrentRow IsNot Nothing Then
            ' Each move of the current row replaces the authorization being edited and refills the
            ' fields.
            Cls.Autorizacion = dgvAutorizacion.CurrentRow.DataBoundItem
            CargarAutorizacion()
        End If
    End Sub

    Private Sub CargarAutorizacion()
        txtNombre.Text = Cls.Autorizacion.nombre
        txtDescripcion.Text = Cls.Autorizacion.descripcion
        chkActivo.Checked = Cls.Autorizacion.activo
        ErrorProvider1.SetError(txtNombre, Nothing)
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        ' A new authorization starts active and is not yet in the grid's list.
        Cls.Autorizacion = New autorizacion With {.activo = True}
        CargarAutorizacion()
        Habilitar(True)
        txtNombre.Focus()
    End Sub

    Private Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        If dgvAutorizacion.CurrentRow IsNot Nothing Then Habilitar(True)
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        If dgvAutorizacion.CurrentRow Is Nothing Then Exit Sub
        ' MessageBoxDefaultButton.Button2 makes "No" the default answer.
        If MessageBox.Show("¿Está seguro que desea eliminar la autorización " & Cls.Autorizacion.nombre & "? Se quitará también a los usuarios que la tienen.", "Eliminar autorización", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            ' The deleted row no longer exists, so the grid returns to its first row.
            If Persistir(True) Then CargarAutorizaciones(0)
        End If
    End Sub

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' ValidateChildren runs txtNombre_Validating, so an empty or duplicate name stops the
        ' save.
        If ValidateChildren() Then
            With Cls.Autorizacion
                .nombre = txtNombre.Text.Trim
                .descripcion = txtDescripcion.Text.Trim
                .activo = chkActivo.Checked
            End With
            ' After a save, the Cancelar path reloads the list, positions the grid on
            ' Cls.Autorizacion.id and returns to browse mode.
            If Persistir(False) Then btnCancelar_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>Saves or (borrar) deletes the authorization, with its users, in one transaction.</summary>
    Private Function Persistir(borrar As Boolean) As Boolean
        Cls.IniciarTrn()
        Try
            If borrar Then
                ' The user rows are deleted before the authorization in the same transaction, so a
                ' failure rolls both back together.
                For Each ua In Cls.Autorizacion.lst_UsuarioAutorizado
                    ua.Delete(Cls.getConn, Cls.gettrn)
                Next
                Cls.Autorizacion.Delete(Cls.getConn, Cls.gettrn)
            Else
                Cls.Autorizacion.InsertUpdate(Cls.getConn, Cls.gettrn)
            End If
            Cls.gettrn.Commit()
            Return True
        Catch ex As Exception
            Cls.gettrn.Rollback()
            MessageBox.Show("Ha ocurrido un error." & vbNewLine & ex.Message)
            Return False
        End Try
    End Function

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Reading the list again repositions the grid, whose selection change refills the fields
        ' and so drops unsaved edits.
        CargarAutorizaciones(Cls.Autorizacion.id)
        Habilitar(False)
    End Sub

    Private Sub txtNombre_Validating(sender As Object, e As CancelEventArgs) Handles txtNombre.Validating
        Dim msg As String = Nothing
        If txtNombre.Text.Trim = "" Then
            msg = "Indique el nombre"
        ElseIf Cls.lstAutorizacion.Exists(Function(a) a.nombre = txtNombre.Text.Trim AndAlso a.id <> Cls.Autorizacion.id) Then
            msg = "Ya existe una autorización con este nombre. Intente con otro."
        End If
        ErrorProvider1.SetError(txtNombre, msg)
        ' Cancelling the event keeps focus in the name box until the message is resolved.
        e.Cancel = msg IsNot Nothing
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

End Class
