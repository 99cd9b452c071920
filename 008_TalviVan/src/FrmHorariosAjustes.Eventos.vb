' Code-behind for a form that edits schedule-adjustment criteria: it copies stored criteria into
' the form's controls, switches groups of controls on or off, updates check box captions as they
' change and works out a projected week and rotating profile from a calendar date. The criteria
' and ajustes data sets behind it are form fields filled elsewhere. Week projection runs in order:
' the calendar change handler calls SelectWeekRange, then dameSemanaProyectada reads the calendar,
' a label holding the first week's start and the week limit in table 5. Most other handlers only
' show a message box.
Namespace TalviVan
Partial Public Class FrmHorariosAjustes
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Looks up the short name in column Abreviado for an employee id. It filters a copy of
  ''' _vistaEmpleados made by ToTable, so the form's own view keeps its filter; for id 15 the row
  ''' filter is "IdEmpleado =15". The id must exist: with no matching row, Item(0) raises an
  ''' exception before the two grid descriptions are cleared.
  ''' </summary>
  Function DameNombreDelEmpleado(pIdEmpleadoRegistrado As Integer) As String

    ' The two grids carry these descriptions only while the lookup runs and are blanked again
    ' before returning.
    dgvTurnos.AccessibleDescription = "GRILLA PLANEACION"
    dgvEmpleadosRegistrados.AccessibleDescription = "INCIDENCIAS"

    Dim vista As New DataView(_vistaEmpleados.ToTable, "IdEmpleado =" & pIdEmpleadoRegistrado, "", DataViewRowState.CurrentRows)

    Dim Valor As String = vista.Item(0).Item("Abreviado")

    dgvTurnos.AccessibleDescription = String.Empty
    dgvEmpleadosRegistrados.AccessibleDescription = String.Empty

    Return Valor
  End Function

  ''' <summary>
  ''' After a Yes answer, copies the first row of _vistaCriterios into every criteria control, so
  ''' that view must hold at least one row.
  ''' </summary>
  Private Sub bntCargar2Anteriores_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    My.Application.DoEvents()
    Dim IdTurnoDescripcion As String = String.Empty
    ' DefaultButton2 makes No the default answer, so pressing Enter changes nothing.
    Dim respuesta2 As MsgBoxResult = MsgBox("¿Desea aplicar los datos de los dos criterios anteriores?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Los datos del criterio de horarios")

    If respuesta2 = MsgBoxResult.Yes Then
      txtMinsAnterioresHoraTurnoEntrada.Text = _vistaCriterios.Item(0).Item("MaxMinutosAntesDeHoraEntrada")
      txtMinsAnterioresHoraTurnoSalida.Text = _vistaCriterios.Item(0).Item("MaxMinutosAntesDeHoraSalida")
      txtMinsPosterioresHoraTurnoSalida.Text = _vistaCriterios.Item(0).Item("MaxMinutosPosterioresDeHoraSalida")
      txtMinsAnterioresHoraComidaEntrada.Text = _vistaCriterios.Item(0).Item("MaxMinutosAntesDeHoraRegresoComida")
      txtMinsPosterioresHoraComidaEntrada.Text = _vistaCriterios.Item(0).Item("MaxMinutosPosterioresDeHoraRegresoComida")
      txtMinsPosterioresHoraComidaSalida.Text = _vistaCriterios.Item(0).Item("MaxMinutosPosterioresDeHoraSalidaComida")
      chkAplicarComidaAbierta.Checked = _vistaCriterios.Item(0).Item("AplicarComidaAbierta")
      ' The check box shows the opposite of the stored value: a stored False checks it, anything
      ' else clears it. The same inverted mapping is used for each field compared with "False"
      ' below.
      If _vistaCriterios.Item(0).Item("AplicarCriterios") = "False" Then chkAplicarCriterios.Checked = True Else chkAplicarCriterios.Checked = False
      txtHrExSenDE.Text = _vistaCriterios.Item(0).Item("HoraExtraSencillaDesde")
      txtHrExSenHASTA.Text = _vistaCriterios.Item(0).Item("HoraExtraSencillaHasta")
      txtHrExDobDE.Text = _vistaCriterios.Item(0).Item("HoraExtraDobleDesde")
      txtHrExDobHASTA.Text = _vistaCriterios.Item(0).Item("HoraExtraDobleHasta")
      txtHrExTriDE.Text = _vistaCriterios.Item(0).Item("HoraExtraTripleDesde")
      txtHrExTriHASTA.Text = _vistaCriterios.Item(0).Item("HoraExtraTripleHasta")
      txtMaximoHorasExtrasEnUnDia.Text = _vistaCriterios.Item(0).Item("MaxHorasExtrasEnUnDia")
      txtMaximoHorasExtrasEnUnPeriodo.Text = _vistaCriterios.Item(0).Item("MaxHorasExtrasEnUnPeriodo")
      cmbIncidenciaHorasExtrasExcedentes.Text = _vistaCriterios.Item(0).Item("IncidenciaSiExcedeHorasExtras").ToString.Trim
      txtMinsHE_Multiplos.Text = _vistaCriterios.Item(0).Item("MinutosHE_Multiplos")
      If _vistaCriterios.Item(0).Item("HrExAntesHET") = "False" Then chkHrExAntesHET.Checked = True Else chkHrExAntesHET.Checked = False
      If _vistaCriterios.Item(0).Item("HrExDespuesHST") = "False" Then chkHrExDespuesHST.Checked = True Else chkHrExDespuesHST.Checked = False

      If _vistaCriterios.Item(0).Item("HrExComidaNoReg") = "False" Then chkHrExComidaNoReg.Checked = True Else chkHrExComidaNoReg.Checked = False

      If _vistaCriterios.Item(0).Item("HrExDiasDeDescanso") = "False" Then chkHrExDiasDeDescanso.Checked = True Else chkHrExDiasDeDescanso.Checked = False

      If _vistaCriterios.Item(0).Item("HrExDiasInhabiles") = "False" Then chkHrExDiasInhabiles.Checked = True Else chkHrExDiasInhabiles.Checked = False

      txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text = _vistaCriterios.Item(0).Item("MaxRetardosEnPeriodoParaNoAplicarFalta")
      txtMinsMaxToleraEntradaTurno_Retardo.Text = _vistaCriterios.Item(0).Item("MinsMaxToleraDespuesHoraEntradaTurno_Retardo")
      txtMinsMaxToleraEntradaTurno_Falta.Text = _vistaCriterios.Item(0).Item("MinsMaxToleraDespuesHoraEntradaTurno_Falta")
      txtMinsMaxToleraRegresaComida_Retardo.Text = _vistaCriterios.Item(0).Item("MinsMaxToleraDespuesHoraEntradaComida_Retardo")
      chkRetardoSAT.Checked = _vistaCriterios.Item(0).Item("RetardoSAT")
      If _vistaCriterios.Item(0).Item("FaltaSiNoHaySalida") = "False" Then chkFaltaSiNoHaySalida.Checked = True Else chkFaltaSiNoHaySalida.Checked = False
      If _vistaCriterios.Item(0).Item("FaltaSiNoChecaUnaVezAlDia") = "False" Then chkFaltaSiNoChecaUnaVezAlDia.Checked = True Else chkFaltaSiNoChecaUnaVezAlDia.Checked = False
      ' The stored number is used directly as a list position, so it must fall within the combo
      ' box's item count.
      cmbMinutosDeRetardoDesdeTurno.SelectedIndex = _vistaCriterios.Item(0).Item("MinsDesdeTurnoParaRetardo")

      cmbMinutosDeRetardoDesdeComida.SelectedIndex = _vistaCriterios.Item(0).Item("MinsDesdeComidaParaRetardo")

      ' This flag is compared with 1 rather than with "False", so only a stored 1 checks the box.
      If _vistaCriterios.Item(0).Item("AplicarTurnoDoble") = 1 Then chkAplicarTurnoDoble.Checked = True Else chkAplicarTurnoDoble.Checked = False

      ' HorasParaTD holds a total number of minutes, split here into hours and leftover minutes:
      ' 150 gives Truncate(150 / 60) = 2 hours.
      nupHorasTD.Value = Math.Truncate(_vistaCriterios.Item(0).Item("HorasParaTD") / 60)

      ' Uses the hours just set above, so it must run after it: 150 - 2 * 60 = 30 minutes.
      nupMinutosTD.Value = CInt(_vistaCriterios.Item(0).Item("HorasParaTD") - (nupHorasTD.Value * 60))

      chkTDenDDDT.Checked = _vistaCriterios.Item(0).Item("TD_E_D_DT")
      chkTDenDINH.Checked = _vistaCriterios.Item(0).Item("TD_E_D_INH")
    End If
  End Sub





  ''' <summary>
  ''' Enables or disables the save, cancel and general configuration buttons and the seven criteria
  ''' tab pages together, so editing and saving are always offered at the same time.
  ''' </summary>
  Public Sub HabilitarTabs(pHabil As Boolean)

    tsbGrabar.Enabled = pHabil
    tsbCancelar.Enabled = pHabil
    tsbConfiguracionGenerales.Enabled = pHabil
    tpHorariosAjusteMinutos.Enabled = pHabil
    tpHorariosHorasExtras.Enabled = pHabil
    tpHorariosTolerancias.Enabled = pHabil
    tpHorariosTurnoDoble.Enabled = pHabil
    tpPorHoras.Enabled = pHabil
    tpDescanso.Enabled = pHabil
    tpPrimasBonos.Enabled = pHabil
  End Sub

  ''' <summary>
  ''' The caption follows the check state so it reads as the condition that applies.
  ''' </summary>
  Private Sub chkFaltaSiNoHaySalida_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    If chkFaltaSiNoHaySalida.Checked = True Then
      chkFaltaSiNoHaySalida.Text = "SI hay checada de salida"
    Else
      chkFaltaSiNoHaySalida.Text = "NO hay checada de salida"
    End If
  End Sub

  ''' <summary>
  ''' Also rewrites the label beside it so the retardo minutes caption matches the chosen case.
  ''' </summary>
  Private Sub chkFaltaSiNoChecaUnaVezAlDia_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    If chkFaltaSiNoChecaUnaVezAlDia.Checked = True Then
      chkFaltaSiNoChecaUnaVezAlDia.Text = "SI gozó turno de comida"
      LblFaltaSiNoChecaUnaVezAlDia.Text = "MINUTOS DE RETARDO SI TOMO AL PIE LA COMIDA:"
    Else
      chkFaltaSiNoChecaUnaVezAlDia.Text = "NO gozó turno de comida"
      LblFaltaSiNoChecaUnaVezAlDia.Text = "MINUTOS DE RETARDO SI NO TOMO AL PIE LA COMIDA"
    End If
  End Sub

  ''' <summary>
  ''' Recolors the grid with white and lavender whenever the mouse enters it.
  ''' </summary>
  Private Sub dgvEmpleadosRegistrados_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
    modFunciones.ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)
  End Sub

  ''' <summary>
  ''' Opens the technical requirements address by passing it to explorer.exe through Shell.
  ''' </summary>
  Private Sub lblManualRTE_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)

    Shell("explorer.exe" & " " & "www.tempoc.com/prjt_001/Productos/Beta/RequerimientosTecnico")

  End Sub


  Private Sub btnVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox("No hay tutoriales de video para este formulario.", MsgBoxStyle.Information, "TalviVan")
  End Sub

  Private Sub btnTempoDigital_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox("Beneficios de la versión Tempo Digital", MsgBoxStyle.Information, "TalviVan")
  End Sub

  Private Sub BarraDeUsuario_UsuarioRegistrado(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox("Bienvenido nuevamente, este software es seguro.", MsgBoxStyle.Information, "TalviVan")
  End Sub

  Private Sub General_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox("ACCESO A MOSTRAR ARCHIVOS (PDF) DE REQUERIMIENTOS TÉCNICOS", MsgBoxStyle.Information, "TalviVan")


  End Sub

  Private Sub btnNuevoEmpleado_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox("Este formulario es de modificación de datos existentes en la Base de Datos.", MsgBoxStyle.Information, "TalviVan")
  End Sub

  Private Sub btnGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    MsgBox("Al presionar el botón grabar verá un mensaje de confirmación, esto significa que ha generado un registro en la Base de Datos", MsgBoxStyle.Information, "TalviVan")


  End Sub

  Private Sub btnGrabarEnExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    MsgBox("Ha considerado que la generación de información en Excel solo aprovechará el diseño si hay espacio disponible en el papel de impresión. ¿Ha revisado la proporción de imagen y texto?", MsgBoxStyle.Information, "TalviVan")
  End Sub

  Private Sub BarraDeUsuario_CerrarSesion(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox("Cerrar Sesión", MsgBoxStyle.Information, "TalviVan")
  End Sub
  Private Sub ConfiguraciónDeLicenciasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    MsgBox("Función Configuración de Licencias.", MsgBoxStyle.Information, "TalviVan")

  End Sub

  ''' <summary>
  ''' The message body and its caption both come from ResourceTextDecoder3.FetchEmbeddedText, each
  ''' called with its own set of three numbers.
  ''' </summary>
  Private Sub MostrarInformacion_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    MsgBox(ResourceTextDecoder3.FetchEmbeddedText(47025377, 1578625380, 1293714875), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1904888774, 1578625208, 1293714753))
  End Sub

  ''' <summary>
  ''' Opens help through RutasTempoAyuda for the forms section, using explorer.
  ''' </summary>
  Private Sub btnAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    Dim F As New RutasTempoAyuda

    F.ruta_tempoayuda("Formularios", "explorer")

  End Sub

  Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub
  ''' <summary>
  ''' Shows the open-door image while hovering; MouseLeave puts the closed-door image back.
  ''' </summary>
  Private Sub tsbSalir_MouseHover(sender As Object, e As MouseEventArgs)
    tsbSalir.Image = My.Resources.door_open
  End Sub


  Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    tsbSalir.Image = My.Resources.door
  End Sub

  ''' <summary>
  ''' Keeps the label and the check box caption showing the same text.
  ''' </summary>
  Private Sub chkObligarENTySNT_CheckedChanged(sender As Object, e As EventArgs)
    If chkObligarENTySNT.Checked = True Then
      lblObligarENTySNT.Text = "SI es obligatorio"
      chkObligarENTySNT.Text = "SI es obligatorio"
    Else
      lblObligarENTySNT.Text = "NO es obligatorio"
      chkObligarENTySNT.Text = "NO es obligatorio"
    End If
  End Sub

  Private Sub chkFaltaAlTurno_CheckedChanged(sender As Object, e As EventArgs)
    If chkFaltaAlTurno.Checked = True Then
      chkFaltaAlTurno.Text = "SI"
    Else
      chkFaltaAlTurno.Text = "NO"
    End If
  End Sub

  ''' <summary>
  ''' Position 2 in the meal-return list disables the tolerance box for late return from the meal;
  ''' every other position enables it.
  ''' </summary>
  Private Sub cmbMinutosDeRetardoDesdeComida_SelectedIndexChanged(sender As Object, e As EventArgs)
    If cmbMinutosDeRetardoDesdeComida.SelectedIndex = 2 Then
      txtMinsMaxToleraRegresaComida_Retardo.Enabled = False
    Else
      txtMinsMaxToleraRegresaComida_Retardo.Enabled = True
    End If
  End Sub

  ''' <summary>
  ''' The event arguments are not read; the projection is worked out from the calendar's
  ''' SelectionStart after SelectWeekRange runs.
  ''' </summary>
  Private Sub mcSeleccionarSemana_DateChanged(sender As Object, e As DateRangeEventArgs)
    SelectWeekRange(Date.Today, Date.Today)
    dameSemanaProyectada()
  End Sub

  ''' <summary>
  ''' Shows the week-of-year number of the selected date and its position in a rotation that repeats
  ''' every Semanas weeks.
  ''' </summary>
  Private Sub dameSemanaProyectada()

    ' Weeks start on Monday, and week 1 is the one that contains January 1.
    Dim primerSemana As Integer = DatePart(DateInterval.WeekOfYear, mcSeleccionarSemana.SelectionStart, vbMonday, vbFirstJan1)
    ' Counts the Mondays crossed between the first week's start date shown in the label, which
    ' must parse as a date, and the selection, then adds 1 unless the selection is a Sunday. With
    ' the label on a Monday, the same Monday gives 0 + 1 = 1, and the Wednesday of the next week
    ' gives 1 + 1 = 2.
    Dim segundaSemana As Integer = DateDiff(DateInterval.WeekOfYear, CDate(lblInicioPrimerSemana.Text),
            mcSeleccionarSemana.SelectionStart, vbMonday, vbFirstJan1) +
      IIf(mcSeleccionarSemana.SelectionStart.DayOfWeek = DayOfWeek.Sunday, 0, 1)

    ' A result of zero or less means the selection is not after the start, so both labels show the
    ' not-valid text.
    If segundaSemana > 0 Then
      ' Semanas must be positive for the loop below to end.
      Dim limiteSem As Integer = _ajustesDataSet.Tables(5).Rows(0).Item("Semanas")
      ' Wraps the count into the range 1 to limiteSem: with a limit of 4, 10 becomes 6 and then 2.
      While segundaSemana > limiteSem
        segundaSemana = segundaSemana - limiteSem
      End While
      lblSemanaProyectada.Text = primerSemana
      lblPerfilRotativoProyectado.Text = segundaSemana
    Else
      lblSemanaProyectada.Text = "No válida"
      lblPerfilRotativoProyectado.Text = "No válido"
    End If
  End Sub

End Class
End Namespace
