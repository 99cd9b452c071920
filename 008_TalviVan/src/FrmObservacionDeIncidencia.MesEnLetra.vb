Namespace TalviVan
Partial Public Class FrmObservacionDeIncidencia

    ''' <summary>
    ''' Spanish name of the date's month in lower case whatever the culture, as it is written after "de": 5 March
    ''' gives "marzo".
    ''' </summary>
    Public Shared Function MesDeNumeroHaciaLetra(ByVal pFecha As Date) As String
        Dim meses() As String = {"enero", "febrero", "marzo", "abril", "mayo", "junio", "julio",
                                 "agosto", "septiembre", "octubre", "noviembre", "diciembre"}
        Return meses(pFecha.Month - 1)
    End Function

End Class
End Namespace
