' Lets the user pick a supplier category from a tree that ClsEntidades fills, and returns the
' chosen category through Me.Tag with DialogResult OK. The choice is kept in the shared
' ClsEntidades instance and only copied out on accept. Unlike the Load handler, both constructors
' call Init, which reads the branch icon from the session.
Imports modEntities
Imports modEstilos

Public Class DlgCategoriaProveedor
    Dim Cls As New ClsEntidades

    Private Sub DlgCategoriaProveedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        cargarArbol()
    End Sub

    Private Sub cargarArbol()
        ' Removes nodes left from an earlier fill before ClsEntidades adds the categories.
        TrVProveedorCategoria.Nodes.Clear()
        Cls.ArmarArbolProveedorCategorias(TrVProveedorCategoria)
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' If no tagged node was selected, Me.Tag receives whatever Proveedor_cat already held.
        Me.Tag = Cls.Proveedor_cat
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TrVProveedorCategoria_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TrVProveedorCategoria.AfterSelect
        ' A node without a Tag leaves the earlier choice in Proveedor_cat unchanged.
        If Not e.Node.Tag Is Nothing Then
            Cls.Proveedor_cat = e.Node.Tag
        End If
    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Runs straight away, so ClsVariablesSesion.Instancia must already hold a session with a
        ' Sucursal before this constructor is called.
        Init()
    End Sub

    Public Sub New(ByVal ClsVarSession As modEntities.ClsVariablesSesion)

        ' Llamada necesaria para el diseñador.
        modEntities.ClsVariablesSesion.Instancia = ClsVarSession
        InitializeComponent()
        Init()

    End Sub

    Protected Sub Init()
        Me.Icon = modFunciones.FuncUtiles.Bytes2Icon(modEntities.ClsVariablesSesion.Instancia.Sucursal.pic_icon)

    End Sub
End Class
