Namespace TalviVan
Partial Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    Friend WithEvents StatusHorarios As StatusStrip
    Friend WithEvents tsslMensaje As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents tsHorarios As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbConfigurarHorario As ToolStripButton
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents txtHorario As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents cmbDiaEntradaTurno As ComboBox
    Friend WithEvents dtpSalidaTurno As DateTimePicker
    Friend WithEvents dgvHorariosNormales As DataGridView
    Friend WithEvents TextBoxThree As TextBox
    Friend WithEvents TextBoxSix As TextBox
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeElementos As ToolStripStatusLabel
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents TextBoxZero As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents LblStatusHorarioMaestroPic As Label
    Friend WithEvents LblStatusHorarioMaestro As Label
    Friend WithEvents Text29 As TextBox
    Friend WithEvents sepFechaRegistro As ToolStripStatusLabel
    Friend WithEvents tsslFechaRegistro As ToolStripStatusLabel
    Friend WithEvents sepFechaModificacion As ToolStripStatusLabel
    Friend WithEvents tsslFechaModificacion As ToolStripStatusLabel
    Friend WithEvents TextBoxEight As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents cmbAplicaComida As ComboBox
    Friend WithEvents dtpSalidaComida As DateTimePicker
    Friend WithEvents dtpEntradaComida As DateTimePicker
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents cmbDiaSalidaTurno As ComboBox
    Friend WithEvents cmbAplicaTurno As ComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents septsslMensaje As ToolStripStatusLabel
    Friend WithEvents txtHorasMinutosDuraComida As TextBox
End Class
End Namespace
