' Builds the generated incidences for the period shown in dgvInterfaz and then reconciles them,
' all in three passes over the grid's employee rows. The first pass turns each employee's time
' entries into incidences, either through the helper objects _overtimeLimitFunctions and
' _overtimeProrationFunctions or through an inline day, week and fortnight tiering that calls
' InsertarIncidenciaGenerada. The second pass merges runs of equal generated rows in
' _incidenceData.Tables(3). The third pass compares each date against
' _talviVanHistoricIncidencesView and _payrollIncidencesView, may delete payroll records, updates
' Estado and the mismatch counters, and colours grid cells. Any exception stops processing and
' goes to LanzarFormaDeExcepciones.
Imports TempoMantenimiento.modFunciones

Namespace TalviVan
    Partial Public Class FrmInterfazIncidencias
        Inherits Form

        Private Sub GenerarIncidenciasPorPeriodo()
            Try
                Dim vl_NumDias_Periodo As Integer = DateDiff(DateInterval.Day, CDate(Me.LblDesde.Text), CDate(Me.LblHasta.Text), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                Dim vl_Existencias As Integer
                Dim vl_Activo As Integer
                Dim vl_FechasExcedQuincena As Boolean
                Dim vl_FechasExcedSemana As Boolean
                Dim vl_FechasExcedDia As Boolean
                Dim vl_HorasAcumuladasQuincena As Integer
                Dim vl_IdCategoria_OLD As Integer
                Dim vl_MinutosAcumuladosSemana As Integer
                Dim vl_MinutosAcumuladosDia As Integer
                Dim vl_MinutosAcumuladosQuincena As Double
                Dim vl_MinHorasExtras As Integer
                Dim vl_DiasRow() As DataRow
                Dim vl_DiasRowTopes() As DataRow
                Dim vl_HorasExcedidas As Integer
                Dim vl_MinutosExcedentesDia As Integer
                Dim vl_DiasRowCategoria() As DataRow
                Dim vl_Minutos_PorHaberce_Excedente_De_Hexeq As Integer
                Dim vl_TopeMinutosDia, vl_InicioTopeDia, vl_TopeMinutosSemana, vl_InicioTopeSemana, vl_TopeMinutosQuincena, vl_InicioTopeQuincena As Double
                Dim vl_DrsIncis_Acumuladas() As DataRow
                Dim vl_Label, vl_Description As String
                Dim vl_CantidadCadenasFechas As Integer
                Dim vl_DtCloned As DataRow

                ' First pass: one grid row per employee. Each row's time entries for the DIAS
                ' value decide between a rest-day insertion, delegation to a helper object, or the
                ' inline tiered split below.
                For Each drow As DataGridViewRow In Me.dgvInterfaz.Rows 'Ciclo para todos los renglones del GridView
                    ' The filter is built by string concatenation, so a match depends on the DIAS
                    ' cell text having the same format as the stored fecha values. Later steps
                    ' read vl_DiasRow(0), so everything below needs at least one matching row.
                    vl_DiasRow = TimeEntryTable.Select("fecha='" & drow.Cells("DIAS").Value & "'")
                    If vl_DiasRow.Length > 0 Then
                        ' Compares the Descanso cell with a text read from
                        ' EncodedTextResourceReader. When they are equal, every entry of the date
                        ' is inserted as-is and no limits are applied.
                        If drow.Cells("Descanso").Value = EncodedTextResourceReader.ReadEncodedText(17529381, 714935162, 1440139465) Then
                            vl_DiasRowCategoria = TimeEntryTable.Select("fecha='" & drow.Cells("DIAS").Value & "'")
                            For Each vl_drCI As DataRow In vl_DiasRowCategoria
                                ' CallByName resolves a method of this form by name at run time
                                ' and passes it the Exceso value. Renaming that method breaks this
                                ' call without any compile error.
                                InsertarIncidenciaGenerada(CInt(drow.Cells("IdEmpleado").Value), CInt(vl_DiasRow(0)("dia")), vl_drCI("fecha"), CallByName(Me, EncodedTextResourceReader.ReadEncodedText(747989700, 714935240, 1440139497), CallType.Method, vl_drCI("Exceso")), vl_drCI("TipoIncidencia"), "", EncodedTextResourceReader.ReadEncodedText(754387085, 714934286, 1440139459), EncodedTextResourceReader.ReadEncodedText(1776440450, 714934358, 1440139407), 0)
                            Next vl_drCI
                        Else
                            ' Selects the limits rows for this employee from IncidentTable. The
                            ' inline tiering reads vl_DiasRowTopes(0), so an employee with no
                            ' limits row fails there and drops into the Catch.
                            vl_DiasRowTopes = IncidentTable.Select(EncodedTextResourceReader.ReadEncodedText(828293554, 714934456, 1440139497) & drow.Cells(EncodedTextResourceReader.ReadEncodedText(1887878572, 714934402, 1440139457)).Value)
                            vl_Existencias = CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(2107230549, 714934522, 1440139519)))
                            vl_Activo = CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(281136304, 714934570, 1440139511)))
                            ' Both values come from the first entry of the date. When both are
                            ' positive, the work goes to a helper object; otherwise the inline
                            ' tiering below runs.
                            If vl_Activo > 0 And vl_Existencias > 0 Then
                                If CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(1011131068, 714934590, 1440139467))) = 1 Then
                                    ' The helper gets the tables, the grid, the period labels and
                                    ' the shared settings fields. Its dsInterfazDeIncidenciasTOPE
                                    ' then replaces _incidenceData, so the second and third passes
                                    ' work on whatever dataset the helper returns.
                                    _overtimeLimitFunctions.TopeHorasExtras(TimeEntryTable, CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(1567918497, 714934584, 1440139457)).Value), IncidentTable, vl_DiasRow, _incidenceData, dgvInterfaz, _recalculationMode, _applyInNorrivo, _dataSetSecondary, LblDesde.Text, LblHasta.Text, _dataSet, _stringValue4, _applyOvertimeRanges, LblIdPeriodo.Text, LblTipoPeriodo.Text, LblEjercicio.Text, LblNumeroPeriodo.Text, LblPeriodoLargo.Text, _dayOffset)
                                    _incidenceData = _overtimeLimitFunctions.dsInterfazDeIncidenciasTOPE
                                Else
                                    ' Same contract as the limit helper above. The prorating
                                    ' helper is chosen when the flag column of the first entry is
                                    ' not 1.
                                    _overtimeProrationFunctions.ProrrateoHorasExtras(TimeEntryTable, CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(791101221, 714934530, 1440139457)).Value), IncidentTable, vl_DiasRow, _incidenceData, dgvInterfaz, _recalculationMode, _applyInNorrivo, _dataSetSecondary, LblDesde.Text, LblHasta.Text, _dataSet, _stringValue4, _applyOvertimeRanges, LblIdPeriodo.Text, LblTipoPeriodo.Text, LblEjercicio.Text, LblNumeroPeriodo.Text, LblPeriodoLargo.Text, _dayOffset)
                                    _incidenceData = _overtimeProrationFunctions.dsInterfazDeIncidenciasTOPE
                                End If
                            Else
                                ' The accumulators and the three tier flags start over for each
                                ' employee. Inside the loop, a change of category resets the
                                ' accumulators but not the flags, so a tier marked as passed stays
                                ' passed for the rest of this employee's rows.
                                vl_MinutosAcumuladosDia = 0
                                vl_MinutosAcumuladosSemana = 0
                                vl_HorasAcumuladasQuincena = 0
                                vl_FechasExcedDia = False
                                vl_FechasExcedSemana = False
                                vl_FechasExcedQuincena = False
                                vl_MinHorasExtras = 0
                                vl_HorasExcedidas = 0
                                vl_IdCategoria_OLD = 0
                                vl_MinutosAcumuladosQuincena = 0
                                ' These entries are processed in the order Select returns them.
                                ' The running sums assume rows of the same category arrive
                                ' together, because a category change resets the day, week and
                                ' fortnight counters.
                                vl_DrsIncis_Acumuladas = TimeEntryTable.Select(EncodedTextResourceReader.ReadEncodedText(1386829000, 714934644, 1440139497) & drow.Cells(EncodedTextResourceReader.ReadEncodedText(1787237805, 714934654, 1440139457)).Value)
                                For Each vl_DrInci As DataRow In vl_DrsIncis_Acumuladas
                                    ' vl_IdCategoria_OLD starts at 0, so the first row always
                                    ' resets the counters and stores its category.
                                    If vl_IdCategoria_OLD <> vl_DrInci(EncodedTextResourceReader.ReadEncodedText(1204427529, 714934694, 1440139503)) Then
                                        vl_MinHorasExtras = 0
                                        vl_MinutosAcumuladosDia = 0
                                        vl_MinutosAcumuladosSemana = 0
                                        vl_HorasAcumuladasQuincena = 0
                                        vl_IdCategoria_OLD = CInt(vl_DrInci(EncodedTextResourceReader.ReadEncodedText(590895735, 714934670, 1440139503)))
                                    End If
                                    ' The six limit values are re-read from the same limits row on
                                    ' every iteration. A Start and Cap that are both 0 turn that
                                    ' tier off.
                                    vl_TopeMinutosDia = CDbl(vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(1628138426, 714934758, 1440139487)))
                                    vl_InicioTopeDia = CDbl(vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(53833120, 714934772, 1440139477)))
                                    vl_TopeMinutosSemana = CDbl(vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(1439323127, 714934732, 1440139487)))
                                    vl_InicioTopeSemana = CDbl(vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(2063182363, 714934746, 1440139477)))
                                    vl_TopeMinutosQuincena = CDbl(vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(981533059, 714933810, 1440139487)))
                                    vl_InicioTopeQuincena = CDbl(vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(2053923709, 714933760, 1440139477)))
                                    ' vl_MinHorasExtras is the running total for the category,
                                    ' compared with each tier's limit. vl_HorasExcedidas holds
                                    ' this row's amount and shrinks as each tier takes its share.
                                    vl_MinHorasExtras = vl_MinHorasExtras + vl_DrInci(EncodedTextResourceReader.ReadEncodedText(839559206, 714933858, 1440139481))
                                    vl_HorasExcedidas = CInt(vl_DrInci(EncodedTextResourceReader.ReadEncodedText(303304704, 714933828, 1440139481)))
                                    ' Reset for every row, so it only sums the portions inserted
                                    ' for the current row. The final block subtracts it to find
                                    ' what is left.
                                    vl_MinutosAcumuladosQuincena = 0
                                    ' A day tier with both values 0 counts as already passed, so
                                    ' this row's minutes go straight to the week tier.
                                    If vl_InicioTopeDia = 0 And vl_TopeMinutosDia = 0 Then
                                        vl_FechasExcedDia = True
                                    End If
                                    If Not vl_FechasExcedDia Then
                                        If vl_MinHorasExtras >= vl_TopeMinutosDia Then
                                            ' Finds the part of this row that still fits under the
                                            ' day cap. Example: cap 180, earlier total 120 and
                                            ' this row 90 give a running total of 210, so 180 -
                                            ' 210 + 90 = 60 minutes are inserted as the day
                                            ' portion.
                                            vl_MinutosExcedentesDia = CInt(vl_TopeMinutosDia - vl_MinHorasExtras + vl_HorasExcedidas)
                                            vl_MinutosAcumuladosQuincena += vl_MinutosExcedentesDia
                                            vl_MinutosAcumuladosDia += vl_HorasExcedidas
                                            InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(932166976, 714933838, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(1234798387, 714933934, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(235743641, 714933940, 1440139469)), ConvertirMinutosEnHoras(vl_MinutosExcedentesDia), EncodedTextResourceReader.ReadEncodedText(1113534146, 714933950, 1440139457), EncodedTextResourceReader.ReadEncodedText(576709744, 714933948, 1440139461), EncodedTextResourceReader.ReadEncodedText(2077087874, 714933944, 1440139459), EncodedTextResourceReader.ReadEncodedText(359990557, 714934210, 1440139649), 0)
                                            vl_FechasExcedDia = True
                                            ' Removes the day portion so that only the overflow
                                            ' (30 in the example) goes on to the week tier in this
                                            ' same iteration.
                                            vl_HorasExcedidas -= vl_MinutosExcedentesDia
                                        Else
                                            ' Still under the day cap, so the whole row is
                                            ' inserted through the method named by the CallByName
                                            ' text, and the day flag stays False.
                                            vl_MinutosAcumuladosDia = vl_MinutosAcumuladosDia + vl_DrInci(EncodedTextResourceReader.ReadEncodedText(1357761997, 714933284, 1440139481))
                                            InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(944660238, 714933294, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(1004942555, 714933262, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(528469619, 714933268, 1440139469)), CallByName(Me, EncodedTextResourceReader.ReadEncodedText(264278737, 714933318, 1440139497), CallType.Method, vl_DrInci(EncodedTextResourceReader.ReadEncodedText(363706491, 714933336, 1440139481))), EncodedTextResourceReader.ReadEncodedText(525181334, 714933380, 1440139457), EncodedTextResourceReader.ReadEncodedText(850712186, 714933378, 1440139461), EncodedTextResourceReader.ReadEncodedText(89515622, 714933390, 1440139459), EncodedTextResourceReader.ReadEncodedText(24680731, 714933704, 1440139649), 0)
                                        End If
                                    End If
                                    ' A week tier with both values 0 counts as passed, which sends
                                    ' the overflow to the fortnight tier.
                                    If vl_InicioTopeSemana = 0 And vl_TopeMinutosSemana = 0 Then
                                        vl_FechasExcedSemana = True
                                    End If
                                    ' Only runs once the day tier has been passed, either on this
                                    ' row or an earlier one, and the week tier has not.
                                    If vl_FechasExcedDia And Not vl_FechasExcedSemana Then
                                        If vl_MinHorasExtras >= vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(143826854, 714932768, 1440139487)) Then
                                            ' And binds tighter than Or, so this reads as (week
                                            ' Start is 0 or 1, and week Cap > 0) Or (day tier off,
                                            ' and week Start > 1). In that case a Start of 1 is
                                            ' treated as 0 and no +1 is added.
                                            If (vl_InicioTopeSemana = 1 Or vl_InicioTopeSemana = 0) And vl_TopeMinutosSemana > 0 Or vl_InicioTopeDia = 0 And vl_TopeMinutosDia = 0 And vl_InicioTopeSemana > 1 Then
                                                If vl_InicioTopeSemana = 1 Then
                                                    vl_InicioTopeSemana = 0
                                                End If
                                                ' The room left in the week. Example: Cap 540, Start
                                                ' 0 and 100 minutes already counted leave 440.
                                                vl_Minutos_PorHaberce_Excedente_De_Hexeq = CInt(vl_TopeMinutosSemana - vl_InicioTopeSemana - vl_MinutosAcumuladosSemana)
                                            Else
                                                ' The inclusive form. Example: Cap 540, Start 181
                                                ' and nothing counted give 540 - 181 + 1 = 360
                                                ' minutes of room.
                                                vl_Minutos_PorHaberce_Excedente_De_Hexeq = CInt(vl_TopeMinutosSemana - vl_InicioTopeSemana + 1 - vl_MinutosAcumuladosSemana)
                                            End If
                                            ' The week total takes the whole remaining overflow
                                            ' before the room is subtracted from
                                            ' vl_HorasExcedidas. The room value is also added to
                                            ' the per-row sum used by the final block.
                                            vl_MinutosAcumuladosSemana += vl_HorasExcedidas
                                            vl_MinutosAcumuladosQuincena += vl_Minutos_PorHaberce_Excedente_De_Hexeq
                                            InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(816739461, 714932778, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(2055317780, 714932746, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(374401804, 714932752, 1440139469)), ConvertirMinutosEnHoras(vl_Minutos_PorHaberce_Excedente_De_Hexeq), EncodedTextResourceReader.ReadEncodedText(1814817556, 714932762, 1440139457), EncodedTextResourceReader.ReadEncodedText(2143713910, 714932760, 1440139461), EncodedTextResourceReader.ReadEncodedText(1177364059, 714932836, 1440139459), EncodedTextResourceReader.ReadEncodedText(1664122204, 714933080, 1440139771), 0)
                                            ' What is left after the week room goes on to the
                                            ' fortnight tier in the same iteration.
                                            vl_HorasExcedidas -= vl_Minutos_PorHaberce_Excedente_De_Hexeq
                                            vl_FechasExcedSemana = True
                                        Else
                                            ' Below the week threshold, so the whole remaining
                                            ' overflow is inserted as week time and added to the
                                            ' week total.
                                            vl_MinutosAcumuladosSemana += vl_HorasExcedidas
                                            InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(908068123, 714933154, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(715921088, 714933122, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(271232655, 714933128, 1440139469)), ConvertirMinutosEnHoras(vl_HorasExcedidas), EncodedTextResourceReader.ReadEncodedText(882217882, 714933138, 1440139457), EncodedTextResourceReader.ReadEncodedText(1645109851, 714933136, 1440139461), EncodedTextResourceReader.ReadEncodedText(88379713, 714933148, 1440139459), EncodedTextResourceReader.ReadEncodedText(135463793, 714932432, 1440139771), 0)
                                        End If
                                    End If
                                    ' A fortnight tier with both values 0 counts as passed, so the
                                    ' final block takes the rest.
                                    If vl_InicioTopeQuincena = 0 And vl_TopeMinutosQuincena = 0 Then
                                        vl_FechasExcedQuincena = True
                                    End If
                                    ' Only runs after both the day and week tiers have been
                                    ' passed.
                                    If vl_FechasExcedDia And vl_FechasExcedSemana And Not vl_FechasExcedQuincena Then
                                        If vl_MinHorasExtras >= vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(1504432160, 714932520, 1440139487)) Then
                                            ' The inclusive room left in the fortnight, using the
                                            ' limits row columns and the running fortnight total.
                                            ' Example: Cap 900, Start 541 and 100 already counted
                                            ' give 900 - 541 + 1 - 100 = 260.
                                            vl_Minutos_PorHaberce_Excedente_De_Hexeq = vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(155564236, 714932480, 1440139487)) - vl_DiasRowTopes(0)(EncodedTextResourceReader.ReadEncodedText(1493052640, 714932510, 1440139477)) + 1 - vl_HorasAcumuladasQuincena
                                            ' The fortnight total grows by the whole remaining
                                            ' overflow, but vl_HorasExcedidas is not reduced here.
                                            ' The final block instead subtracts the per-row sum.
                                            vl_HorasAcumuladasQuincena += vl_HorasExcedidas
                                            vl_MinutosAcumuladosQuincena += vl_Minutos_PorHaberce_Excedente_De_Hexeq
                                            InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(340119140, 714932504, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(631917147, 714932600, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(792770617, 714932558, 1440139469)), ConvertirMinutosEnHoras(vl_Minutos_PorHaberce_Excedente_De_Hexeq), EncodedTextResourceReader.ReadEncodedText(1227010734, 714932552, 1440139457), EncodedTextResourceReader.ReadEncodedText(480559497, 714932566, 1440139461), EncodedTextResourceReader.ReadEncodedText(1749289230, 714932562, 1440139459), EncodedTextResourceReader.ReadEncodedText(365555961, 714940050, 1440139655), 0)
                                            vl_FechasExcedQuincena = True
                                        Else
                                            ' Below the fortnight threshold, so the whole
                                            ' remaining overflow is inserted and counted toward
                                            ' the fortnight.
                                            vl_HorasAcumuladasQuincena += vl_HorasExcedidas
                                            InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(1862494613, 714940060, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(975152748, 714940156, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(2108255005, 714940098, 1440139469)), ConvertirMinutosEnHoras(vl_HorasExcedidas), EncodedTextResourceReader.ReadEncodedText(1991958811, 714940108, 1440139457), EncodedTextResourceReader.ReadEncodedText(1207781133, 714940106, 1440139461), EncodedTextResourceReader.ReadEncodedText(504605240, 714940118, 1440139459), EncodedTextResourceReader.ReadEncodedText(363276495, 714939414, 1440139655), 0)
                                        End If
                                    End If
                                    ' Once all three tiers are passed, the part of the row not yet
                                    ' inserted by the tiers above is inserted. Example: a row
                                    ' value of 300 with portions of 60, 120 and 50 inserted this
                                    ' iteration leaves 300 - 230 = 70.
                                    If vl_FechasExcedDia And vl_FechasExcedSemana And vl_FechasExcedQuincena Then
                                        vl_Minutos_PorHaberce_Excedente_De_Hexeq = vl_DrInci(EncodedTextResourceReader.ReadEncodedText(1608324205, 714939496, 1440139481)) - vl_MinutosAcumuladosQuincena
                                        InsertarIncidenciaGenerada(CInt(drow.Cells(EncodedTextResourceReader.ReadEncodedText(1296129430, 714939506, 1440139457)).Value), CInt(vl_DiasRow(0)(EncodedTextResourceReader.ReadEncodedText(795028087, 714939474, 1440139495))), vl_DrInci(EncodedTextResourceReader.ReadEncodedText(1794082287, 714939480, 1440139469)), ConvertirMinutosEnHoras(vl_Minutos_PorHaberce_Excedente_De_Hexeq), EncodedTextResourceReader.ReadEncodedText(470686457, 714939554, 1440139457), EncodedTextResourceReader.ReadEncodedText(277024708, 714939552, 1440139461), EncodedTextResourceReader.ReadEncodedText(1925814892, 714939564, 1440139459), EncodedTextResourceReader.ReadEncodedText(1912652213, 714938936, 1440139603), 0)
                                        ' Cleared so that a leftover value cannot carry into the
                                        ' next row's arithmetic.
                                        vl_Minutos_PorHaberce_Excedente_De_Hexeq = 0
                                    End If
                                Next vl_DrInci
                            End If
                        End If
                    End If

                Next drow 'Renglón del GridView


                ' Second pass: for each employee, consecutive generated rows with the same
                ' Tipo_Fecha and Tipo in Tables(3) are replaced by one row carrying their total.
                For Each drow As DataGridViewRow In Me.dgvInterfaz.Rows 'Ciclo para todos los renglones del GridView

                    ' The state for each employee starts empty. NewRow only creates a detached
                    ' row, so nothing is added to the table unless a group is closed.
                    vl_Label = String.Empty : vl_Description = String.Empty : vl_CantidadCadenasFechas = 0 : vl_DtCloned = _incidenceData.Tables(3).NewRow


                    ' Select returns an array, so removing the source rows and adding merged rows
                    ' inside the loop does not disturb the iteration. The sort expression puts
                    ' equal rows next to each other, and the merged rows added here are not
                    ' visited again.
                    For Each drwr_FChas As DataRow In _incidenceData.Tables(3).Select("IdEmpleado='" & Me.dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(560887521, 714938996, 1440139457), drow.Index).Value & "'", EncodedTextResourceReader.ReadEncodedText(1114127710, 714939178, 1440139397))

                        ' Starts a new group when either the label or the amount differs from the
                        ' group's first row. vl_Description keeps the first row's Tipo, so only
                        ' rows repeating that exact amount join the group.
                        If vl_Label <> drwr_FChas("Tipo_Fecha") Or vl_Description <> drwr_FChas("Tipo") Then

                            ' Closes the previous group. The amounts were summed in minutes and
                            ' are written back through ConvertirMinutosEnHoras, both into Tipo and
                            ' at the front of Cadena_Fecha.
                            If vl_CantidadCadenasFechas > 0 Then

                                vl_DtCloned("Tipo") = ConvertirMinutosEnHoras(vl_CantidadCadenasFechas)
                                vl_DtCloned("Tipo_Fecha") = vl_Label
                                vl_DtCloned("Cadena_Fecha") = CStr(ConvertirMinutosEnHoras(vl_CantidadCadenasFechas)) + vl_Label
                                _incidenceData.Tables(3).Rows.Add(vl_DtCloned)

                            End If

                            ' The merged row starts as a copy of the group's first row, so columns
                            ' other than the three overwritten ones keep that row's values.
                            vl_DtCloned = _incidenceData.Tables(3).NewRow
                            vl_DtCloned.ItemArray = drwr_FChas.ItemArray
                            vl_CantidadCadenasFechas = ConvertirHorasEnMinutos(drwr_FChas("Tipo"))
                            vl_Label = drwr_FChas("Tipo_Fecha")
                            vl_Description = drwr_FChas("Tipo")
                        Else
                            ' Same label and amount as the group, so its minutes are added to the
                            ' running total.
                            vl_CantidadCadenasFechas = vl_CantidadCadenasFechas + ConvertirHorasEnMinutos(drwr_FChas("Tipo"))
                        End If

                        ' Every source row is removed, including rows in groups whose total is 0.
                        ' Such groups are never written back, so their rows disappear from the
                        ' table.
                        _incidenceData.Tables(3).Rows.Remove(drwr_FChas)

                    Next drwr_FChas

                    ' Closes the last open group, which the loop itself never closes.
                    If vl_CantidadCadenasFechas > 0 Then
                        vl_DtCloned("Tipo") = ConvertirMinutosEnHoras(vl_CantidadCadenasFechas)
                        vl_DtCloned("Tipo_Fecha") = vl_Label
                        vl_DtCloned("Cadena_Fecha") = CStr(ConvertirMinutosEnHoras(vl_CantidadCadenasFechas)) + vl_Label
                        _incidenceData.Tables(3).Rows.Add(vl_DtCloned)
                    End If

                Next drow 'Renglón del GridView

                ' Third pass: each of the employee's rows in Tables(3) is checked, by date,
                ' against the historic and payroll views, and then its grid cell is marked.
                For Each drow As DataGridViewRow In Me.dgvInterfaz.Rows
                    Dim vl_FechasDuplicadas() As DataRow = _incidenceData.Tables(3).Select("IdEmpleado='" & Me.dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(658610758, 714938386, 1440139457), drow.Index).Value & "'")

                    For Each drwr_Duplicado As DataRow In vl_FechasDuplicadas
                        ' The date used for every filter in this iteration is parsed from
                        ' Cadena_Fecha, and then formatted as dd/MM/yyyy for the Select and
                        ' RowFilter strings.
                        Dim vl_FechaClave1 As Date = CDate(drwr_Duplicado("Cadena_Fecha"))
                        ' The whole reconciliation, including payroll deletion and the Estado
                        ' changes, only runs when modVariables.gl_Ad.PerteneceAContpaq is set.
                        If modVariables.gl_Ad.PerteneceAContpaq Then
                            Dim vl_CadenaIncidenciaClave1, vl_CadenaIncidenciaClave2, vl_CadenaTipoIncidenciaClave2 As String
                            Dim vl_CantidadMinutosIncidenciaClave1, vl_CantidadMinutosCoincidenciaClave1, vl_CantidadHorasIncidenciaClave2 As Double
                            Dim vl_CantidadRegistrosCoincidencia, vl_NumRows_DSIncidencias, vl_NumRows_DsIncidenciasSustituir As Integer
                            Dim vl_DsIncidencias, vl_DsIncidencias_x, vl_DsIncidenciasSustituir As DataSet
                            Dim vl_Estado_IncidenciasClave1 As Integer
                            Dim vl_IdEmpleado As Integer
                            vl_CadenaIncidenciaClave1 = Nothing
                            vl_CadenaIncidenciaClave2 = Nothing
                            vl_CadenaTipoIncidenciaClave2 = Nothing
                            vl_CantidadMinutosIncidenciaClave1 = 0
                            vl_CantidadMinutosCoincidenciaClave1 = 0
                            vl_CantidadHorasIncidenciaClave2 = 0
                            vl_CantidadRegistrosCoincidencia = 0
                            vl_DsIncidencias = New DataSet
                            vl_DsIncidencias_x = New DataSet
                            vl_DsIncidenciasSustituir = New DataSet
                            vl_NumRows_DSIncidencias = 0
                            vl_NumRows_DsIncidenciasSustituir = 0
                            ' Starts at 2 and only becomes 1 on the path where both comparisons
                            ' returned 2 and every payroll row matched a historic row.
                            vl_Estado_IncidenciasClave1 = 2
                            ' The filters below use the id returned by ObtenerIdEmpleadoNominas
                            ' rather than the raw grid value used to select vl_FechasDuplicadas.
                            vl_IdEmpleado = ObtenerIdEmpleadoNominas(Me.dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(245587913, 714938474, 1440139457), drow.Index).Value)
                            ' Generated rows for the date, leaving out HExEq rows. When nothing
                            ' matches, the merge can leave the DataSet with no table, which the
                            ' check below treats as zero rows.
                            vl_DsIncidenciasSustituir.Merge(_incidenceData.Tables(3).Select("IdEmpleado='" & vl_IdEmpleado & "' AND Fecha='" & Format(vl_FechaClave1, "dd/MM/yyyy") & "' AND Tipo_Fecha<>'HExEq'"))
                            ' Setting RowFilter on the shared view changes what it shows for any
                            ' later reader. ToTable takes a snapshot of the filtered rows.
                            Me._talviVanHistoricIncidencesView.RowFilter = "IdEmpleado='" & vl_IdEmpleado & "' AND Fecha='" & Format(vl_FechaClave1, "dd/MM/yyyy") & "'"
                            vl_DsIncidencias.Tables.Add(Me._talviVanHistoricIncidencesView.ToTable)
                            ' Only payroll rows with a null Estado are compared.
                            Me._payrollIncidencesView.RowFilter = "IdEmpleado='" & vl_IdEmpleado & "' AND Fecha='" & Format(vl_FechaClave1, "dd/MM/yyyy") & "' AND Estado is null"
                            vl_DsIncidencias_x.Tables.Add(Me._payrollIncidencesView.ToTable)

                            ' The three counts are kept in fields, and the comparisons and the
                            ' delete decision below are based on them.
                            _talviVanIncidenceCount = vl_DsIncidencias.Tables(0).Rows.Count
                            _payrollIncidenceCount = vl_DsIncidencias_x.Tables(0).Rows.Count
                            If vl_DsIncidenciasSustituir.Tables.Count = 0 Then
                                _interfaceIncidenceCount = 0
                            ElseIf vl_DsIncidenciasSustituir.Tables(0).Rows.Count >= 0 Then
                                _interfaceIncidenceCount = vl_DsIncidenciasSustituir.Tables(0).Rows.Count
                            End If
                            ' The comparisons only run when at least one generated row exists for
                            ' the date.
                            If (_interfaceIncidenceCount <> 0 Or _interfaceIncidenceCount <> 0) And _interfaceIncidenceCount > 0 Then 'Verificar si se insertaron las faltas de las incidencias
                                ' The codes are: 0 = no rows in _talviVanHistoricIncidencesView for the date, 1 =
                                ' every generated row matches on Incidencia/Tipo_Fecha and
                                ' CPMXTI/Tipo, 2 = the counts differ or some row does not match.
                                If _talviVanIncidenceCount = 0 Then
                                    vl_NumRows_DSIncidencias = 0
                                Else
                                    If _talviVanIncidenceCount <> _interfaceIncidenceCount Then
                                        vl_NumRows_DSIncidencias = 2
                                    Else

                                        ' Counts every matching pair between generated rows
                                        ' (Incidencia, CPMXTI) and historic rows (Tipo_Fecha,
                                        ' Tipo). The result is then compared with the historic
                                        ' count.
                                        For Each drowInci As DataRow In vl_DsIncidenciasSustituir.Tables(0).Rows
                                            vl_CadenaIncidenciaClave1 = Trim(drowInci("Incidencia"))
                                            vl_CantidadMinutosIncidenciaClave1 = drowInci("CPMXTI")
                                            For Each drowConsultado As DataRow In vl_DsIncidencias.Tables(0).Rows
                                                vl_CadenaIncidenciaClave2 = Trim(drowConsultado("Tipo_Fecha"))
                                                vl_CantidadMinutosCoincidenciaClave1 = CDbl(drowConsultado("Tipo"))
                                                If vl_CadenaIncidenciaClave1 = vl_CadenaIncidenciaClave2 And vl_CantidadMinutosIncidenciaClave1 = vl_CantidadMinutosCoincidenciaClave1 Then
                                                    vl_CantidadRegistrosCoincidencia = vl_CantidadRegistrosCoincidencia + 1
                                                End If
                                            Next drowConsultado
                                        Next drowInci
                                        If vl_CantidadRegistrosCoincidencia = _talviVanIncidenceCount Then
                                            vl_NumRows_DSIncidencias = 1
                                        Else
                                            vl_NumRows_DSIncidencias = 2
                                        End If
                                    End If
                                    ' Clears the working values so the payroll comparison counts
                                    ' from zero.
                                    vl_CadenaIncidenciaClave1 = Nothing
                                    vl_CadenaIncidenciaClave2 = Nothing
                                    vl_CantidadMinutosIncidenciaClave1 = 0
                                    vl_CantidadMinutosCoincidenciaClave1 = 0
                                    vl_CantidadRegistrosCoincidencia = 0
                                End If
                                ' Codes for the payroll comparison: 0 means no payroll rows, 2
                                ' means the counts differ or not every row matched, and 1 means
                                ' every row matched.
                                If _payrollIncidenceCount = 0 Then
                                    vl_NumRows_DsIncidenciasSustituir = 0
                                Else
                                    If _payrollIncidenceCount <> _interfaceIncidenceCount Then
                                        vl_NumRows_DsIncidenciasSustituir = 2
                                    Else
                                        For Each drowInci As DataRow In vl_DsIncidenciasSustituir.Tables(0).Rows
                                            vl_CadenaIncidenciaClave1 = Trim(drowInci("Incidencia"))
                                            ' On the generated side, this comparison uses
                                            ' Cantidad_de_Tope_por_dia rather than CPMXTI, matched
                                            ' against the payroll Tipo.
                                            vl_CantidadMinutosIncidenciaClave1 = drowInci("Cantidad_de_Tope_por_dia")
                                            For Each drowConsultado As DataRow In vl_DsIncidencias_x.Tables(0).Rows
                                                vl_CadenaTipoIncidenciaClave2 = Trim(drowConsultado("Tipo_Fecha"))
                                                vl_CantidadHorasIncidenciaClave2 = CDbl(Trim(drowConsultado("Tipo")))
                                                If vl_CadenaIncidenciaClave1 = vl_CadenaTipoIncidenciaClave2 And vl_CantidadMinutosIncidenciaClave1 = vl_CantidadHorasIncidenciaClave2 Then
                                                    vl_CantidadRegistrosCoincidencia = vl_CantidadRegistrosCoincidencia + 1
                                                End If
                                            Next drowConsultado
                                        Next drowInci
                                        If vl_CantidadRegistrosCoincidencia = _payrollIncidenceCount Then
                                            vl_NumRows_DsIncidenciasSustituir = 1
                                        Else
                                            vl_NumRows_DsIncidenciasSustituir = 2
                                        End If
                                    End If
                                    vl_CadenaIncidenciaClave1 = Nothing
                                    vl_CadenaTipoIncidenciaClave2 = Nothing
                                    vl_CantidadMinutosIncidenciaClave1 = 0
                                    vl_CantidadHorasIncidenciaClave2 = 0
                                    vl_CantidadRegistrosCoincidencia = 0
                                End If
                                ' A payroll code of 0 means no payroll rows exist for the date, so
                                ' the day is confirmed directly at the Else.
                                If vl_NumRows_DsIncidenciasSustituir <> 0 Then
                                    If vl_NumRows_DSIncidencias = 0 Then
                                        _dayConfirmed = 0
                                    Else
                                        ' Different counts in payroll and history keep the state
                                        ' at 2, so nothing is deleted.
                                        If _payrollIncidenceCount <> _talviVanIncidenceCount Then
                                            vl_Estado_IncidenciasClave1 = 2
                                        ElseIf vl_NumRows_DSIncidencias = 2 And vl_NumRows_DsIncidenciasSustituir = 2 Then
                                            For Each drowInci As DataRow In vl_DsIncidencias_x.Tables(0).Rows
                                                vl_CadenaTipoIncidenciaClave2 = Trim(drowInci("Incidencia"))
                                                vl_CantidadHorasIncidenciaClave2 = drowInci("CPMXTI")
                                                For Each drowConsultado As DataRow In vl_DsIncidencias.Tables(0).Rows
                                                    vl_CadenaIncidenciaClave2 = Trim(drowConsultado("Tipo_Fecha"))
                                                    vl_CantidadMinutosCoincidenciaClave1 = CDbl(drowConsultado("Tipo"))
                                                    If vl_CadenaTipoIncidenciaClave2 = vl_CadenaIncidenciaClave2 And vl_CantidadHorasIncidenciaClave2 = vl_CantidadMinutosCoincidenciaClave1 Then
                                                        vl_CantidadRegistrosCoincidencia = vl_CantidadRegistrosCoincidencia + 1
                                                    End If
                                                Next drowConsultado
                                            Next drowInci
                                            If vl_CantidadRegistrosCoincidencia = _talviVanIncidenceCount Then
                                                vl_Estado_IncidenciasClave1 = 1
                                            Else
                                                vl_Estado_IncidenciasClave1 = 2
                                            End If
                                        Else
                                            _dayConfirmed = 0
                                        End If
                                        ' The existing payroll records for the date are deleted
                                        ' only when every row matched and both sets have the same
                                        ' count. _payrollDaysDeleted counts those deletions.
                                        If vl_Estado_IncidenciasClave1 = 1 And _payrollIncidenceCount = _talviVanIncidenceCount Then 'Sustituir la nueva falta
                                            ' Deletes this employee's payroll incidences for the
                                            ' date, so that the generated rows can replace them.
                                            ' Each deletion raises _payrollDaysDeleted once.
                                            EliminarIncidenciasDeNominas(vl_IdEmpleado, CDate(Format(vl_FechaClave1, "dd/MM/yyyy")))
                                            _payrollDaysDeleted += 1
                                            _dayConfirmed = 1
                                        Else
                                            _dayConfirmed = 0
                                        End If
                                        vl_CadenaTipoIncidenciaClave2 = Nothing
                                        vl_CadenaIncidenciaClave2 = Nothing
                                        vl_CantidadHorasIncidenciaClave2 = 0
                                        vl_CantidadMinutosCoincidenciaClave1 = 0
                                        vl_CantidadRegistrosCoincidencia = 0
                                    End If
                                Else
                                    ' No payroll rows to replace, so the day is treated as
                                    ' confirmed.
                                    _dayConfirmed = 1
                                End If
                                ' Applies the outcome to this employee's HExEq rows for the date,
                                ' which were left out of the comparisons above.
                                For Each drwEqAj As DataRow In _incidenceData.Tables(3).Rows
                                    If drwEqAj.Item("IdEmpleado") = vl_IdEmpleado And drwEqAj.Item("Fecha") = Format(vl_FechaClave1, "dd/MM/yyyy") And drwEqAj.Item("Tipo_Fecha") = "HExEq" Then
                                        ' An unconfirmed day relabels the row's Incidencia and
                                        ' raises _unconfirmedPayrollRows.
                                        If _dayConfirmed <> 1 Then
                                            drwEqAj("Incidencia") = "Equiv Ajuste "
                                            _unconfirmedPayrollRows += 1
                                        End If
                                        ' _calculatedMismatches counts rows moved from Estado 0, and
                                        ' _manualMismatches counts rows moved from Estado 1.
                                        If vl_NumRows_DsIncidenciasSustituir = 2 And vl_Estado_IncidenciasClave1 <> 1 Then
                                            If drwEqAj("Estado") = 0 Then
                                                drwEqAj("Estado") = 2
                                                ' Changes the Estado code and adds a text from
                                                ' EncodedTextResourceReader to CPMXTI. The grid
                                                ' colouring below depends on the new Estado.
                                                drwEqAj("CPMXTI") += EncodedTextResourceReader.ReadEncodedText(238763012, 714937386, 1440139341)
                                                _calculatedMismatches += 1
                                            ElseIf drwEqAj("Estado") = 1 Then
                                                drwEqAj("Estado") = 3
                                                drwEqAj("CPMXTI") += EncodedTextResourceReader.ReadEncodedText(427703687, 714937644, 1440139341)
                                                _manualMismatches += 1
                                            End If
                                        ElseIf vl_NumRows_DsIncidenciasSustituir = 1 Then
                                            ' A full payroll match moves Estado 0 to 4 and Estado
                                            ' 1 to 5. These states are coloured differently from 2
                                            ' and 3 below.
                                            If drwEqAj("Estado") = 0 Then
                                                drwEqAj("Estado") = 4
                                                drwEqAj("CPMXTI") += EncodedTextResourceReader.ReadEncodedText(680053270, 714936864, 1440139343)
                                                _calculatedMismatches += 1
                                            ElseIf drwEqAj("Estado") = 1 Then
                                                drwEqAj("Estado") = 5
                                                drwEqAj("CPMXTI") += EncodedTextResourceReader.ReadEncodedText(1807283980, 714937124, 1440139343)
                                                _manualMismatches += 1
                                            End If
                                        End If

                                    End If
                                Next drwEqAj
                            End If
                        End If

                        ' InStr with CompareMethod.Text makes the Acumulada test case-insensitive.
                        ' And binds tighter than Or in the Estado test.
                        If InStr(drwr_Duplicado("Firmas"), "Acumulada", CompareMethod.Text) > 0 And (drwr_Duplicado("Estado") = EncodedTextResourceReader.ReadEncodedText(827860328, 714937096, 1440139459) And drwr_Duplicado("Estado") = 0 Or (drwr_Duplicado("Estado") = 2 Or drwr_Duplicado("Estado") = 4)) Then
                            ' Only rows with a positive CantidadIncidencias and a Foraneo value
                            ' other than No change the grid.
                            If drwr_Duplicado("CantidadIncidencias") > 0 And drwr_Duplicado("Foraneo") <> "No" Then

                                ' The column name is DIAS formatted as dd/MMMM/yyyy, upper-cased,
                                ' then a newline and the Firmas text. A missing column makes the
                                ' indexer throw into the Catch.
                                If Me.dgvInterfaz(Format(drwr_Duplicado("DIAS"), "dd/MMMM/yyyy").ToUpper + System.Environment.NewLine & drwr_Duplicado("Firmas"), drow.Index).ToolTipText.ToString.Length > 0 Then
                                    ' A separator text from EncodedTextResourceReader is put
                                    ' before Foraneo only when the tooltip already has text.
                                    Me.dgvInterfaz(Format(drwr_Duplicado("DIAS"), "dd/MMMM/yyyy").ToUpper + System.Environment.NewLine & drwr_Duplicado("Firmas"), drow.Index).ToolTipText += EncodedTextResourceReader.ReadEncodedText(962995788, 714936350, 1440139459) & drwr_Duplicado("Foraneo")
                                Else
                                    Me.dgvInterfaz(Format(drwr_Duplicado("DIAS"), "dd/MMMM/yyyy").ToUpper + System.Environment.NewLine & drwr_Duplicado("Firmas"), drow.Index).ToolTipText += drwr_Duplicado("Foraneo")
                                End If

                                ' Estado 2 or 3 turns the cell orange, and 4 or 5 turns it to RGB
                                ' 240, 117, 9.
                                If drwr_Duplicado("Estado") = 2 Or drwr_Duplicado("Estado") = 3 Then
                                    Me.dgvInterfaz(Format(drwr_Duplicado("DIAS"), "dd/MMMM/yyyy").ToUpper + System.Environment.NewLine & drwr_Duplicado("Firmas"), drow.Index).Style.BackColor = Color.Orange
                                ElseIf drwr_Duplicado("Estado") = 4 Or drwr_Duplicado("Estado") = 5 Then
                                    Me.dgvInterfaz(Format(drwr_Duplicado("DIAS"), "dd/MMMM/yyyy").ToUpper + System.Environment.NewLine & drwr_Duplicado("Firmas"), drow.Index).Style.BackColor = Color.FromArgb(240, 117, 9)
                                End If

                                ' A Sunday overrides the Estado colour with green.
                                If CDate(drwr_Duplicado("Dias")).DayOfWeek = DayOfWeek.Sunday Then Me.dgvInterfaz(Format(drwr_Duplicado("DIAS"), "dd/MMMM/yyyy").ToUpper + System.Environment.NewLine & drwr_Duplicado("Firmas"), drow.Index).Style.BackColor = Color.Green
                            End If
                        End If
                    Next drwr_Duplicado
                Next drow 'Renglón del GridView
            Catch ex As Exception
                ' Reports any failure under a fixed context name. Changes already made to
                ' Tables(3), the payroll data and the grid are not undone.
                LanzarFormaDeExcepciones(ex, "Interfaz.btnProcesarIncidencia_Click")
            End Try

        End Sub

    End Class
End Namespace
