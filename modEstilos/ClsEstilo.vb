Imports modEntities
''' <summary>The program's one dark theme: grey backgrounds, white text, gold highlights.</summary>
Public Class ClsEstilo

    ''' <summary>Theme values by key, read by AplicarPropiedad.</summary>
    Private Shared ReadOnly Tema As New Dictionary(Of String, Color)(StringComparer.OrdinalIgnoreCase) From {
        {"BackColor", Color.FromArgb(48, 48, 48)},
        {"ForeColor", Color.White},
        {"BackColorGrilla", Color.FromArgb(64, 64, 64)},
        {"ColorResaltado", Color.FromArgb(240, 204, 0)},
        {"ColorResaltado2", Color.LightSteelBlue}}

    ''' <summary>Applies the theme to the form and its controls, keeping the colours the designers set.</summary>
    Public Shared Sub AplicarEstilo(frm As Form, ses As ClsVariablesSesion)
        If frm.BackColor = Control.DefaultBackColor Then frm.BackColor = Tema("BackColor")
        If frm.ForeColor = Control.DefaultForeColor Then frm.ForeColor = Tema("ForeColor")
        AplicarControles(frm.Controls)
    End Sub

    Private Shared Sub AplicarControles(controles As Control.ControlCollection)
        For Each ctrl As Control In controles
            If TypeOf ctrl Is Button Then
                ' Buttons keep their light face, so their text stays dark.
                ctrl.ForeColor = SystemColors.ControlText
                ctrl.BackColor = SystemColors.Control
                CType(ctrl, Button).UseVisualStyleBackColor = True
            ElseIf TypeOf ctrl Is DataGridView AndAlso CType(ctrl, DataGridView).BackgroundColor = SystemColors.AppWorkspace Then
                CType(ctrl, DataGridView).BackgroundColor = Tema("BackColorGrilla")
            End If
            AplicarControles(ctrl.Controls)
        Next
    End Sub

    ''' <summary>Sets the property named propiedad of ctrl to the theme value of clave (e.g. "ForeColor", "ColorResaltado").</summary>
    Public Shared Sub AplicarPropiedad(ctrl As Control, propiedad As String, clave As String)
        ctrl.GetType.GetProperty(propiedad).SetValue(ctrl, Tema(clave))
    End Sub

End Class
