Imports ExcelDataReader
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Management
Imports System.Math
Imports Newtonsoft
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form

    ''' <summary>
    ''' Tries doubles, then triples, then quadruples, and takes the first tier whose hours less its
    ''' discount are positive and that qualifies on the accumulated hours. It writes the hours taken
    ''' to pCantidad, adds them to pAcumuladoTemp (both ByRef), and returns the tier's label. The
    ''' DataRow values are used late-bound.
    ''' </summary>
    Private Function AllocateOvertimeHours(ByRef pAcumuladoTemp As Integer, ByVal pDataRow As DataRow, ByVal pMaximoHorasExtrasEnUnDia As Integer, ByRef pCantidad As Integer, ByVal pCantidadTotal As Integer) As String
        ' Returned unchanged when no tier qualifies.
        Dim tipoDeHoraExtra As String = "hue(ByRef pAcumuladoTemp As Integer, ByVal pDataRow As DataRow, ByVal pMaximoHorasExtrasEnUnDia As Integer, ByRef pCantidad As Integer, ByVal pCantidadTotal As Integer) As String"

        ' Used only when the daily maximum does not exceed the tier's cap.
        Dim pHorasRestantes As Integer = 0

        ' Caps the day's hours at what is left of the total. Example: total 10, accumulated 7,
        ' daily maximum 4 gives 3.
        If pCantidadTotal < pAcumuladoTemp + pMaximoHorasExtrasEnUnDia Then
            pHorasRestantes = (pCantidadTotal) - pAcumuladoTemp
        Else
            pHorasRestantes = (pMaximoHorasExtrasEnUnDia)
        End If

        ' The >= and <= pair means the accumulated hours must equal this tier's included hours, or
        ' be zero. With zero, every tier that still has hours qualifies, so doubles win by order.
        If (pDataRow(("dobles")) - pDataRow(("dobles_descuento"))) > (0) And ((pAcumuladoTemp >= pDataRow(("dobles_incluidas")) And pAcumuladoTemp <= pDataRow(("dobles_incluidas"))) Or (pAcumuladoTemp = 0)) Then
            ' Only doubles has this branch. It applies when the accumulated hours equal the
            ' discount, and it returns its own label rather than the one at the end of the doubles
            ' block. Example: daily maximum 4, incoming pCantidad 1 and accumulated 2 give
            ' pCantidad 3 and accumulated 5.
            If (pAcumuladoTemp) = pDataRow(("dobles_descuento")) Then
                ' This reads the incoming pCantidad before overwriting it.
                pCantidad = pMaximoHorasExtrasEnUnDia - pCantidad
                pAcumuladoTemp = (pAcumuladoTemp) + (pCantidad)
                tipoDeHoraExtra = EncodedTextResourceReader.ReadEncodedText(773453915, 714935624, 1440139457)

                GoTo final
            ElseIf (pMaximoHorasExtrasEnUnDia) > pDataRow(("dobles_tope")) Then
                ' When the daily maximum exceeds the cap, the cap itself is taken, not
                ' pHorasRestantes. Example: maximum 5, cap 3 and accumulated 0 give pCantidad 3
                ' and accumulated 3.
                pAcumuladoTemp += pDataRow(("dobles_tope"))
                pCantidad = pDataRow(("dobles_tope"))
            Else
                ' With total 10, accumulated 7 and daily maximum 4, 3 hours are taken, so the
                ' accumulated hours reach 10.
                pAcumuladoTemp = (pAcumuladoTemp) + (pHorasRestantes)
                pCantidad = (pHorasRestantes)
            End If
            tipoDeHoraExtra = EncodedTextResourceReader.ReadEncodedText(554064622, 714935706, 1440139457)

            GoTo final
        ElseIf (pDataRow(("triples")) - pDataRow(("triples_descuento"))) > (0) And ((pAcumuladoTemp >= pDataRow(("triples_incluidas")) And pAcumuladoTemp <= pDataRow(("triples_incluidas"))) Or (pAcumuladoTemp = 0)) Then
            ' Triples is reached only when doubles has no hours left or does not qualify on the
            ' accumulated hours.
            If (pMaximoHorasExtrasEnUnDia) > pDataRow(("triples_tope")) Then
                pAcumuladoTemp += pDataRow(("triples_tope"))
                pCantidad = pDataRow(("triples_tope"))
            Else
                pAcumuladoTemp = (pAcumuladoTemp) + (pHorasRestantes)
                pCantidad = (pHorasRestantes)
            End If
            tipoDeHoraExtra = EncodedTextResourceReader.ReadEncodedText(407150879, 714934904, 1440139457)

            GoTo final
        ElseIf (pDataRow(("cuadruples")) - pDataRow(("cuadruples_descuento"))) > (0) And ((pAcumuladoTemp >= pDataRow(("cuadruples_incluidas")) And pAcumuladoTemp <= pDataRow(("cuadruples_incluidas"))) Or (pAcumuladoTemp = 0)) Then

            If (pMaximoHorasExtrasEnUnDia) > pDataRow(("cuadruples_tope")) Then
                pAcumuladoTemp += pDataRow(("cuadruples_tope"))
                pCantidad = pDataRow(("cuadruples_tope"))
            Else
                pAcumuladoTemp = (pAcumuladoTemp) + (pHorasRestantes)
                pCantidad = (pHorasRestantes)
            End If
            tipoDeHoraExtra = EncodedTextResourceReader.ReadEncodedText(785773079, 714935078, 1440139457)

            GoTo final

        End If

' When no tier matches, control falls through to here with pAcumuladoTemp and pCantidad left as
' they came in.
final:

        Return tipoDeHoraExtra
    End Function

End Class
End Namespace
