' Saves the settings shown on the system configuration form into the CatSistema table, or lets the
' user drop pending edits. Grabar reads every text box, check box, combo box and numeric up-down
' into one UPDATE statement and runs it through Ejecutar_Afectacion. The connection comes from
' ini_Ad.NombreDelSistemaChecador and ini_Ad.BaseDatosInstanciaTalviVan. The statement has no
' WHERE clause, so every row in CatSistema receives the same values. Cancelar writes nothing and
' calls IniciarForma.
Namespace TalviVan
Partial Public Class FrmConfiguraSistema
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the SQL by concatenation, so each value is turned into literal text here. Check boxes
    ''' become 1/0 for AplicarComidaAbierta and RetardoSAT, 'A'/'N' for AplicarCriterios,
    ''' 'D2HM'/'D2M' for CalcularHE2Desde, and 'S'/'N' for the rest. Most minute and hour limits go
    ''' through TextoSinVaciosNiMayoresQue, while the remaining numeric boxes use Val.
    ''' </summary>
    Public Sub Grabar()

        ' Val reads only the leading digits and returns 0 for text that starts with none, so "15x"
        ' is stored as 15 and "abc" as 0. Formatting the Val result with InvariantCulture keeps a
        ' period as the decimal separator, so 2.5 is written as 2.5 whatever the machine's
        ' regional settings are. The incidence combo text is trimmed, upper-cased, and has its
        ' single quotes doubled so it stays inside its quoted literal. Both retardo combos store
        ' SelectedIndex, the position of the chosen item rather than its text, and -1 when nothing
        ' is selected. MinutosTurnoDoble combines the two up-downs into minutes: 2 hours and 30
        ' minutes give 2 * 60 + 30 = 150.
        Ejecutar_Afectacion("UPDATE CatSistema " &
                            "     SET MinsAnterioresHoraTurnoEntrada = " & TextoSinVaciosNiMayoresQue(txtMinsAnterioresHoraTurnoEntrada) &
                            "       , MinsAnterioresHoraTurnoSalida = " & TextoSinVaciosNiMayoresQue(txtMinsAnterioresHoraTurnoSalida) &
                            "       , MinsPosterioresHoraTurnoSalida = " & TextoSinVaciosNiMayoresQue(txtMinsPosterioresHoraTurnoSalida) &
                            "       , MinsAnterioresHoraComidaEntrada = " & TextoSinVaciosNiMayoresQue(txtMinsAnterioresHoraComidaEntrada) &
                            "       , MinsPosterioresHoraComidaEntrada = " & TextoSinVaciosNiMayoresQue(txtMinsPosterioresHoraComidaEntrada) &
                            "       , MinsPosterioresHoraComidaSalida = " & TextoSinVaciosNiMayoresQue(txtMinsPosterioresHoraComidaSalida) &
                            "       , AplicarComidaAbierta = " & IIf(chkAplicarComidaAbierta.Checked, 1, 0) &
                            "       , AplicarCriterios = " & IIf(chkAplicarCriterios.Checked, "'A'", "'N'") & "" &
                            "       , HrExSenDE = " & TextoSinVaciosNiMayoresQue(txtHrExSenDE) &
                            "       , HrExSenHASTA = " & TextoSinVaciosNiMayoresQue(txtHrExSenHASTA) &
                            "       , HrExDobDE = " & TextoSinVaciosNiMayoresQue(txtHrExDobDE) &
                            "       , HrExDobHASTA = " & TextoSinVaciosNiMayoresQue(txtHrExDobHASTA) &
                            "       , HrExTriDE = " & TextoSinVaciosNiMayoresQue(txtHrExTriDE) &
                            "       , HrExTriHASTA = " & TextoSinVaciosNiMayoresQue(txtHrExTriHASTA) &
                            "       , CalcularHE2Desde = " & IIf(chkCalcularHE2Desde.Checked, "'D2HM'", "'D2M'") &
                            "       , MaximoHorasExtrasEnUnDia = " & TextoSinVaciosNiMayoresQue(txtMaximoHorasExtrasEnUnDia) &
                            "       , MaximoHorasExtrasEnUnPeriodo = " & TextoSinVaciosNiMayoresQue(txtMaximoHorasExtrasEnUnPeriodo) &
                            "       , IncidenciaHorasExtrasExcedentes = '" & cmbIncidenciaHorasExtrasExcedentes.Text.Trim.ToUpper.Replace("'", "''") & "'" &
                            "       , MinsHE_Multiplos = " & Val(txtMinsHE_Multiplos.Text).ToString(Globalization.CultureInfo.InvariantCulture) &
                            "       , HrExAntesHET = " & IIf(chkHrExAntesHET.Checked, "'S'", "'N'") & "" &
                            "       , HrExDespuesHST = " & IIf(chkHrExDespuesHST.Checked, "'S'", "'N'") & "" &
                            "       , HrExComidaNoReg = " & IIf(chkHrExComidaNoReg.Checked, "'S'", "'N'") & "" &
                            "       , HrExDiasDeDescanso = " & IIf(chkHrExDiasDeDescanso.Checked, "'S'", "'N'") & "" &
                            "       , HrExDiasInhabiles = " & IIf(chkHrExDiasInhabiles.Checked, "'S'", "'N'") & "" &
                            "       , MaxRetardosEnPeriodoParaNoAplicarFalta = " & Val(txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text).ToString(Globalization.CultureInfo.InvariantCulture) &
                            "       , MinsMaxToleraEntradaTurno_Retardo = " & Val(txtMinsMaxToleraEntradaTurno_Retardo.Text).ToString(Globalization.CultureInfo.InvariantCulture) &
                            "       , MinsMaxToleraEntradaTurno_Falta = " & Val(txtMinsMaxToleraEntradaTurno_Falta.Text).ToString(Globalization.CultureInfo.InvariantCulture) &
                            "       , MinsMaxToleraRegresaComida_Retardo = " & Val(txtMinsMaxToleraRegresaComida_Retardo.Text).ToString(Globalization.CultureInfo.InvariantCulture) &
                            "       , RetardoSAT = " & IIf(chkRetardoSAT.Checked, 1, 0) &
                            "       , FaltaSiNoHaySalida = " & IIf(chkFaltaSiNoHaySalida.Checked, "'S'", "'N'") & "" &
                            "       , FaltaSiNoChecaUnaVezAlDia = " & IIf(chkFaltaSiNoChecaUnaVezAlDia.Checked, "'S'", "'N'") & "" &
                            "       , MinutosDeRetardoDesdeTurno = " & cmbMinutosDeRetardoDesdeTurno.SelectedIndex &
                            "       , MinutosDeRetardoDesdeComida = " & cmbMinutosDeRetardoDesdeComida.SelectedIndex &
                            "       , AplicarTurnoDoble = " & IIf(chkAplicarTurnoDoble.Checked, "'S'", "'N'") &
                            "       , MinutosTurnoDoble = " & CStr(nupHorasTD.Value * 60 + nupMinutosTD.Value) &
                            "       , TDenDDDT = " & IIf(chkTDenDDDT.Checked, "'S'", "'N'") &
                            "       , TDenDINH = " & IIf(chkTDenDINH.Checked, "'S'", "'N'"),
                            ini_Ad.NombreDelSistemaChecador,
                            ini_Ad.BaseDatosInstanciaTalviVan,
                            False, True)

        ' Shown only after Ejecutar_Afectacion returns without throwing.
        MsgBox("Configuración grabada", MsgBoxStyle.Information, "Grabación")


    End Sub

    ''' <summary>
    ''' Writes nothing to CatSistema; it only calls IniciarForma, so edits made since the last
    ''' Grabar are not saved here.
    ''' </summary>
    Public Sub Cancelar()
        IniciarForma()
    End Sub

End Class
End Namespace
