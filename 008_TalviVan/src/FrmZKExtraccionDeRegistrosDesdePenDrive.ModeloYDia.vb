Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdePenDrive

    ''' <summary>
    ''' Model of the terminal that wrote the file, told from the first record's mark. The models
    ''' the records are compared with are hidden strings (EmbeddedTextCache), so the value can only
    ''' be known from hidden text: left as the plainest value.
    ''' </summary>
    Private Function ObtenerModelo_Terminal(ByVal pMarcacion As String) As String
        Return String.Empty
    End Function

    ''' <summary>
    ''' Spanish name of the date's weekday (modFunciones.DiaDeNumeroHaciaLetra) without accents:
    ''' a Wednesday gives "Miercoles", a Saturday "Sabado".
    ''' </summary>
    Public Shared Function DiaDeNumeroHaciaLetraSinAcento(ByVal pFecha As Date) As String
        Return modFunciones.DiaDeNumeroHaciaLetra(pFecha).Replace("é", "e").Replace("á", "a")
    End Function

End Class
End Namespace
