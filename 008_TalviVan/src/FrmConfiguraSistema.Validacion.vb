' Checks the inputs of the system configuration form before they are accepted, and keeps its
' numeric text boxes limited to whole numbers. DatosValidos goes through the tolerance fields in a
' fixed order. When the criteria check box is set, it then checks the overtime bands and limits.
' It stops at the first failure, shows a message and moves focus to the control at fault.
' HandleNumericKeyPress lets only digits and Backspace into the boxes. ValidateTextOnLeave passes
' a box to TextoSinVaciosNiMayoresQue when it is left, so such boxes hold a number from 0 to 99999
' before DatosValidos runs CInt on them.
Namespace TalviVan
Partial Public Class FrmConfiguraSistema
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every rule that applies passes. Any failure shows an information box,
    ''' moves focus and returns False. Only the first failure is reported, so correcting one field
    ''' can bring up the next message. CInt throws on text that is not a number, and that includes
    ''' an empty string, so each box must already hold digits.
    ''' </summary>
    Public Function DatosValidos() As Boolean
        Dim bDatosValidos As Boolean = False
        ' Every tolerance in this chain must be non-zero. These checks only set focus and leave
        ' tcConfiguracion's selected tab unchanged, unlike the overtime checks further down.
        If CInt(txtMinsAnterioresHoraTurnoEntrada.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo válido para identificar un <Retardo> cuando el empleado registre su entrada al turno, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsAnterioresHoraTurnoEntrada.Focus()
        ElseIf CInt(txtMinsAnterioresHoraTurnoSalida.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo válido para identificar una <Salida> anterior a la configurada para la salida del turno, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsAnterioresHoraTurnoSalida.Focus()
        ElseIf CInt(txtMinsPosterioresHoraTurnoSalida.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo válido para identificar las <Horas Extras> después de la salida del turno, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsPosterioresHoraTurnoSalida.Focus()
        ElseIf CInt(txtMinsAnterioresHoraComidaEntrada.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo válido para identificar un <Retardo> o una <Salida> anterior a la configurada para la entrada de comida, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsAnterioresHoraComidaEntrada.Focus()
        ElseIf CInt(txtMinsPosterioresHoraComidaEntrada.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo válido para identificar una <Salida> posterior a la configurada para la entrada de comida, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsPosterioresHoraComidaEntrada.Focus()
        ElseIf CInt(txtMinsPosterioresHoraComidaSalida.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo válido para identificar las <Horas Extras> después de la configurada para el regreso de comida, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsPosterioresHoraComidaSalida.Focus()
        ElseIf CInt(txtMinsMaxToleraEntradaTurno_Retardo.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo mínimo para identificar un <Retardo>, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsMaxToleraEntradaTurno_Retardo.Focus()
        ElseIf CInt(txtMinsMaxToleraEntradaTurno_Falta.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo máximo para identificar un <Retardo> y un mínimo para una <Falta>, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsMaxToleraEntradaTurno_Falta.Focus()
        ElseIf CInt(txtMinsMaxToleraEntradaTurno_Retardo.Text) >= CInt(txtMinsMaxToleraEntradaTurno_Falta.Text) Then
            MsgBox("Es necesario que establezcas el tiempo mínimo para identificar una <Falta>, y que éste sea mayor al máximo para identificar un <Retardo>, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsMaxToleraEntradaTurno_Retardo.Focus()
        ElseIf CInt(txtMinsMaxToleraRegresaComida_Retardo.Text) = 0 Then
            MsgBox("Es necesario que establezcas un tiempo mínimo para identificar un <Retardo> al regresar de la comida, por favor verifica tus datos", MsgBoxStyle.Information, "Datos faltantes o no válidos")
            txtMinsMaxToleraRegresaComida_Retardo.Focus()
        Else
            ' The overtime band and limit rules are checked only when chkAplicarCriterios is
            ' ticked. If it is not ticked, passing the tolerance chain is enough to reach the True
            ' result.
            If chkAplicarCriterios.Checked = True Then
                If CInt(txtHrExSenDE.Text) > CInt(txtHrExSenHASTA.Text) Then
                    ' The tab is selected before Focus is called because controls on a tab page
                    ' that is not selected are not visible and cannot take focus. Index 2 is the
                    ' tab page these overtime checks share.
                    tcConfiguracion.SelectedIndex = 2
                    txtHrExSenDE.Focus()
                    MsgBox("La hora de inicio de las horas extras Sencillas debe ser menor o igual a la hora final, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                    ' Exit Function returns the function's default value, False, without reaching
                    ' the line that sets bDatosValidos to True.
                    Exit Function
                Else
                    If CInt(txtHrExDobDE.Text) > CInt(txtHrExDobHASTA.Text) Then
                        tcConfiguracion.SelectedIndex = 2
                        txtHrExDobDE.Focus()
                        MsgBox("La hora de inicio de las horas extras Dobles debe ser menor o igual a la hora final, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                        Exit Function
                    Else
                        ' A double band whose start and end are both 0 counts as not configured,
                        ' and it is rejected here. An unset single or triple band, by contrast,
                        ' can pass.
                        If CInt(txtHrExDobDE.Text) = 0 And CInt(txtHrExDobHASTA.Text) = 0 Then

                            tcConfiguracion.SelectedIndex = 2
                            txtHrExDobDE.Focus()
                            MsgBox("La hora de inicio de las horas extras Dobles deben ser mayor a la de las horas extras Sencillas, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                            Exit Function

                        Else
                            If CInt(txtHrExTriDE.Text) > CInt(txtHrExTriHASTA.Text) Then
                                tcConfiguracion.SelectedIndex = 2
                                txtHrExTriDE.Focus()
                                MsgBox("La hora de inicio de las horas extras Triples debe ser menor o igual a la hora final, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                                Exit Function
                            Else
                                ' Either both overtime maximums are 0 or both are non-zero. For
                                ' example, day 0 with period 8 fails here, day 2 with period 0
                                ' fails at the next check, and day 12 with period 10 fails at the
                                ' day-greater-than-period check. Day 0 with period 0 and day 2
                                ' with period 10 both pass.
                                If CInt(txtMaximoHorasExtrasEnUnDia.Text) = 0 And CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > 0 Then
                                    tcConfiguracion.SelectedIndex = 2
                                    txtMaximoHorasExtrasEnUnPeriodo.Focus()
                                    MsgBox("El Máximo de Horas Extras para el Periodo debe ser meno o igual al Máximo de Horas Extras en un Día o incluso '0' si permites todas las horas extras", MsgBoxStyle.Information, "Datos no válidos")
                                    Exit Function
                                Else
                                    If CInt(txtMaximoHorasExtrasEnUnDia.Text) > 0 And CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) = 0 Then
                                        tcConfiguracion.SelectedIndex = 2
                                        txtMaximoHorasExtrasEnUnDia.Focus()
                                        MsgBox("El Máximo de Horas Extras en un Día debe ser menor o igual al Máximo de Horas Extras por el Periodo o incluso '0' si permites todas las horas extras", MsgBoxStyle.Information, "Datos no válidos")
                                        Exit Function
                                    Else
                                        If CInt(txtMaximoHorasExtrasEnUnDia.Text) > CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) Then
                                            tcConfiguracion.SelectedIndex = 2
                                            txtMaximoHorasExtrasEnUnDia.Focus()
                                            MsgBox("El Máximo de Horas Extras en un Día debe ser menor o igual al Máximo de Horas Extras por el Periodo, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                                            Exit Function
                                        Else
                                            ' When any maximum is in force, the way excess hours
                                            ' are handled must be chosen. Index 0, the first entry
                                            ' of the combo, is treated as no choice.
                                            If CInt(txtMaximoHorasExtrasEnUnDia.Text) > 0 Or CInt(txtMaximoHorasExtrasEnUnPeriodo.Text) > 0 Then
                                                If cmbIncidenciaHorasExtrasExcedentes.SelectedIndex = 0 Then
                                                    tcConfiguracion.SelectedIndex = 2
                                                    cmbIncidenciaHorasExtrasExcedentes.Focus()
                                                    MsgBox("Es necesario que establezcas un Criterio para capturar y procesar las Horas Extras Excedentes, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                                                    Exit Function
                                                End If
                                            End If

                                            ' The band-continuity checks run only when both bounds
                                            ' are non-zero, so a bound left at 0 skips them.
                                            If CInt(txtHrExSenHASTA.Text) > 0 And CInt(txtHrExDobDE.Text) > 0 Then

                                                ' For example, single-rate overtime ending at 4 with
                                                ' double-rate overtime starting at 4 is rejected,
                                                ' because the bands would share hour 4.
                                                If CInt(txtHrExSenHASTA.Text) >= CInt(txtHrExDobDE.Text) Then 'Se cambió de = (Igual) a >= (Mayor o Igual) porque aún y cuando se configuraron las horas Sencillas al abrir el Formulario cuando se esté configurando las Dobles se mostraban los mismos valores de Sencillas en los campos de Dobles
                                                    tcConfiguracion.SelectedIndex = 2
                                                    txtHrExSenHASTA.Focus()
                                                    MsgBox("La hora final para las Horas Sencillas debe ser menor a la hora de inicio de las horas Dobles, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                                                    Exit Function
                                                End If

                                            End If

                                            ' This check applies the same no-overlap rule between
                                            ' the end of the double band and the start of the
                                            ' triple band.
                                            If CInt(txtHrExDobHASTA.Text) > 0 And CInt(txtHrExTriDE.Text) > 0 Then
                                                If CInt(txtHrExDobHASTA.Text) >= CInt(txtHrExTriDE.Text) Then 'Se cambió también
                                                    tcConfiguracion.SelectedIndex = 2
                                                    txtHrExDobHASTA.Focus()
                                                    MsgBox("La hora final para las Horas Dobles debe ser menor a la hora de inicio de las horas Triples, por favor verifica tus datos", MsgBoxStyle.Information, "Datos no válidos")
                                                    Exit Function
                                                End If

                                            End If

                                            ' With the overlap check above, this leaves the double
                                            ' start equal to the single end plus one as the only
                                            ' accepted value. For example, single up to 3 with
                                            ' double from 4 passes, while double from 5 is
                                            ' rejected as a gap of 2. If the double start is 0 the
                                            ' difference is negative, so the check passes.
                                            If CInt(txtHrExSenHASTA.Text) > 0 And CInt(txtHrExDobDE.Text) - CInt(txtHrExSenHASTA.Text) > 1 Then
                                                tcConfiguracion.SelectedIndex = 2
                                                txtHrExSenHASTA.Focus()
                                                MsgBox("Las horas extras Sencillas deben de concordar con las horas Dobles, es decir, el periodo de horas sencillas debe finalizar donde comienza el periodo de las horas dobles, criterio que no se está cumpliendo", MsgBoxStyle.Information, "Datos no válidos")
                                                Exit Function
                                            End If

                                            ' This applies the same contiguity rule to the double
                                            ' and triple bands. For example, double up to 6 needs
                                            ' triple to start at 7.
                                            If CInt(txtHrExDobHASTA.Text) > 0 And CInt(txtHrExTriDE.Text) - CInt(txtHrExDobHASTA.Text) > 1 Then
                                                tcConfiguracion.SelectedIndex = 2
                                                txtHrExDobHASTA.Focus()
                                                MsgBox("Las horas extras Dobles deben de concordar con las horas Triples, es decir, el periodo de horas Dobles debe finalizar donde comienza el periodo de las horas Triples, criterio que no se está cumpliendo", MsgBoxStyle.Information, "Datos no válidos")
                                                Exit Function
                                            End If

                                        End If
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End If

            ' This line is reached only when the tolerance chain passes and, if the criteria check
            ' box is ticked, no overtime check has already left the function.
            bDatosValidos = True
        End If

        Return bDatosValidos

    End Function

    ''' <summary>
    ''' The key filter applies to the form's text boxes, all of which take whole numbers, and to
    ''' any sender whose Name, upper-cased, matches one of the listed names. Keys sent to any other
    ''' sender pass through unchanged. sender is Object, so Name is resolved at run time.
    ''' </summary>
    Private Sub HandleNumericKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
        End Select
        ' Backspace is exempt so the user can still delete. Every other key sent to a TextBox, or
        ' to a sender whose name is in the list, goes through the digit filter below.
        If (TypeOf sender Is System.Windows.Forms.TextBox _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_INPUT_MASK" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_CONSTANT_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_CUSTOMDIVIDER_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_POINTANDTIME_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_PERCENTAGE_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_DECIMAL_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_NUMERIC_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_CORTA_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_LOCAL_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_LARGA_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_HORA_CORTA_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_HORA_LARGA_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_CORTA_SQL_INPUTMASK" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_LOCAL_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_LARGA_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_CORTA_TEXT" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_CORTA_SQL" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_HORA_CORTA_SQL" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_HORA_LARGA_SQL" _
           Or sender.Name.ToString.ToUpper = "TALVIVAN.IPTEXTBOX_FECHA_LARGA_SQL") _
           AndAlso e.KeyChar <> ControlChars.Back Then
            Select Case e.KeyChar
                ' Digits fall into this empty case, so they are left unhandled and the box accepts
                ' them.
                Case "0"c To "9"c
                Case Else
                    ' Setting Handled to True keeps the character out of the box. This covers
                    ' letters, minus signs and decimal separators, so only non-negative whole
                    ' numbers can be typed.
                    e.Handled = True
            End Select
        End If
    End Sub
    Private Sub ValidateTextOnLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is converted to TextBox when it is passed, so this handler works only for
        ' TextBox senders. The returned string is discarded; what matters is that the box's Text
        ' has been rewritten.
        TextoSinVaciosNiMayoresQue(sender)
    End Sub
    ''' <summary>
    ''' Rewrites the box in place and also returns the result. Empty text becomes "0", so
    ''' DatosValidos reports its zero message instead of CInt failing on an empty string. Any value
    ''' above 99999 is replaced by "99999"; for example, "123456" becomes "99999", while "250" is
    ''' unchanged.
    ''' </summary>
    Public Function TextoSinVaciosNiMayoresQue(ByVal pText As TextBox) As String
        'Evalua que el texto no esté vacío, en cuyo caso asignarle un CERO
        pText.Text = IIf(pText.TextLength = 0, "0", pText.Text)
        'Evalua que no tenga un valor mayor al admitido, en cuyo caso se deja el valor máximo actual
        pText.Text = IIf(CInt(pText.Text) > 99999, "99999", pText.Text)
        ' The returned value is the text after both adjustments, so it is always the same as the
        ' box's current Text.
        Return pText.Text
    End Function


End Class
End Namespace
