Namespace TalviVan
''' <summary>
''' Random text for the initial values of the payroll service models.
''' </summary>
Public Class Tempo_Aleatorio
    Private Const Caracteres As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"
    Private Shared ReadOnly _aleatorio As New Random()

    ''' <summary>
    ''' pLongitud letters and digits chosen at random; 0 or less gives an empty text.
    ''' </summary>
    Public Shared Function Cadena(ByVal pLongitud As Integer) As String
        If pLongitud <= 0 Then Return String.Empty
        Dim lCadena(pLongitud - 1) As Char
        SyncLock _aleatorio
            For i As Integer = 0 To pLongitud - 1
                lCadena(i) = Caracteres(_aleatorio.Next(Caracteres.Length))
            Next
        End SyncLock
        Return New String(lCadena)
    End Function
End Class
End Namespace
