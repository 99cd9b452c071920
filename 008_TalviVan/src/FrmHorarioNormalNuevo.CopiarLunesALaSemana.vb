' Copies the Monday schedule pickers across the rest of the week for five time slots: TurnoSalida,
' Break1Entrada, Break1Salida, Break2Entrada and Break2Salida. Each copy routine reads one Monday
' DateTimePicker and writes the six later pickers of the same slot. It adds one to six days, so
' the date moves forward while the time of day stays the same. The Break2 routines run when their
' Monday picker loses focus. The other three have no Handles clause and run only if attached with
' AddHandler.
Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In each slot the Monday picker is the source, and the other days' pickers are overwritten by
    ''' the copy routines below. A value typed directly into Tuesday through Sunday is replaced the
    ''' next time that slot is copied.
    ''' </summary>
    Friend WithEvents dtpLunesTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMartesTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMiercolesTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJuevesTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpViernesTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSabadoTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDomingoTurnoSalida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDomingoBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDomingoBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLunesBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSabadoBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLunesBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSabadoBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMartesBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpViernesBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMartesBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpViernesBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMiercolesBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJuevesBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMiercolesBreak1Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJuevesBreak1Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDomingoBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label

    ''' <summary>
    ''' Every target is computed from Monday rather than from the previous day, so the order of the
    ''' assignments does not change the result. Example: Monday at 07:30 on day D gives Wednesday
    ''' D+2 at 07:30 and Sunday D+6 at 07:30.
    ''' </summary>
    Private Sub CopyTurnoSalidaToWeek(sender As Object, e As EventArgs)
        ' Setting Value raises ValueChanged on the target picker. It throws
        ' ArgumentOutOfRangeException if the shifted date falls outside that picker's MinDate to
        ' MaxDate range, and then the later days keep their old values.
        dtpMartesTurnoSalida.Value = DateAdd(DateInterval.Day, 1, dtpLunesTurnoSalida.Value)
        dtpMiercolesTurnoSalida.Value = DateAdd(DateInterval.Day, 2, dtpLunesTurnoSalida.Value)

        dtpJuevesTurnoSalida.Value = DateAdd(DateInterval.Day, 3, dtpLunesTurnoSalida.Value)

        dtpViernesTurnoSalida.Value = DateAdd(DateInterval.Day, 4, dtpLunesTurnoSalida.Value)

        dtpSabadoTurnoSalida.Value = DateAdd(DateInterval.Day, 5, dtpLunesTurnoSalida.Value)

        dtpDomingoTurnoSalida.Value = DateAdd(DateInterval.Day, 6, dtpLunesTurnoSalida.Value)
    End Sub

    ''' <summary>
    ''' Uses the same offset scheme as the TurnoSalida copy, applied to the Break1Entrada pickers.
    ''' </summary>
    Private Sub CopyBreak1EntradaToWeek(sender As Object, e As EventArgs)
        dtpMartesBreak1Entrada.Value = DateAdd(DateInterval.Day, 1, dtpLunesBreak1Entrada.Value)

        dtpMiercolesBreak1Entrada.Value = DateAdd(DateInterval.Day, 2, dtpLunesBreak1Entrada.Value)

        dtpJuevesBreak1Entrada.Value = DateAdd(DateInterval.Day, 3, dtpLunesBreak1Entrada.Value)

        dtpViernesBreak1Entrada.Value = DateAdd(DateInterval.Day, 4, dtpLunesBreak1Entrada.Value)

        dtpSabadoBreak1Entrada.Value = DateAdd(DateInterval.Day, 5, dtpLunesBreak1Entrada.Value)

        dtpDomingoBreak1Entrada.Value = DateAdd(DateInterval.Day, 6, dtpLunesBreak1Entrada.Value)
    End Sub
    ''' <summary>
    ''' Uses the same scheme for Break1Salida. Entrada and Salida are copied independently, so
    ''' running one does not update the other.
    ''' </summary>
    Private Sub CopyBreak1SalidaToWeek(sender As Object, e As EventArgs)
        dtpMartesBreak1Salida.Value = DateAdd(DateInterval.Day, 1, dtpLunesBreak1Salida.Value)

        dtpMiercolesBreak1Salida.Value = DateAdd(DateInterval.Day, 2, dtpLunesBreak1Salida.Value)

        dtpJuevesBreak1Salida.Value = DateAdd(DateInterval.Day, 3, dtpLunesBreak1Salida.Value)

        dtpViernesBreak1Salida.Value = DateAdd(DateInterval.Day, 4, dtpLunesBreak1Salida.Value)

        dtpSabadoBreak1Salida.Value = DateAdd(DateInterval.Day, 5, dtpLunesBreak1Salida.Value)

        dtpDomingoBreak1Salida.Value = DateAdd(DateInterval.Day, 6, dtpLunesBreak1Salida.Value)
    End Sub
    ''' <summary>
    ''' Runs on Leave, when focus moves off Monday's picker, not on each value change. A time the
    ''' user types spreads to the week only after they tab or click away.
    ''' </summary>
    Private Sub CopyBreak2EntradaToWeek(sender As Object, e As EventArgs) Handles dtpLunesBreak2Entrada.Leave
        dtpMartesBreak2Entrada.Value = DateAdd(DateInterval.Day, 1, dtpLunesBreak2Entrada.Value)

        dtpMiercolesBreak2Entrada.Value = DateAdd(DateInterval.Day, 2, dtpLunesBreak2Entrada.Value)

        dtpJuevesBreak2Entrada.Value = DateAdd(DateInterval.Day, 3, dtpLunesBreak2Entrada.Value)

        dtpViernesBreak2Entrada.Value = DateAdd(DateInterval.Day, 4, dtpLunesBreak2Entrada.Value)

        dtpSabadoBreak2Entrada.Value = DateAdd(DateInterval.Day, 5, dtpLunesBreak2Entrada.Value)

        dtpDomingoBreak2Entrada.Value = DateAdd(DateInterval.Day, 6, dtpLunesBreak2Entrada.Value)
    End Sub
    ''' <summary>
    ''' Also triggered by Leave, so Break2Salida is copied separately from Break2Entrada.
    ''' </summary>
    Private Sub CopyBreak2SalidaToWeek(sender As Object, e As EventArgs) Handles dtpLunesBreak2Salida.Leave
        dtpMartesBreak2Salida.Value = DateAdd(DateInterval.Day, 1, dtpLunesBreak2Salida.Value)

        dtpMiercolesBreak2Salida.Value = DateAdd(DateInterval.Day, 2, dtpLunesBreak2Salida.Value)

        dtpJuevesBreak2Salida.Value = DateAdd(DateInterval.Day, 3, dtpLunesBreak2Salida.Value)

        dtpViernesBreak2Salida.Value = DateAdd(DateInterval.Day, 4, dtpLunesBreak2Salida.Value)

        dtpSabadoBreak2Salida.Value = DateAdd(DateInterval.Day, 5, dtpLunesBreak2Salida.Value)

        ' Sunday takes the largest offset, six days, so it is the first target to pass MaxDate
        ' when Monday is near the end of the range.
        dtpDomingoBreak2Salida.Value = DateAdd(DateInterval.Day, 6, dtpLunesBreak2Salida.Value)
    End Sub

End Class
End Namespace
