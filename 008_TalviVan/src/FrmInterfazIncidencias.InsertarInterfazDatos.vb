' Builds one row of IncidentTable from one employee-day of clock data and schedule settings, then
' works out that day's overtime minutes. The row's column keys and format patterns all come from
' EncodedTextResourceReader.ReadEncodedText. Check times and form fields are turned into minutes
' since midnight and used to find the attended and early minutes. These are rounded down to
' _minutesRoundingStep, and the cut-off remainders can build up in _carryOverMinutes across calls,
' so the order of calls decides which row receives released minutes. _applyOvertimeRanges picks
' one of two layouts for the overtime columns.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports ExcelDataReader
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form
#Region "Variables"

#End Region
#Region "Funciones"
    ''' <summary>
    ''' Numeric work is done on String parameters such as pMinutosLaborados and pRango_HE_DOB_De
    ''' through implicit conversion, so they must hold numeric text. An input that fails CDate or
    ''' CDbl throws before the row is added, so no partial row reaches IncidentTable.
    ''' </summary>
    Public Sub Insertar_Interfaz_Datos(pIdEmpleadoRegistrado As Integer, pIdEmpleadoNOMINA As Integer, pEmpleado As String, pDia As String, pFecha As String, pCantidadEventosDelChecador As Integer, pHoraPrimerChequeo As String, pHoraUltimoChequeo As String, pMinutosLaborados As String, pHorasLaboradas As String, pTipoDeHorario As String, pAplicaTurno As String, pDiaHoraEntradaTurno As String, pDiaHoraSalidaTurno As String, pMinutosPorLaborar As Long, pHorasPorLaborar As String, pAplicaComida As String, pDiaHoraEntradaComida As String, pDiaHoraSalidaComida As String, pMinutosDeComida As Long, pHorasDeComida As String, pAplicaHorasExtras As String, pRango_HE_SEN_De As String, pRango_HE_SEN_Hasta As String, pRango_HE_DOB_De As String, pRango_HE_DOB_Hasta As String, pRango_HE_TRI_De As String, pRango_HE_TRI_Hasta As String, pAplicaMinutosAntesHET As String, pMinutosAntesHET As Integer)
            ' The row stays detached until Rows.Add at the end of one of the two exit paths.
            Dim row As DataRow = IncidentTable.NewRow()
            row(EncodedTextResourceReader.ReadEncodedText(605318161, 714954880, 1440139503)) = pIdEmpleadoRegistrado
            row(EncodedTextResourceReader.ReadEncodedText(1432693027, 714954976, 1440139495)) = pIdEmpleadoNOMINA
            row(EncodedTextResourceReader.ReadEncodedText(2060779622, 714954996, 1440139467)) = pEmpleado
            row(EncodedTextResourceReader.ReadEncodedText(1119397776, 714955006, 1440139457)) = pDia
            row(EncodedTextResourceReader.ReadEncodedText(1189723773, 714954948, 1440139469)) = pFecha
            row(EncodedTextResourceReader.ReadEncodedText(195446198, 714955046, 1440139481)) = pCantidadEventosDelChecador
            row(EncodedTextResourceReader.ReadEncodedText(1187113378, 714955012, 1440139493)) = IIf(pCantidadEventosDelChecador > 0, Format(CDate(pHoraPrimerChequeo.ToString().Trim()), EncodedTextResourceReader.ReadEncodedText(1454185309, 714955028, 1440139479)), EncodedTextResourceReader.ReadEncodedText(10420428, 714955028, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(1763179230, 714955122, 1440139493)) = IIf(pCantidadEventosDelChecador > 0, Format(CDate(pHoraUltimoChequeo.ToString().Trim()), EncodedTextResourceReader.ReadEncodedText(915656901, 714955074, 1440139479)), EncodedTextResourceReader.ReadEncodedText(1254336773, 714955074, 1440139463))
            ' The worked minutes are kept only when there are events and the value is positive.
            ' Otherwise a fixed text is written. CDbl(pMinutosLaborados) still runs in every case
            ' because of IIf.
            row(EncodedTextResourceReader.ReadEncodedText(536345755, 714955170, 1440139495)) = IIf(pCantidadEventosDelChecador > 0, IIf(CDbl(pMinutosLaborados) > 0, pMinutosLaborados, EncodedTextResourceReader.ReadEncodedText(1676061035, 714955168, 1440139461)), EncodedTextResourceReader.ReadEncodedText(1436938164, 714955168, 1440139463))
            ' Minutes are split into whole hours and leftover minutes, joined by a separator. For
            ' 135 minutes, Fix(135/60)=2 and 135-2*60=15.
            row(EncodedTextResourceReader.ReadEncodedText(1457244384, 714955140, 1440139483)) = IIf(pCantidadEventosDelChecador > 0, IIf(CDbl(pMinutosLaborados) > 0, Format(Fix(CDbl(pMinutosLaborados) / 60), EncodedTextResourceReader.ReadEncodedText(1854205821, 714955136, 1440139459)).ToString & EncodedTextResourceReader.ReadEncodedText(1545688668, 714955150, 1440139461) & Format(CDbl(pMinutosLaborados) - Fix(CDbl(pMinutosLaborados) / 60) * 60, EncodedTextResourceReader.ReadEncodedText(594994920, 714955146, 1440139459)).ToString, EncodedTextResourceReader.ReadEncodedText(854671404, 714955144, 1440139461)), EncodedTextResourceReader.ReadEncodedText(1313671254, 714955144, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(1849109970, 714955246, 1440139485)) = pTipoDeHorario
            row(EncodedTextResourceReader.ReadEncodedText(157514854, 714955256, 1440139473)) = pAplicaTurno
            ' If short-circuits, unlike IIf, so the turn dates are converted only when
            ' pAplicaTurno matches.
            row(EncodedTextResourceReader.ReadEncodedText(61658071, 714955226, 1440139481)) = If(pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(406798834, 714954278, 1440139459), modFunciones.DiaDeNumeroHaciaLetra(CDate(pDiaHoraEntradaTurno)).ToUpper(), EncodedTextResourceReader.ReadEncodedText(895073819, 714954278, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(931111927, 714954246, 1440139495)) = If(pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(1744805630, 714954242, 1440139459), Format(CDate(pDiaHoraEntradaTurno), EncodedTextResourceReader.ReadEncodedText(2080815344, 714954258, 1440139479)), EncodedTextResourceReader.ReadEncodedText(1213791593, 714954258, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(521797465, 714954358, 1440139483)) = If(pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(1445026390, 714954354, 1440139459), modFunciones.DiaDeNumeroHaciaLetra(CDate(pDiaHoraSalidaTurno)).ToUpper(), EncodedTextResourceReader.ReadEncodedText(951410882, 714954354, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(1800573004, 714954324, 1440139481)) = If(pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(351329280, 714954320, 1440139459), Format(CDate(pDiaHoraSalidaTurno), EncodedTextResourceReader.ReadEncodedText(716058326, 714954400, 1440139479)), EncodedTextResourceReader.ReadEncodedText(1737232265, 714954400, 1440139463))
            ' pMinutosPorLaborar is a Long, so the IIf here cannot fail on the unused branch.
            row(EncodedTextResourceReader.ReadEncodedText(1112879182, 714954382, 1440139493)) = IIf(pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(338114653, 714954378, 1440139459), pMinutosPorLaborar, EncodedTextResourceReader.ReadEncodedText(1554062479, 714954378, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(340419984, 714954476, 1440139481)) = IIf(pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(403487104, 714954472, 1440139459), Format(Fix(pMinutosPorLaborar / 60), EncodedTextResourceReader.ReadEncodedText(90000187, 714954484, 1440139459)).ToString & EncodedTextResourceReader.ReadEncodedText(405423738, 714954482, 1440139461) & Format(pMinutosPorLaborar - Fix(pMinutosPorLaborar / 60) * 60, EncodedTextResourceReader.ReadEncodedText(1395932774, 714954494, 1440139459)).ToString, EncodedTextResourceReader.ReadEncodedText(1102172778, 714954494, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(593359202, 714954454, 1440139487)) = pAplicaComida
            row(EncodedTextResourceReader.ReadEncodedText(157280140, 714954550, 1440139495)) = If(pAplicaComida = EncodedTextResourceReader.ReadEncodedText(231901802, 714954546, 1440139459), modFunciones.DiaDeNumeroHaciaLetra(CDate(pDiaHoraEntradaComida)).ToUpper(), EncodedTextResourceReader.ReadEncodedText(923138469, 714954546, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(2138412872, 714954512, 1440139493)) = If(pAplicaComida = EncodedTextResourceReader.ReadEncodedText(246382114, 714954524, 1440139459), Format(CDate(pDiaHoraEntradaComida), EncodedTextResourceReader.ReadEncodedText(983148167, 714954604, 1440139479)), EncodedTextResourceReader.ReadEncodedText(422447078, 714954604, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(1053792715, 714954574, 1440139481)) = If(pAplicaComida = EncodedTextResourceReader.ReadEncodedText(1767314153, 714954570, 1440139459), modFunciones.DiaDeNumeroHaciaLetra(CDate(pDiaHoraSalidaComida)).ToUpper(), EncodedTextResourceReader.ReadEncodedText(1346711105, 714954570, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(840137144, 714954666, 1440139495)) = If(pAplicaComida = EncodedTextResourceReader.ReadEncodedText(1969193367, 714954678, 1440139459), Format(CDate(pDiaHoraSalidaComida), EncodedTextResourceReader.ReadEncodedText(190742531, 714954630, 1440139479)), EncodedTextResourceReader.ReadEncodedText(949586062, 714954630, 1440139463))
            row(EncodedTextResourceReader.ReadEncodedText(182068619, 714954648, 1440139481)) = IIf(pAplicaComida = EncodedTextResourceReader.ReadEncodedText(527166102, 714954724, 1440139459), pMinutosDeComida, EncodedTextResourceReader.ReadEncodedText(1974117823, 714954724, 1440139463))
            ' Unlike the other hour/minute columns, this one has no Format pattern, so its parts
            ' are plain ToString output.
            row(EncodedTextResourceReader.ReadEncodedText(1374710400, 714954746, 1440139485)) = IIf(pAplicaComida = EncodedTextResourceReader.ReadEncodedText(974534900, 714954694, 1440139459), Fix(pMinutosDeComida / 60).ToString() & EncodedTextResourceReader.ReadEncodedText(2093176120, 714954692, 1440139461) & (pMinutosDeComida - Fix(pMinutosDeComida / 60) * 60).ToString(), EncodedTextResourceReader.ReadEncodedText(310609845, 714954692, 1440139463))
            ' From here on, every time is reduced to minutes since midnight. For example, a
            ' formatted value split on ':' into "18" and "45" gives 18*60+45 = 1125.
            Dim MinutosIniciales As Integer = 0
            Dim HorasExtras As Integer = 0
            Dim aryHoraUltimoChequeo = Format(CDate(pHoraUltimoChequeo), EncodedTextResourceReader.ReadEncodedText(1559520943, 714954708, 1440139479)).Split(New Char() {":"c})
            Dim hours6 = CInt(aryHoraUltimoChequeo(0))
            Dim Minutes6 = CInt(aryHoraUltimoChequeo(1))
            Dim HrMUC As Integer = hours6 * 60 + Minutes6
            ' _shiftEntryTime and _shiftExitTime must convert to dates. Only their hour and minute
            ' are used.
            Dim aryHoraEntrada = Format(CDate(_shiftEntryTime), EncodedTextResourceReader.ReadEncodedText(868630615, 714953764, 1440139479)).Split(New Char() {":"c})
            ' Only the first two parts of the split are read, so the format pattern must put hour
            ' and minute first.
            Dim hours2 = CInt(aryHoraEntrada(0))
            Dim Minutes2 = CInt(aryHoraEntrada(1))
            Dim HrHETurno As Integer = hours2 * 60 + Minutes2
            Dim aryHoraSalida = Format(CDate(_shiftExitTime), EncodedTextResourceReader.ReadEncodedText(1034918110, 714953780, 1440139479)).Split(New Char() {":"c})
            Dim hours4 = CInt(aryHoraSalida(0))
            Dim Minutes4 = CInt(aryHoraSalida(1))
            Dim HrHSTurno As Integer = hours4 * 60 + Minutes4
            Dim aryHoraPrimerChequeo = Format(CDate(pHoraPrimerChequeo), EncodedTextResourceReader.ReadEncodedText(1044950142, 714953732, 1440139479)).Split(New Char() {":"c})
            Dim hours5 = CInt(aryHoraPrimerChequeo(0))
            Dim Minutes5 = CInt(aryHoraPrimerChequeo(1))
            Dim HrHE As Integer = hours5 * 60 + Minutes5

            ' Attended minutes run from the shift entry time to the last check. For entry 480 and
            ' last check 1125, that gives 645.
            Dim MinAsisti As Integer = HrMUC - HrHETurno

            ' With _ignoreFirstCheck, the attended span is measured from the employee's first
            ' check instead of the shift entry.
            If _ignoreFirstCheck Then
                MinAsisti = HrMUC - HrHE
            End If

            ' DayOfWeek counts Sunday as 0. A last check that falls on an earlier weekday than the
            ' shift entry zeroes the span. This includes Sunday against a Saturday entry.
            If CDate(pHoraUltimoChequeo).DayOfWeek < CDate(_shiftEntryTime).DayOfWeek Then
                MinAsisti = 0
            End If


            ' Early minutes count only when the first check comes before the shift exit time, and
            ' never when _ignoreFirstCheck is set. For exit 420 and first check 390, they are 30.
            If pAplicaMinutosAntesHET = EncodedTextResourceReader.ReadEncodedText(991886903, 714953728, 1440139459) Then
                If _ignoreFirstCheck Then
                    MinutosIniciales = 0
                Else
                    If HrHSTurno < HrHE Then
                        MinutosIniciales = 0
                    Else
                        MinutosIniciales = HrHSTurno - HrHE
                    End If
                End If
            End If

            ' A step of 0 skips rounding. This also keeps Mod and the division away from a zero
            ' divisor.
            If _minutesRoundingStep > 0 Then
                If _boolFlag11 Then
                    ' When _boolFlag11 is set, the minutes cut off by rounding are saved in
                    ' _carryOverMinutes, which persists between calls. For step 15 and 50 attended
                    ' minutes, 5 are saved.
                    _carryOverMinutes += MinutosIniciales Mod _minutesRoundingStep
                    _carryOverMinutes += MinAsisti Mod _minutesRoundingStep
                End If

                ' Fix rounds toward zero, so 50 becomes 45 with step 15, and a negative span such
                ' as -50 becomes -45.
                MinutosIniciales = Fix(MinutosIniciales / _minutesRoundingStep) * _minutesRoundingStep
                MinAsisti = Fix(MinAsisti / _minutesRoundingStep) * _minutesRoundingStep
            End If

            row(EncodedTextResourceReader.ReadEncodedText(241071911, 714953838, 1440139493)) = pAplicaHorasExtras
            ' The sum is clamped at 0. The subtraction on the next line can still make it
            ' negative.
            HorasExtras = IIf(MinAsisti + MinutosIniciales > 0, MinAsisti + MinutosIniciales, 0)

            ' pMinutosAntesHET is subtracted whatever pAplicaMinutosAntesHET holds.
            HorasExtras = HorasExtras - pMinutosAntesHET

            ' Overtime is cleared only when the turn flag and _compensationType both equal their
            ' set values and the first check is not ignored. The carry-over added below can still
            ' raise it again.
            If pAplicaTurno = EncodedTextResourceReader.ReadEncodedText(2085731930, 714953834, 1440139459) And _ignoreFirstCheck = False And _compensationType = EncodedTextResourceReader.ReadEncodedText(1556806633, 714953846, 1440139459) Then
                HorasExtras = 0
            End If

            ' Once enough carry has built up, whole steps are moved into overtime. For step 15 and
            ' carry 20, 15 is added and 5 stays. The leftover is carry minus one step, so a carry
            ' of 35 adds 30 and keeps 20.
            If _carryOverMinutes >= _minutesRoundingStep And _carryOverMinutes > 0 Then
                Dim auxAjuste = _carryOverMinutes - _minutesRoundingStep
                _carryOverMinutes = Fix(_carryOverMinutes / _minutesRoundingStep) * _minutesRoundingStep
                HorasExtras += _carryOverMinutes
                _carryOverMinutes = auxAjuste
            End If

            ' In this layout, overtime is measured past pRango_HE_DOB_De.
            If _applyOvertimeRanges Then
                HorasExtras -= pRango_HE_DOB_De
                row(EncodedTextResourceReader.ReadEncodedText(668735092, 714953812, 1440139493)) = HorasExtras
                ' A negative total yields negative parts: -75 gives Fix(-1.25) = -1 hour and -15
                ' minutes.
                row(EncodedTextResourceReader.ReadEncodedText(158758000, 714953910, 1440139481)) = Format(Fix(HorasExtras / 60), EncodedTextResourceReader.ReadEncodedText(1712219079, 714953906, 1440139459)).ToString & EncodedTextResourceReader.ReadEncodedText(1036859858, 714953904, 1440139461) & Format(HorasExtras - Fix(HorasExtras / 60) * 60, EncodedTextResourceReader.ReadEncodedText(275146966, 714953916, 1440139459)).ToString
                row(EncodedTextResourceReader.ReadEncodedText(4653773, 714953866, 1440139477)) = pRango_HE_SEN_De
                row(EncodedTextResourceReader.ReadEncodedText(1108077105, 714953954, 1440139487)) = pRango_HE_SEN_Hasta
                row(EncodedTextResourceReader.ReadEncodedText(723549663, 714953968, 1440139477)) = pRango_HE_DOB_De
                ' Both upper bounds are stored relative to pRango_HE_DOB_De. With 60 and 180 this
                ' writes 120, and a TRI upper bound of 240 writes 180.
                row(EncodedTextResourceReader.ReadEncodedText(1840597329, 714953928, 1440139487)) = pRango_HE_DOB_Hasta - pRango_HE_DOB_De
                row(EncodedTextResourceReader.ReadEncodedText(22557586, 714954022, 1440139477)) = pRango_HE_TRI_De
                row(EncodedTextResourceReader.ReadEncodedText(545893523, 714954046, 1440139487)) = pRango_HE_TRI_Hasta - pRango_HE_DOB_De
                row(EncodedTextResourceReader.ReadEncodedText(1170665394, 714954084, 1440139501)) = pAplicaMinutosAntesHET
                ' Exit Sub stops the row from also being filled and added by the default layout
                ' below.
                IncidentTable.Rows.Add(row)
                Exit Sub
            End If

            ' In the default layout, overtime and all range bounds are written unchanged.
            row(EncodedTextResourceReader.ReadEncodedText(765742666, 714954050, 1440139493)) = HorasExtras
            row(EncodedTextResourceReader.ReadEncodedText(20409720, 714954148, 1440139481)) = Format(Fix(HorasExtras / 60), EncodedTextResourceReader.ReadEncodedText(237394165, 714954144, 1440139459)).ToString & EncodedTextResourceReader.ReadEncodedText(1978531359, 714954158, 1440139461) & Format(HorasExtras - Fix(HorasExtras / 60) * 60, EncodedTextResourceReader.ReadEncodedText(1349498484, 714954154, 1440139459)).ToString()
            row(EncodedTextResourceReader.ReadEncodedText(2146943196, 714954168, 1440139477)) = pRango_HE_SEN_De
            row(EncodedTextResourceReader.ReadEncodedText(984726143, 714954128, 1440139487)) = pRango_HE_SEN_Hasta
            row(EncodedTextResourceReader.ReadEncodedText(544066979, 714954222, 1440139477)) = pRango_HE_DOB_De
            row(EncodedTextResourceReader.ReadEncodedText(76106530, 714954182, 1440139487)) = pRango_HE_DOB_Hasta
            row(EncodedTextResourceReader.ReadEncodedText(485198823, 714954196, 1440139477)) = pRango_HE_TRI_De
            row(EncodedTextResourceReader.ReadEncodedText(1909646370, 714953260, 1440139487)) = pRango_HE_TRI_Hasta
            row(EncodedTextResourceReader.ReadEncodedText(1777617910, 714953234, 1440139501)) = pAplicaMinutosAntesHET
            IncidentTable.Rows.Add(row)
    End Sub
#End Region
End Class
End Namespace
