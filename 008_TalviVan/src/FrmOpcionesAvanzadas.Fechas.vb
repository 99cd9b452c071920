Namespace TalviVan
Partial Public Class FrmOpcionesAvanzadas

    ''' <summary>
    ''' The date alone, written yyyy-MM-dd: CDate reads it back as that same day whatever the
    ''' culture, with the time at 00:00.
    ''' </summary>
    Public Shared Function Fix_Fecha(ByVal pFecha As Date) As String
        Return pFecha.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
End Namespace
