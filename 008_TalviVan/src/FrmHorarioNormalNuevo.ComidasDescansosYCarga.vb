' Keeps the break 1 and meal lengths of a weekly schedule form in step with its date-time pickers,
' and sets those pickers up. Each Recalculate handler works only once HandleFormLoad has set
' _formLoaded. It writes a seconds count into one day's slot of _break1SecondsByDay or
' _mealSecondsByDay, shows it in that day's label, then calls the day's Update...Duration. The
' Adjust handlers move a shift's exit by one day as its next-day box toggles. The Reset methods
' enable a pair of pickers from a check box and set both to the same midnight value.
' HandleShortcutKeyDown steps typing through hours and minutes in the break 2 pickers, and the
' Copy handlers spread Monday's times to the other six days, one day apart.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports PdfSharp.Pdf
Imports PdfSharp
Imports PdfSharp.Drawing

Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Break 1 length in seconds for Sunday. The check on _formLoaded skips the work until
    ''' HandleFormLoad has set it, so value changes made while the form is still being built do not
    ''' recompute. DateDiff counts seconds from entry to exit: 10:00 to 10:15 gives 900. An exit
    ''' before the entry gives a negative count.
    ''' </summary>
    Private Sub RecalculateSundayBreak1Duration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            ' _break1SecondsByDay holds break 1 lengths by day, 0 for Monday to 6 for Sunday, so index 6
            ' is Sunday.
            _break1SecondsByDay(6) = DateDiff(DateInterval.Second, dtpDomingoBreak1Entrada.Value, dtpDomingoBreak1Salida.Value)
            lblDomingoDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(6))

            ' This runs after slot 6 has been written, so the day update sees the new break
            ' length. The Sunday meal handler ends with the same call, so either change refreshes
            ' Sunday.
            UpdateDomingoDuration()
        End If
    End Sub

    ''' <summary>
    ''' Saturday break 1 goes into slot 5. Unlike most handlers here, its sender is typed as
    ''' DateTimePicker. The body never reads sender, so the type matters only for how the handler is
    ''' attached.
    ''' </summary>
    Private Sub RecalculateSaturdayBreak1Duration(ByVal sender As System.Windows.Forms.DateTimePicker, ByVal e As System.EventArgs)

        If _formLoaded Then
            ' DateDiff subtracts entry from exit as they stand. An entry of 11:00 and an exit of
            ' 10:45 store -900, and that value reaches the label and UpdateSabadoDuration
            ' unchanged.
            _break1SecondsByDay(5) = DateDiff(DateInterval.Second, dtpSabadoBreak1Entrada.Value, dtpSabadoBreak1Salida.Value)
            lblSabadoDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(5))
            UpdateSabadoDuration()
        End If
    End Sub

    ''' <summary>
    ''' Friday break 1 goes into slot 4. UpdateViernesDuration is also called by the Friday meal
    ''' handler, so both lengths lead to the same day update.
    ''' </summary>
    Private Sub RecalculateFridayBreak1Duration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            _break1SecondsByDay(4) = DateDiff(DateInterval.Second, dtpViernesBreak1Entrada.Value, dtpViernesBreak1Salida.Value)
            lblViernesDuracionBreak1.Text = ConvertirSegundosEnHorasMinutosString(_break1SecondsByDay(4))

            UpdateViernesDuration()
        End If
    End Sub

    ''' <summary>
    ''' Meal length in seconds for Monday, kept in _mealSecondsByDay with the same day order as
    ''' _break1SecondsByDay (0 Monday to 6 Sunday). Like the break handlers, it does nothing before
    ''' HandleFormLoad.
    ''' </summary>
    Private Sub RecalculateMondayMealDuration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            ' The pickers carry a date part as well as a time. 13:00 to 14:00 on the same day
            ' stores 3600, and if the exit falls one day later the count grows by 86400.
            _mealSecondsByDay(0) = DateDiff(DateInterval.Second, dtpLunesComidaEntrada.Value, dtpLunesComidaSalida.Value)
            lblLunesDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(0))

            UpdateLunesDuration()
        End If
    End Sub

    ''' <summary>
    ''' The Tuesday meal goes into slot 1 with the same steps as Monday, ending in
    ''' UpdateMartesDuration.
    ''' </summary>
    Private Sub RecalculateTuesdayMealDuration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            _mealSecondsByDay(1) = DateDiff(DateInterval.Second, dtpMartesComidaEntrada.Value, dtpMartesComidaSalida.Value)
            lblMartesDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(1))

            UpdateMartesDuration()
        End If
    End Sub

    ''' <summary>
    ''' The Wednesday meal goes into slot 2 and is then passed on through UpdateMiercolesDuration.
    ''' </summary>
    Private Sub RecalculateWednesdayMealDuration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            _mealSecondsByDay(2) = DateDiff(DateInterval.Second, dtpMiercolesComidaEntrada.Value, dtpMiercolesComidaSalida.Value)
            lblMiercolesDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(2))

            UpdateMiercolesDuration()
        End If
    End Sub

    ''' <summary>
    ''' The Thursday meal goes into slot 3, followed by UpdateJuevesDuration.
    ''' </summary>
    Private Sub RecalculateThursdayMealDuration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            _mealSecondsByDay(3) = DateDiff(DateInterval.Second, dtpJuevesComidaEntrada.Value, dtpJuevesComidaSalida.Value)
            lblJuevesDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(3))

            UpdateJuevesDuration()
        End If
    End Sub

    Private Sub RecalculateFridayMealDuration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            ' Slot 4 matches the Friday break 1 slot in the other array, so index 4 means Friday
            ' in both.
            _mealSecondsByDay(4) = DateDiff(DateInterval.Second, dtpViernesComidaEntrada.Value, dtpViernesComidaSalida.Value)
            lblViernesDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(4))
            UpdateViernesDuration()
        End If
    End Sub

    ''' <summary>
    ''' The Saturday meal goes into slot 5. Like the Saturday break handler, its sender is typed as
    ''' DateTimePicker, and the body does not use it.
    ''' </summary>
    Private Sub RecalculateSaturdayMealDuration(ByVal sender As System.Windows.Forms.DateTimePicker, ByVal e As System.EventArgs)

        If _formLoaded Then
            _mealSecondsByDay(5) = DateDiff(DateInterval.Second, dtpSabadoComidaEntrada.Value, dtpSabadoComidaSalida.Value)
            lblSabadoDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(5))

            UpdateSabadoDuration()
        End If
    End Sub

    Private Sub RecalculateSundayMealDuration(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _formLoaded Then
            ' Slot 6 is Sunday, the last index of the seven-day order.
            _mealSecondsByDay(6) = DateDiff(DateInterval.Second, dtpDomingoComidaEntrada.Value, dtpDomingoComidaSalida.Value)
            lblDomingoDuracionComida.Text = ConvertirSegundosEnHorasMinutosString(_mealSecondsByDay(6))
            UpdateDomingoDuration()
        End If
    End Sub

    ''' <summary>
    ''' Moves Monday's shift exit one day forward when the next-day box is checked and one day back
    ''' when it is cleared, keeping the clock time. An exit of 06:00 on day D becomes 06:00 on D+1
    ''' after checking and returns to D after clearing. Every change adds or subtracts a day, so the
    ''' result holds only while checks and clears alternate. A date set on the picker in between is
    ''' shifted from wherever it stands.
    ''' </summary>
    Private Sub AdjustMondayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkLunesTerminaDiaSiguiente.Checked Then
            dtpLunesTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpLunesTurnoSalida.Value)
        Else
            dtpLunesTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpLunesTurnoSalida.Value)
        End If
    End Sub
    ''' <summary>
    ''' The same one-day move for Tuesday's exit picker, driven by its own next-day box.
    ''' </summary>
    Private Sub AdjustTuesdayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkMartesTerminaDiaSiguiente.Checked Then
            dtpMartesTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpMartesTurnoSalida.Value)
        Else
            dtpMartesTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpMartesTurnoSalida.Value)
        End If
    End Sub

    ''' <summary>
    ''' The same move for Wednesday's exit picker. Toggling twice leaves the date where it started.
    ''' </summary>
    Private Sub AdjustWednesdayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkMiercolesTerminaDiaSiguiente.Checked Then
            dtpMiercolesTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpMiercolesTurnoSalida.Value)
        Else
            dtpMiercolesTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpMiercolesTurnoSalida.Value)
        End If
    End Sub

    ''' <summary>
    ''' The same move for Thursday's exit picker.
    ''' </summary>
    Private Sub AdjustThursdayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkJuevesTerminaDiaSiguiente.Checked Then
            dtpJuevesTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpJuevesTurnoSalida.Value)
        Else
            dtpJuevesTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpJuevesTurnoSalida.Value)
        End If
    End Sub

    ''' <summary>
    ''' The same move for Friday's exit picker.
    ''' </summary>
    Private Sub AdjustFridayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkViernesTerminaDiaSiguiente.Checked Then
            dtpViernesTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpViernesTurnoSalida.Value)
        Else
            dtpViernesTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpViernesTurnoSalida.Value)
        End If
    End Sub

    ''' <summary>
    ''' The same move for Saturday's exit picker.
    ''' </summary>
    Private Sub AdjustSaturdayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkSabadoTerminaDiaSiguiente.Checked Then
            dtpSabadoTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpSabadoTurnoSalida.Value)
        Else
            dtpSabadoTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpSabadoTurnoSalida.Value)
        End If
    End Sub

    ''' <summary>
    ''' The same move for Sunday's exit picker. Only the exit changes, and the entry picker keeps
    ''' its date.
    ''' </summary>
    Private Sub AdjustSundayShiftEnd(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkDomingoTerminaDiaSiguiente.Checked Then
            dtpDomingoTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpDomingoTurnoSalida.Value)
        Else
            dtpDomingoTurnoSalida.Value = DateAdd(DateInterval.Day, -1, dtpDomingoTurnoSalida.Value)
        End If
    End Sub

    ''' <summary>
    ''' Enables both Monday break 1 pickers when the box is checked and disables them when it is
    ''' cleared. In either case both get the same midnight value, so any times typed before are
    ''' dropped and DateDiff between them gives 0.
    ''' </summary>
    Private Sub ResetMondayBreak1()
        dtpLunesBreak1Entrada.Enabled = chkLunesAplicarBreak1.Checked
        dtpLunesBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpLunesBreak1Salida.Enabled = chkLunesAplicarBreak1.Checked
        dtpLunesBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for Tuesday break 1. Entry and exit end equal whether the box was checked or
    ''' cleared.
    ''' </summary>
    Private Sub ResetTuesdayBreak1()
        dtpMartesBreak1Entrada.Enabled = chkMartesAplicarBreak1.Checked
        dtpMartesBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpMartesBreak1Salida.Enabled = chkMartesAplicarBreak1.Checked
        dtpMartesBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for Wednesday break 1.
    ''' </summary>
    Private Sub ResetWednesdayBreak1()
        dtpMiercolesBreak1Entrada.Enabled = chkMiercolesAplicarBreak1.Checked
        dtpMiercolesBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpMiercolesBreak1Salida.Enabled = chkMiercolesAplicarBreak1.Checked
        dtpMiercolesBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for Thursday break 1.
    ''' </summary>
    Private Sub ResetThursdayBreak1()
        dtpJuevesBreak1Entrada.Enabled = chkJuevesAplicarBreak1.Checked
        dtpJuevesBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpJuevesBreak1Salida.Enabled = chkJuevesAplicarBreak1.Checked
        dtpJuevesBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' The same reset for Friday break 1.
    ''' </summary>
    Private Sub ResetFridayBreak1()
        dtpViernesBreak1Entrada.Enabled = chkViernesAplicarBreak1.Checked
        dtpViernesBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpViernesBreak1Salida.Enabled = chkViernesAplicarBreak1.Checked
        dtpViernesBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)

    End Sub

    ''' <summary>
    ''' The same reset for Saturday break 1.
    ''' </summary>
    Private Sub ResetSaturdayBreak1()
        dtpSabadoBreak1Entrada.Enabled = chkSabadoAplicarBreak1.Checked
        dtpSabadoBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpSabadoBreak1Salida.Enabled = chkSabadoAplicarBreak1.Checked
        dtpSabadoBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for Sunday break 1. With entry equal to exit, a later run of
    ''' RecalculateSundayBreak1Duration stores 0 in slot 6.
    ''' </summary>
    Private Sub ResetSundayBreak1()
        dtpDomingoBreak1Entrada.Enabled = chkDomingoAplicarBreak1.Checked
        dtpDomingoBreak1Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpDomingoBreak1Salida.Enabled = chkDomingoAplicarBreak1.Checked
        dtpDomingoBreak1Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same pattern for the Monday meal pickers. With both set equal, a later run of
    ''' RecalculateMondayMealDuration stores 0 in _mealSecondsByDay(0).
    ''' </summary>
    Private Sub ResetMondayMeal()
        dtpLunesComidaEntrada.Enabled = chkLunesAplicarComida.Checked
        dtpLunesComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpLunesComidaSalida.Enabled = chkLunesAplicarComida.Checked
        dtpLunesComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for the Tuesday meal pickers.
    ''' </summary>
    Private Sub ResetTuesdayMeal()
        dtpMartesComidaEntrada.Enabled = chkMartesAplicarComida.Checked
        dtpMartesComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpMartesComidaSalida.Enabled = chkMartesAplicarComida.Checked
        dtpMartesComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for the Wednesday meal pickers.
    ''' </summary>
    Private Sub ResetWednesdayMeal()
        dtpMiercolesComidaEntrada.Enabled = chkMiercolesAplicarComida.Checked
        dtpMiercolesComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpMiercolesComidaSalida.Enabled = chkMiercolesAplicarComida.Checked
        dtpMiercolesComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for the Thursday meal pickers.
    ''' </summary>
    Private Sub ResetThursdayMeal()
        dtpJuevesComidaEntrada.Enabled = chkJuevesAplicarComida.Checked
        dtpJuevesComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpJuevesComidaSalida.Enabled = chkJuevesAplicarComida.Checked
        dtpJuevesComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for the Friday meal pickers.
    ''' </summary>
    Private Sub ResetFridayMeal()
        dtpViernesComidaEntrada.Enabled = chkViernesAplicarComida.Checked
        dtpViernesComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpViernesComidaSalida.Enabled = chkViernesAplicarComida.Checked
        dtpViernesComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for the Saturday meal pickers.
    ''' </summary>
    Private Sub ResetSaturdayMeal()
        dtpSabadoComidaEntrada.Enabled = chkSabadoAplicarComida.Checked
        dtpSabadoComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpSabadoComidaSalida.Enabled = chkSabadoAplicarComida.Checked
        dtpSabadoComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same reset for the Sunday meal pickers.
    ''' </summary>
    Private Sub ResetSundayMeal()
        dtpDomingoComidaEntrada.Enabled = chkDomingoAplicarComida.Checked
        dtpDomingoComidaEntrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpDomingoComidaSalida.Enabled = chkDomingoAplicarComida.Checked
        dtpDomingoComidaSalida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' This and ResetSundayBreak2 are the only resets in this file bound with Handles. The
    ''' others run only through handlers attached elsewhere.
    ''' </summary>
    Private Sub ResetMondayBreak2() Handles chkLunesAplicarBreak2.CheckedChanged
        dtpLunesBreak2Entrada.Enabled = chkLunesAplicarBreak2.Checked
        dtpLunesBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpLunesBreak2Salida.Enabled = chkLunesAplicarBreak2.Checked
        dtpLunesBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Resetting the Tuesday break 2 pickers leaves _numPadDigitsTyped as it was, so a digit count
    ''' begun before the reset carries on in HandleShortcutKeyDown.
    ''' </summary>
    Private Sub ResetTuesdayBreak2()
        dtpMartesBreak2Entrada.Enabled = chkMartesAplicarBreak2.Checked
        dtpMartesBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpMartesBreak2Salida.Enabled = chkMartesAplicarBreak2.Checked
        dtpMartesBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same break 2 reset for Wednesday.
    ''' </summary>
    Private Sub ResetWednesdayBreak2()
        dtpMiercolesBreak2Entrada.Enabled = chkMiercolesAplicarBreak2.Checked
        dtpMiercolesBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpMiercolesBreak2Salida.Enabled = chkMiercolesAplicarBreak2.Checked
        dtpMiercolesBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same break 2 reset for Thursday.
    ''' </summary>
    Private Sub ResetThursdayBreak2()
        dtpJuevesBreak2Entrada.Enabled = chkJuevesAplicarBreak2.Checked
        dtpJuevesBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpJuevesBreak2Salida.Enabled = chkJuevesAplicarBreak2.Checked
        dtpJuevesBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same break 2 reset for Friday.
    ''' </summary>
    Private Sub ResetFridayBreak2()
        dtpViernesBreak2Entrada.Enabled = chkViernesAplicarBreak2.Checked
        dtpViernesBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpViernesBreak2Salida.Enabled = chkViernesAplicarBreak2.Checked
        dtpViernesBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' The same break 2 reset for Saturday.
    ''' </summary>
    Private Sub ResetSaturdayBreak2()
        dtpSabadoBreak2Entrada.Enabled = chkSabadoAplicarBreak2.Checked
        dtpSabadoBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpSabadoBreak2Salida.Enabled = chkSabadoAplicarBreak2.Checked
        dtpSabadoBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    Private Sub ResetSundayBreak2() Handles chkDomingoAplicarBreak2.CheckedChanged
        dtpDomingoBreak2Entrada.Enabled = chkDomingoAplicarBreak2.Checked
        dtpDomingoBreak2Entrada.Value = New DateTime(1900, 1, 1, 0, 0, 0)
        dtpDomingoBreak2Salida.Enabled = chkDomingoAplicarBreak2.Checked
        dtpDomingoBreak2Salida.Value = New DateTime(1900, 1, 1, 0, 0, 0)
    End Sub

    Private Sub HandleFormLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting _formLoaded first opens the guard in every Recalculate handler, so from here on
        ' a value change on a break 1 or meal picker recomputes. Nothing in this method recomputes
        ' the stored lengths, so each slot keeps its earlier value until its pickers change.
        _formLoaded = True

        ' Each of the 14 shift entry and exit pickers gets its own Name as AccessibleDescription.
        ' The break and meal pickers are not set here.
        dtpLunesTurnoEntrada.AccessibleDescription = dtpLunesTurnoEntrada.Name
        dtpLunesTurnoSalida.AccessibleDescription = dtpLunesTurnoSalida.Name
        dtpMartesTurnoEntrada.AccessibleDescription = dtpMartesTurnoEntrada.Name
        dtpMartesTurnoSalida.AccessibleDescription = dtpMartesTurnoSalida.Name
        dtpMiercolesTurnoEntrada.AccessibleDescription = dtpMiercolesTurnoEntrada.Name
        dtpMiercolesTurnoSalida.AccessibleDescription = dtpMiercolesTurnoSalida.Name
        dtpJuevesTurnoEntrada.AccessibleDescription = dtpJuevesTurnoEntrada.Name
        dtpJuevesTurnoSalida.AccessibleDescription = dtpJuevesTurnoSalida.Name
        dtpViernesTurnoEntrada.AccessibleDescription = dtpViernesTurnoEntrada.Name
        dtpViernesTurnoSalida.AccessibleDescription = dtpViernesTurnoSalida.Name
        dtpSabadoTurnoEntrada.AccessibleDescription = dtpSabadoTurnoEntrada.Name
        dtpSabadoTurnoSalida.AccessibleDescription = dtpSabadoTurnoSalida.Name
        dtpDomingoTurnoEntrada.AccessibleDescription = dtpDomingoTurnoEntrada.Name
        dtpDomingoTurnoSalida.AccessibleDescription = dtpDomingoTurnoSalida.Name

    End Sub

    ''' <summary>
    ''' Counts number-pad digits typed into the break 2 pickers. After the second digit it sends ":"
    ''' to move to the minutes. After the fourth it sends a space and starts over. Typing 0, 8, 3, 0
    ''' gives 08, then ":", then 30, then a space. _numPadDigitsTyped is one field shared by every
    ''' picker in the list, so a count begun in one picker carries over to the next.
    ''' </summary>
    Private Sub HandleShortcutKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dtpDomingoBreak2Entrada.KeyDown, dtpDomingoBreak2Salida.KeyDown, dtpLunesBreak2Entrada.KeyDown, dtpLunesBreak2Salida.KeyDown, dtpMiercolesBreak2Entrada.KeyDown, dtpMiercolesBreak2Salida.KeyDown, dtpMartesBreak2Entrada.KeyDown, dtpMartesBreak2Salida.KeyDown, dtpJuevesBreak2Entrada.KeyDown, dtpJuevesBreak2Salida.KeyDown, dtpViernesBreak2Entrada.KeyDown, dtpViernesBreak2Salida.KeyDown, dtpSabadoBreak2Entrada.KeyDown, dtpSabadoBreak2Salida.KeyDown
        ' The range covers only NumPad0 through NumPad9. The digit keys of the main row fall to
        ' the Else branch and reset the count like any other key.
        If (e.KeyCode >= Keys.NumPad0) And (e.KeyCode <= Keys.NumPad9) Then
            _numPadDigitsTyped += 1
            Select Case _numPadDigitsTyped
                Case 2
                    ' SendKeys.Send queues ":" to the control that has focus, moving input from
                    ' the hour part to the minute part after two digits.
                    SendKeys.Send(":")
                Case 4
                    SendKeys.Send(" ")
                    ' Clearing the count after the fourth digit means a fifth digit starts a new
                    ' hour count at 1.
                    _numPadDigitsTyped = 0
            End Select

        Else
            If Not e.KeyCode = Keys.Right Or e.KeyCode = Keys.Left Then
                _numPadDigitsTyped = 0
            End If
            ' Right arrow sets the count to 2, as if both hour digits had been typed. Right
            ' followed by 3 and 0 takes the count to 3 and then 4, which sends the space and
            ' clears it.
            If e.KeyCode = Keys.Right Then
                _numPadDigitsTyped = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies Monday's meal start to the other six days by adding 1 to 6 days, so each picker keeps
    ''' Monday's clock time on its own day. Monday 13:00 on day D gives Tuesday 13:00 on D+1 and
    ''' Sunday 13:00 on D+6. Earlier values on those pickers are overwritten, and there is no
    ''' _formLoaded check here.
    ''' </summary>
    Private Sub CopyMondayMealStartToWeek(ByVal sender As System.Object, ByVal e As System.EventArgs)

        dtpMartesComidaEntrada.Value = DateAdd(DateInterval.Day, 1, dtpLunesComidaEntrada.Value)
        dtpMiercolesComidaEntrada.Value = DateAdd(DateInterval.Day, 2, dtpLunesComidaEntrada.Value)
        dtpJuevesComidaEntrada.Value = DateAdd(DateInterval.Day, 3, dtpLunesComidaEntrada.Value)
        dtpViernesComidaEntrada.Value = DateAdd(DateInterval.Day, 4, dtpLunesComidaEntrada.Value)
        dtpSabadoComidaEntrada.Value = DateAdd(DateInterval.Day, 5, dtpLunesComidaEntrada.Value)
        dtpDomingoComidaEntrada.Value = DateAdd(DateInterval.Day, 6, dtpLunesComidaEntrada.Value)

    End Sub

    ''' <summary>
    ''' Uses the same offsets as the meal start copy. Once both copies have run, each day's exit
    ''' minus entry equals Monday's, so every meal slot would recompute to Monday's length.
    ''' </summary>
    Private Sub CopyMondayMealEndToWeek(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dtpMartesComidaSalida.Value = DateAdd(DateInterval.Day, 1, dtpLunesComidaSalida.Value)

        dtpMiercolesComidaSalida.Value = DateAdd(DateInterval.Day, 2, dtpLunesComidaSalida.Value)
        dtpJuevesComidaSalida.Value = DateAdd(DateInterval.Day, 3, dtpLunesComidaSalida.Value)
        dtpViernesComidaSalida.Value = DateAdd(DateInterval.Day, 4, dtpLunesComidaSalida.Value)
        dtpSabadoComidaSalida.Value = DateAdd(DateInterval.Day, 5, dtpLunesComidaSalida.Value)
        dtpDomingoComidaSalida.Value = DateAdd(DateInterval.Day, 6, dtpLunesComidaSalida.Value)
    End Sub

    ''' <summary>
    ''' Copies Monday's shift start to the other days with the same 1-to-6-day offsets. The exit
    ''' pickers are left alone, so any day moved forward by its next-day box keeps that date.
    ''' </summary>
    Private Sub CopyMondayShiftStartToWeek(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dtpMartesTurnoEntrada.Value = DateAdd(DateInterval.Day, 1, dtpLunesTurnoEntrada.Value)
        dtpMiercolesTurnoEntrada.Value = DateAdd(DateInterval.Day, 2, dtpLunesTurnoEntrada.Value)
        dtpJuevesTurnoEntrada.Value = DateAdd(DateInterval.Day, 3, dtpLunesTurnoEntrada.Value)
        dtpViernesTurnoEntrada.Value = DateAdd(DateInterval.Day, 4, dtpLunesTurnoEntrada.Value)
        dtpSabadoTurnoEntrada.Value = DateAdd(DateInterval.Day, 5, dtpLunesTurnoEntrada.Value)
        dtpDomingoTurnoEntrada.Value = DateAdd(DateInterval.Day, 6, dtpLunesTurnoEntrada.Value)

    End Sub
End Class
End Namespace
