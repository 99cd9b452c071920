Namespace TalviVan
Partial Public Class FrmInterfazIncidencias

    ''' <summary>
    ''' Switches the toolbar, the employee searches (F3, F4, F5) and the interface grid together:
    ''' off while the interface tables are rebuilt or recalculated, on again once they hold data.
    ''' </summary>
    Public Sub HabilitarControles(ByVal pHabilitar As Boolean)
        For Each elemento As ToolStripItem In New ToolStripItem() {tsbEnviar, tsbEnviarExt, tsbGrabar, tsbExportar, tsbCancelar,
                                                                    tsbFiltro, tsbPanel, tsmiBarraEstado_Recalcular, tsbPeriodo}
            elemento.Enabled = pHabilitar
        Next
        btnBusquedaCodigoF3.Enabled = pHabilitar
        btnBusquedaNombreF4.Enabled = pHabilitar
        btnBusquedaPINF5.Enabled = pHabilitar
        dgvInterfaz.Enabled = pHabilitar
    End Sub

    ''' <summary>
    ''' Entry punch of the block of shifts that starts at pEntrada ("yyyy-MM-dd HH:mm"): the first
    ''' punch of pPonches (sorted by AESB_HORA_ENTRADA) made no earlier than the entry minus the
    ''' minutes the tolerance pIdTolerancia allows before it (HATO_TIEMPO_TOLERANCIA_ENTRADA of the
    ''' row of pTolerancias whose HATO_ID_TOLERANCIA is pIdTolerancia; none without that row). A
    ''' punch after the end of the block still counts, which the caller reads as a missed block.
    ''' Returned as "yyyy-MM-dd HH:mm", or empty when no punch qualifies.
    ''' </summary>
    Friend Shared Function BuscaENTPorTurno(ByVal pPonches As DataView, ByVal pIdTolerancia As Object, ByVal pTolerancias As DataView, ByVal pEntrada As String) As String
        Dim desde As Date = CDate(pEntrada).AddMinutes(-MinutosDeTolerancia(pTolerancias, pIdTolerancia))
        For Each ponche As DataRowView In pPonches
            Dim hora As Date = CDate(ponche("AESB_HORA_ENTRADA"))
            If hora >= desde Then Return Format(hora, "yyyy-MM-dd HH:mm")
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Exit punch of the block of shifts that ends at pSalida ("yyyy-MM-dd HH:mm"): the last punch
    ''' of pPonches made no later than the exit plus the block's break minutes pTiempoRefrigerio
    ''' (pIdTolerancia names the exit tolerance of the shift and takes no further minutes here). A
    ''' punch before the block starts still counts, which the caller reads as a missed block.
    ''' Returned as "yyyy-MM-dd HH:mm", or empty when no punch qualifies.
    ''' </summary>
    Friend Shared Function BuscaSNTPorTurno(ByVal pPonches As DataView, ByVal pIdTolerancia As Object, ByVal pTiempoRefrigerio As Object, ByVal pSalida As String) As String
        Dim minutos As Integer = If(IsDBNull(pTiempoRefrigerio) OrElse pTiempoRefrigerio Is Nothing, 0, CInt(pTiempoRefrigerio))
        Dim hasta As Date = CDate(pSalida).AddMinutes(minutos)
        Dim resultado As String = String.Empty
        For Each ponche As DataRowView In pPonches
            Dim hora As Date = CDate(ponche("AESB_HORA_ENTRADA"))
            If hora <= hasta Then resultado = Format(hora, "yyyy-MM-dd HH:mm")
        Next
        Return resultado
    End Function

    ' Minutes of the tolerance row pIdTolerancia of pTolerancias; 0 when there is no such row.
    Private Shared Function MinutosDeTolerancia(ByVal pTolerancias As DataView, ByVal pIdTolerancia As Object) As Integer
        If pTolerancias Is Nothing OrElse pIdTolerancia Is Nothing OrElse IsDBNull(pIdTolerancia) Then Return 0
        If Not pTolerancias.Table.Columns.Contains("HATO_ID_TOLERANCIA") Then Return 0
        For Each fila As DataRowView In pTolerancias
            If CStr(fila("HATO_ID_TOLERANCIA")) = CStr(pIdTolerancia) Then
                If IsDBNull(fila("HATO_TIEMPO_TOLERANCIA_ENTRADA")) Then Return 0
                Return CInt(fila("HATO_TIEMPO_TOLERANCIA_ENTRADA"))
            End If
        Next
        Return 0
    End Function

End Class
End Namespace
