Namespace TalviVan
Partial Public Class FrmHorarioNormalNuevo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry and exit pickers for the second break, one pair per day.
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

    Private Sub ToggleBreak1(sender As Object, e As EventArgs)
        ' The flag alone holds the first break's on/off state, so each click inverts it. The
        ' panel, the button colour and all seven day checkboxes then follow the new value. Tab 0
        ' is selected on every click, whether switching on or off.
        _validationFlagTwo = Not _validationFlagTwo : Me.pnlBreak1.Enabled = _validationFlagTwo : Me.btnBreak1.BackColor = IIf(_validationFlagTwo, Color.LightSteelBlue, Color.White) : tabControl.SelectedIndex = 0
        ' Every day is forced to the same state, overwriting any per-day choice. CheckedChanged is
        ' raised only for boxes whose value actually changes.
        Me.chkLunesAplicarBreak1.Checked = _validationFlagTwo
        Me.chkMartesAplicarBreak1.Checked = _validationFlagTwo
        Me.chkMiercolesAplicarBreak1.Checked = _validationFlagTwo
        Me.chkJuevesAplicarBreak1.Checked = _validationFlagTwo
        Me.chkViernesAplicarBreak1.Checked = _validationFlagTwo
        Me.chkSabadoAplicarBreak1.Checked = _validationFlagTwo
        Me.chkDomingoAplicarBreak1.Checked = _validationFlagTwo
    End Sub

    Private Sub ToggleMealBreak(sender As Object, e As EventArgs)
        ' Same pattern as ToggleBreak1, but driven by _validationFlagFour for the meal break, and
        ' it selects tab 1.
        _validationFlagFour = Not _validationFlagFour : Me.pnlComida.Enabled = _validationFlagFour : Me.btnComida.BackColor = IIf(_validationFlagFour, Color.LightSteelBlue, Color.White) : tabControl.SelectedIndex = 1
        Me.chkLunesAplicarComida.Checked = _validationFlagFour
        Me.chkMartesAplicarComida.Checked = _validationFlagFour
        Me.chkMiercolesAplicarComida.Checked = _validationFlagFour
        Me.chkJuevesAplicarComida.Checked = _validationFlagFour
        Me.chkViernesAplicarComida.Checked = _validationFlagFour
        Me.chkSabadoAplicarComida.Checked = _validationFlagFour
        Me.chkDomingoAplicarComida.Checked = _validationFlagFour
    End Sub

End Class
End Namespace
