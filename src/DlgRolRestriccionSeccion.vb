' Lists role section restriction entries, sorted by form, then description, then name, and returns
' the chosen entry to the caller through Tag with DialogResult OK. The session instance must be
' set before the dialog is built, because Init reads the branch icon from it and Load reads the
' user and the styling. Double-clicking the grid takes the same path as OK.
Imports modEntities
Imports modEstilos
Imports modFunciones

Public Class DlgRolRestriccionSeccion
    Public Sub New()

        ' La llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Init()

    End Sub

    ''' <summary>
    ''' Sets the shared session before InitializeComponent and Init, which read from it.
    ''' </summary>
    Public Sub New(ClsVarSes As ClsVariablesSesion)

        ' La llamada es exigida por el diseñador.
        ClsVariablesSesion.Instancia = ClsVarSes
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Init()

    End Sub

    Private Sub Init()

        Icon = FuncUtiles.Bytes2Icon(ClsVariablesSesion.Instancia.Sucursal.pic_icon)
        ' Only the columns defined on the form are shown, not one per bound property.
        dgvRolRestriccionSeccion.AutoGenerateColumns = False

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' With no current row, for example an empty list, OK leaves the dialog open.
        If dgvRolRestriccionSeccion.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Try
            ' If the cast fails, the exception is caught and the dialog stays open.
            Tag = CType(dgvRolRestriccionSeccion.CurrentRow.DataBoundItem, rol_restriccion_seccion)

            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        DialogResult = DialogResult.Cancel
        Close()

    End Sub

    Private Sub DlgRolRestriccionSeccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Aplica el estilo en la ventana
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)

        ' The name column is visible only to superusers.
        colNombre.Visible = ClsVariablesSesion.Instancia.Usuario.superusuario

        dgvRolRestriccionSeccion.DataSource = ClsEnumerados.Instancia.lst_RolRestriccionSeccion.OrderBy(Function(s) s.v_Formulario).ThenBy(Function(s) s.descripcion).ThenBy(Function(s) s.nombre).ToList()

    End Sub

    Private Sub dgvRolRestriccionSeccion_DoubleClick(sender As Object, e As EventArgs) Handles dgvRolRestriccionSeccion.DoubleClick
        OK_Button_Click(sender, e)
    End Sub

End Class
