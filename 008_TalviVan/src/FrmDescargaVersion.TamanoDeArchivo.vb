Namespace TalviVan
Partial Public Class FrmDescargaVersion

    ''' <summary>
    ''' Byte count as the progress label shows it: whole bytes below 1 KB, otherwise KB, MB or GB
    ''' (1024 steps) with two decimals, e.g. 1536 gives "1.50 KB" (decimal separator per culture).
    ''' </summary>
    Public Shared Function FormatFileSize(ByVal pBytes As Long) As String
        Dim unidades() As String = {"KB", "MB", "GB"}
        If pBytes < 1024 Then Return pBytes.ToString & " B"
        Dim valor As Double = pBytes / 1024.0
        Dim i As Integer = 0
        While valor >= 1024.0 AndAlso i < unidades.Length - 1
            valor /= 1024.0
            i += 1
        End While
        Return valor.ToString("0.00") & " " & unidades(i)
    End Function

End Class
End Namespace
