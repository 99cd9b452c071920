Namespace TalviVan
Partial Public Class FrmConfiguraSistema

    ''' <summary>
    ''' Shows the general settings saved in CatSistema, read with the codes Grabar writes: 1/0 for
    ''' AplicarComidaAbierta and RetardoSAT, 'A'/'N' for AplicarCriterios, 'D2HM'/'D2M' for
    ''' CalcularHE2Desde and 'S'/'N' for the other flags; MinutosTurnoDoble is split into hours and
    ''' minutes. Without a saved row the screen keeps what it shows.
    ''' </summary>
    Public Sub IniciarForma()
        ' Only the first row returned is used, so the whole screen is filled from that single row.
        Dim ds As DataSet = Obtener_dsDeSQL("SELECT TOP 1 * FROM CatSistema", "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Checking Tables.Count first avoids reading Tables(0) when the call returned no table,
        ' and both empty cases exit before any control changes.
        If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim fila As DataRow = ds.Tables(0).Rows(0)
        ' Each read trims the column's text. A DBNull value becomes an empty string through
        ' ToString, and a column name missing from the row throws ArgumentException.
        Dim texto = Function(pColumna As String) fila(pColumna).ToString.Trim

        For Each caja As TextBox In New TextBox() {txtMinsAnterioresHoraTurnoEntrada, txtMinsAnterioresHoraTurnoSalida, txtMinsPosterioresHoraTurnoSalida,
                                                  txtMinsAnterioresHoraComidaEntrada, txtMinsPosterioresHoraComidaEntrada, txtMinsPosterioresHoraComidaSalida,
                                                  txtHrExSenDE, txtHrExSenHASTA, txtHrExDobDE, txtHrExDobHASTA, txtHrExTriDE, txtHrExTriHASTA,
                                                  txtMaximoHorasExtrasEnUnDia, txtMaximoHorasExtrasEnUnPeriodo, txtMaxRetardosEnPeriodoParaNoAplicarFalta,
                                                  txtMinsMaxToleraEntradaTurno_Retardo, txtMinsMaxToleraEntradaTurno_Falta, txtMinsMaxToleraRegresaComida_Retardo}
            ' Substring(3) drops the 'txt' prefix, so each box's remaining name must equal its
            ' column name. For example, txtHrExSenDE reads column HrExSenDE.
            caja.Text = texto(caja.Name.Substring(3))
        Next
        txtMinsHE_Multiplos.Text = texto("MinsHE_Multiplos")
        cmbIncidenciaHorasExtrasExcedentes.Text = texto("IncidenciaHorasExtrasExcedentes")

        chkAplicarComidaAbierta.Checked = (texto("AplicarComidaAbierta") = "1")
        chkRetardoSAT.Checked = (texto("RetardoSAT") = "1")
        chkAplicarCriterios.Checked = (texto("AplicarCriterios") = "A")
        chkCalcularHE2Desde.Checked = (texto("CalcularHE2Desde") = "D2HM")
        For Each casilla As CheckBox In New CheckBox() {chkHrExAntesHET, chkHrExDespuesHST, chkHrExComidaNoReg, chkHrExDiasDeDescanso, chkHrExDiasInhabiles,
                                                      chkFaltaSiNoHaySalida, chkFaltaSiNoChecaUnaVezAlDia, chkAplicarTurnoDoble, chkTDenDDDT, chkTDenDINH}
            ' This follows the same naming rule with the 'chk' prefix, and any value other than
            ' 'S', including empty, leaves the box unchecked.
            casilla.Checked = (texto(casilla.Name.Substring(3)) = "S")
        Next

        ' Val gives 0 for empty or non-numeric text, so such a value selects the first item. A
        ' value at or beyond the item count throws ArgumentOutOfRangeException.
        cmbMinutosDeRetardoDesdeTurno.SelectedIndex = CInt(Val(texto("MinutosDeRetardoDesdeTurno")))
        cmbMinutosDeRetardoDesdeComida.SelectedIndex = CInt(Val(texto("MinutosDeRetardoDesdeComida")))
        Dim minutosTurnoDoble As Integer = CInt(Val(texto("MinutosTurnoDoble")))
        ' Integer division and Mod split the minutes, so 150 gives 2 hours and 30 minutes. A
        ' result outside a NumericUpDown's Minimum and Maximum throws ArgumentOutOfRangeException.
        nupHorasTD.Value = minutosTurnoDoble \ 60
        nupMinutosTD.Value = minutosTurnoDoble Mod 60
    End Sub

End Class
End Namespace
