Namespace TalviVan
Partial Class HorariosForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents _tabControlHN As TabControl
    Friend WithEvents _scheduleTabPage As TabPage
    Friend WithEvents _settingsTabPage As TabPage
    Friend WithEvents _textBoxZero As TextBox
    Friend WithEvents _textBoxThree As TextBox
    Friend WithEvents _shiftEntryDayCombo As ComboBox
    Friend WithEvents _textBoxFour As TextBox
    Friend WithEvents _textBoxTwo As TextBox
    Friend WithEvents _textBoxSix As TextBox
    Friend WithEvents _shiftEntryDatePicker As DateTimePicker
    Friend WithEvents _mealExitDayCombo As ComboBox
    Friend WithEvents _mealEntryDayCombo As ComboBox
    Friend WithEvents _textBoxEight As TextBox
    Friend WithEvents _mealDurationBox As TextBox
    Friend WithEvents _workHoursPerDayBox As TextBox
    Friend WithEvents _shiftApplyCombo As ComboBox
    Friend WithEvents _textBoxTwentyNine As TextBox
    Friend WithEvents _textBoxSeven As TextBox
    Friend WithEvents _mealEntryDatePicker As DateTimePicker
    Friend WithEvents _shiftExitDayCombo As ComboBox
    Friend WithEvents _mealExitDatePicker As DateTimePicker
    Friend WithEvents _mealApplyCombo As ComboBox
    Friend WithEvents _labelTwo As Label
    Friend WithEvents _shiftExitDatePicker As DateTimePicker
    Friend WithEvents _labelThree As Label
    Friend WithEvents _shiftTypeCombo As ComboBox
    Friend WithEvents _workHoursSumBox As TextBox
    Friend WithEvents _labelEleven As Label
    Friend WithEvents _scheduleMasterPicLabel As Label
    Friend WithEvents _scheduleMasterStatusLabel As Label
    Friend WithEvents _normalSchedulesGrid As DataGridView
    Friend WithEvents _scheduleTextBox As TextBox
    Friend WithEvents _labelOne As Label
    Friend WithEvents _groupBoxOne As GroupBox
    Friend WithEvents _configToolStrip As ToolStrip
    Friend WithEvents _toolStripButtonOne As ToolStripButton
    Friend WithEvents _toolStripButtonTwo As ToolStripButton
    Friend WithEvents _toolStripSeparatorOne As ToolStripSeparator
    Friend WithEvents _generalSettingsButton As ToolStripButton
    Friend WithEvents _toolStripSeparatorTwo As ToolStripSeparator
    Friend WithEvents _calculatorButton As ToolStripButton
    Friend WithEvents _restoreSeparator As ToolStripSeparator
    Friend WithEvents _toolStripButtonThree As ToolStripButton
    Friend WithEvents _toolStripSeparatorFive As ToolStripSeparator
    Friend WithEvents _toolStripButtonFour As ToolStripButton
    Friend WithEvents _licenseStatusStrip As StatusStrip
    Friend WithEvents _toolStripStatusLabelOne As ToolStripStatusLabel
    Friend WithEvents _recordCountLabel As ToolStripStatusLabel
    Friend WithEvents _toolStripStatusLabelThree As ToolStripStatusLabel
    Friend WithEvents _toolStripStatusLabelFour As ToolStripStatusLabel
    Friend WithEvents _dgvBackLabel As Label
    Friend WithEvents _scheduleDetailLabel As Label
    Friend WithEvents _registeredEmployeesGrid As DataGridView
    Friend WithEvents _searchByCodeButton As Button
    Friend WithEvents _searchByNameButton As Button
    Friend WithEvents _configTabControl As TabControl
    Friend WithEvents _adjustMinutesTabPage As TabPage
    Friend WithEvents _labelTwentyFour As Label
    Friend WithEvents _mealAdjustGroupBox As GroupBox
    Friend WithEvents _mealOpenPostExitLabel As Label
    Friend WithEvents _mealPreEntryLabel As Label
End Class
End Namespace
