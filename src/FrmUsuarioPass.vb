Option Compare Text

Imports modEntities
Imports modEstilos
Imports modFunciones

Public Class FrmUsuarioPass

    ''' <summary>
    ''' Holds the users offered for selection. Each constructor replaces this with the caller's
    ''' list, so the list is shared with the caller rather than copied.
    ''' </summary>
    Private lstUsuarios As New List(Of usuario)

    Public Sub New(ByVal lstUsuarios As List(Of usuario))
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.lstUsuarios = lstUsuarios
    End Sub

    Public Sub New(ByVal clsVarSes As ClsVariablesSesion, ByVal lstUsuarios As List(Of usuario))
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ClsVariablesSesion.Instancia = clsVarSes
        Me.lstUsuarios = lstUsuarios
    End Sub

    Private Sub FrmUsuarioPass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        With cbxUsuario
            .ValueMember = "id"
            .DisplayMember = "AyN"
            ' DisplayMember and ValueMember are set before DataSource, so the binding picks them
            ' up at once. The items are sorted by ApeyNom.
            .DataSource = (From x In Me.lstUsuarios Order By x.ApeyNom).ToList
        End With

        ' Puts the cursor in the password box so the user can type straight away.
        txtContrasena.Select()
    End Sub

    Private Sub txtContrasena_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtContrasena.Validating
        If txtContrasena.Text.Trim.Length = 0 Then
            Call ErrorProvider1.SetError(sender, "Indique la contraseña")
            e.Cancel = True
        Else
            Call ErrorProvider1.SetError(sender, Nothing)
        End If
    End Sub

    Private Sub cbxUsuario_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cbxUsuario.Validating
        If cbxUsuario.SelectedItem Is Nothing Then
            Call ErrorProvider1.SetError(sender, "Indique el usuario")
            e.Cancel = True
        Else
            Call ErrorProvider1.SetError(sender, Nothing)
        End If
    End Sub

    Private Sub FrmUsuarioPass_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape runs the same path as the Cancel button.
        If e.KeyChar = Chr(Keys.Escape) Then Call btnCancelar_Click(Nothing, Nothing)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        If Me.ValidateChildren Then
            ' The typed password is lowercased before hashing, so entry case is ignored. Option
            ' Compare Text also makes this string comparison ignore case. SelectedItem is Object,
            ' so reading password is late-bound.
            If Not FuncUtiles.generarMD5(txtContrasena.Text.ToLower) = cbxUsuario.SelectedItem.password.ToString Then
                MessageBox.Show("Contraseña incorrecta, intente nuevamente", "Atención",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtContrasena.SelectAll()
            Else
                ' Tag hands the chosen user back to the caller. Setting DialogResult closes a
                ' modal dialog.
                Me.Tag = cbxUsuario.SelectedItem
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Clears Tag so a cancelled dialog never returns a user.
        Me.Tag = Nothing
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
