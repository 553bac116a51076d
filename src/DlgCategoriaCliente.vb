' Lets the user pick a client category from a tree that ClsEntidades fills, and returns the chosen
' category through Me.Tag with DialogResult OK. The selection is kept in the shared ClsEntidades
' instance and only copied out on accept. The session must be set before Init runs, since Init
' reads its branch icon.
Imports modEntities
Imports modEstilos

Public Class DlgCategoriaCliente

    Dim Cls As New ClsEntidades


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Assigns the shared session before Init, because Init and the Load handler both read
    ''' ClsVariablesSesion.Instancia.
    ''' </summary>
    Public Sub New(ByVal ClsVarSession As modEntities.ClsVariablesSesion)

        ' Llamada necesaria para el diseñador.
        modEntities.ClsVariablesSesion.Instancia = ClsVarSession
        InitializeComponent()
        Init()

    End Sub

    Private Sub DlgCategoriaCliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        ' Sets the icon again, which also covers forms built with the parameterless constructor,
        ' since that one never calls Init.
        Init()
        cargarArbol()
    End Sub

    Protected Sub Init()
        Me.Icon = modFunciones.FuncUtiles.Bytes2Icon(modEntities.ClsVariablesSesion.Instancia.Sucursal.pic_icon)
    End Sub

    Private Sub cargarArbol()
        TrVClienteCategoria.Nodes.Clear()
        Cls.ArmarArbolClienteCategorias(TrVClienteCategoria)
    End Sub

    ''' <summary>
    ''' A node without a Tag leaves the earlier choice in Cliente_cat unchanged.
    ''' </summary>
    Private Sub TrVClienteCategoria_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TrVClienteCategoria.AfterSelect
        If Not e.Node.Tag Is Nothing Then
            Cls.Cliente_cat = e.Node.Tag
        End If
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' If no tagged node was selected, Me.Tag receives whatever Cliente_cat already held.
        Me.Tag = Cls.Cliente_cat
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Me.Tag is not set here, so callers should check DialogResult before reading it.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


End Class
