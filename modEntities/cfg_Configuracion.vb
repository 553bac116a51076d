''' <summary>Settings read through parametro.</summary>
Public Class cfg_Configuracion

    ''' <summary>The most results the quick search lists one by one; 0 or less: always the grid link.</summary>
    Public Shared ReadOnly Property Param_CANTIDAD_RESULTADOS_BUSCADOR_RAPIDO As Integer
        Get
            Return CInt(parametro.GetValor("CANTIDAD RESULTADOS BUSCADOR RAPIDO", 10, "Cantidad máxima de resultados que el buscador rápido muestra uno por uno."))
        End Get
    End Property

End Class
