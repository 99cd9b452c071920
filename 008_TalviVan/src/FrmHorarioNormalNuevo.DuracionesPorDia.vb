Imports TempoMantenimiento

Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits Form

#Region "areas de desarrollo bajo la modalidad DDD"

    Private Sub ToggleBreak2(sender As Object, e As EventArgs) Handles chkMartesAplicarBreak2.CheckedChanged
        ' The flag is flipped rather than read from the checkbox, so the panel, the button colour
        ' and the seven day boxes follow it only while it starts equal to the Tuesday box's state.
        _break2Enabled = Not _break2Enabled
        pnlBreak2.Enabled = _break2Enabled
        btnBreak2.BackColor = IIf(_break2Enabled, Color.LightSteelBlue, Color.White)
        tabControl.SelectedIndex = 2
        ' Every day's second-break box is set to the same value, so one click switches the second
        ' break on or off for the whole week.
        chkLunesAplicarBreak2.Checked = _break2Enabled
        ' Giving Checked the value it already has raises no CheckedChanged, so writing Tuesday
        ' back does not re-enter this handler while the flag matches the box.
        chkMartesAplicarBreak2.Checked = _break2Enabled
        chkMiercolesAplicarBreak2.Checked = _break2Enabled
        chkJuevesAplicarBreak2.Checked = _break2Enabled
        chkViernesAplicarBreak2.Checked = _break2Enabled
        chkSabadoAplicarBreak2.Checked = _break2Enabled
        chkDomingoAplicarBreak2.Checked = _break2Enabled
    End Sub


#End Region


#Region "calculo de hora"


    Private Sub UpdateLunesDuration()
        ' Recalculates only when both the shift entry and exit pickers carry "ok" in
        ' AccessibleDescription. Otherwise the day's stored seconds and the weekly total keep
        ' their earlier values.
        If dtpLunesTurnoEntrada.AccessibleDescription = "ok" And dtpLunesTurnoSalida.AccessibleDescription = "ok" Then
            ' The slot is reset before each recalculation, so repeated calls replace Monday's
            ' figure instead of adding to it.
            _shiftSecondsByDay(0) = 0
            ' A DDD day counts as zero seconds. It still takes part in the weekly sum as 0.
            If chkLunesDDD.Checked = True Then
                lblLunesDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(0) += DateDiff(DateInterval.Second, dtpLunesTurnoEntrada.Value, dtpLunesTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkLunesAplicarBreak1.Checked = True And dtpLunesBreak1Entrada.Value < dtpLunesBreak1Salida.Value Then
                    ' A break is taken off only when its box is checked and its entry is earlier
                    ' than its exit. An equal or inverted break subtracts nothing. The break is
                    ' not clipped to the shift, so a break outside the shift hours is still
                    ' deducted.
                    _shiftSecondsByDay(0) -= DateDiff(DateInterval.Second, dtpLunesBreak1Entrada.Value, dtpLunesBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkLunesAplicarComida.Checked = True And dtpLunesComidaEntrada.Value < dtpLunesComidaSalida.Value Then
                    _shiftSecondsByDay(0) -= DateDiff(DateInterval.Second, dtpLunesComidaEntrada.Value, dtpLunesComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkLunesAplicarBreak2.Checked = True And dtpLunesBreak2Entrada.Value < dtpLunesBreak2Salida.Value Then
                    _shiftSecondsByDay(0) -= DateDiff(DateInterval.Second, dtpLunesBreak2Entrada.Value, dtpLunesBreak2Salida.Value)
                End If

                ' The shift itself has no entry-before-exit guard, so an exit earlier than the
                ' entry leaves a negative count. Example: 08:00 to 17:00 gives 32400 s; taking off
                ' a 10:00 to 10:15 break (900 s) and a 13:00 to 14:00 meal (3600 s) leaves 27900
                ' s.
                lblLunesDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(0))
            End If

            ' The total is rebuilt from all seven slots after every single-day change, so it stays
            ' current without recomputing the other days.
            UpdateTotalHours()
        End If
    End Sub

    ''' <summary>
    ''' Same rules as Monday, kept in slot 1.
    ''' </summary>
    Private Sub UpdateMartesDuration()
        If dtpMartesTurnoEntrada.AccessibleDescription = "ok" And dtpMartesTurnoSalida.AccessibleDescription = "ok" Then
            _shiftSecondsByDay(1) = 0
            If chkMartesDDD.Checked = True Then
                lblMartesDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(1) += DateDiff(DateInterval.Second, dtpMartesTurnoEntrada.Value, dtpMartesTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkMartesAplicarBreak1.Checked = True And dtpMartesBreak1Entrada.Value < dtpMartesBreak1Salida.Value Then
                    _shiftSecondsByDay(1) -= DateDiff(DateInterval.Second, dtpMartesBreak1Entrada.Value, dtpMartesBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkMartesAplicarComida.Checked = True And dtpMartesComidaEntrada.Value < dtpMartesComidaSalida.Value Then
                    _shiftSecondsByDay(1) -= DateDiff(DateInterval.Second, dtpMartesComidaEntrada.Value, dtpMartesComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkMartesAplicarBreak2.Checked = True And dtpMartesBreak2Entrada.Value < dtpMartesBreak2Salida.Value Then
                    _shiftSecondsByDay(1) -= DateDiff(DateInterval.Second, dtpMartesBreak2Entrada.Value, dtpMartesBreak2Salida.Value)
                End If

                lblMartesDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(1))
            End If

            UpdateTotalHours()
        End If
    End Sub
    ''' <summary>
    ''' Same rules as Monday, kept in slot 2.
    ''' </summary>
    Private Sub UpdateMiercolesDuration()
        If dtpMiercolesTurnoEntrada.AccessibleDescription = "ok" And dtpMiercolesTurnoSalida.AccessibleDescription = "ok" Then
            _shiftSecondsByDay(2) = 0
            If chkMiercolesDDD.Checked = True Then
                lblMiercolesDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(2) += DateDiff(DateInterval.Second, dtpMiercolesTurnoEntrada.Value, dtpMiercolesTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkMiercolesAplicarBreak1.Checked = True And dtpMiercolesBreak1Entrada.Value < dtpMiercolesBreak1Salida.Value Then
                    _shiftSecondsByDay(2) -= DateDiff(DateInterval.Second, dtpMiercolesBreak1Entrada.Value, dtpMiercolesBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkMiercolesAplicarComida.Checked = True And dtpMiercolesComidaEntrada.Value < dtpMiercolesComidaSalida.Value Then
                    _shiftSecondsByDay(2) -= DateDiff(DateInterval.Second, dtpMiercolesComidaEntrada.Value, dtpMiercolesComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkMiercolesAplicarBreak2.Checked = True And dtpMiercolesBreak2Entrada.Value < dtpMiercolesBreak2Salida.Value Then
                    _shiftSecondsByDay(2) -= DateDiff(DateInterval.Second, dtpMiercolesBreak2Entrada.Value, dtpMiercolesBreak2Salida.Value)
                End If

                lblMiercolesDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(2))
            End If

            UpdateTotalHours()
        End If
    End Sub
    ''' <summary>
    ''' Same rules as Monday, kept in slot 3.
    ''' </summary>
    Private Sub UpdateJuevesDuration()
        If dtpJuevesTurnoEntrada.AccessibleDescription = "ok" And dtpJuevesTurnoSalida.AccessibleDescription = "ok" Then
            _shiftSecondsByDay(3) = 0
            If chkJuevesDDD.Checked = True Then
                lblJuevesDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(3) += DateDiff(DateInterval.Second, dtpJuevesTurnoEntrada.Value, dtpJuevesTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkJuevesAplicarBreak1.Checked = True And dtpJuevesBreak1Entrada.Value < dtpJuevesBreak1Salida.Value Then
                    _shiftSecondsByDay(3) -= DateDiff(DateInterval.Second, dtpJuevesBreak1Entrada.Value, dtpJuevesBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkJuevesAplicarComida.Checked = True And dtpJuevesComidaEntrada.Value < dtpJuevesComidaSalida.Value Then
                    _shiftSecondsByDay(3) -= DateDiff(DateInterval.Second, dtpJuevesComidaEntrada.Value, dtpJuevesComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkJuevesAplicarBreak2.Checked = True And dtpJuevesBreak2Entrada.Value < dtpJuevesBreak2Salida.Value Then
                    _shiftSecondsByDay(3) -= DateDiff(DateInterval.Second, dtpJuevesBreak2Entrada.Value, dtpJuevesBreak2Salida.Value)
                End If

                lblJuevesDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(3))
            End If

            UpdateTotalHours()
        End If
    End Sub
    ''' <summary>
    ''' Same rules as Monday, kept in slot 4.
    ''' </summary>
    Private Sub UpdateViernesDuration()
        If dtpViernesTurnoEntrada.AccessibleDescription = "ok" And dtpViernesTurnoSalida.AccessibleDescription = "ok" Then
            _shiftSecondsByDay(4) = 0
            If chkViernesDDD.Checked = True Then
                lblViernesDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(4) += DateDiff(DateInterval.Second, dtpViernesTurnoEntrada.Value, dtpViernesTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkViernesAplicarBreak1.Checked = True And dtpViernesBreak1Entrada.Value < dtpViernesBreak1Salida.Value Then
                    _shiftSecondsByDay(4) -= DateDiff(DateInterval.Second, dtpViernesBreak1Entrada.Value, dtpViernesBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkViernesAplicarComida.Checked = True And dtpViernesComidaEntrada.Value < dtpViernesComidaSalida.Value Then
                    _shiftSecondsByDay(4) -= DateDiff(DateInterval.Second, dtpViernesComidaEntrada.Value, dtpViernesComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkViernesAplicarBreak2.Checked = True And dtpViernesBreak2Entrada.Value < dtpViernesBreak2Salida.Value Then
                    _shiftSecondsByDay(4) -= DateDiff(DateInterval.Second, dtpViernesBreak2Entrada.Value, dtpViernesBreak2Salida.Value)
                End If

                lblViernesDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(4))
            End If

            UpdateTotalHours()
        End If
    End Sub
    ''' <summary>
    ''' Same rules as Monday, kept in slot 5.
    ''' </summary>
    Private Sub UpdateSabadoDuration()
        If dtpSabadoTurnoEntrada.AccessibleDescription = "ok" And dtpSabadoTurnoSalida.AccessibleDescription = "ok" Then
            _shiftSecondsByDay(5) = 0
            If chkSabadoDDD.Checked = True Then
                lblSabadoDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(5) += DateDiff(DateInterval.Second, dtpSabadoTurnoEntrada.Value, dtpSabadoTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkSabadoAplicarBreak1.Checked = True And dtpSabadoBreak1Entrada.Value < dtpSabadoBreak1Salida.Value Then
                    _shiftSecondsByDay(5) -= DateDiff(DateInterval.Second, dtpSabadoBreak1Entrada.Value, dtpSabadoBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkSabadoAplicarComida.Checked = True And dtpSabadoComidaEntrada.Value < dtpSabadoComidaSalida.Value Then
                    _shiftSecondsByDay(5) -= DateDiff(DateInterval.Second, dtpSabadoComidaEntrada.Value, dtpSabadoComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkSabadoAplicarBreak2.Checked = True And dtpSabadoBreak2Entrada.Value < dtpSabadoBreak2Salida.Value Then
                    _shiftSecondsByDay(5) -= DateDiff(DateInterval.Second, dtpSabadoBreak2Entrada.Value, dtpSabadoBreak2Salida.Value)
                End If

                lblSabadoDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(5))
            End If

            UpdateTotalHours()
        End If
    End Sub

    ''' <summary>
    ''' Same rules as Monday, kept in slot 6.
    ''' </summary>
    Private Sub UpdateDomingoDuration()
        If dtpDomingoTurnoEntrada.AccessibleDescription = "ok" And dtpDomingoTurnoSalida.AccessibleDescription = "ok" Then
            _shiftSecondsByDay(6) = 0
            If chkDomingoDDD.Checked = True Then
                lblDomingoDuracionTurno.Text = "00:00"
            Else
                '**si el valor no es DDD hacer el calculode la suracion del turno normal
                _shiftSecondsByDay(6) += DateDiff(DateInterval.Second, dtpDomingoTurnoEntrada.Value, dtpDomingoTurnoSalida.Value)

                '**si el valor no es DDD hacer el calculode la suracion del turno break 1 normal
                If chkDomingoAplicarBreak1.Checked = True And dtpDomingoBreak1Entrada.Value < dtpDomingoBreak1Salida.Value Then
                    _shiftSecondsByDay(6) -= DateDiff(DateInterval.Second, dtpDomingoBreak1Entrada.Value, dtpDomingoBreak1Salida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno comida normal
                If chkDomingoAplicarComida.Checked = True And dtpDomingoComidaEntrada.Value < dtpDomingoComidaSalida.Value Then
                    _shiftSecondsByDay(6) -= DateDiff(DateInterval.Second, dtpDomingoComidaEntrada.Value, dtpDomingoComidaSalida.Value)
                End If

                '**si el valor no es DDD hacer el calculode la suracion del turno break 2 normal
                If chkDomingoAplicarBreak2.Checked = True And dtpDomingoBreak2Entrada.Value < dtpDomingoBreak2Salida.Value Then
                    _shiftSecondsByDay(6) -= DateDiff(DateInterval.Second, dtpDomingoBreak2Entrada.Value, dtpDomingoBreak2Salida.Value)
                End If

                lblDomingoDuracionTurno.Text = ConvertirSegundosEnHorasMinutosString(_shiftSecondsByDay(6))
            End If

            UpdateTotalHours()
        End If
    End Sub


    ''' <summary>
    ''' Sums whatever each slot holds. A day whose pickers never passed the "ok" check adds its last
    ''' or initial value. A negative day lowers the week. Example: five days of 27900 s give 139500
    ''' s.
    ''' </summary>
    Private Sub UpdateTotalHours()
        ' An Integer holds about 596,000 hours of seconds, so seven daily figures cannot overflow
        ' it.
        Dim totalSegundos As Integer = 0
        'recorrer el arreglo de horas de cada dia y hacer la sumoria de todos dedoya
        For indice = 0 To 6 Step 1
            totalSegundos += _shiftSecondsByDay(indice)
        Next
        'mostar el valor en el statuscontadorBr
        tsslTotalHorasTrabajar.Text = ConvertirSegundosEnHorasMinutosString(totalSegundos)
    End Sub


#End Region


#Region "areas de desarrollo de break"

    Private Sub RefreshLunesBreak1(sender As Object, e As EventArgs)
        ' While the first flag is off, the break label and the day's shift length are left as they
        ' were.
        If _formLoaded = False Then
            Exit Sub
        End If
        ' The raw difference is stored and shown even when break 1 is unchecked or its exit is
        ' before its entry, so the label can show a length that the shift calculation does not
        ' deduct.
        _break1SecondsByDay(0) = DateDiff(DateInterval.Second, dtpLunesBreak1Entrada.Value, dtpLunesBreak1Salida.Value)

        lblLunesDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(0))

        ' Runs after the break label so the shift length and the weekly total reflect the edited
        ' break times.
        UpdateLunesDuration()

    End Sub

    ''' <summary>
    ''' Same steps as Monday's break 1, using Tuesday's pickers and slot 1.
    ''' </summary>
    Private Sub RefreshMartesBreak1(sender As Object, e As EventArgs)
        If _formLoaded = False Then
            Exit Sub
        End If
        _break1SecondsByDay(1) = DateDiff(DateInterval.Second, dtpMartesBreak1Entrada.Value, dtpMartesBreak1Salida.Value)

        lblMartesDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(1))

        UpdateMartesDuration()

    End Sub
    ''' <summary>
    ''' Same steps as Monday's break 1, using Wednesday's pickers and slot 2.
    ''' </summary>
    Private Sub RefreshMiercolesBreak1(sender As Object, e As EventArgs)
        If _formLoaded = False Then
            Exit Sub
        End If
        _break1SecondsByDay(2) = DateDiff(DateInterval.Second, dtpMiercolesBreak1Entrada.Value, dtpMiercolesBreak1Salida.Value)

        lblMiercolesDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(2))

        UpdateMiercolesDuration()

    End Sub

    ''' <summary>
    ''' Same steps as Monday's break 1, using Thursday's pickers and slot 3.
    ''' </summary>
    Private Sub RefreshJuevesBreak1(sender As Object, e As EventArgs)
        If _formLoaded = False Then
            Exit Sub
        End If
        _break1SecondsByDay(3) = DateDiff(DateInterval.Second, dtpJuevesBreak1Entrada.Value, dtpJuevesBreak1Salida.Value)

        lblJuevesDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(3))

        UpdateJuevesDuration()

    End Sub
#End Region

End Class
End Namespace
