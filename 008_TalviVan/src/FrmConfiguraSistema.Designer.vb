Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfiguraSistema
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _componentContainer IsNot Nothing Then
            _componentContainer.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private _componentContainer As System.ComponentModel.IContainer

    Friend WithEvents tcConfiguracion As System.Windows.Forms.TabControl
    Friend WithEvents tpAjusteMinutos As System.Windows.Forms.TabPage
    Friend WithEvents tsConfiguracion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStripLicencia As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tpHorasExtras As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblMinsAnterioresHoraComidaEntrada As System.Windows.Forms.Label
    Friend WithEvents txtMinsPosterioresHoraComidaSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsPosterioresHoraComidaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsAnterioresHoraComidaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtMinsPosterioresHoraTurnoSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsAnterioresHoraTurnoSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsAnterioresHoraTurnoEntrada As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtHrExTriDE As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExTriHASTA As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExDobHASTA As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExDobDE As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExSenHASTA As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExSenDE As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkAplicarCriterios As System.Windows.Forms.CheckBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHrExDiasInhabiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExDiasDeDescanso As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExComidaNoReg As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExDespuesHST As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExAntesHET As System.Windows.Forms.CheckBox
    Friend WithEvents tpTolerancias As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRetardosEnPeriodoParaNoAplicarFalta As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents EmpleadosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TiposDePeríodoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeríodosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConceptosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeIncidenciaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeAcumuladoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ControlDeVacacionesTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMaximoHorasExtrasEnUnDia As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaximoHorasExtrasEnUnPeriodo As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbIncidenciaHorasExtrasExcedentes As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMinsHE_Multiplos As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents tsbPublicidad As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkCalcularHE2Desde As System.Windows.Forms.CheckBox
    Friend WithEvents tpTurnoDoble As System.Windows.Forms.TabPage
    Friend WithEvents chkAplicarTurnoDoble As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTDenDINH As System.Windows.Forms.CheckBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents chkTDenDDDT As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents nupMinutosTD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents nupHorasTD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents chkRetardoSAT As System.Windows.Forms.CheckBox
    Friend WithEvents lblSiElEmpleadoNoCheca As System.Windows.Forms.Label
    Friend WithEvents gbObligatoriedad As System.Windows.Forms.GroupBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents lblObligatoriamenteDebeChecar As System.Windows.Forms.Label
    Friend WithEvents chkFaltaSiNoHaySalida As System.Windows.Forms.CheckBox
    Friend WithEvents LblFaltaSiNoChecaUnaVezAlDia As System.Windows.Forms.Label
    Friend WithEvents chkFaltaSiNoChecaUnaVezAlDia As System.Windows.Forms.CheckBox
    Friend WithEvents gbToleranciasComida As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbMinutosDeRetardoDesdeComida As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtMinsMaxToleraRegresaComida_Retardo As System.Windows.Forms.TextBox
    Friend WithEvents gbToleranciasTurno As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbMinutosDeRetardoDesdeTurno As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtMinsMaxToleraEntradaTurno_Falta As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsMaxToleraEntradaTurno_Retardo As System.Windows.Forms.TextBox
    Friend WithEvents chkAplicarComidaAbierta As System.Windows.Forms.CheckBox
    Private _dataView As DataView

End Class
End Namespace
