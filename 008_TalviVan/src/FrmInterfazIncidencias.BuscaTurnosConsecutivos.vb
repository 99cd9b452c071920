' Groups the shift rows in pTurnos into blocks of back-to-back shifts, looks up an entry and an
' exit punch for each block, and splits the block's minutes into three running totals:
' vMinutosFaltaDentroTurno, vMinutosFalta and vMinutosExtras. BuscaENTPorTurno and
' BuscaSNTPorTurno do the punch lookup, using tolerance ids from the pHorariosAjustesMinutos rows
' of the block's first and last shift. Along the way the method adds to the form-level fields
' _consecutiveShiftMinutes, _accumulatedWorkedMinutes and _accumulatedDelayMinutes, which it never
' resets. Only after every block is scanned does it write up to three incidence records through
' InsertarIncidenciaGenerada.
Imports System.Data.SqlClient


Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Preconditions: pHorariosAjustesMinutos must have one row per pTurnos row, in the same order,
    ''' because both are read by the same index. pHorariosTolerancias must have at least one row.
    ''' Contiguity is tested only between neighbouring rows, so pTurnos should be in time order.
    ''' </summary>
    Public Function BuscaTurnosConsecutivos(pTurnos As DataView, pHorariosAjustesMinutos As DataView, pHorariosTolerancias As DataView, pIdEmpleadoRegistrado As String, pIdEmpleadoNOMINA As String, pFechaInterfaz As String, pActivarFalta As String, pObligarENTySNT As String) As TurnosConsecutivos
        Dim RegRes As New TurnosConsecutivos

        Try

            Dim dvPonchesEnt As DataView
            Dim dvPonchesSnt As DataView

            ' A non-zero _dayOffset reads table 1 for the shifted date, filtered by _intValue5 and
            ' not by employee, and shows current rows. Otherwise it reads table 12 for this
            ' employee and date with OriginalRows, which leaves out rows added since the last
            ' AcceptChanges.
            If _dayOffset <> 0 Then
                Dim FechaSiguiente As Date = pFechaInterfaz
                FechaSiguiente = FechaSiguiente.AddDays(_dayOffset)
                dvPonchesEnt = New DataView(_incidenceData.Tables(1), "AESB_HORA_ENTRADA>='" & _intValue5 & "' and AESB_FECHA='" & FechaSiguiente & "'", "AESB_HORA_ENTRADA", DataViewRowState.CurrentRows)
                dvPonchesSnt = New DataView(_incidenceData.Tables(1), "AESB_HORA_ENTRADA>='" & _intValue5 & "' and AESB_FECHA='" & FechaSiguiente & "'", "AESB_HORA_ENTRADA", DataViewRowState.CurrentRows)
            Else
                ' The entry and exit lookups each get their own view, built with an identical
                ' filter and sort.
                dvPonchesEnt = New DataView(_incidenceData.Tables(12), "AESB_ID_EMPLEADO='" & pIdEmpleadoRegistrado & "' and AESB_FECHA='" & pFechaInterfaz & "'", "AESB_HORA_ENTRADA", DataViewRowState.OriginalRows)
                dvPonchesSnt = New DataView(_incidenceData.Tables(12), "AESB_ID_EMPLEADO='" & pIdEmpleadoRegistrado & "' and AESB_FECHA='" & pFechaInterfaz & "'", "AESB_HORA_ENTRADA", DataViewRowState.OriginalRows)
            End If

            Dim vHoraEnt As String = String.Empty
            Dim vHoraSnt As String = String.Empty
            Dim vMinutosFalta As Integer = 0
            Dim vMinutosFaltaDentroTurno As Integer = 0
            Dim vMinutosExtras As Integer = 0

            ' Only the first incidence actually inserted receives "EXTRAS" here, because each
            ' insertion after it clears the value.
            Dim vtipoIncidencia As String = "EXTRAS"
            Dim vtextoIncidenciaFAL As String = "Días anteriores (" & pFechaInterfaz & "): "
            Dim vTextoPonchesCalculo As String = "Recibo Soporte FDT (" & pFechaInterfaz & "): "
            Dim vtextoIncidenciaEXT As String = "Días anteriores:" & vbCrLf

            ' Holds a span in seconds and then in rounded minutes. Every case below reuses it.
            Dim minutosCalculoHorasExtras As Double = 0
            ' Index of the block's first shift row. Example with rows 08:00-12:00, 12:00-16:00 and
            ' 18:00-22:00: the first block uses row 0 for the entry and row 1 for the exit, and
            ' PuntoControl becomes 1. The second block then uses row 2 for both.
            Dim PuntoControl As Integer = -1
            ' The For ends only through the Exit For below, which runs once the final block has
            ' been closed.
            For i = 0 To pTurnos.Count - 1

                ' Declared with an initializer, so it is False again on every For pass, including
                ' after Continue For.
                Dim i2 As Boolean = False
                Do While i2 = False

                    Dim ent = Format(CDate(pTurnos(i)("AESC_HORA_ENTRADA")), "yyyy-MM-dd HH:mm")
                    Dim snt = Format(CDate(pTurnos(i)("AESC_HORA_SALIDA")), "yyyy-MM-dd HH:mm")
                    ' Counts each row once. It adds when a block opens, or when the row continues
                    ' the block. A row that breaks contiguity is skipped on its first pass and
                    ' counted when it reopens a new block. In the example above that gives
                    ' 240+240+240 = 720.
                    If RegRes.ENT = String.Empty Or ent = RegRes.SNT_Anterior Then _consecutiveShiftMinutes += DateDiff(DateInterval.Minute, CDate(ent), CDate(snt))

                    ' Opens a new block from row i.
                    If RegRes.ENT = String.Empty And RegRes.SNT = String.Empty Then
                        RegRes.ENT = Format(CDate(pTurnos(i)("AESC_HORA_ENTRADA")), "yyyy-MM-dd HH:mm")
                        RegRes.SNT = Format(CDate(pTurnos(i)("AESC_HORA_SALIDA")), "yyyy-MM-dd HH:mm")
                        RegRes.SNT_Anterior = Format(CDate(pTurnos(i)("AESC_HORA_SALIDA")), "yyyy-MM-dd HH:mm")
                        ' On the last row, i is advanced so that i - 1 below still points at it.
                        If pTurnos.Count - 1 = i Then
                            i2 = True
                            i = i + 1
                        Else
                            ' Leaves the block open and moves on to the next row.
                            Continue For
                        End If

                    Else
                        RegRes.ENT_Posterior = Format(CDate(pTurnos(i)("AESC_HORA_ENTRADA")), "yyyy-MM-dd HH:mm")
                        RegRes.SNT = Format(CDate(pTurnos(i)("AESC_HORA_SALIDA")), "yyyy-MM-dd HH:mm")
                        ' Contiguity requires an exact text match of "yyyy-MM-dd HH:mm" values. A
                        ' one-minute gap starts a new block.
                        If RegRes.ENT_Posterior = RegRes.SNT_Anterior Then
                            RegRes.SNT_Anterior = RegRes.SNT
                            If pTurnos.Count - 1 = i Then
                                i2 = True
                                i = i + 1
                            Else
                                Continue For
                            End If
                        End If
                    End If

                    ' Closes the block at the last contiguous exit, discarding the exit of the row
                    ' that broke the chain.
                    RegRes.SNT = RegRes.SNT_Anterior
                    PuntoControl += 1
                    vHoraEnt = Me.BuscaENTPorTurno(dvPonchesEnt, pHorariosAjustesMinutos(PuntoControl)("HATM_ID_TOLERANCIA_ENTRADA"), pHorariosTolerancias, RegRes.ENT)
                    ' The exit lookup uses the exit tolerance and refrigerio time of the block's
                    ' last shift.
                    vHoraSnt = Me.BuscaSNTPorTurno(dvPonchesSnt, pHorariosAjustesMinutos(i - 1)("HATM_ID_TOLERANCIA_SALIDA"), pHorariosAjustesMinutos(i - 1)("HATM_TIEMPO_REFRIGERIO"), RegRes.SNT)
                    PuntoControl = i - 1
                    ' All comparisons below are string comparisons. They follow time order only if
                    ' the punch values use the same fixed-width format as RegRes.ENT.
                    If vHoraEnt.Length > 0 And vHoraSnt.Length > 0 Then
                        ' The punches cover the whole block, so all of its minutes go to
                        ' vMinutosFaltaDentroTurno.
                        If vHoraEnt <= RegRes.ENT And vHoraSnt >= RegRes.SNT Then
                            vMinutosFaltaDentroTurno += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vTextoPonchesCalculo = vTextoPonchesCalculo & RegRes.ENT & "-" & RegRes.SNT & " | "
                            ' Assigns the running total instead of adding to it, unlike the other
                            ' cases.
                            _accumulatedWorkedMinutes = vMinutosFaltaDentroTurno
                        End If
                        ' Both punches fall inside the block. The span between them is counted as
                        ' worked time, and the late start and early finish go to vMinutosExtras
                        ' and _accumulatedDelayMinutes.
                        If vHoraEnt > RegRes.ENT And vHoraSnt < RegRes.SNT Then
                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(vHoraEnt), CDate(vHoraSnt))
                            ' Seconds are rounded to the nearest minute, with halves rounded up;
                            ' for example, 450 s becomes 7.5 and then 8.
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then vMinutosFaltaDentroTurno += minutosCalculoHorasExtras
                            _accumulatedWorkedMinutes += minutosCalculoHorasExtras

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(RegRes.ENT), CDate(vHoraEnt))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then
                                vMinutosExtras += minutosCalculoHorasExtras
                                vtextoIncidenciaEXT = vtextoIncidenciaEXT & RegRes.ENT & "-" & vHoraEnt & " | "
                                _accumulatedDelayMinutes += minutosCalculoHorasExtras
                            End If

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(vHoraSnt), CDate(RegRes.SNT))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then
                                vMinutosExtras += minutosCalculoHorasExtras
                                vtextoIncidenciaEXT = vtextoIncidenciaEXT & vHoraSnt & "-" & RegRes.SNT & " | "
                                _accumulatedDelayMinutes += minutosCalculoHorasExtras
                            End If

                            vTextoPonchesCalculo = vTextoPonchesCalculo & vHoraEnt & "-" & vHoraSnt & " | "
                        End If

                        ' The entry punch comes after the whole block ends, so the whole block
                        ' goes to vMinutosFalta.
                        If vHoraEnt > RegRes.ENT And vHoraSnt > RegRes.SNT And vHoraEnt > RegRes.SNT Then
                            vMinutosFalta += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vtextoIncidenciaFAL = vtextoIncidenciaFAL & RegRes.ENT & "-" & RegRes.SNT & " | "
                        End If

                        ' Late entry with an exit at or after block end. Only the late part goes
                        ' to vMinutosExtras.
                        If vHoraEnt > RegRes.ENT And vHoraSnt >= RegRes.SNT And vHoraEnt < RegRes.SNT Then
                            Dim fhEntrada As Date
                            Dim fhSalida As Date

                            ' Clamps the punches to the block. Given the enclosing condition,
                            ' fhEntrada is vHoraEnt and fhSalida is RegRes.SNT.
                            If CDate(vHoraEnt) <= CDate(RegRes.ENT) Then
                                fhEntrada = CDate(RegRes.ENT)
                            Else
                                fhEntrada = CDate(vHoraEnt)
                            End If

                            If CDate(vHoraSnt) >= CDate(RegRes.SNT) Then
                                fhSalida = CDate(RegRes.SNT)
                            Else
                                fhSalida = CDate(vHoraSnt)
                            End If

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, fhEntrada, fhSalida)
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then vMinutosFaltaDentroTurno += minutosCalculoHorasExtras
                            vTextoPonchesCalculo = vTextoPonchesCalculo & fhEntrada & "-" & fhSalida & " | "
                            _accumulatedWorkedMinutes += minutosCalculoHorasExtras

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(RegRes.ENT), fhEntrada)
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then
                                vMinutosExtras += minutosCalculoHorasExtras
                                vtextoIncidenciaEXT = vtextoIncidenciaEXT & RegRes.ENT & "-" & Format(fhEntrada, "yyyy-MM-dd HH:mm") & " | "
                                _accumulatedDelayMinutes += minutosCalculoHorasExtras
                            End If
                        End If

                        ' The exit punch comes before the block starts, so the whole block goes to
                        ' vMinutosFalta.
                        If vHoraEnt < RegRes.ENT And vHoraSnt < RegRes.SNT And vHoraSnt < RegRes.ENT Then
                            vMinutosFalta += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vtextoIncidenciaFAL = vtextoIncidenciaFAL & RegRes.ENT & "-" & RegRes.SNT & ", "
                        End If

                        ' On-time entry with an exit inside the block. Worked time runs from the
                        ' block start to the exit, and the remainder goes to vMinutosExtras.
                        If vHoraEnt <= RegRes.ENT And vHoraSnt < RegRes.SNT And vHoraSnt > RegRes.ENT Then

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(RegRes.ENT), CDate(vHoraSnt))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then vMinutosFaltaDentroTurno += minutosCalculoHorasExtras
                            vTextoPonchesCalculo = vTextoPonchesCalculo & RegRes.ENT & "-" & vHoraSnt & " | "
                            _accumulatedWorkedMinutes += minutosCalculoHorasExtras

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(vHoraSnt), CDate(RegRes.SNT))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then
                                vMinutosExtras += minutosCalculoHorasExtras
                                vtextoIncidenciaEXT = vtextoIncidenciaEXT & vHoraSnt & "-" & RegRes.SNT & " | "
                                _accumulatedDelayMinutes += minutosCalculoHorasExtras
                            End If
                        End If

                    Else
                        ' A missing punch counts the whole block as vMinutosFalta. This happens
                        ' when pObligarENTySNT is "SI", or when it is "NO" and both punches are
                        ' missing. With only one punch and "NO", the two blocks below decide
                        ' instead.
                        If pActivarFalta = "SI" And (pObligarENTySNT = "SI" Or (pObligarENTySNT = "NO" And vHoraEnt.Length = 0 And vHoraSnt.Length = 0)) Then
                            vMinutosFalta += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vtextoIncidenciaFAL = vtextoIncidenciaFAL & RegRes.ENT & "-" & RegRes.SNT & ", "
                        End If
                    End If

                    'ENTRADA MAL PFERA Y SALIDA EN REFRIGERIO
                    If vHoraEnt.Length > 0 And vHoraSnt.Length = 0 And pObligarENTySNT = "NO" Then

                        ' This case adds to vMinutosFaltaDentroTurno but not to
                        ' _accumulatedWorkedMinutes.
                        If vHoraEnt <= RegRes.ENT Then
                            vMinutosFaltaDentroTurno += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vTextoPonchesCalculo = vTextoPonchesCalculo & RegRes.ENT & "-" & RegRes.SNT & "| "
                        End If

                        ' Added without checking pActivarFalta. The final insertion still requires
                        ' pActivarFalta = "SI".
                        If vHoraEnt > RegRes.ENT And vHoraEnt > RegRes.SNT Then
                            vMinutosFalta += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vtextoIncidenciaFAL = vtextoIncidenciaFAL & RegRes.ENT & "-" & RegRes.SNT & "| "
                        End If

                        ' Entry inside the block. Worked time runs from the entry to the block
                        ' end, and the late part goes to vMinutosExtras.
                        If vHoraEnt > RegRes.ENT And vHoraEnt < RegRes.SNT Then
                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(vHoraEnt), CDate(RegRes.SNT))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then vMinutosFaltaDentroTurno += minutosCalculoHorasExtras
                            vTextoPonchesCalculo = vTextoPonchesCalculo & vHoraEnt & "-" & RegRes.SNT & " | "
                            _accumulatedWorkedMinutes += minutosCalculoHorasExtras

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(RegRes.ENT), CDate(vHoraEnt))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then
                                vMinutosExtras += minutosCalculoHorasExtras
                                vtextoIncidenciaEXT = vtextoIncidenciaEXT & RegRes.ENT & "-" & vHoraEnt & " | "
                                _accumulatedDelayMinutes += minutosCalculoHorasExtras
                            End If
                        End If
                    End If

                    'MARCAJERON SOLO SALIDA EN REFRIGERIO O FUERA DE TURNO, ENT VACIA
                    If vHoraEnt.Length = 0 And vHoraSnt.Length > 0 And pObligarENTySNT = "NO" Then
                        ' An exit at or after the block end counts the whole block as
                        ' vMinutosFaltaDentroTurno.
                        If vHoraSnt >= RegRes.SNT Then
                            vMinutosFaltaDentroTurno += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vTextoPonchesCalculo = vTextoPonchesCalculo & RegRes.ENT & "-" & RegRes.SNT & "| "
                        End If

                        ' Exit inside the block. Worked time runs from the block start to the
                        ' exit, and the remainder goes to vMinutosExtras.
                        If vHoraSnt < RegRes.SNT And vHoraSnt > RegRes.ENT Then

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(RegRes.ENT), CDate(vHoraSnt))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then vMinutosFaltaDentroTurno += minutosCalculoHorasExtras
                            vTextoPonchesCalculo = vTextoPonchesCalculo & RegRes.ENT & "-" & vHoraSnt & " | "
                            _accumulatedWorkedMinutes += minutosCalculoHorasExtras

                            minutosCalculoHorasExtras = DateDiff(DateInterval.Second, CDate(vHoraSnt), CDate(RegRes.SNT))
                            minutosCalculoHorasExtras = Math.Round((minutosCalculoHorasExtras / 60), MidpointRounding.AwayFromZero)
                            If minutosCalculoHorasExtras > 0 Then
                                vMinutosExtras += minutosCalculoHorasExtras
                                vtextoIncidenciaEXT = vtextoIncidenciaEXT & vHoraSnt & "-" & RegRes.SNT & "| "
                                _accumulatedDelayMinutes += minutosCalculoHorasExtras
                            End If
                        End If

                        ' The exit comes before the block starts, so the whole block goes to
                        ' vMinutosFalta.
                        If vHoraSnt < RegRes.SNT And vHoraSnt < RegRes.ENT Then
                            vMinutosFalta += DateDiff(DateInterval.Minute, CDate(RegRes.ENT), CDate(RegRes.SNT))
                            vtextoIncidenciaFAL = vtextoIncidenciaFAL & RegRes.ENT & "-" & RegRes.SNT & "| "
                        End If

                    End If

                    ' Clearing ENT and SNT makes the next pass over the same i reopen a block from
                    ' that row. SNT_Anterior and ENT_Posterior keep their last values and are
                    ' returned.
                    RegRes.ENT = String.Empty
                    RegRes.SNT = String.Empty
                    vHoraEnt = String.Empty
                    vHoraSnt = String.Empty
                Loop

                ' Reached only after the Do loop has closed the final block.
                Exit For

            Next

            ' Rounds the in-shift total down to a whole multiple of the tolerance. For example,
            ' 125 minutes with a tolerance of 30 gives Fix(4.17) = 4, so 4 × 30 = 120. A tolerance
            ' of zero or less leaves the total unchanged.
            If CInt(pHorariosTolerancias(0)("HATO_TIEMPO_TOLERANCIA_ENTRADA_CAJA")) > 0 Then
                vMinutosFaltaDentroTurno = Fix((vMinutosFaltaDentroTurno / pHorariosTolerancias(0)("HATO_TIEMPO_TOLERANCIA_ENTRADA_CAJA"))) * pHorariosTolerancias(0)("HATO_TIEMPO_TOLERANCIA_ENTRADA_CAJA")
            End If

            If vMinutosFaltaDentroTurno > 0 Then
                ' The "SI"/"NO" and "FALTAS"/"EXTRAS" arguments tell the three insertions apart.
                ' Minutes are passed through ConvertirMinutosEnHoras.
                InsertarIncidenciaGenerada(pIdEmpleadoRegistrado, pIdEmpleadoNOMINA, pFechaInterfaz, ConvertirMinutosEnHoras(vMinutosFaltaDentroTurno), "FALTAS", "SI", vtipoIncidencia, Trim(vTextoPonchesCalculo), 0)
                vtipoIncidencia = ""
            End If

            ' vMinutosFalta is inserted only when pActivarFalta is "SI", whichever branch added to
            ' it.
            If vMinutosFalta > 0 And pActivarFalta = "SI" Then
                InsertarIncidenciaGenerada(pIdEmpleadoRegistrado, pIdEmpleadoNOMINA, pFechaInterfaz, ConvertirMinutosEnHoras(vMinutosFalta), "FALTAS", "NO", vtipoIncidencia, Trim(vtextoIncidenciaFAL), 0)
                vtipoIncidencia = ""
            End If

            If vMinutosExtras > 0 Then
                InsertarIncidenciaGenerada(pIdEmpleadoRegistrado, pIdEmpleadoNOMINA, pFechaInterfaz, ConvertirMinutosEnHoras(vMinutosExtras), "EXTRAS", "SI", vtipoIncidencia, Trim(vtextoIncidenciaEXT), 0)
            End If


        Catch ex As Exception
            ' Any failure is handed to LanzarFormaDeExcepciones and RegRes is still returned. A
            ' failure during the scan inserts nothing, but a failure in a later insertion leaves
            ' the earlier ones in place.
            LanzarFormaDeExcepciones(ex, Me.Name)
        End Try

        ' When pTurnos is empty, this is a new TurnosConsecutivos with nothing set by this method.
        Return RegRes
    End Function


End Class
End Namespace
