' Manages the capture side of the normal-schedule form: keyboard and focus routing between the
' entry controls, status-bar hints for each control, validation of a new shift against the rows
' already in dgvHorariosNormales, and opening FrmHorariosAjustes for one selected shift. A new
' shift is captured by pressing Enter in cmbAplicaTurno. That runs CapturaValida and then, in a
' fixed order, hour calculation, insertion into the working table, total recalculation and
' clearing of the inputs. ReorganizarMaxMinDTPs gives the date pickers day-number prefixes so that
' shifts crossing the end of the week still compare in order. The methods share strModo,
' intIdHorarioDetalle, intCurrentRow, _scheduleTable and _adjustmentForm.
Namespace TalviVan
Partial Public Class FrmHorariosNormales
	Inherits System.Windows.Forms.Form

	Private Sub AjustarHorarioClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbConfigurarHorario.Click
		AjustarHorario()
	End Sub

	''' <summary>
	''' Opens the adjustments dialog only when several guards pass in turn: a schedule name is
	''' present, the grid has rows, a current row exists, and _scheduleTable has no pending changes.
	''' The While True block runs once, and every path, including the GoTo, ends at the cursor
	''' reset.
	''' </summary>
	Public Sub AjustarHorario()
		While True
			' Lets pending UI messages run before the grid state is read.
			My.Application.DoEvents()
			If txtHorario.TextLength = 0 Then
				MsgBox(Constantes_Sistema.Mensaje_Ajustes, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
			ElseIf dgvHorariosNormales.Rows.Count = 0 Then
				MsgBox(Constantes_Sistema.MensajeEdicionHorario, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
			Else
				' Moving focus away from the grid and back fires the grid's GotFocus handler,
				' which refreshes the status hint for the current mode.
				txtHorario.Focus()
				dgvHorariosNormales.Focus()
				If dgvHorariosNormales.CurrentRow Is Nothing Then
					MsgBox(Constantes_Sistema.MensajeEdicionRegistro, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
				ElseIf _scheduleTable.Rows.Count > 0 Then
					If _scheduleTable.GetChanges() IsNot Nothing Then
						MsgBox(Constantes_Sistema.MensajeMoverse, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
					Else
						Cursor = Cursors.WaitCursor

						' Reuses an existing adjustments window unless it was closed or disposed.
						If _adjustmentForm Is Nothing OrElse _adjustmentForm.IsDisposed Then
							_adjustmentForm = New FrmHorariosAjustes
						Else
							_adjustmentForm.BringToFront()
						End If

						' In AGREGAR mode the target row is the one whose "id" matches
						' intIdHorarioDetalle, not the grid's current row; -1 means no detail
						' record exists yet, so the button is disabled and the dialog is skipped.
						If strModo = "AGREGAR" Then
							If intIdHorarioDetalle = -1 Then
								MsgBox(Constantes_Sistema.Mensaje_SinHorarioDetalle, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
								tsbConfigurarHorario.Enabled = False
								GoTo SaltaConProcesos
							Else
								For intIndex As Integer = 0 To dgvHorariosNormales.RowCount - 1
									If intIdHorarioDetalle = dgvHorariosNormales.Item("id", intIndex).Value Then
										intCurrentRow = intIndex
										Exit For
									End If
								Next
							End If
						Else
							intCurrentRow = dgvHorariosNormales.CurrentRow.Index
						End If

						_adjustmentForm.strTipoDeHorario = "NORMAL"
						_adjustmentForm.strNombreVentana = "A J U S T E S    D E L   " + txtHorario.Text.Trim().ToUpper()
						_adjustmentForm.intIdHorarioMaestro = intIdHorarioMaestro
						' The dialog receives the turn-table name constant joined with the
						' selected row's id through AccessibleName.
						_adjustmentForm.dgvTurnos.AccessibleName = Constantes_Sistema.TablaTurnos & dgvHorariosNormales.Item("id", intCurrentRow).Value
						_adjustmentForm.intIdEmpleadoRegistradoDesdeEventos = intIdEmpleadoRegistradoDesdeEventos
						_adjustmentForm.strModoConf = strModo
						_adjustmentForm.IniciarForma()
						' IniciarForma fills the dialog's record counter first; a count of zero
						' means there are no turns to adjust, so the dialog is not shown and the
						' button is disabled.
						If CInt(_adjustmentForm.tsslNumeroDeRegistros.Text) = 0 Then
							MsgBox(Constantes_Sistema.MensajeEdicionSinTurnos, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
							tsbConfigurarHorario.Enabled = False
						Else
							_adjustmentForm.ShowDialog()
							' Reads the master id back after the modal dialog closes, then reloads
							' the local data set and the server table so the grid reflects the
							' adjustments.
							intIdHorarioMaestro = _adjustmentForm.intIdHorarioMaestro
							RefrescaDataSet()
							PoblarTablaDelServidor()
							dgvHorariosNormales.Focus()
							_adjustmentForm.Dispose()
						End If
SaltaConProcesos:
					End If
				End If
			End If
			Exit While
		End While
		Cursor = Cursors.Default
	End Sub

	Private Sub OnNavigateDownKey(sender As Object, e As KeyEventArgs) Handles txtHorario.KeyDown, cmbDiaEntradaTurno.KeyDown, dtpSalidaTurno.KeyDown, cmbAplicaComida.KeyDown, dtpSalidaComida.KeyDown, dtpEntradaComida.KeyDown, cmbDiaSalidaTurno.KeyDown, cmbDiaSalidaComida.KeyDown, cmbDiaEntradaComida.KeyDown, dtpEntradaTurno.KeyDown
		' Ctrl+Down from any capture control jumps straight to the grid; Handled stops the control
		' from also processing the arrow.
		If e.Control And e.KeyCode = Keys.Down Then
			dgvHorariosNormales.Focus()
			e.Handled = True
		End If
	End Sub

	Private Sub FilterKeyPressInput(sender As Object, e As KeyPressEventArgs) Handles txtHorario.KeyPress, cmbDiaEntradaTurno.KeyPress, dtpSalidaTurno.KeyPress, cmbAplicaComida.KeyPress, dtpSalidaComida.KeyPress, dtpEntradaComida.KeyPress, cmbDiaSalidaTurno.KeyPress, cmbDiaSalidaComida.KeyPress, cmbDiaEntradaComida.KeyPress, dtpEntradaTurno.KeyPress, cmbTipoTurno.KeyPress, cmbTipoPeriodo.KeyPress
		' Enter moves to the next control by simulating Tab, except for a sender named
		' TXTGRUPONATURAL, which jumps to cmbAplicaTurno.
		If e.KeyChar = ControlChars.Cr Then
			e.Handled = True
			If sender.Name.ToString().ToUpper() = "TXTGRUPONATURAL" Then
				cmbAplicaTurno.Focus()
			Else
				SendKeys.Send("{TAB}")
			End If
		End If
		' This assignment overwrites the Handled value set above, so the final suppression of
		' every key, Enter included, depends on _allowedKeyChars. Backspace is always let through.
		e.Handled = _allowedKeyChars.IndexOf(e.KeyChar) <= -1 AndAlso e.KeyChar <> Convert.ToChar(Keys.Back)
	End Sub

	''' <summary>
	''' These four text boxes are not meant to hold focus; entering any of them sends the user to
	''' the shift entry-day combo.
	''' </summary>
	Private Sub FocusEntryDay(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxZero.GotFocus, TextBoxThree.GotFocus, TextBoxSix.GotFocus, TextBoxEight.GotFocus
		cmbDiaEntradaTurno.Focus()
	End Sub

	Private Sub ShowHintForHorario(sender As Object, e As EventArgs) Handles txtHorario.GotFocus
		tsslMensaje.Text = Constantes_Sistema.MensajeCodigoGrupoNatural
	End Sub

	Private Sub ShowHintForTipoTurno(sender As Object, e As EventArgs) Handles cmbTipoTurno.GotFocus
		tsslMensaje.Text = Constantes_Sistema.MensajeTipoTurno
	End Sub

	Private Sub ShowHintForExitTime(sender As Object, e As EventArgs) Handles dtpSalidaTurno.GotFocus
		tsslMensaje.Text = Constantes_Sistema.MensajeSalidaTurno
	End Sub

	Private Sub ShowHintForAplicaTurno(sender As Object, e As EventArgs) Handles cmbAplicaTurno.GotFocus
		tsslMensaje.Text = Constantes_Sistema.MensajeAplicaTurno
	End Sub

	''' <summary>
	''' Each hint handler writes one message to tsslMensaje; the While True wrapper runs exactly
	''' once.
	''' </summary>
	Private Sub ShowHintForEntryDay(sender As Object, e As EventArgs) Handles cmbDiaEntradaTurno.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeEntradaTurno
			Exit While
		End While
	End Sub

	Private Sub ShowHintForExitDay(sender As Object, e As EventArgs) Handles cmbDiaSalidaTurno.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeSalidaTurno
			Exit While
		End While
	End Sub

	Private Sub ShowHintForAplicaComida(sender As Object, e As EventArgs) Handles cmbAplicaComida.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeAplicaComida
			Exit While
		End While
	End Sub

	Private Sub ShowHintForMealEntryDay(sender As Object, e As EventArgs) Handles cmbDiaEntradaComida.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeEntradaTurno
			Exit While
		End While
	End Sub

	Private Sub ShowHintForMealExitDay(sender As Object, e As EventArgs) Handles cmbDiaSalidaComida.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeSalidaTurno
			Exit While
		End While
	End Sub

	Private Sub ShowHintForMealEntryTime(sender As Object, e As EventArgs) Handles dtpEntradaComida.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeEntradaComida
			Exit While
		End While
	End Sub

	Private Sub ShowHintForMealExitTime(sender As Object, e As EventArgs) Handles dtpSalidaComida.GotFocus
		While True
			tsslMensaje.Text = Constantes_Sistema.MensajeSalidaComida
			Exit While
		End While
	End Sub

	Private Sub UpdateStatusMessage(sender As Object, e As EventArgs) Handles dgvHorariosNormales.GotFocus
		' An empty grid has nothing to select, so focus is passed on by simulating Tab.
		If dgvHorariosNormales.RowCount = 0 Then
			SendKeys.Send("{TAB}")
		Else
			If strModo = "EDICION" Or strModo = "AGREGAR" Then
				tsslMensaje.Text = String.Empty
			Else
				tsslMensaje.Text = Constantes_Sistema.MensajeDobleClicEdicionTurnoRegistrado
			End If
		End If
	End Sub

	''' <summary>
	''' The meal-duration and daily-hours boxes are skipped over to cmbAplicaTurno.
	''' </summary>
	Private Sub FocusApplyShift(sender As Object, e As EventArgs) Handles txtHorasMinutosDuraComida.GotFocus
		cmbAplicaTurno.Focus()
	End Sub

	Private Sub FocusApplyShiftFromLaborHours(sender As Object, e As EventArgs) Handles txtHorasLaboralesDelDia.GotFocus
		While True
			cmbAplicaTurno.Focus()
			Exit While
		End While
	End Sub

	''' <summary>
	''' Rebuilds each picker value as "dayNumber-HH:mm" under the application culture, so later
	''' comparisons order by day first and then by time. Days come from SelectedIndex + 1. When a
	''' shift wraps past the week's end, later days get +7. Example: entry on index 5 (day 6) and
	''' exit on index 0 give an exit day of 0+1+7 = 8, so the exit compares after the entry.
	''' </summary>
	Public Sub ReorganizarMaxMinDTPs()
		While True
			' The culture is set before any formatting or parsing, because the string-to-Date
			' conversions below depend on it.
			My.Application.ChangeCulture(Constantes_Sistema.IdiomaApp)

			Dim CI, CS, RI, RS As String
			CI = Format(dtpEntradaTurno.Value, "HH:mm")
			CS = Format(dtpSalidaTurno.Value, "HH:mm")
			RI = Format(dtpEntradaComida.Value, "HH:mm")
			RS = Format(dtpSalidaComida.Value, "HH:mm")
			Dim DCI As String = String.Empty
			Dim DCS As String = String.Empty
			Dim DRI As String = String.Empty
			Dim DRS As String = String.Empty

			DCI = Format(cmbDiaEntradaTurno.SelectedIndex + 1, "0")
			DRI = Format(cmbDiaEntradaComida.SelectedIndex + 1, "0")
			DRS = Format(cmbDiaSalidaComida.SelectedIndex + 1, "0")

			' Only a shift whose exit day index is below its entry day index wraps the week. In
			' that case a meal starting before the shift's entry day moves both meal days forward
			' a week; otherwise, a meal whose own exit index is below its entry index moves only
			' its exit. Without the wrap, the meal days keep their plain numbers.
			If cmbDiaEntradaTurno.SelectedIndex > cmbDiaSalidaTurno.SelectedIndex Then
				DCS = Format(cmbDiaSalidaTurno.SelectedIndex + 1 + 7, "0")
				If cmbDiaEntradaTurno.SelectedIndex > cmbDiaEntradaComida.SelectedIndex Then
					DRI = Format(cmbDiaEntradaComida.SelectedIndex + 1 + 7, "0")
					DRS = Format(cmbDiaSalidaComida.SelectedIndex + 1 + 7, "0")
				ElseIf cmbDiaEntradaComida.SelectedIndex > cmbDiaSalidaComida.SelectedIndex Then
					DRS = Format(cmbDiaSalidaComida.SelectedIndex + 1 + 7, "0")
				End If
			Else
				DCS = Format(cmbDiaSalidaTurno.SelectedIndex + 1, "0")
			End If
			' The strings are converted to Date on assignment, using the culture set above.
			dtpEntradaTurno.Value = DCI + "-" + CI
			dtpSalidaTurno.Value = DCS + "-" + CS
			dtpEntradaComida.Value = DRI + "-" + RI
			dtpSalidaComida.Value = DRS + "-" + RS

			Exit While
		End While
	End Sub

	Private Sub OnNavigateUpKey(sender As Object, e As KeyEventArgs) Handles cmbAplicaTurno.KeyDown
		' Ctrl+Up returns from cmbAplicaTurno to the first capture control.
		If e.Control And e.KeyCode = Keys.Up Then
			cmbDiaEntradaTurno.Focus()
			e.Handled = True
		End If
	End Sub

	Private Sub OnCaptureKeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbAplicaTurno.KeyPress
		While True
			' Enter commits the capture only if validation passes; Handled is set in both cases,
			' so Enter never reaches the combo.
			If e.KeyChar = ControlChars.Cr Then
				If CapturaValida() Then
					CalcularHoras()
					IntegrarFilaEnTablaTemporal()
					CalcularSumaHorasLaborales()
					LimpiarCaptura()
					' The count is shown with two digits, which matches the 99-row cap enforced by
					' CapturaValida.
					tsslNumeroDeElementos.Text = Format(dgvHorariosNormales.RowCount, "00")
				End If
				e.Handled = True
			End If
			Exit While
		End While
	End Sub

	''' <summary>
	''' Returns True only when every check passes: fewer than 99 rows, entry strictly before exit,
	''' meal times nested inside the shift when the meal applies, and no overlap with any existing
	''' row. Each failure shows a message, returns focus to the entry-day combo and leaves the
	''' result False.
	''' </summary>
	Public Function CapturaValida() As Boolean
		Dim bolCapturaValida = False
		' At the cap, the method falls through to the label with the result still False.
		If dgvHorariosNormales.RowCount >= 99 Then
			MsgBox(Constantes_Sistema.MensajeNumeroRegistrosExcedido, CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
			cmbDiaEntradaTurno.Focus()
		Else
			If dtpEntradaTurno.Value >= dtpSalidaTurno.Value Then
				MsgBox(Constantes_Sistema.MensajeCoherenciaSalidaTurno, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
				cmbDiaEntradaTurno.Focus()
				GoTo FinalizadoConErrores
			Else
				' Meal checks run only when cmbAplicaComida reads "SI" in any letter case. The
				' meal must start strictly after the shift entry, end after it starts, and both
				' its start and end must come before the shift exit.
				If cmbAplicaComida.Text.ToUpper() = "SI" Then
					If dtpEntradaComida.Value <= dtpEntradaTurno.Value Then
						MsgBox(Constantes_Sistema.Mensaje_IncoherenciaEntradaComida, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
						cmbDiaEntradaTurno.Focus()
						GoTo FinalizadoConErrores
					ElseIf dtpEntradaComida.Value >= dtpSalidaComida.Value Then
						MsgBox(Constantes_Sistema.MensajeCoherenciaSalidaComida, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
						cmbDiaEntradaTurno.Focus()
						GoTo FinalizadoConErrores
					ElseIf dtpEntradaComida.Value >= dtpSalidaTurno.Value Then
						MsgBox(Constantes_Sistema.Mensaje_IncoherenciaEntradaComida, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
						cmbDiaEntradaTurno.Focus()
						GoTo FinalizadoConErrores
					ElseIf dtpSalidaComida.Value >= dtpSalidaTurno.Value Then
						MsgBox(Constantes_Sistema.Mensaje_IncoherenciaSalidaComida, CType(MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
						cmbDiaEntradaTurno.Focus()
						GoTo FinalizadoConErrores
					End If
				End If

				Dim CIR As String = String.Empty
				Dim CSR As String = String.Empty

				If dgvHorariosNormales.RowCount > 0 Then
					For intIndex As Integer = 0 To dgvHorariosNormales.RowCount - 1
						' Each existing row's day column and time column are rebuilt in the same
						' day-prefixed form the pickers use, so both sides compare on the same
						' scale.
						CIR = CDate(Format(dgvHorariosNormales.Item("colEntradaTurnoHorario", intIndex).Value, "00") & "-" & dgvHorariosNormales.Item("colHoraEntradaTurnoHorario", intIndex).Value.ToString)
						CSR = CDate(Format(dgvHorariosNormales.Item("colSalidaTurnoHorario", intIndex).Value, "00") & "-" & dgvHorariosNormales.Item("colHoraSalidaTurnoHorario", intIndex).Value.ToString)
						' The four tests reject an existing shift inside the new one, the new one
						' inside an existing one, a new entry inside an existing span and a new
						' exit inside an existing span. Touching ends are allowed. Example:
						' existing 08:00–16:00 and new 16:00–20:00 fail every test, because 16:00
						' < 16:00 and 20:00 <= 16:00 are both false.
						If (CIR >= dtpEntradaTurno.Value And CSR <= dtpSalidaTurno.Value) Then
							MsgBox("Ya hay turnos registrados dentro del horario que se quiere capturar. Turno " & Format(intIndex + 1, "0"), CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
							cmbDiaEntradaTurno.Focus()
							GoTo FinalizadoConErrores
						ElseIf (CIR <= dtpEntradaTurno.Value And CSR >= dtpSalidaTurno.Value) Then
							MsgBox("Ya hay turnos registrados dentro del horario que se quiere capturar. Turno " & Format(intIndex + 1, "0"), CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
							cmbDiaEntradaTurno.Focus()
							GoTo FinalizadoConErrores
						ElseIf (dtpEntradaTurno.Value >= CIR And dtpEntradaTurno.Value < CSR) Then
							MsgBox("Ya hay turnos registrados dentro del horario que se quiere capturar. Turno " & Format(intIndex + 1, "0"), CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
							cmbDiaEntradaTurno.Focus()
							GoTo FinalizadoConErrores
						ElseIf (dtpSalidaTurno.Value > CIR And dtpSalidaTurno.Value <= CSR) Then
							MsgBox("Ya hay turnos registrados dentro del horario que se quiere capturar. Turno " & Format(intIndex + 1, "0"), CType(MsgBoxStyle.Information + MsgBoxStyle.OkOnly, MsgBoxStyle), Constantes_Sistema.Titulo_Mensajes)
							cmbDiaEntradaTurno.Focus()
							GoTo FinalizadoConErrores
						End If
					Next
				End If
				bolCapturaValida = True
			End If
		End If
' Every failed check jumps here, and so does the normal path, which has already set the result to
' True.
FinalizadoConErrores:
		Return bolCapturaValida
	End Function

End Class
End Namespace
