Namespace TalviVan
Partial Public Class FrmDescansosRotativos_Ciclos

    ''' <summary>
    ''' Position of the date's weekday in the 7-character rest pattern, whose characters follow the
    ''' grid columns L, M, Mi, J, V, S, D: Monday is 1 and Sunday is 7.
    ''' </summary>
    Public Shared Function ObtenerDiaDeLaSemanaNumerico_DesdeDateTime(ByVal pFecha As DateTime) As Integer
        If pFecha.DayOfWeek = DayOfWeek.Sunday Then Return 7
        Return CInt(pFecha.DayOfWeek)
    End Function

End Class
End Namespace
