Imports modTesoreria

Public Class FrmAdministrarLog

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
