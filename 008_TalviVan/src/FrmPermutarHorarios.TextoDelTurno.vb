Namespace TalviVan
Partial Public Class FrmPermutarHorarios

    ''' <summary>
    ''' Text of the first employee's shift for the chosen day: the name, the description in
    ''' parentheses when there is one, and the working times. A shift with a break (pSalidaDia1,
    ''' going out, differs from pEntradaDia2, coming back) shows two spans, e.g.
    ''' "MATUTINO (Planta) 08:00 - 13:00 / 14:00 - 17:00"; without one, "MATUTINO 08:00 - 17:00".
    ''' An empty name or description (DBNull) is left out.
    ''' </summary>
    Friend Shared Function VerificaValor(ByVal pNombre As Object, ByVal pDescripcion As Object, ByVal pEntrada As Date, ByVal pSalida As Date,
                                         ByVal pSalidaDia1 As Date, ByVal pEntradaDia2 As Date) As String
        Dim texto As String = If(IsDBNull(pNombre) OrElse pNombre Is Nothing, String.Empty, CStr(pNombre).Trim)
        Dim descripcion As String = If(IsDBNull(pDescripcion) OrElse pDescripcion Is Nothing, String.Empty, CStr(pDescripcion).Trim)
        If descripcion.Length > 0 Then texto &= " (" & descripcion & ")"

        If pSalidaDia1 <> pEntradaDia2 Then
            texto &= " " & Format(pEntrada, "HH:mm") & " - " & Format(pSalidaDia1, "HH:mm") & " / " & Format(pEntradaDia2, "HH:mm") & " - " & Format(pSalida, "HH:mm")
        Else
            texto &= " " & Format(pEntrada, "HH:mm") & " - " & Format(pSalida, "HH:mm")
        End If
        Return texto.Trim
    End Function

End Class
End Namespace
