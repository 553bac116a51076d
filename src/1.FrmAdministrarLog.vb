Imports modTesoreria

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmAdministrarLog
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents colResCant As DataGridViewTextBoxColumn
    Friend WithEvents colResCategoria As DataGridViewTextBoxColumn
    Friend WithEvents colResPuntos As DataGridViewTextBoxColumn
    Friend WithEvents colResPuntosCotizados As DataGridViewTextBoxColumn
    Friend WithEvents btnResNotificarseCoordinador As ToolStripMenuItem
    Friend WithEvents btnDetNotificarseCoordinador As ToolStripMenuItem
    Friend WithEvents lblNotificadoCoordinador As Label
    Friend WithEvents lblNotificadoUsuario As Label
    Friend WithEvents cbxNotificadoCoordinador As ComboBox
    Friend WithEvents cbxNotificadoUsuario As ComboBox
    Friend WithEvents lblUsuario As Label
    Friend WithEvents btnExcel As Button
    ''' <summary>
    ''' This grid has its own column set, and every review state in it is a text column. Columns
    ''' added to the visible grids do not appear here unless added here too.
    ''' </summary>
    Friend WithEvents dgvExcel As DataGridView
    Friend WithEvents ColUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colCategoria As DataGridViewTextBoxColumn
    Friend WithEvents colFecha As DataGridViewTextBoxColumn
    Friend WithEvents ColDetalle As DataGridViewTextBoxColumn
    Friend WithEvents ColPunto As DataGridViewTextBoxColumn
    Friend WithEvents colPuntosCotizados As DataGridViewTextBoxColumn
    Friend WithEvents ColSupervisado As DataGridViewTextBoxColumn
    Friend WithEvents colAuditado As DataGridViewTextBoxColumn
    Friend WithEvents colNotUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colNotifCoordinador As DataGridViewTextBoxColumn
    Friend WithEvents colUsuarioCManual As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The detail grid holds each review state twice: once as an image column and once as a text
    ''' column further right.
    ''' </summary>
    Friend WithEvents colDetSup As DataGridViewImageColumn
    Friend WithEvents colDetAudit As DataGridViewImageColumn
    Friend WithEvents colDetNotificaUsuario As DataGridViewImageColumn
    Friend WithEvents ColDetNotificaCoordinador As DataGridViewImageColumn
    Friend WithEvents colDetUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colDetCategoria As DataGridViewTextBoxColumn
    Friend WithEvents colDetFecha As DataGridViewTextBoxColumn
    Friend WithEvents colDetLog As DataGridViewTextBoxColumn
    Friend WithEvents colDetPuntos As DataGridViewTextBoxColumn
    Friend WithEvents colDetPuntosCotizados As DataGridViewTextBoxColumn
    Friend WithEvents colDetSupervisado As DataGridViewTextBoxColumn
    Friend WithEvents colDetAuditado As DataGridViewTextBoxColumn
    Friend WithEvents colNotificadoUsuario As DataGridViewTextBoxColumn
    Friend WithEvents colNotificadoCoordinador As DataGridViewTextBoxColumn
    Friend WithEvents ColUsuarioCargaManual As DataGridViewTextBoxColumn
    Friend WithEvents colFrmOrigen As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Declared without New, so it stays Nothing until assigned. Any member access before that
    ''' throws NullReferenceException.
    ''' </summary>
    Dim Cls As ClsLog
    ''' <summary>
    ''' Starts as False until it is assigned.
    ''' </summary>
    Dim soloUsuarioLogueado As Boolean
End Class
