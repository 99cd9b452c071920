Imports Tempo_API_Contpaq

Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits Form

    '-Funciones para validar datos
    Public Function DatosValidos(ByVal pFuncionPadre As String, ByVal pIdEmpleadoRegistrado As Integer) As Boolean
        ' Returns True only when every check passes. Each failing check shows a message, usually
        ' moves focus, and leaves this False. Checks run in order and stop at the first failure,
        ' so the user sees one problem at a time. Numeric fields are read with CInt, so they must
        ' hold integer text; empty or non-numeric text throws instead of returning False.
        Dim lbRetorno As Boolean = False

        ' Only zero is rejected in this chain; any nonzero value, including a negative one,
        ' passes.
        If CInt(txtMinsAnterioresHoraTurnoEntrada.Text) = 0 Then
            ' These six checks only show a message and move focus. They neither switch tabs nor
            ' return early, so a failure skips the whole Else block and the method reaches its
            ' final Return with False.
            MsgBox("Las minutos anteriores a la hora sugerida de entrada son obligatorios", vbInformation, "Campos obligatorios")
            txtMinsAnterioresHoraTurnoEntrada.Focus()
        ElseIf CInt(txtMinsAnterioresHoraTurnoSalida.Text) = 0 Then
            MsgBox("Las minutos anteriores a la hora sugerida de salida son obligatorios", vbInformation, "Campos obligatorios")
            txtMinsAnterioresHoraTurnoSalida.Focus()
        ElseIf CInt(txtMinsPosterioresHoraTurnoSalida.Text) = 0 Then
            MsgBox("Las minutos posteriores a la hora sugerida de salida son obligatorios", vbInformation, "Campos obligatorios")
            txtMinsPosterioresHoraTurnoSalida.Focus()
        ElseIf CInt(txtMinsAnterioresHoraComidaEntrada.Text) = 0 Then
            MsgBox("Las minutos anteriores a la hora sugerida de salida son obligatorios", vbInformation, "Campos obligatorios")
            txtMinsAnterioresHoraComidaEntrada.Focus()
        ElseIf CInt(txtMinsPosterioresHoraComidaEntrada.Text) = 0 Then
            MsgBox("Las minutos posteriores a la hora sugerida de salida son obligatorios", vbInformation, "Campos obligatorios")
            txtMinsPosterioresHoraComidaEntrada.Focus()
        ElseIf CInt(txtMinsPosterioresHoraComidaSalida.Text) = 0 Then
            MsgBox("Las minutos posteriores a la hora sugerida de salida son obligatorios", vbInformation, "Campos obligatorios")
            txtMinsPosterioresHoraComidaSalida.Focus()
        Else
            '--Solo validar los ciclos de horas extras si en la configuración así se requiere de acuerdo a la propiedad "Aplicar Criterios Automáticos de Horario" en la pestaña "Criterios Automáticos"

            If chkAplicarCriterios.Checked = True Then
                ' Index 0 and 1 select different overtime rule sets; any other index skips the
                ' overtime checks entirely.
                If cbxTipoHE.SelectedIndex = 0 Then
                    'Revisar que los ciclos no empiecen con un valor más grande que el ciclo subsecutivo
                    If CInt(txtHrExSenDE.Text) > CInt(txtHrExSenHASTA.Text) Then
                        ' The tab is switched before Focus because a control on an unselected tab
                        ' page is not visible and cannot take focus.
                        tcConfiguracion.SelectedIndex = 2
                        ' Every failure in this index-0 chain switches to tab 2, moves focus,
                        ' shows its message and returns at once. The tolerance, week and overlap
                        ' checks further down never run after such a failure.
                        txtHrExSenDE.Focus()
                        MsgBox("El Minuto ""DE"" de la hora extra SENCILLA no puede ser MAYOR al ""HASTA""", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExDobDE.Text) > CInt(txtHrExDobHASTA.Text) Then
                        ' Only a strictly greater DE is rejected. For example, doble DE 120 with
                        ' HASTA 90 fails here, while DE 90 with HASTA 90 passes.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobDE.Focus()
                        MsgBox("El Minuto ""DE"" de la hora extra DOBLE no puede ser MAYOR al ""HASTA""", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExSenDE.Text) > 0 And CInt(txtHrExSenHASTA.Text) > 0 And CInt(txtHrExDobDE.Text) = 0 And CInt(txtHrExDobHASTA.Text) = 0 And CInt(txtHrExTriDE.Text) > 0 And CInt(txtHrExTriHASTA.Text) > 0 Then
                        ' This fires when sencilla and triple are both set but both doble fields
                        ' are zero, for example sencilla 1–60, doble 0–0, triple 61–120. The
                        ' condition joins its tests with And, so all six fields are converted even
                        ' after one test is False, and non-numeric text in any of them throws.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobDE.Focus()
                        MsgBox("Los datos de la hora extra DOBLE son obligatorios porque usted definió otro ciclo después del sencillo", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExTriDE.Text) > CInt(txtHrExTriHASTA.Text) Then
                        ' The triple range is checked only after the doble-required rule, so a
                        ' missing doble cycle is reported before a reversed triple range.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExTriDE.Focus()
                        MsgBox("El Minuto ""DE"" de la hora extra TRIPLE no puede ser MAYOR al ""HASTA""", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtMaximoHorasExtrasEnUnDia.Text) = 0 And CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > 0 Then
                        ' Together with the next check, this forces the daily and period maximums
                        ' to be either both zero or both above zero. Day 0 with period 10 fails
                        ' here, and day 2 with period 0 fails in the next branch.
                        tcConfiguracion.SelectedIndex = 2
                        txtMaximoHorasExtrasEnUnPeriodo.Focus()
                        MsgBox("No puede definir horas extras en un periodo sin definir primero el máximo de horas que se pueden registrar en un día", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtMaximoHorasExtrasEnUnDia.Text) > 0 And CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) = 0 Then
                        tcConfiguracion.SelectedIndex = 2
                        txtMaximoHorasExtrasEnUnDia.Focus()
                        MsgBox("Debe definir el periodo para el cual se disminuirán del total de horas extras las horas dobles y triples que excedan de las horas máximas que se pueden registrar en un día", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtMaximoHorasExtrasEnUnDia.Text) > CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) Then
                        ' This is reached only when both maximums are zero or both are above zero.
                        ' Day 4 with period 3 is rejected, while day 3 with period 3 passes.
                        tcConfiguracion.SelectedIndex = 2
                        txtMaximoHorasExtrasEnUnDia.Focus()
                        MsgBox("El máximo de horas extras en un día no puede ser MAYOR al máximo de horas extras en un período", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf (CInt(txtMaximoHorasExtrasEnUnDia.Text) > 0 Or CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > 0) AndAlso cmbIncidenciaHorasExtrasExcedentes.SelectedIndex = 0 Then
                        ' Index 0 of cmbIncidenciaHorasExtrasExcedentes is rejected whenever
                        ' either maximum is above zero. After the two checks above, that means
                        ' both are above zero at this point. Or, unlike OrElse, converts both
                        ' fields every time.
                        tcConfiguracion.SelectedIndex = 2
                        cmbIncidenciaHorasExtrasExcedentes.Focus()
                        MsgBox("Cuando existe un máximo de horas extras por periodo y/o por día, se debe definir qué hacer con el exceso de horas extras que se presenten", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExSenHASTA.Text) > 0 And CInt(txtHrExDobDE.Text) > 0 And CInt(txtHrExSenHASTA.Text) >= CInt(txtHrExDobDE.Text) Then
                        ' This overlap check between sencilla and doble is skipped when either
                        ' value is zero. Sencilla HASTA 60 with doble DE 60 is rejected, while 61
                        ' passes.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExSenHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra SENCILLA no puede ser MAYOR o IGUAL al minuto ""DE"" de la hora extra DOBLE", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExDobHASTA.Text) > 0 And CInt(txtHrExTriDE.Text) > 0 And CInt(txtHrExDobHASTA.Text) >= CInt(txtHrExTriDE.Text) Then
                        ' Doble HASTA 120 with triple DE 120 is rejected here. A zero on either
                        ' side skips the test.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra DOBLE no puede ser MAYOR o IGUAL al minuto ""DE"" de la hora extra TRIPLE", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExSenHASTA.Text) > 0 And (CInt(txtHrExDobDE.Text) - CInt(txtHrExSenHASTA.Text)) > 1 Then
                        ' Combined with the overlap check above, a nonzero sencilla HASTA and
                        ' doble DE must be consecutive. HASTA 60 needs doble DE to be exactly 61:
                        ' 60 or less fails above and 62 or more fails here. When doble DE is zero,
                        ' the difference is negative and this check passes.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExSenHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra SENCILLA y el minuto ""DE"" de la hora extra DOBLE no pueden tener más de un minuto de diferencia", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExDobHASTA.Text) > 0 And (CInt(txtHrExTriDE.Text) - CInt(txtHrExDobHASTA.Text)) > 1 Then
                        ' The same consecutiveness rule applies between doble and triple. Doble
                        ' HASTA 120 with triple DE 125 gives a difference of 5 and is rejected, so
                        ' triple DE must be 121.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra DOBLE y el minuto ""DE"" de la hora extra TRIPLE no pueden tener más de un minuto de diferencia", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    Else
                        ' Largest HASTA among the three cycles, converted from minutes to hours.
                        ' Example: sencilla 1–60, doble 61–180, triple 0–0 gives 180 / 60 = 3.0,
                        ' so a period maximum of 4 is rejected.
                        Dim lMaximo As Double = Math.Max(CInt(txtHrExSenHASTA.Text), Math.Max(CInt(txtHrExDobHASTA.Text), CInt(txtHrExTriHASTA.Text))) / 60
                        If CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > lMaximo Then
                            ' The whole-number period maximum is compared with a fractional hour
                            ' count. With a largest HASTA of 150 minutes, lMaximo is 2.5, so a
                            ' period maximum of 3 fails and 2 passes.
                            tcConfiguracion.SelectedIndex = 2
                            txtMaximoHorasExtrasEnUnPeriodo.Focus()
                            MsgBox("El máximo de horas extras permitidas en un periodo no puede ser mayor a la máxima posible: ", vbInformation, "Datos inválidos")
                            Return lbRetorno
                        End If
                    End If
                ElseIf cbxTipoHE.SelectedIndex = 1 Then
                    'Los datos de horas extras corresponden a 1 día. Por lo tanto, los parametros en todos los ciclos definidos deben estar en la misma propiedad
                    If CInt(txtHrExSenDE.Text) > CInt(txtHrExSenHASTA.Text) Then
                        ' Checks here differ from index 0. The doble-required test and the
                        ' daily-versus-period comparison are not made, and a two-cycle limit is
                        ' added near the end. Each failure still switches to tab 2 and returns at
                        ' once.
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExSenDE.Focus()
                        MsgBox("El Minuto ""DE"" de la hora extra SENCILLA no puede ser MAYOR al ""HASTA""", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExDobDE.Text) > CInt(txtHrExDobHASTA.Text) Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobDE.Focus()
                        MsgBox("El Minuto ""DE"" de la hora extra DOBLE no puede ser MAYOR al ""HASTA""", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExTriDE.Text) > CInt(txtHrExTriHASTA.Text) Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExTriDE.Focus()
                        MsgBox("El Minuto ""DE"" de la hora extra TRIPLE no puede ser MAYOR al ""HASTA""", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtMaximoHorasExtrasEnUnDia.Text) = 0 And CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > 0 Then
                        tcConfiguracion.SelectedIndex = 2
                        txtMaximoHorasExtrasEnUnPeriodo.Focus()
                        MsgBox("No puede definir horas extras en un periodo sin definir primero el máximo de horas que se pueden registrar en un día", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtMaximoHorasExtrasEnUnDia.Text) > 0 And CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) = 0 Then
                        tcConfiguracion.SelectedIndex = 2
                        ' As in index 0, this check and the one above require both maximums to be
                        ' zero or both above zero. Only the message text differs.
                        txtMaximoHorasExtrasEnUnDia.Focus()
                        MsgBox("No puede definir máximo de horas extras en un día sin definir primero el periodo", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExSenHASTA.Text) > 0 And CInt(txtHrExDobDE.Text) > 0 And CInt(txtHrExSenHASTA.Text) >= CInt(txtHrExDobDE.Text) Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExSenHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra SENCILLA no puede ser MAYOR o IGUAL al minuto ""DE"" de la hora extra DOBLE", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExDobHASTA.Text) > 0 And CInt(txtHrExTriDE.Text) > 0 And CInt(txtHrExDobHASTA.Text) >= CInt(txtHrExTriDE.Text) Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra DOBLE no puede ser MAYOR o IGUAL al minuto ""DE"" de la hora extra TRIPLE", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExSenHASTA.Text) > 0 And (CInt(txtHrExDobDE.Text) - CInt(txtHrExSenHASTA.Text)) > 1 Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExSenHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra SENCILLA y el minuto ""DE"" de la hora extra DOBLE no pueden tener más de un minuto de diferencia", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    ElseIf CInt(txtHrExDobHASTA.Text) > 0 And (CInt(txtHrExTriDE.Text) - CInt(txtHrExDobHASTA.Text)) > 1 Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobHASTA.Focus()
                        MsgBox("El Minuto ""HASTA"" de la hora extra DOBLE y el minuto ""DE"" de la hora extra TRIPLE no pueden tener más de un minuto de diferencia", vbInformation, "Datos inválidos")
                        Return lbRetorno
                    Else
                        ' This uses the same largest-HASTA-in-hours bound as index 0. A largest
                        ' HASTA of 90 minutes gives 1.5, so a period maximum of 2 fails.
                        Dim lMaximo As Double = Math.Max(CInt(txtHrExSenHASTA.Text), Math.Max(CInt(txtHrExDobHASTA.Text), CInt(txtHrExTriHASTA.Text))) / 60
                        If CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > lMaximo Then
                            tcConfiguracion.SelectedIndex = 2
                            txtMaximoHorasExtrasEnUnPeriodo.Focus()
                            MsgBox("El máximo de horas extras permitidas en un periodo no puede ser mayor a la máxima posible: ", vbInformation, "Datos inválidos")
                            Return lbRetorno
                        ElseIf CInt(txtHrExSenDE.Text) > 0 And CInt(txtHrExDobDE.Text) > 0 And CInt(txtHrExTriDE.Text) > 0 Then
                            ' A cycle counts as defined here only when its DE is above zero.
                            ' Sencilla 1–60, doble 61–120, triple 121–180 is rejected, while the
                            ' same values with triple DE 0 pass. This failure leaves the selected
                            ' tab and focus unchanged.
                            MsgBox("Solo se puede definir 2 ciclos de horas extras máximos: Sencillas y Dobles ó Sencillas y Triples", vbInformation, "Datos inválidos")
                            Return lbRetorno
                        ElseIf (CInt(txtMaximoHorasExtrasEnUnDia.Text) > 0 Or CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > 0) AndAlso cmbIncidenciaHorasExtrasExcedentes.SelectedIndex = 0 Then
                            ' In this branch the excess-handling check runs only after the period
                            ' bound and the two-cycle limit have passed, later than in the index-0
                            ' chain.
                            tcConfiguracion.SelectedIndex = 2
                            cmbIncidenciaHorasExtrasExcedentes.Focus()
                            MsgBox("Cuando existe un máximo de horas extras por periodo y/o por día, se debe definir qué hacer con el exceso de horas extras que se presenten", vbInformation, "Datos inválidos")
                            Return lbRetorno
                        End If
                    End If
                End If
            End If

            ' Reached when the overtime checks pass or are skipped. Failures in this chain do not
            ' return early; they fall through to the final Return with the result still False.
            If CInt(txtMinsMaxToleraEntradaTurno_Retardo.Text) = 0 Then
                ' Tab 2 is shown for the tolerance fields, just as for the overtime fields, so the
                ' focused text box is visible.
                tcConfiguracion.SelectedIndex = 2
                txtMinsMaxToleraEntradaTurno_Retardo.Focus()
                MsgBox("Las minutos máximos tolerados para registrar un retardo son obligatorios", vbInformation, "Datos inválidos")
            ElseIf CInt(txtMinsMaxToleraEntradaTurno_Falta.Text) = 0 Then
                tcConfiguracion.SelectedIndex = 2
                txtMinsMaxToleraEntradaTurno_Falta.Focus()
                MsgBox("Las minutos máximos tolerados para registrar una falta son obligatorios", vbInformation, "Datos inválidos")
            ElseIf (strTipoDeHorario = "DINAMICO" Or strTipoDeHorario = "FLEXIBLE") AndAlso CInt(txtMinsMaxToleraEntradaTurno_Retardo.Text) >= CInt(txtMinsMaxToleraEntradaTurno_Falta.Text) Then
                ' Only DINAMICO and FLEXIBLE schedules require the retardo tolerance to be
                ' strictly below the falta tolerance. Retardo 10 with falta 10 fails, and retardo
                ' 10 with falta 15 passes. Other schedule types only need both values to be
                ' nonzero, which the two checks above enforce.
                tcConfiguracion.SelectedIndex = 2
                txtMinsMaxToleraEntradaTurno_Retardo.Focus()
                MsgBox("El tiempo tolerado para considerar una falta, no puede ser MENOR o IGUAL al de retardo", vbInformation, "Datos inválidos")
            ElseIf CInt(txtMinsMaxToleraRegresaComida_Retardo.Text) = 0 Then
                ' Unlike the neighbouring checks, this one does not switch tabs before moving
                ' focus.
                MsgBox("Las minutos máximos tolerados para registrar un retardo en el regreso de comida son obligatorios", vbInformation, "Campos obligatorios")
                txtMinsMaxToleraRegresaComida_Retardo.Focus()
            ElseIf mcSeleccionarSemana.SelectionStart.Date.AddDays(1 - DatePart(DateInterval.Weekday, mcSeleccionarSemana.SelectionStart)) > Today.AddDays(1 - DatePart(DateInterval.Weekday, Today)) Then
                ' The condition compares week starts. DatePart with the default first day of week
                ' returns 1 for Sunday, so AddDays(1 - weekday) moves each date back to its
                ' Sunday. For example, on a Wednesday any selected day up to the coming Saturday
                ' passes, while the next Sunday or later is rejected.
                tcConfiguracion.SelectedIndex = 3
                mcSeleccionarSemana.Focus()
                MsgBox("La semana seleccionada aún no inicia, debe reducir ese valor", vbInformation, "Datos inválidos")
            Else
                ' The filter starts empty. If pFuncionPadre matches none of the three values
                ' below, it stays empty, and Compute and Select then cover every row of table 6.
                Dim lQueryParaRegistros As String = String.Empty

                ' Only these three pFuncionPadre values build a filter. New and updated
                ' assignments look up the employee; deleting a master schedule looks up every
                ' assignment of that master.
                If pFuncionPadre = "GUARDARNUEVOHORARIOASIGNADO" Or pFuncionPadre = "ACTUALIZARHORARIOASIGNADO" Then
                    ' The id is appended as a number, so the filter needs no quotes, for example
                    ' IdEmpleado=42.
                    lQueryParaRegistros = "IdEmpleado=" & pIdEmpleadoRegistrado
                ElseIf pFuncionPadre = "ELIMINARHORARIOMAESTRO" Then
                    ' This branch takes the form field intIdHorarioMaestro, so
                    ' pIdEmpleadoRegistrado plays no part in the filter here.
                    lQueryParaRegistros = "IdHorarioGeneral=" & intIdHorarioMaestro
                End If

                ' SACAR EL LISTADO DE HORARIOS QUE SOLAPEN CON EL PERIODO CONTENIDO DENTRO DEL PERIODO DEL HORARIO EN EDICIÓN
                If CInt(_ajustesDataSet.Tables(6).Compute("COUNT(IdEmpleado)", lQueryParaRegistros)) > 0 Then
                    ' Each matching row adds one line that starts with vbCrLf, so the list begins
                    ' on a new line under the message heading.
                    Dim lStringMensaje As String = String.Empty
                    ' Rows are read late-bound through Object, which needs Option Strict Off. The
                    ' table must carry the periodoStr, NumeroEmpleado and NOMBRE COMPLETO columns.
                    For Each drHorario As Object In _ajustesDataSet.Tables(6).Select(lQueryParaRegistros)
                        If pFuncionPadre = "GUARDARNUEVOHORARIOASIGNADO" Or pFuncionPadre = "ACTUALIZARHORARIOASIGNADO" Then
                            ' For an employee assignment, each line names the overlapping period
                            ' taken from periodoStr.
                            lStringMensaje += vbCrLf & "El registro de turno del: " & drHorario("periodoStr") & " se traslapa con el periodo del turno que se quiere asignar"
                        ElseIf pFuncionPadre = "ELIMINARHORARIOMAESTRO" Then
                            ' For a master schedule, each line names the affected employee by
                            ' number and full name.
                            lStringMensaje += vbCrLf & "El registro de turno del empleado #: " & drHorario("NumeroEmpleado") & " y nombre: " & drHorario("NOMBRE COMPLETO") & " se traslapa con los periodos del turno maestro que se quiere modificar/eliminar"
                        End If
                    Next
                    ' A single box lists all overlaps, instead of showing one box per row.
                    MsgBox("Se detectaron traslapes de periodos:" & lStringMensaje, vbInformation, "Traslape de periodos")
                    ' Any overlap leaves the result False; the grid gets focus so the user can
                    ' review the assignments.
                    dgvEmpleadosRegistrados.Focus()
                ElseIf CheckBox_AplicarBonoTransporte.Checked = False OrElse (CheckBox_AplicarBonoTransporte.Checked = True AndAlso (CheckBox_BonoTransporteTerminaDiaSiguiente.Checked = True OrElse DateTimePicker_Inicio.Value.Hour <= DateTimePicker_Final.Value.Hour)) Then
                    ' VALIDAR EL HORARIO DE INICIO CON EL DEL BONO DE TRANSPORTE (HAY UN CASO DONDE NO ES CORRECTO)
                    lbRetorno = True
                Else
                    ' This is reached when the bonus is checked, the next-day box is clear and the
                    ' start hour is later than the final hour. Start 22:00 with final 06:00 is
                    ' rejected, but the same times pass when the next-day box is checked. Only
                    ' hours are compared, so a start of 8:45 with a final of 8:10 passes. No focus
                    ' is moved here.
                    MsgBox("La puesta en marcha del bono de transporte comienza antes de cuando termina la jornada diaria del trabajador", vbInformation, "Datos inválidos")
                End If
            End If
        End If

        ' The transport-bonus branch is the only path that sets True.
        Return lbRetorno
    End Function


End Class
End Namespace
