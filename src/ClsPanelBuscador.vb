Imports modEntities

''' <summary>
''' The quick-search panel of MDIPrueba. This program has no screen for orders, invoices, receipts,
''' budgets, procedures or delivery notes, so a found one shows its key data. Products and works
''' have no search here (their parameters stay off).
''' </summary>
Public Class ClsPanelBuscador : Inherits ClsPanelColapsable

    ''' <summary>
    ''' Shows each piece of data on its own line in an information box. Every item handler below
    ''' reports through this.
    ''' </summary>
    Private Sub Mostrar(titulo As String, ParamArray datos() As String)
        MessageBox.Show(String.Join(vbCrLf, datos), titulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Public Overrides Sub btnItemOrden_Click(sender As Object, e As EventArgs)
        ' The entity is read from the button's Tag with a late-bound conversion, so a Tag of
        ' another type raises an invalid-cast error here.
        Dim o As orden = sender.Tag
        Mostrar("Orden de Trabajo", "Número: " & o.nro_orden, "Cliente: " & o.v_ClienteAyN)
    End Sub

    Public Overrides Sub btnAbrirBuscadorGrilla_Click(sender As Object, e As EventArgs)
        Dim lstO As List(Of orden) = sender.Tag
        ' One line per order, number then client. An empty list shows a box with no text.
        Mostrar("Órdenes de Trabajo", lstO.Select(Function(o) o.nro_orden & " " & o.v_ClienteAyN).ToArray)
    End Sub

    ''' <summary>
    ''' This override is empty, so typing in the product field starts no search. The work field
    ''' below behaves the same way.
    ''' </summary>
    Public Overrides Sub txtProducto_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

    Public Overrides Sub txtTrabajo_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

    Public Overrides Sub btnItemFactura_Click(sender As Object, e As EventArgs)
        Dim f As factura = sender.Tag
        Mostrar("Factura", f.v_PrefijoTipoNro, "Comanda: " & f.ticket_proforma, "Fecha: " & f.fecha, "Entidad: " & f.AyNentidad)
    End Sub

    Public Overrides Sub btnItemRecibo_Click(sender As Object, e As EventArgs)
        Dim r As recibo = sender.Tag
        Mostrar("Recibo", r.v_PrefijoTipoNro, "Cliente: " & r.Cliente.ApeyNom)
    End Sub

    Public Overrides Sub btnItemPresupuesto_Click(sender As Object, e As EventArgs)
        Dim p As presupuesto = sender.Tag
        Mostrar("Presupuesto", "Número: " & p.nro_presupuesto, "Cliente: " & p.vCliente)
    End Sub

    Public Overrides Sub btnItemTramite_Click(sender As Object, e As EventArgs)
        Dim t As tramite = sender.Tag
        Mostrar("Trámite", "Número: " & t.numero, "Cliente: " & t.v_ClienteAyN, "Beneficiario: " & t.v_BeneficiarioAyN)
    End Sub

    Public Overrides Sub btnItemFacturaID_Click(sender As Object, e As EventArgs)
        Dim f As factura = sender.Tag
        ' Like btnItemFactura_Click, but it starts with the internal id and leaves out the
        ' comanda.
        Mostrar("Factura", "ID: " & f.id, f.v_PrefijoTipoNro, "Fecha: " & f.fecha, "Entidad: " & f.AyNentidad)
    End Sub

    Public Overrides Sub btnItemRemitoProveedorCliente_Click(sender As Object, e As EventArgs)
        Dim r As remito = sender.Tag
        ' Only the exact, case-sensitive "PROVEEDOR" shows the origin entity as the supplier. Any
        ' other tipo is treated as a client remito and shows the destination entity.
        If r.tipo = "PROVEEDOR" Then
            Mostrar("Remito Proveedor", "Número: " & r.num_remito, "Proveedor: " & r.EntidadOrigen.ApeyNom)
        Else
            Mostrar("Remito Cliente", "Número: " & r.num_remito, "Cliente: " & r.EntidadDestino.ApeyNom)
        End If
    End Sub

End Class
