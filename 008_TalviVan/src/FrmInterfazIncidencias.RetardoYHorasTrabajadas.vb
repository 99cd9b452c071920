' Computes per-shift lateness minutes and worked minutes by comparing a scheduled entry and exit
' with the recorded entry and exit events. CalculaRetardo takes those times as text and converts
' them with CDate; CalculaHorasTrabajadas takes them as Date values. Each method checks the
' current events against marker values read from EncodedTextResourceReader to choose a case. It
' also compares them with the previous exit and next entry to decide which edges count. Results
' are added to the caller's ByRef total and note text, and to the shared fields
' _accumulatedDelayMinutes and _accumulatedWorkedMinutes, so repeated calls keep adding to those
' fields.
Imports System.Math
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form


    ''' <summary>
    ''' Adds late-entry and early-exit minutes to pRTR and appends a note for each to pObsRet. Both
    ''' ByRef values are added to rather than reset, so the caller must start them at their initial
    ''' values. The event arguments must be CDate-parseable unless they match the marker texts.
    ''' </summary>
    Public Sub CalculaRetardo(ByRef pRTR As Int32, ByRef pObsRet As String, _
                              ByVal pTurnoENT_Actual As String, ByVal pTurnoSNT_Actual As String, _
                              ByVal pEventoENT_Actual As String, ByVal pEventoSNT_Actual As String, _
                              ByVal pEventoSNT_Anterior As String, ByVal pEventoENT_Posterior As String)

        Dim minutos As Double = 0

        ' Both events are present here, so early exit and late entry are each checked. The first
        ' block found to match ends the method through Exit Sub, so at most one block adds minutes
        ' per call.
        If pEventoENT_Actual <> EncodedTextResourceReader.ReadEncodedText(1485781560, 714964878, 1440139479) And pEventoSNT_Actual <> EncodedTextResourceReader.ReadEncodedText(316864811, 714964894, 1440139479) Then
            ' An exit equal to the next entry is not treated as leaving early.
            If pEventoENT_Posterior <> pEventoSNT_Actual Then
                ' Positive when the event exit is before the scheduled exit: scheduled 18:00 and
                ' event 17:45 give 900 s, which is 15 min.
                minutos = DateDiff(DateInterval.Second, CDate(pEventoSNT_Actual), CDate(pTurnoSNT_Actual))
                ' Away-from-zero rounding turns 450 s (7.5 min) into 8 and 89 s (1.48) into 1. A
                ' negative -90 s becomes -2, which the > 0 test then drops.
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)
                If minutos > 0 Then
                    ' minutos is already a whole number after Round, so storing the sum in the
                    ' Int32 total keeps its value.
                    pRTR = pRTR + minutos
                    pObsRet = pObsRet + pEventoSNT_Actual + EncodedTextResourceReader.ReadEncodedText(2129246077, 714964888, 1440139457) + pTurnoSNT_Actual + EncodedTextResourceReader.ReadEncodedText(90208625, 714964964, 1440139459)
                    _accumulatedDelayMinutes += minutos
                End If

            End If

            ' An entry equal to the previous exit is not counted as late.
            If pEventoSNT_Anterior <> pEventoENT_Actual Then
                ' Positive when the event entry is after the scheduled start: scheduled 08:00 and
                ' event 08:07:30 give 450 s, which rounds to 8 min.
                minutos = DateDiff(DateInterval.Second, CDate(pTurnoENT_Actual), CDate(pEventoENT_Actual))
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)
                If minutos > 0 Then
                    pRTR = pRTR + minutos
                    pObsRet = pObsRet + pTurnoENT_Actual + EncodedTextResourceReader.ReadEncodedText(1781809603, 714964974, 1440139457) + pEventoENT_Actual + EncodedTextResourceReader.ReadEncodedText(1637849758, 714964970, 1440139459)
                    _accumulatedDelayMinutes += minutos
                End If
            End If
            Exit Sub
        End If

        ' When the entry matches its marker and the exit does not, only an early exit can be
        ' measured.
        If pEventoENT_Actual = EncodedTextResourceReader.ReadEncodedText(2005754856, 714964986, 1440139479) And pEventoSNT_Actual <> EncodedTextResourceReader.ReadEncodedText(830537133, 714964938, 1440139479) Then
            If pEventoENT_Posterior <> pEventoSNT_Actual Then
                minutos = DateDiff(DateInterval.Second, CDate(pEventoSNT_Actual), CDate(pTurnoSNT_Actual))
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)
                If minutos > 0 Then
                    pRTR = pRTR + minutos
                    pObsRet = pObsRet + pEventoSNT_Actual + EncodedTextResourceReader.ReadEncodedText(1122492442, 714964948, 1440139457) + pTurnoSNT_Actual + EncodedTextResourceReader.ReadEncodedText(1045356914, 714964944, 1440139459)
                    _accumulatedDelayMinutes += minutos
                End If

            End If
            Exit Sub
        End If


        ' When the exit matches its marker and the entry does not, only a late entry can be
        ' measured.
        If pEventoENT_Actual <> EncodedTextResourceReader.ReadEncodedText(407047813, 714964000, 1440139479) And pEventoSNT_Actual = EncodedTextResourceReader.ReadEncodedText(583116034, 714964016, 1440139479) Then
            If pEventoSNT_Anterior <> pEventoENT_Actual Then
                minutos = DateDiff(DateInterval.Second, CDate(pTurnoENT_Actual), CDate(pEventoENT_Actual))
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)
                If minutos > 0 Then
                    pRTR = pRTR + minutos
                    pObsRet = pObsRet + pTurnoENT_Actual + EncodedTextResourceReader.ReadEncodedText(1285067015, 714964026, 1440139457) + pEventoENT_Actual + EncodedTextResourceReader.ReadEncodedText(2101837064, 714963974, 1440139459)
                    _accumulatedDelayMinutes += minutos
                End If
            End If
            Exit Sub
        End If


    End Sub


    ''' <summary>
    ''' Adds the minutes credited for one shift to pHTR and builds the note through
    ''' AgregaObservacion. The branches depend on whether each event matches its marker date and
    ''' whether it lines up with the neighbouring events. Values at or below zero are never added to
    ''' pHTR.
    ''' </summary>
    Public Sub CalculaHorasTrabajadas(ByRef pHTR As Int32, ByRef pObsHTR As String, ByVal pTurnoENT_Actual As Date, _
                                      ByVal pTurnoSNT_Actual As Date, ByVal pEventoENT_Actual As Date, _
                                      ByVal pEventoSNT_Actual As Date, ByVal pEventoSNT_Anterior As Date, ByVal pEventoENT_Posterior As Date)

        Dim minutos As Double = 0
        ' Scheduled length in minutes; 08:00 to 17:00 gives 32400 s, which is 540 min. It is the
        ' credit whenever the shift is treated as fully covered.
        Dim MinutosTurno As Double = DateDiff(DateInterval.Second, pTurnoENT_Actual, pTurnoSNT_Actual)
        MinutosTurno = Round(MinutosTurno / 60, MidpointRounding.AwayFromZero)
        Dim EntradaDeCalculo As Date
        Dim SalidaDeCalculo As Date

        If pEventoENT_Actual <> CDate(EncodedTextResourceReader.ReadEncodedText(1518160754, 714964846, 1440139479)) And pEventoSNT_Actual <> CDate(EncodedTextResourceReader.ReadEncodedText(92089094, 714964862, 1440139479)) Then
            ' When both edges join the neighbouring events, the whole scheduled length is credited
            ' whatever the actual times are.
            If pEventoENT_Posterior = pEventoSNT_Actual And pEventoSNT_Anterior = pEventoENT_Actual Then
                minutos = MinutosTurno

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), EncodedTextResourceReader.ReadEncodedText(2129084686, 714964862, 1440139463), EncodedTextResourceReader.ReadEncodedText(2145686004, 714964862, 1440139463))
                If minutos > 0 Then
                    pHTR = pHTR + minutos
                End If
                _accumulatedWorkedMinutes += minutos
                Exit Sub
            End If

            If pEventoENT_Posterior = pEventoSNT_Actual And pEventoSNT_Anterior <> pEventoENT_Actual Then
                ' Only the entry is free, so the credit runs from the actual entry to the
                ' scheduled exit.
                minutos = DateDiff(DateInterval.Second, pEventoENT_Actual, pTurnoSNT_Actual)
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), CStr(pEventoENT_Actual), CStr(pTurnoSNT_Actual))

                If minutos > 0 Then
                    pHTR = pHTR + minutos
                    _accumulatedWorkedMinutes += minutos
                    Exit Sub
                End If
            End If

            ' Only the exit is free, so the credit runs from the scheduled start to the actual
            ' exit.
            If pEventoENT_Posterior <> pEventoSNT_Actual And pEventoSNT_Anterior = pEventoENT_Actual Then
                minutos = DateDiff(DateInterval.Second, pTurnoENT_Actual, pEventoSNT_Actual)
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), _
                           CStr(pTurnoENT_Actual), CStr(pEventoSNT_Actual))

                If minutos > 0 Then
                    pHTR = pHTR + minutos
                End If
                _accumulatedWorkedMinutes += minutos
                Exit Sub
            End If


            ' Neither edge joins a neighbour, so both are clamped to the schedule before the span
            ' is measured.
            If pEventoENT_Posterior <> pEventoSNT_Actual And pEventoSNT_Anterior <> pEventoENT_Actual Then

                ' The later of the actual entry and the scheduled start is used, so arriving early
                ' earns nothing extra.
                If pEventoENT_Actual > pTurnoENT_Actual Then
                    EntradaDeCalculo = pEventoENT_Actual
                Else
                    EntradaDeCalculo = pTurnoENT_Actual
                End If

                ' The earlier of the actual exit and the scheduled exit is used. Shift 08:00–17:00
                ' with events 07:50 and 16:30 gives 08:00 to 16:30, which is 510 min.
                If pEventoSNT_Actual < pTurnoSNT_Actual Then
                    SalidaDeCalculo = pEventoSNT_Actual
                Else
                    SalidaDeCalculo = pTurnoSNT_Actual
                End If

                ' If the clamped exit precedes the clamped entry the span is negative and is kept
                ' out of pHTR.
                minutos = DateDiff(DateInterval.Second, EntradaDeCalculo, SalidaDeCalculo)
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), CStr(EntradaDeCalculo), CStr(SalidaDeCalculo))

                If minutos > 0 Then
                    pHTR = pHTR + minutos
                End If
                _accumulatedWorkedMinutes += minutos
                Exit Sub
            End If

        ElseIf pEventoENT_Actual = CDate(EncodedTextResourceReader.ReadEncodedText(557213070, 714964814, 1440139479)) And pEventoSNT_Actual <> CDate(EncodedTextResourceReader.ReadEncodedText(17414568, 714964830, 1440139479)) Then

            ' The entry matches its marker. An exit equal to the next entry earns the full shift;
            ' otherwise the credit runs from the scheduled start to the actual exit.
            If pEventoSNT_Actual = pEventoENT_Posterior Then
                minutos = MinutosTurno

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual))
                If minutos > 0 Then
                    pHTR = pHTR + minutos
                    _accumulatedWorkedMinutes += minutos
                    Exit Sub
                End If
            Else
                minutos = DateDiff(DateInterval.Second, pTurnoENT_Actual, pEventoSNT_Actual)
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)
                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), CStr(pTurnoENT_Actual), CStr(pEventoSNT_Actual))

                If minutos > 0 Then
                    pHTR = pHTR + minutos
                End If
                _accumulatedWorkedMinutes += minutos
                Exit Sub
            End If

        ElseIf pEventoENT_Actual <> CDate(EncodedTextResourceReader.ReadEncodedText(1532999902, 714964910, 1440139479)) And pEventoSNT_Actual = CDate(EncodedTextResourceReader.ReadEncodedText(164561348, 714964926, 1440139479)) Then

            ' The exit matches its marker. An entry equal to the previous exit earns the full
            ' shift.
            If pEventoENT_Actual = pEventoSNT_Anterior Then
                minutos = MinutosTurno

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual))
                If minutos > 0 Then
                    pHTR = pHTR + minutos
                End If
                _accumulatedWorkedMinutes += minutos
                Exit Sub
            Else
                ' Otherwise the credit runs from the actual entry to the scheduled exit; for
                ' example, 09:30 against a 17:00 end gives 450 min.
                minutos = DateDiff(DateInterval.Second, pEventoENT_Actual, pTurnoSNT_Actual)
                minutos = Round(minutos / 60, MidpointRounding.AwayFromZero)

                AgregaObservacion(pObsHTR, minutos, MinutosTurno, CStr(pTurnoENT_Actual), CStr(pTurnoSNT_Actual), CStr(pEventoENT_Actual), CStr(pTurnoSNT_Actual))
                If minutos > 0 Then
                    pHTR = pHTR + minutos
                End If
                _accumulatedWorkedMinutes += minutos
            End If


        End If

    End Sub
End Class
End Namespace
