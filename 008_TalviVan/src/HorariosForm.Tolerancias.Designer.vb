Namespace TalviVan
    Partial Class HorariosForm
        Inherits System.Windows.Forms.Form

        Friend WithEvents lblHlpComidaMinsAntesHE As Label
        Friend WithEvents Label44 As Label
        Friend WithEvents Label25 As Label
        Friend WithEvents Label8 As Label
        Friend WithEvents Label7 As Label
        Friend WithEvents LblMinsAnterioresHoraComidaEntrada As Label
        Friend WithEvents txtMinsPosterioresHoraComidaSalida As TextBox
        Friend WithEvents txtMinsPosterioresHoraComidaEntrada As TextBox
        Friend WithEvents txtMinsAnterioresHoraComidaEntrada As TextBox
        Friend WithEvents gbAjustesTurno As GroupBox
        Friend WithEvents lblHlpMinsPostHS As Label
        Friend WithEvents lblHlpMinsAntesHS As Label
        Friend WithEvents lblHlpMinsAntesHE As Label
        Friend WithEvents Label5 As Label
        Friend WithEvents Label4 As Label
        Friend WithEvents Label6 As Label
        Friend WithEvents txtMinsPosterioresHoraTurnoSalida As TextBox
        Friend WithEvents txtMinsAnterioresHoraTurnoSalida As TextBox
        Friend WithEvents txtMinsAnterioresHoraTurnoEntrada As TextBox
        Friend WithEvents tpHorariosTolerancias As TabPage
        Friend WithEvents GroupBox12 As GroupBox
        Friend WithEvents Label35 As Label
        Friend WithEvents chkFaltaSiNoHaySalida As CheckBox
        Friend WithEvents gbObligatoriedad As GroupBox
        Friend WithEvents Label38 As Label
        Friend WithEvents LblFaltaSiNoChecaUnaVezAlDia As Label
        Friend WithEvents chkFaltaSiNoChecaUnaVezAlDia As CheckBox
        Friend WithEvents gbToleranciasComida As GroupBox
        Friend WithEvents Label47 As Label
        Friend WithEvents cmbMinutosDeRetardoDesdeComida As ComboBox
        Friend WithEvents Label48 As Label
        Friend WithEvents Label37 As Label
        Friend WithEvents Label20 As Label
        Friend WithEvents Label22 As Label
        Friend WithEvents txtMinsMaxToleraRegresaComida_Retardo As TextBox
        Friend WithEvents gbRetardos As GroupBox
        Friend WithEvents Label34 As Label
        Friend WithEvents Label9 As Label
        Friend WithEvents txtMaxRetardosEnPeriodoParaNoAplicarFalta As TextBox
        Friend WithEvents Label10 As Label
        Friend WithEvents gbToleranciasTurno As GroupBox
        Friend WithEvents Label45 As Label
        Friend WithEvents cmbMinutosDeRetardoDesdeTurno As ComboBox
        Friend WithEvents Label46 As Label
        Friend WithEvents Label36 As Label
        Friend WithEvents Label15 As Label
        Friend WithEvents Label17 As Label
        Friend WithEvents Label18 As Label
        Friend WithEvents Label19 As Label
        Friend WithEvents txtMinsMaxToleraEntradaTurno_Falta As TextBox
        Friend WithEvents txtMinsMaxToleraEntradaTurno_Retardo As TextBox
        Friend WithEvents tpHorariosHorasExtras As TabPage
        Friend WithEvents GroupBox2 As GroupBox
        Friend WithEvents txtHrExMultiplos As TextBox
        Friend WithEvents Label23 As Label
        Friend WithEvents Label33 As Label
        Friend WithEvents Label21 As Label
        Friend WithEvents GroupBox10 As GroupBox
        Friend WithEvents lblHlpMaxNumEnUnDia As Label
        Friend WithEvents cmbIncidenciaHorasExtrasExcedentes As ComboBox
        Friend WithEvents lblHlpExcedentesEnUnPeriodo As Label
    End Class
End Namespace
