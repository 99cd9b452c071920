' Handles the capture side of a form that edits an hours-based schedule. Each entry is an entry
' day and time, an exit day and time, a reference and an apply choice; it is checked against the
' grid rows, added to a temporary table and added into the total hours. Key and focus handlers
' move the user between the capture controls and the grid, and show a per-control hint in the
' status strip. The AccessibleDescription of dtpEntradaTurno and of dgvHorariosPorHoras serve as
' flags: recalculation runs only when the picker's flag matches, and grid removals set the grid's
' flag around rebinding. AjustarHorario opens FrmHorariosAjustes for one detail row and reloads
' data after it closes.
Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    Private Sub AdjustScheduleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbConfigurarHorario.Click
        AjustarHorario()
    End Sub
    ''' <summary>
    ''' The Do ... Exit Do block runs once, because every path ends in Exit Do. Any failed check
    ''' jumps straight to the cursor reset after the loop. The checks run in order: schedule name,
    ''' grid rows, current row, backing table rows, then unsaved changes.
    ''' </summary>
    Public Sub AjustarHorario()
        Do
            ' Lets pending window messages run before the form's state is read.
            My.Application.DoEvents()
            If txtHorario.TextLength = 0 Then
                MsgBox(ResourceDecoder13.DecryptResource13(902598356, 968515140, 1468737080), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(97979635, 968515188, 1468737128))
                Exit Do
            ElseIf dgvHorariosPorHoras.Rows.Count = 0 Then
                MsgBox(ResourceDecoder13.DecryptResource13(151702738, 968515106, 1468737070), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(380637857, 968515538, 1468737128))
                Exit Do
            End If
            ' Moving focus through txtHorario and then to the grid fires their GotFocus handlers,
            ' so the grid's status text is refreshed before CurrentRow is read.
            txtHorario.Focus()
            dgvHorariosPorHoras.Focus()
            If dgvHorariosPorHoras.CurrentRow Is Nothing Then
                MsgBox(ResourceDecoder13.DecryptResource13(1006395679, 968515514, 1468737040), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(303842249, 968515498, 1468737128))
                Exit Do
            ElseIf _scheduleTable.Rows.Count <= 0 Then
                Exit Do
            End If
            ' GetChanges returns Nothing only when _scheduleTable has no added, modified or
            ' deleted rows, so pending edits must be saved before adjusting.
            If _scheduleTable.GetChanges IsNot Nothing Then
                MsgBox(ResourceDecoder13.DecryptResource13(1220488533, 968515332, 1468737066), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(716213120, 968515380, 1468737128))
                Exit Do
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' An existing, undisposed adjustments form is reused and brought forward. It is
            ' disposed after the dialog closes, so the next successful call builds a new one.
            If _adjustmentsForm Is Nothing OrElse _adjustmentsForm.IsDisposed Then
                _adjustmentsForm = New FrmHorariosAjustes
            Else
                _adjustmentsForm.BringToFront()
            End If
            ' Grid row index whose detail id and name are passed to the adjustments form.
            Dim intLugarActual As Integer = -1
            ' In this mode the row is found by matching intIdHorarioDetalle against a grid column,
            ' not taken from the current row. For example, id 15 stored in grid row 3 gives
            ' intLugarActual = 3.
            If strModo = ResourceDecoder13.DecryptResource13(1926336803, 968515366, 1468737130) Then
                Dim i = 0
                If intIdHorarioDetalle <> -1 Then
                    For i = 0 To dgvHorariosPorHoras.RowCount - 1
                        If intIdHorarioDetalle = dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(1132829484, 968511686, 1468737112), i).Value Then
                            intLugarActual = i
                            Exit For
                        End If
                    Next
                Else
                    ' With no detail id the adjust button is disabled, so the action cannot be
                    ' retried from this state.
                    MsgBox(ResourceDecoder13.DecryptResource13(1763513793, 968511674, 1468737060), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(1066461343, 968511658, 1468737128))
                    tsbConfigurarHorario.Enabled = False
                    Exit Do
                End If
            Else
                intLugarActual = dgvHorariosPorHoras.CurrentRow.Index
            End If

            ' The adjustments form's inputs come from this form's fields and the chosen grid row,
            ' and are assigned before IniciarForma runs.
            _adjustmentsForm.strTipoDeHorario = ResourceDecoder13.DecryptResource13(2059885169, 968511556, 1468737130)
            _adjustmentsForm.strNombreVentana = ResourceDecoder13.DecryptResource13(1733952569, 968511512, 1468737092) & txtHorario.Text.Trim.ToUpper
            _adjustmentsForm.intIdHorarioMaestro = intIdHorarioMaestro
            _adjustmentsForm.dgvTurnos.AccessibleName = ResourceDecoder13.DecryptResource13(667921247, 968511546, 1468737114) & dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(1793879528, 968511962, 1468737112), intLugarActual).Value
            _adjustmentsForm.intIdHorarioDetalle = CInt(dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(929992504, 968511994, 1468737112), intLugarActual).Value)
            _adjustmentsForm.intIdEmpleadoRegistradoDesdeEventos = intIdEmpleadoRegistradoDesdeEventos
            _adjustmentsForm.strModoConf = strModo
            _adjustmentsForm.IniciarForma()
            ' The record count that IniciarForma produced is read back from the status label text,
            ' and CInt needs it to be numeric. Zero disables the button and skips the dialog.
            If CInt(_adjustmentsForm.tsslNumeroDeRegistros.Text) = 0 Then
                MsgBox(ResourceDecoder13.DecryptResource13(325673023, 968511844, 1468737274), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(130526748, 968511764, 1468737128))
                tsbConfigurarHorario.Enabled = False
                Exit Do
            End If
            ' ShowDialog blocks until the adjustments form closes. The master id is then copied
            ' back, because the dialog works on its own copy. After that, the data set and server
            ' table are reloaded.
            _adjustmentsForm.ShowDialog()
            intIdHorarioMaestro = _adjustmentsForm.intIdHorarioMaestro
            RefrescaDataSet()
            PoblarTablaDelServidor()
            dgvHorariosPorHoras.Focus()
            _adjustmentsForm.Dispose()
            Exit Do
        Loop
        ' Reached after every Exit Do, so the cursor is reset whichever check ended the block.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Ctrl+Down in any capture control jumps to the grid. Handled keeps the control from also
    ''' treating the arrow as a value or selection change.
    ''' </summary>
    Private Sub MoveFocusDownToGrid(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDiaEntradaTurno.KeyDown, dtpEntradaTurno.KeyDown, dtpSalidaTurno.KeyDown, txtHorasLaboralesDelDia.KeyDown, txtReferencia.KeyDown, cmbDiaSalidaTurno.KeyDown
        If e.Control And e.KeyCode = Keys.Down Then
            dgvHorariosPorHoras.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter sends a keystroke through SendKeys. The last assignment then sets Handled for every
    ''' key, Enter included: a character is accepted only if it occurs in _allowedKeyChars or is
    ''' Backspace.
    ''' </summary>
    Private Sub FilterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHorario.KeyPress, cmbDiaEntradaTurno.KeyPress, dtpEntradaTurno.KeyPress, dtpSalidaTurno.KeyPress, txtHorasLaboralesDelDia.KeyPress, txtReferencia.KeyPress, cmbDiaSalidaTurno.KeyPress, cmbTipoTurno.KeyPress, cmbTipoPeriodo.KeyPress
        If e.KeyChar = System.Convert.ToChar(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send(ResourceDecoder13.DecryptResource13(1368946557, 968515204, 1468737138))
        End If
        e.Handled = Not (_allowedKeyChars.IndexOf(e.KeyChar) > -1 OrElse e.KeyChar = System.Convert.ToChar(Keys.Back))
    End Sub
    ''' <summary>
    ''' These text boxes hand focus straight to the entry-day combo, so they never keep focus.
    ''' </summary>
    Private Sub FocusEntryDay(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt6.GotFocus, txt7.GotFocus, txt8.GotFocus, txt9.GotFocus, txt0.GotFocus, txt3.GotFocus
        cmbDiaEntradaTurno.Focus()
    End Sub
    ''' <summary>
    ''' Each GotFocus handler from here on writes a hint for its control into tsslMensaje.
    ''' </summary>
    Private Sub ShowHintForHorario(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHorario.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(645050501, 968515218, 1468737082)
    End Sub
    Private Sub ShowHintForTipoTurno(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTipoTurno.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(502444601, 968515280, 1468737098)
    End Sub
    Private Sub ShowHintForEntryTime(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEntradaTurno.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(1438887382, 968514928, 1468737096)
    End Sub
    Private Sub ShowHintForExitDay(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDiaSalidaTurno.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(1706001170, 968514976, 1468737110)
    End Sub
    Private Sub ShowHintForExit(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSalidaTurno.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(2145645434, 968514962, 1468737096)
    End Sub
    Private Sub ShowHintForReference(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReferencia.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(464586049, 968515010, 1468737038)
    End Sub
    ''' <summary>
    ''' The hours box is filled by CalcularHoras. On focus it passes focus on to cmbAplicaTurno, so
    ''' the user does not type into it.
    ''' </summary>
    Private Sub ShowHintForApply(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHorasLaboralesDelDia.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(1349989334, 968514676, 1468737110)
        cmbAplicaTurno.Focus()
    End Sub
    Private Sub ShowHintForAplicaTurno(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAplicaTurno.GotFocus
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(423893711, 968514726, 1468737272)
    End Sub
    ''' <summary>
    ''' Entering a grid cell loads that row into the capture controls, but only while the grid's
    ''' flag is empty. The removal code sets the flag, so rebinding does not reload the capture. The
    ''' entry picker's flag holds one value while DisponerDeCapturaParaSuModificacion fills the
    ''' controls and another afterwards. The recalculation handlers run only when it equals the
    ''' value they compare against.
    ''' </summary>
    Private Sub HandleCellEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHorariosPorHoras.CellEnter
        If dgvHorariosPorHoras.AccessibleDescription.Length = 0 Then
            dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(1265430064, 968514342, 1468737134)
            DisponerDeCapturaParaSuModificacion()
            dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(1839347893, 968514342, 1468737144)
        End If
    End Sub
    ''' <summary>
    ''' An empty grid sends a keystroke on focus. Otherwise the hint depends on strModo: it is
    ''' cleared in two modes and set in all others.
    ''' </summary>
    Private Sub UpdateStatusMessage(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvHorariosPorHoras.GotFocus
        If dgvHorariosPorHoras.RowCount = 0 Then
            SendKeys.Send(ResourceDecoder13.DecryptResource13(253031193, 968514532, 1468737138))
        ElseIf strModo = ResourceDecoder13.DecryptResource13(417420569, 968514454, 1468737130) Or strModo = ResourceDecoder13.DecryptResource13(21424607, 968514432, 1468737130) Then
            tsslMensaje.Text = String.Empty
        Else
            tsslMensaje.Text = ResourceDecoder13.DecryptResource13(5999329, 968514312, 1468737264)
        End If
    End Sub
    ''' <summary>
    ''' Choosing an entry day copies it to the exit day. SelectedIndexChanged fires only when the
    ''' index actually changes, so the explicit call recalculates even when both days were already
    ''' equal.
    ''' </summary>
    Private Sub CopyEntryDayToExit(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDiaEntradaTurno.SelectedIndexChanged
        cmbDiaSalidaTurno.SelectedIndex = cmbDiaEntradaTurno.SelectedIndex
        RecalculateOnDateChange(sender, e)
    End Sub
    ''' <summary>
    ''' Runs only while the entry picker's flag matches. Day positions are re-applied to both
    ''' pickers before the hours are computed.
    ''' </summary>
    Private Sub RecalculateOnDateChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDiaSalidaTurno.SelectedIndexChanged
        If Not IsNothing(dtpEntradaTurno.AccessibleDescription) And dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(1205639726, 968514546, 1468737144) Then
            ReorganizarMaxMinDTPs()
            CalcularHoras()
        End If
    End Sub
    ''' <summary>
    ''' Resets the hours text to its default. Then, only when the first apply option is chosen, it
    ''' measures both pickers in seconds from 1900-01-01 00:00 and takes the difference. For
    ''' example, entry 08:00 is 28800 s and exit 09:30 is 34200 s, so 5400 s goes to
    ''' ConvertirSegundosEnHorasMinutosString. A difference of zero or less leaves the default text.
    ''' </summary>
    Public Function CalcularHoras() As String
        Dim strRegresar As String = String.Empty
        My.Application.DoEvents()
        txtHorasLaboralesDelDia.Text = ResourceDecoder13.DecryptResource13(1759078119, 968514546, 1468737140)
        Dim lngSegundosEntrada As Long = 0, lngSegundosSalida As Long = 0
        If cmbAplicaTurno.SelectedIndex = 0 Then
            lngSegundosEntrada = DateDiff(DateInterval.Second, New DateTime(1900, 1, 1, 0, 0, 0), dtpEntradaTurno.Value)
            lngSegundosSalida = DateDiff(DateInterval.Second, New DateTime(1900, 1, 1, 0, 0, 0), dtpSalidaTurno.Value) - lngSegundosEntrada
            If lngSegundosSalida > 0 Then
                txtHorasLaboralesDelDia.Text = ConvertirSegundosEnHorasMinutosString(lngSegundosSalida)
            End If
        End If

        Return strRegresar
    End Function
    ''' <summary>
    ''' Rebuilds both picker values by joining a day number to the time text. The application
    ''' culture is changed first so the formatting and the implicit String-to-Date conversion follow
    ''' the same rules.
    ''' </summary>
    Public Sub ReorganizarMaxMinDTPs()
        My.Application.ChangeCulture(ResourceDecoder13.DecryptResource13(857264928, 968514078, 1468737138))
        Dim entrada = Format(dtpEntradaTurno.Value, ResourceDecoder13.DecryptResource13(1600281627, 968514062, 1468737128))
        Dim Salida = Format(dtpSalidaTurno.Value, ResourceDecoder13.DecryptResource13(1593780201, 968514110, 1468737128))
        Dim diaEntrada As String = String.Empty
        Dim diaSalida As String = String.Empty
        ' The day number is the combo index plus one, so index 0 gives day 1.
        diaEntrada = Format(cmbDiaEntradaTurno.SelectedIndex + 1, ResourceDecoder13.DecryptResource13(616969811, 968514106, 1468737148))
        ' An exit day before the entry day is treated as the following week by adding 7. For
        ' example, entry index 5 gives day 6, and exit index 1 gives day 2 + 7 = 9, which keeps
        ' the exit after the entry.
        If cmbDiaEntradaTurno.SelectedIndex > cmbDiaSalidaTurno.SelectedIndex Then
            diaSalida = Format(cmbDiaSalidaTurno.SelectedIndex + 1 + 7, ResourceDecoder13.DecryptResource13(1975514747, 968514086, 1468737148))
        Else
            diaSalida = Format(cmbDiaSalidaTurno.SelectedIndex + 1, ResourceDecoder13.DecryptResource13(1622292876, 968514082, 1468737148))
        End If

        ' Setting Value raises ValueChanged, which can call this method again while the flag
        ' matches. DateTimePicker raises the event only when the value really changes.
        dtpEntradaTurno.Value = diaEntrada & ResourceDecoder13.DecryptResource13(2109895104, 968514524, 1468737130) & entrada
        dtpSalidaTurno.Value = diaSalida & ResourceDecoder13.DecryptResource13(2106991371, 968514510, 1468737130) & Salida
    End Sub

    ''' <summary>
    ''' Ctrl+Up from the apply combo returns to the entry-day combo, the first capture control.
    ''' </summary>
    Private Sub MoveFocusUpToEntryDay(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAplicaTurno.KeyDown
        If e.Control And e.KeyCode = Keys.Up Then
            cmbDiaEntradaTurno.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter on the last capture control commits the entry. It validates, adds the row to the
    ''' temporary table, recomputes the total, clears the inputs and updates the row count. Enter is
    ''' swallowed whether or not the entry is valid.
    ''' </summary>
    Private Sub CaptureOnEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbAplicaTurno.KeyPress
        If e.KeyChar = System.Convert.ToChar(Keys.Enter) Then
            If CapturaValida() Then
                IntegrarFilaEnTablaTemporal()
                CalcularSumaHorasLaborales()
                LimpiarCaptura()
                tsslNumeroDeElementos.Text = Format(dgvHorariosPorHoras.RowCount, ResourceDecoder13.DecryptResource13(563741842, 968514068, 1468737148))
            End If
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Rejects the entry when the grid already holds 99 rows or when entry is not before exit.
    ''' Otherwise it rebuilds each grid row's entry and exit from its day and time columns and tests
    ''' four overlap cases. The first match reports the 1-based row number and returns False. For
    ''' example, existing 08:00–12:00 against new 10:00–14:00 fails the third test, since 10:00 is
    ''' at or after 08:00 and before 12:00. New 12:00–14:00 passes, because touching ends are
    ''' allowed.
    ''' </summary>
    Public Function CapturaValida() As Boolean
        Dim blnRegresar As Boolean = False
        If dgvHorariosPorHoras.RowCount >= 99 Then
            MsgBox(ResourceDecoder13.DecryptResource13(384454545, 968509370, 1468737050), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(540202767, 968509354, 1468737128))
            cmbDiaEntradaTurno.Focus()
        ElseIf dtpEntradaTurno.Value >= dtpSalidaTurno.Value Then
            MsgBox(ResourceDecoder13.DecryptResource13(310595739, 968513746, 1468737264), MsgBoxStyle.Critical, ResourceDecoder13.DecryptResource13(1176967425, 968513730, 1468737128))
            cmbDiaEntradaTurno.Focus()
        Else
            Dim newPE As String = String.Empty
            Dim newPS As String = String.Empty
            If dgvHorariosPorHoras.RowCount > 0 Then
                For inti = 0 To dgvHorariosPorHoras.RowCount - 1
                    ' Each stored row's day column is formatted and joined to its time column,
                    ' then converted with CDate, so stored rows compare in the same form as the
                    ' pickers.
                    newPE = CDate(Format(dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(255889377, 968513678, 1468737084), inti).Value, ResourceDecoder13.DecryptResource13(1432499292, 968513674, 1468737148)) & ResourceDecoder13.DecryptResource13(1587828204, 968513700, 1468737130) & dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(1124160880, 968513602, 1468737118), inti).Value.ToString)
                    newPS = CDate(Format(dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(1201319931, 968513548, 1468737082), inti).Value, ResourceDecoder13.DecryptResource13(786400791, 968513544, 1468737148)) & ResourceDecoder13.DecryptResource13(85012613, 968513594, 1468737130) & dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(571171125, 968513990, 1468737116), inti).Value.ToString)
                    ' The existing row lies within the new interval, or equals it.
                    If newPE >= dtpEntradaTurno.Value And newPS <= dtpSalidaTurno.Value Then
                        MsgBox(ResourceDecoder13.DecryptResource13(1011899010, 968513928, 1468737074) & Format(inti + 1, ResourceDecoder13.DecryptResource13(617679757, 968513972, 1468737148)), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(1193178243, 968513956, 1468737128))
                        cmbDiaEntradaTurno.Focus()
                        Return blnRegresar
                    ElseIf newPE <= dtpEntradaTurno.Value And newPS >= dtpSalidaTurno.Value Then
                        MsgBox(ResourceDecoder13.DecryptResource13(109312521, 968513896, 1468737076) & Format(inti + 1, ResourceDecoder13.DecryptResource13(189219081, 968513812, 1468737148)), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(190424235, 968513796, 1468737128))
                        cmbDiaEntradaTurno.Focus()
                        Return blnRegresar
                    ElseIf dtpEntradaTurno.Value >= newPE And dtpEntradaTurno.Value < newPS Then
                        MsgBox(ResourceDecoder13.DecryptResource13(641203308, 968514278, 1468737050) & Format(inti + 1, ResourceDecoder13.DecryptResource13(1898779225, 968514274, 1468737148)), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(1949537525, 968514194, 1468737128))
                        cmbDiaEntradaTurno.Focus()
                        Return blnRegresar
                    ElseIf dtpSalidaTurno.Value > newPE And dtpSalidaTurno.Value <= newPS Then
                        MsgBox(ResourceDecoder13.DecryptResource13(719898044, 968514172, 1468737050) & Format(inti + 1, ResourceDecoder13.DecryptResource13(2104900653, 968514168, 1468737148)), MsgBoxStyle.Information, ResourceDecoder13.DecryptResource13(656653424, 968514152, 1468737128))
                        cmbDiaEntradaTurno.Focus()
                        Return blnRegresar
                    End If
                Next
            End If
            ' Reached only when no grid row overlaps the new interval.
            blnRegresar = True
        End If
        Return blnRegresar
    End Function
    ''' <summary>
    ''' Single-pass Do block. It resets the capture to the first day, 08:00–09:00, clears the
    ''' reference and sets the first apply option. ReorganizarMaxMinDTPs then re-applies the day
    ''' positions, and focus returns to the first control.
    ''' </summary>
    Public Sub LimpiarCaptura()
        Do
            cmbDiaEntradaTurno.SelectedIndex = 0
            dtpEntradaTurno.Value = New DateTime(1900, 1, 1, 8, 0, 0)
            cmbDiaSalidaTurno.SelectedIndex = 0
            dtpSalidaTurno.Value = New DateTime(1900, 1, 1, 9, 0, 0)
            txtHorasLaboralesDelDia.Text = ResourceDecoder13.DecryptResource13(1219244826, 968509400, 1468737140)
            txtReferencia.Text = String.Empty
            cmbAplicaTurno.SelectedIndex = 0
            ReorganizarMaxMinDTPs()
            cmbDiaEntradaTurno.Focus()
            Exit Do
        Loop
    End Sub
    ''' <summary>
    ''' A change to either time picker recalculates only while the entry picker's flag matches. This
    ''' avoids recalculating while rows are being loaded.
    ''' </summary>
    Private Sub RecalculateHoursOnChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEntradaTurno.ValueChanged, dtpSalidaTurno.ValueChanged
        If Not IsNothing(dtpEntradaTurno.AccessibleDescription) And dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(1856577639, 968509396, 1468737144) Then
            ReorganizarMaxMinDTPs()
            CalcularHoras()
        End If

    End Sub
    ''' <summary>
    ''' Ctrl+Shift+Alt reveals all grid columns, and Ctrl+Up goes back to the capture controls.
    ''' Enter and Delete both remove the current row, except in two modes.
    ''' </summary>
    Private Sub HandleGridKeyActions(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvHorariosPorHoras.KeyDown
        If e.Shift And e.Alt And e.Control Then
            VerTodasColumnasDelGrid(dgvHorariosPorHoras)
        End If
        If e.Control And e.KeyCode = Keys.Up Then
            cmbDiaEntradaTurno.Focus()
            e.Handled = True
            ' Leaves before the row count is refreshed, since nothing changed.
            Exit Sub
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            If strModo = ResourceDecoder13.DecryptResource13(1972027305, 968509108, 1468737130) Or strModo = ResourceDecoder13.DecryptResource13(1725827039, 968509094, 1468737130) Then Exit Sub
            ' Sets the grid's flag so the CellEnter events raised by removing and rebinding do not
            ' load a row into the capture. The temporary table is then rebuilt from the grid and
            ' rebound, and the first row is selected.
            dgvHorariosPorHoras.AccessibleDescription = ResourceDecoder13.DecryptResource13(1207718229, 968509020, 1468737134)
            dgvHorariosPorHoras.Rows.Remove(dgvHorariosPorHoras.CurrentRow)
            PoblarTablaTemporalCapturada()
            RelacionarTablaConDGV()
            If dgvHorariosPorHoras.RowCount > 0 Then
                dgvHorariosPorHoras.CurrentCell = dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(253098006, 968509028, 1468737104), 0)
            End If
            ' The flag is switched back after rebinding, and the total hours are recomputed from
            ' the remaining rows.
            dgvHorariosPorHoras.AccessibleDescription = ResourceDecoder13.DecryptResource13(1640502256, 968509028, 1468737144)
            CalcularSumaHorasLaborales()
            cmbDiaEntradaTurno.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            If strModo = ResourceDecoder13.DecryptResource13(1549861266, 968508950, 1468737130) Or strModo = ResourceDecoder13.DecryptResource13(957872545, 968508928, 1468737130) Then Exit Sub
            ' Same removal sequence as for Enter.
            dgvHorariosPorHoras.AccessibleDescription = ResourceDecoder13.DecryptResource13(1207718229, 968509020, 1468737134)
            dgvHorariosPorHoras.Rows.Remove(dgvHorariosPorHoras.CurrentRow)
            PoblarTablaTemporalCapturada()
            RelacionarTablaConDGV()
            If dgvHorariosPorHoras.RowCount > 0 Then
                dgvHorariosPorHoras.CurrentCell = dgvHorariosPorHoras.Item(ResourceDecoder13.DecryptResource13(1984417256, 968508968, 1468737104), 0)
            End If
            dgvHorariosPorHoras.AccessibleDescription = ResourceDecoder13.DecryptResource13(1640502256, 968509028, 1468737144)
            CalcularSumaHorasLaborales()
            cmbDiaEntradaTurno.Focus()
        End If
        ' Refreshes the row count after any key that does not leave early.
        tsslNumeroDeElementos.Text = Format(dgvHorariosPorHoras.RowCount, ResourceDecoder13.DecryptResource13(1792938579, 968509396, 1468737148))
    End Sub
End Class
End Namespace
