<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDetalleLog
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rtbDetalle = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'rtbDetalle
        '
        Me.rtbDetalle.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.rtbDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDetalle.Location = New System.Drawing.Point(0, 0)
        Me.rtbDetalle.Name = "rtbDetalle"
        Me.rtbDetalle.Size = New System.Drawing.Size(1216, 294)
        Me.rtbDetalle.TabIndex = 0
        Me.rtbDetalle.Text = ""
        '
        'FrmDetalleLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1216, 294)
        Me.Controls.Add(Me.rtbDetalle)
        Me.Name = "FrmDetalleLog"
        Me.Text = "Detalle de Log"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtbDetalle As RichTextBox
End Class
