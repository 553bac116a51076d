<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVersion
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
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.btnActualizar = New System.Windows.Forms.Button()
        Me.btnPosponer = New System.Windows.Forms.Button()
        Me.nudMinutos = New System.Windows.Forms.NumericUpDown()
        Me.lblMinutos = New System.Windows.Forms.Label()
        Me.btnOmitir = New System.Windows.Forms.Button()
        CType(Me.nudMinutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblVersion
        '
        Me.lblVersion.Location = New System.Drawing.Point(12, 9)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(360, 40)
        Me.lblVersion.TabIndex = 0
        Me.lblVersion.Text = "Hay una nueva versión del sistema disponible."
        '
        'btnActualizar
        '
        Me.btnActualizar.Location = New System.Drawing.Point(12, 56)
        Me.btnActualizar.Name = "btnActualizar"
        Me.btnActualizar.Size = New System.Drawing.Size(130, 23)
        Me.btnActualizar.TabIndex = 1
        Me.btnActualizar.Text = "&Actualizar ahora"
        Me.btnActualizar.UseVisualStyleBackColor = True
        '
        'btnPosponer
        '
        Me.btnPosponer.Location = New System.Drawing.Point(12, 88)
        Me.btnPosponer.Name = "btnPosponer"
        Me.btnPosponer.Size = New System.Drawing.Size(130, 23)
        Me.btnPosponer.TabIndex = 2
        Me.btnPosponer.Text = "&Posponer"
        Me.btnPosponer.UseVisualStyleBackColor = True
        '
        'nudMinutos
        '
        Me.nudMinutos.Location = New System.Drawing.Point(152, 90)
        Me.nudMinutos.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.nudMinutos.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMinutos.Name = "nudMinutos"
        Me.nudMinutos.Size = New System.Drawing.Size(60, 20)
        Me.nudMinutos.TabIndex = 3
        Me.nudMinutos.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'lblMinutos
        '
        Me.lblMinutos.AutoSize = True
        Me.lblMinutos.Location = New System.Drawing.Point(218, 93)
        Me.lblMinutos.Name = "lblMinutos"
        Me.lblMinutos.Size = New System.Drawing.Size(44, 13)
        Me.lblMinutos.TabIndex = 4
        Me.lblMinutos.Text = "minutos"
        '
        'btnOmitir
        '
        Me.btnOmitir.Location = New System.Drawing.Point(12, 120)
        Me.btnOmitir.Name = "btnOmitir"
        Me.btnOmitir.Size = New System.Drawing.Size(130, 23)
        Me.btnOmitir.TabIndex = 5
        Me.btnOmitir.Text = "&Omitir esta versión"
        Me.btnOmitir.UseVisualStyleBackColor = True
        '
        'FrmVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 155)
        Me.Controls.Add(Me.btnOmitir)
        Me.Controls.Add(Me.lblMinutos)
        Me.Controls.Add(Me.nudMinutos)
        Me.Controls.Add(Me.btnPosponer)
        Me.Controls.Add(Me.btnActualizar)
        Me.Controls.Add(Me.lblVersion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVersion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Actualizar Sistema"
        CType(Me.nudMinutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents btnActualizar As System.Windows.Forms.Button
    Friend WithEvents btnPosponer As System.Windows.Forms.Button
    Friend WithEvents nudMinutos As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMinutos As System.Windows.Forms.Label
    Friend WithEvents btnOmitir As System.Windows.Forms.Button
End Class
