Imports modEntities
Imports modEstilos

''' <summary>The list of projects (proyecto).</summary>
Public Class FrmProyectos

    Dim Cls As New ClsProyectos

    Private Sub FrmProyectos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ClsEstilo.AplicarEstilo(Me, ClsVariablesSesion.Instancia)
        Cls.CargarProyectos()
        dgvProyectos.AutoGenerateColumns = False
        ' Columns come from the designer, not auto-generation, and are bound to a new list sorted
        ' by nombre, so the grid order doesn't depend on how CargarProyectos filled lstProyectos.
        dgvProyectos.DataSource = Cls.lstProyectos.OrderBy(Function(p) p.nombre).ToList
    End Sub

    Private Sub btnSalir_Click(sender As Object, e As EventArgs) Handles btnSalir.Click
        Close()
    End Sub

End Class
