' Declares the form's second-break pickers and checkboxes, the per-day duration labels and the
' status-strip labels. It also holds two handlers that turn the first break or the meal break on
' or off for the whole week. Each handler flips one Boolean field, then drives a panel's Enabled
' state, a button color, the selected tab and seven day checkboxes from that value. The field and
' those controls therefore stay in step only while changes go through the handler. The two
' handlers share tabControl but keep separate flags.
Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paired pickers for the second break, per day, alongside per-day apply checkboxes.
    ''' </summary>
    Friend WithEvents dtpDomingoBreak2Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMiercolesAplicarBreak2 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpLunesBreak2Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkMartesAplicarBreak2 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpSabadoBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkLunesAplicarBreak2 As System.Windows.Forms.CheckBox
    Friend WithEvents dtpLunesBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSabadoBreak2Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMartesBreak2Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpViernesBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMartesBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpViernesBreak2Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMiercolesBreak2Entrada As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJuevesBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpMiercolesBreak2Salida As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJuevesBreak2Entrada As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' One shift-duration label per weekday.
    ''' </summary>
    Friend WithEvents lblDomingoDuracionTurno As Label
    Friend WithEvents lblSabadoDuracionTurno As Label
    Friend WithEvents lblViernesDuracionTurno As Label
    Friend WithEvents lblJuevesDuracionTurno As Label
    Friend WithEvents lblMiercolesDuracionTurno As Label
    Friend WithEvents lblMartesDuracionTurno As Label
    Friend WithEvents lblLunesDuracionTurno As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslTotalHorasTrabajar As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel11 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As ToolStripStatusLabel

    ''' <summary>
    ''' With no Handles clause, this runs only for events attached to it with AddHandler, and sender
    ''' and e go unused. For example, with the flag True, a click sets it False, disables pnlBreak1,
    ''' paints btnBreak1 White, shows tab 0 and clears all seven boxes, discarding any per-day
    ''' choices.
    ''' </summary>
    Private Sub ToggleBreak1(sender As Object, e As EventArgs)
        ' IIf returns Object and evaluates both colors. The result is converted back to Color when
        ' assigned to BackColor.
        _break1Enabled = Not _break1Enabled : Me.pnlBreak1.Enabled = _break1Enabled : Me.btnBreak1.BackColor = IIf(_break1Enabled, Color.LightSteelBlue, Color.White) : tabControl.SelectedIndex = 0
        ' Setting Checked raises CheckedChanged only on boxes whose value actually changes, so
        ' handlers on those boxes run once per changed day.
        Me.chkLunesAplicarBreak1.Checked = _break1Enabled
        Me.chkMartesAplicarBreak1.Checked = _break1Enabled
        Me.chkMiercolesAplicarBreak1.Checked = _break1Enabled
        Me.chkJuevesAplicarBreak1.Checked = _break1Enabled
        Me.chkViernesAplicarBreak1.Checked = _break1Enabled
        Me.chkSabadoAplicarBreak1.Checked = _break1Enabled
        Me.chkDomingoAplicarBreak1.Checked = _break1Enabled
    End Sub

    Private Sub ToggleMealBreak(sender As Object, e As EventArgs)
        ' Same pattern as ToggleBreak1, but driven by _mealBreakEnabled for the meal break, and
        ' it selects tab 1.
        _mealBreakEnabled = Not _mealBreakEnabled : Me.pnlComida.Enabled = _mealBreakEnabled : Me.btnComida.BackColor = IIf(_mealBreakEnabled, Color.LightSteelBlue, Color.White) : tabControl.SelectedIndex = 1
        ' As with the first break, all seven meal checkboxes are forced to the new flag value, so
        ' turning the meal break back on re-checks every day.
        Me.chkLunesAplicarComida.Checked = _mealBreakEnabled
        Me.chkMartesAplicarComida.Checked = _mealBreakEnabled
        Me.chkMiercolesAplicarComida.Checked = _mealBreakEnabled
        Me.chkJuevesAplicarComida.Checked = _mealBreakEnabled
        Me.chkViernesAplicarComida.Checked = _mealBreakEnabled
        Me.chkSabadoAplicarComida.Checked = _mealBreakEnabled
        Me.chkDomingoAplicarComida.Checked = _mealBreakEnabled
    End Sub

End Class
End Namespace
