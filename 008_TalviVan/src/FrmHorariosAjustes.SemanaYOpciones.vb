' Keeps this options form's controls consistent with one another: a week picker built on a
' MonthCalendar, check boxes that enable, disable or clear the controls that depend on them, and
' handlers that show fixed explanatory messages. SelectWeekRange either accepts a given date range
' or snaps the calendar's selection to a Monday-to-Sunday week, then bolds and selects it. The
' handlers around chkDDDT, chkTDenDDDT and chkHrExDiasDeDescanso clear one another, so checking
' one side unchecks the other and toggles the two DDDT note labels. DesplegarBonoTransporte is
' public, so code outside its toggle handler can also call it to sync the bono transporte
' controls. Several texts and titles come from ResourceTextDecoder3.FetchEmbeddedText.
Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text is rewritten by OnTipoHEIndexChanged to describe what the minutes field means for
    ''' the chosen overtime type.
    ''' </summary>
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows the chosen week as bolded dates plus the selection range set in SelectWeekRange.
    ''' </summary>
    Friend WithEvents mcSeleccionarSemana As System.Windows.Forms.MonthCalendar
    Friend WithEvents chkTDenDINH As System.Windows.Forms.CheckBox
    Friend WithEvents chkTDenDDDTv As System.Windows.Forms.CheckBox
    Friend WithEvents nupMinutosTD As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasTD As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAplicarTurnoDoble As System.Windows.Forms.CheckBox
    Friend WithEvents chkTDenDDDT As System.Windows.Forms.CheckBox
    Friend WithEvents chkDDDT As System.Windows.Forms.CheckBox
    Friend WithEvents LblDddtNoteSecond As System.Windows.Forms.Label
    Friend WithEvents LblDddtNoteFirst As System.Windows.Forms.Label
    Friend WithEvents lblConsiderarTD As System.Windows.Forms.Label
    Friend WithEvents CheckBox_BonoTransporteTerminaDiaSiguiente As CheckBox
    Friend WithEvents DateTimePicker_Final As DateTimePicker
    Friend WithEvents DateTimePicker_Inicio As DateTimePicker
    Friend WithEvents CheckBox_AplicarBonoTransporte As CheckBox
    Friend WithEvents cbxTipoHE As ComboBox
    Friend WithEvents cbxMinutosSobrantes As CheckBox

    ''' <summary>
    ''' The given range is used as-is unless either endpoint equals Today. In that case the week is
    ''' rebuilt around the calendar's current SelectionStart. For example, a Wednesday gives the
    ''' Monday two days earlier through the Sunday four days later. A Sunday gives the following day
    ''' through the Sunday after it, so Sunday starts the next week.
    ''' </summary>
    Private Sub SelectWeekRange(ByVal pFechaInicial As Date, ByVal pFechaFinal As Date)
        Dim lFechaFinal, lFechaInicial As Date
        ' Clears bolding left over from any earlier call, so only the new range stays highlighted.
        mcSeleccionarSemana.RemoveAllBoldedDates()

        lFechaInicial = pFechaInicial
        lFechaFinal = pFechaFinal

        If Not (pFechaInicial <> Today And pFechaFinal <> Today) Then

            Select Case mcSeleccionarSemana.SelectionStart.DayOfWeek
                Case DayOfWeek.Sunday
                    lFechaInicial = DateAdd(DateInterval.Day, 1, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 7, mcSeleccionarSemana.SelectionStart)
                Case DayOfWeek.Monday
                    lFechaInicial = DateAdd(DateInterval.Day, 0, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 6, mcSeleccionarSemana.SelectionStart)
                Case DayOfWeek.Tuesday
                    lFechaInicial = DateAdd(DateInterval.Day, -1, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 5, mcSeleccionarSemana.SelectionStart)
                Case DayOfWeek.Wednesday
                    lFechaInicial = DateAdd(DateInterval.Day, -2, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 4, mcSeleccionarSemana.SelectionStart)
                Case DayOfWeek.Thursday
                    lFechaInicial = DateAdd(DateInterval.Day, -3, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 3, mcSeleccionarSemana.SelectionStart)
                Case DayOfWeek.Friday
                    lFechaInicial = DateAdd(DateInterval.Day, -4, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 2, mcSeleccionarSemana.SelectionStart)
                Case DayOfWeek.Saturday
                    lFechaInicial = DateAdd(DateInterval.Day, -5, mcSeleccionarSemana.SelectionStart)
                    lFechaFinal = DateAdd(DateInterval.Day, 1, mcSeleccionarSemana.SelectionStart)
            End Select
        End If

        ' Bolds every day from start to end inclusive, so a Monday-to-Sunday week bolds 7 dates.
        ' If the end comes before the start, DateDiff is negative and nothing is bolded.
        For i As Integer = 0 To CInt(DateDiff(DateInterval.Day, lFechaInicial, lFechaFinal))
            mcSeleccionarSemana.AddBoldedDate(lFechaInicial.AddDays(i))
        Next

        ' The selection is set after bolding so the calendar shows the same range it highlights.
        mcSeleccionarSemana.SelectionStart = lFechaInicial
        mcSeleccionarSemana.SelectionEnd = lFechaFinal

        ' AddBoldedDate alone does not repaint the calendar. This call makes the new bolding
        ' visible.
        mcSeleccionarSemana.UpdateBoldedDates()
    End Sub

    ''' <summary>
    ''' When double shift is off, the dependent inputs are disabled and lblConsiderarTD is shown.
    ''' chkTDenDINH and chkTDenDDDT are also unchecked so no hidden option stays active, but
    ''' chkTDenDDDTv keeps its checked state.
    ''' </summary>
    Private Sub UpdateTurnoDobleControls(sender As Object, e As EventArgs)
        If chkAplicarTurnoDoble.Checked Then
            nupHorasTD.Enabled = True
            nupMinutosTD.Enabled = True
            chkTDenDDDTv.Enabled = True
            chkTDenDINH.Enabled = True
            chkTDenDDDT.Enabled = True
            lblConsiderarTD.Visible = False

        Else
            ' Setting Checked in code raises that box's CheckedChanged event, so any handler
            ' attached to it also runs.
            chkTDenDINH.Checked = False
            nupHorasTD.Enabled = False
            nupMinutosTD.Enabled = False
            chkTDenDDDTv.Enabled = False
            chkTDenDINH.Enabled = False
            chkTDenDDDT.Enabled = False
            chkTDenDDDT.Checked = False
            lblConsiderarTD.Visible = True
        End If
    End Sub

    Private Sub ShowFirstInfoMessage(sender As Object, e As EventArgs)
        ' ShowFourthInfoMessage shows this same text and title.
        MsgBox("aplicar turno doble considerando hr-ex registradadas como diurnas." & vbNewLine & "Ej. Salida: 11:00 am." & vbNewLine & "La fecha u hora de salida queda registrada en el mismo dia." & vbNewLine & "El calculo turno doble se realizará considerando la salida del dia anterior" & vbNewLine & "Ej. Hr-Ex: 14:00 hr-ex x 2 dobles, los cuales respectivamente se registra en el mismo día de salida.", MsgBoxStyle.Information, "Información")
    End Sub

    Private Sub ShowSecondInfoMessage(sender As Object, e As EventArgs)
        MsgBox("considera las hr-ex marcadas en JORNADAS diurnas de un dia de asueto, festivo, inhabil u otro" & vbNewLine & "como dia inexistente,  aplica CRITERIO REGLAMENTO", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(2032374368, 1578626008, 1293714753))
    End Sub

    Private Sub ShowThirdInfoMessage(sender As Object, e As EventArgs)
        MsgBox("Esta considerando horas extras por Jornada en descanso, " & vbNewLine & "el reglamento la considera pagadas fijas. " & vbNewLine & "Debe elegir si desea validar Jornadas en descanso", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(76197395, 1578624270, 1293714753))
    End Sub

    Private Sub ShowFourthInfoMessage(sender As Object, e As EventArgs)
        MsgBox("aplicar turno doble considerando hr-ex registradadas como diurnas." & vbNewLine & "Ej. Salida: 11:00 am." & vbNewLine & "La fecha u hora de salida queda registrada en el mismo dia." & vbNewLine & "El calculo turno doble se realizará considerando la salida del dia anterior" & vbNewLine & "Ej. Hr-Ex: 14:00 hr-ex x 2 dobles, los cuales respectivamente se registra en el mismo día de salida.", MsgBoxStyle.Information, "Información")
    End Sub

    Private Sub ShowFifthInfoMessage(sender As Object, e As EventArgs)
        MsgBox("Desmarcar Hr-Ex por fuera de dia laboral forzosamente desmarcará horas extras por jornadas inhabiles", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1317695623, 1578624800, 1293714753))
    End Sub

    Private Sub ShowSixthInfoMessage(sender As Object, e As EventArgs)
        MsgBox("Desmarcar turno doble en dias de descanso forzosamente desmarcará horas extras por jornadas en descanso y triples", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1735352878, 1578623120, 1293714753))
    End Sub

    Private Sub ShowSeventhInfoMessage(sender As Object, e As EventArgs)
        MsgBox("Desmarcar Jornadas en descanso forzosamente desmarcará horas extras registradas en los mismos", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(16982302, 1578623464, 1293714753))
    End Sub

    ''' <summary>
    ''' Swaps the check box caption between two embedded texts to match its checked state.
    ''' </summary>
    Private Sub UpdateRetardoSatText(sender As Object, e As EventArgs)
        If chkRetardoSAT.Checked Then
            chkRetardoSAT.Text = ResourceTextDecoder3.FetchEmbeddedText(1126804121, 1578623730, 1293714785)
        Else
            chkRetardoSAT.Text = ResourceTextDecoder3.FetchEmbeddedText(856101788, 1578623734, 1293714785)
        End If
    End Sub

    ''' <summary>
    ''' When open meal time is applied, the two post-meal minute boxes are disabled, and they are
    ''' enabled again when it is cleared.
    ''' </summary>
    Private Sub UpdateComidaTextBoxes(sender As Object, e As EventArgs)
        txtMinsPosterioresHoraComidaEntrada.Enabled = Not chkAplicarComidaAbierta.Checked
        txtMinsPosterioresHoraComidaSalida.Enabled = Not chkAplicarComidaAbierta.Checked
    End Sub

    ''' <summary>
    ''' chkDDDT is cleared and the notes hidden only when both rest-day overtime and the criteria
    ''' option are checked. Any other combination shows the notes again.
    ''' </summary>
    Private Sub UpdateDescansoLabels(sender As Object, e As EventArgs)
        If chkHrExDiasDeDescanso.Checked And chkAplicarCriterios.Checked Then
            chkDDDT.Checked = False
            LblDddtNoteFirst.Visible = False
            LblDddtNoteSecond.Visible = False
        Else
            LblDddtNoteFirst.Visible = True
            LblDddtNoteSecond.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' This only hides the notes and clears chkDDDT. It never shows the notes again, so they
    ''' reappear only through UpdateDescansoLabels.
    ''' </summary>
    Private Sub UpdateTurnoDobleDddtLabels(sender As Object, e As EventArgs)

        If chkTDenDDDT.Checked And chkAplicarTurnoDoble.Checked Then
            chkDDDT.Checked = False
            LblDddtNoteFirst.Visible = False
            LblDddtNoteSecond.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Checking chkDDDT clears both of its counterparts, mirroring the two handlers above.
    ''' Unchecking it leaves the other boxes and the notes unchanged.
    ''' </summary>
    Private Sub UpdateDddtDependencies(sender As Object, e As EventArgs)

        If chkDDDT.Checked Then
            chkTDenDDDT.Checked = False
            chkHrExDiasDeDescanso.Checked = False
            LblDddtNoteFirst.Visible = False
            LblDddtNoteSecond.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Checking the non-working-day overtime option clears chkTDenDINH. Unchecking it does not
    ''' restore that box.
    ''' </summary>
    Private Sub UpdateInhabilesDependency(sender As Object, e As EventArgs)
        If chkHrExDiasInhabiles.Checked = True Then
            chkTDenDINH.Checked = False
        End If

    End Sub

    Private Sub OnBonoTransporteToggled(sender As Object, e As EventArgs)
        Call DesplegarBonoTransporte()
    End Sub

    ''' <summary>
    ''' Enables the date range and next-day option only while the transport bonus applies. Turning
    ''' the bonus off also clears the next-day flag, so a disabled box cannot stay checked.
    ''' </summary>
    Public Sub DesplegarBonoTransporte()
        If CheckBox_AplicarBonoTransporte.Checked Then
            DateTimePicker_Inicio.Enabled = True
            DateTimePicker_Final.Enabled = True
            CheckBox_BonoTransporteTerminaDiaSiguiente.Enabled = True
        Else
            DateTimePicker_Inicio.Enabled = False
            DateTimePicker_Final.Enabled = False
            CheckBox_BonoTransporteTerminaDiaSiguiente.Enabled = False
            CheckBox_BonoTransporteTerminaDiaSiguiente.Checked = False
        End If
    End Sub

    Private Sub ShowEighthInfoMessage(sender As Object, e As EventArgs)
        MsgBox("Desmarcar Hr-Ex por fuera de dia laboral forzosamente desmarcará Horas extras por jornadas inhabiles", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(404508336, 1578623742, 1293714753))
    End Sub

    ''' <summary>
    ''' Index 0 keeps the leftover-minutes option usable. Index 1 disables and clears it. Any other
    ''' index, such as -1 with nothing selected, leaves the label and check box as they were.
    ''' </summary>
    Private Sub OnTipoHEIndexChanged(sender As Object, e As EventArgs)

        Select Case cbxTipoHE.SelectedIndex
            Case 0 'horas extras
                Me.Label31.Text = "Ingrese en minutos (60 minutos) horas extras posteriores (automatizar MINUTOS posteriores (*) que se desean sumar a la jornada)"
                cbxMinutosSobrantes.Enabled = True
            Case 1 'horas dobles
                Me.Label31.Text = "Ingrese en minutos (60 minutos) horas extras dobles posteriores"
                cbxMinutosSobrantes.Enabled = False
                cbxMinutosSobrantes.Checked = False
        End Select

    End Sub

    Private Sub ShowNinthInfoMessage(sender As Object, e As EventArgs)
        ' Explains the leftover-minutes option that OnTipoHEIndexChanged leaves enabled only for
        ' index 0.
        MsgBox("Considera los tiempos o minutos excedentes extras de la última jornada registrada, " & vbNewLine & "estos pueden ser automatizados en jornadas posteriores y manuales en jornadas pasadas", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(2064770197, 1578605640, 1293714753))
    End Sub

End Class
End Namespace
