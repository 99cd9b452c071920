' Sets up and drives the rotating-schedule form. IniciarForma fills the combos, clears the
' capture, builds the table and refreshes the data set. It then enables or locks the capture
' controls according to strModo. When the form is shown, RefreshRecordStatus clears the capture
' again, paints the grid and fills the status-bar dates from the first row of _ctrlHorariosData,
' so that collection has to exist by then. The preview bar is bounded by nupHorariosRotar and
' feeds _currentScheduleIndex to RelacionarTablaConDGV, while clicks on the status dates read
' tables 5 and 6 of _scheduleDataSet.
Imports TalviVan.modFunciones
Imports TalviVan.modVariables

Namespace TalviVan
Partial Public Class FrmHorariosRotativos
  Inherits System.Windows.Forms.Form

  Public Sub IniciarForma()

    ' RefreshRecordStatus overwrites this AccessibleDescription twice, first at the start of the
    ' Shown handler and again after the grid's description is cleared.
    dtpEntradaTurno.AccessibleDescription = EmbeddedStringDecoder.ReadDecodedString(1703878014, 1108110819, 1314721305)

    InicializarCombos()

    LimpiarCaptura()
    ' The table structure is built before the refresh, and both happen before any branch below
    ' loads rows through PoblarTablaDelServidor.
    CrearEstructuraDataTable()
    RefrescaDataSet()

    ' Only this branch assigns a UID, and it loads nothing from the server; the master-schedule
    ' status labels stay hidden.
    If strModo = EmbeddedStringDecoder.ReadDecodedString(1913904501, 1108110809, 1314721285) Then
      LblStatusHorarioMaestro.Visible = False
      LblStatusHorarioMaestroPic.Visible = False
      cmbAplicaTurno.Enabled = True
      AsignarUID()
    ElseIf strModo = EmbeddedStringDecoder.ReadDecodedString(1425085837, 1108110791, 1314721309) Then
      PoblarTablaDelServidor()
      LblStatusHorarioMaestro.Visible = True
      LblStatusHorarioMaestroPic.Visible = True
      cmbAplicaTurno.Enabled = True
    ElseIf strModo = EmbeddedStringDecoder.ReadDecodedString(665020702, 1108110773, 1314721309) Or strModo = EmbeddedStringDecoder.ReadDecodedString(1251144160, 1108110755, 1314721309) Then
      PoblarTablaDelServidor()
      tsbGrabar.Enabled = False
      tsbCancelar.Enabled = False

      txtHorario.ReadOnly = True
      cmbDiaEntradaTurno.Enabled = False
      cmbDiaSalidaTurno.Enabled = False
      cmbDiaEntradaComida.Enabled = False
      cmbDiaSalidaComida.Enabled = False

      nupHorariosRotar.Enabled = False
      bHorarioSeleccionado.Enabled = True
      dtpEntradaTurno.Enabled = False
      dtpSalidaTurno.Enabled = False
      dtpEntradaComida.Enabled = False
      dtpSalidaComida.Enabled = False
      cmbAplicaComida.Enabled = False

      LblStatusHorarioMaestro.Visible = True
      LblStatusHorarioMaestroPic.Visible = True
      cmbAplicaTurno.Enabled = False
    End If
    ' ClearMemory runs once setup is done and again when the form closes.
    ClearMemory()
  End Sub

  Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    ClearMemory()
  End Sub

  Private Sub CenterOnScreen(sender As Object, e As EventArgs) Handles MyBase.Load
    ' The expression equals (H - h) / 2 + 27, so the form sits 27 pixels below true vertical
    ' centre; with a working area of 1040 and a form of 600 it gives (1040 + 27 - 600 + 27) / 2 =
    ' 247 instead of 220. The Double result is rounded when assigned to Top.
    Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
    Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
  End Sub

  Private Sub RefreshRecordStatus(sender As Object, e As EventArgs) Handles Me.Shown
    tsbSalir.Visible = False
    dtpEntradaTurno.AccessibleDescription = EmbeddedStringDecoder.ReadDecodedString(1695144571, 1108111381, 1314721305)
    LimpiarCaptura()

    ' Grid rows alternate between white and lavender.
    ColorearGRILLA(dgvHorariosRotativos, Color.White, Color.Lavender)

    ' By default the status bar shows the message and hides both dates; the checks below can swap
    ' that.
    septsslMensaje.Visible = True
    tsslMensaje.Visible = True
    sepFechaRegistro.Visible = False
    tsslFechaRegistro.Visible = False
    sepFechaModificacion.Visible = False
    tsslFechaModificacion.Visible = False

    ' The dates are shown only when strModo matches this value, an employee id is set (not -1) and
    ' the trimmed, upper-cased status label matches the expected text. This block reads Item(0)
    ' without checking Count.
    If strModo = EmbeddedStringDecoder.ReadDecodedString(580358730, 1108111363, 1314721309) And intIdEmpleadoRegistradoDesdeEventos <> -1 Then
      If LblStatusHorarioMaestro.Text.Trim.ToUpper = EmbeddedStringDecoder.ReadDecodedString(333163816, 1108111347, 1314721311) Then
        tsslFechaRegistro.Text = EmbeddedStringDecoder.ReadDecodedString(1287952797, 1108111327, 1314721307) & Format(CDate(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(2086948120, 1108111291, 1314721323))), EmbeddedStringDecoder.ReadDecodedString(1278346598, 1108111267, 1314721303)).ToUpper & EmbeddedStringDecoder.ReadDecodedString(402153587, 1108111265, 1314721293) & Format(CDate(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(1491657720, 1108111229, 1314721323))), EmbeddedStringDecoder.ReadDecodedString(2078732215, 1108111207, 1314721305))

        ' This default text stays when the modification column below holds DBNull.
        tsslFechaModificacion.Text = EmbeddedStringDecoder.ReadDecodedString(1776783408, 1108111193, 1314721281)
        If Not IsDBNull(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(1391799335, 1108111149, 1314721315))) Then
          tsslFechaModificacion.Text = EmbeddedStringDecoder.ReadDecodedString(1397395614, 1108111121, 1314721299) & Format(CDate(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(1559891246, 1108111077, 1314721315))), EmbeddedStringDecoder.ReadDecodedString(1485721120, 1108111053, 1314721303)).ToUpper & EmbeddedStringDecoder.ReadDecodedString(1923701124, 1108111051, 1314721293) & Format(CDate(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(231599245, 1108111007, 1314721315))), EmbeddedStringDecoder.ReadDecodedString(684302290, 1108110985, 1314721305))
        End If
        septsslMensaje.Visible = False
        tsslMensaje.Visible = False
        sepFechaRegistro.Visible = True
        tsslFechaRegistro.Visible = True
        sepFechaModificacion.Visible = True
        tsslFechaModificacion.Visible = True
      End If
    End If

    ' Runs whenever rows exist, whatever happened above, so it rewrites the registration text and
    ' shows it even when the mode check failed; the Count test keeps Item(0) from running on an
    ' empty collection.
    If _ctrlHorariosData.Count > 0 Then
      sepFechaRegistro.Visible = True
      tsslFechaRegistro.Visible = True

      tsslFechaRegistro.Text = EmbeddedStringDecoder.ReadDecodedString(2114252583, 1108110965, 1314721307) & Format(CDate(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(1946100690, 1108110929, 1314721323))), EmbeddedStringDecoder.ReadDecodedString(1160763273, 1108110905, 1314721303)).ToUpper & EmbeddedStringDecoder.ReadDecodedString(1963079406, 1108110903, 1314721293) & Format(CDate(_ctrlHorariosData.Item(0).Item(EmbeddedStringDecoder.ReadDecodedString(1208167627, 1108110867, 1314721323))), EmbeddedStringDecoder.ReadDecodedString(1389701495, 1108110845, 1314721305))
    End If

    dgvHorariosRotativos.AccessibleDescription = String.Empty
    dtpEntradaTurno.AccessibleDescription = EmbeddedStringDecoder.ReadDecodedString(1838694402, 1108110845, 1314721295)
    ' Hours are recalculated only after the capture has been cleared and the grid repainted.
    CalcularHoras()
    ' The element counter reflects the grid's rows after the capture was cleared.
    tsslNumeroDeElementos.Text = Format(dgvHorariosRotativos.RowCount, EmbeddedStringDecoder.ReadDecodedString(293888014, 1108110841, 1314721291))

    txtHorario.Focus()
  End Sub

  Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    ' Fires on any key pressed while Ctrl, Alt and Shift are held, and does not stop the Escape check
    ' below.
    If e.Control = True And e.Alt = True And e.Shift = True Then
      LanzarFormaDeExcepciones_SCRIPT(EmbeddedStringDecoder.ReadDecodedString(958998851, 1108111555, 1314721343), strUltimoScript)
    End If
    ' Escape asks for confirmation; answering No leaves the form open.
    If e.KeyCode = Keys.Escape Then
      If MsgBox(EmbeddedStringDecoder.ReadDecodedString(690158424, 1108111419, 1314721415), MsgBoxStyle.Information Or MsgBoxStyle.YesNo, EmbeddedStringDecoder.ReadDecodedString(45696619, 1108111403, 1314721311)) = vbYes Then
        Me.Close()
        Exit Sub
      End If
    End If
  End Sub

  ''' <summary>
  ''' The preview bar offers one position per schedule to rotate (2 to 13, so it always reaches the
  ''' 2 a save moves it to). Lowering the count pulls a bar that stood past the new end back to it.
  ''' </summary>
  Private Sub OnSchedulesToRotateChanged(sender As Object, e As EventArgs) Handles nupHorariosRotar.ValueChanged
    bHorarioSeleccionado.Maximum = CInt(nupHorariosRotar.Value)
    ' For example, with the bar at 9 and the count lowered to 5, Maximum becomes 5 and the value
    ' is pulled to 5; a bar at 3 keeps its value.
    bHorarioSeleccionado.Value = Math.Min(bHorarioSeleccionado.Value, bHorarioSeleccionado.Maximum)
  End Sub

  ''' <summary>
  ''' Shows the schedule picked on the preview bar: its number becomes _currentScheduleIndex and
  ''' the grid is bound again. Nothing moves before a schedule is loaded or while a save is
  ''' rotating the days (_canNavigate off).
  ''' </summary>
  Private Sub OnSelectedScheduleChanged(sender As Object, e As EventArgs) Handles bHorarioSeleccionado.ValueChanged
    If Not _canNavigate OrElse _ctrlHorariosData Is Nothing Then Exit Sub
    _currentScheduleIndex = bHorarioSeleccionado.Value
    RelacionarTablaConDGV()
  End Sub

  ''' <summary>
  ''' The marks beside the count of schedules to rotate and beside the preview bar take the focus
  ''' to the control they stand by.
  ''' </summary>
  Private Sub FocusMarkedControl(sender As Object, e As EventArgs) Handles lblACHorariosARotar.Click, Label5.Click
    If sender Is lblACHorariosARotar Then nupHorariosRotar.Focus() Else bHorarioSeleccionado.Focus()
  End Sub

  ''' <summary>
  ''' As in the other schedule forms, table 5 of the refresh batch holds the registration of the
  ''' schedule and table 6 its last modification.
  ''' </summary>
  Private Sub ShowRecordDate(sender As Object, e As EventArgs) Handles tsslFechaRegistro.Click, tsslFechaModificacion.Click
    Dim blnRegistro As Boolean = sender Is tsslFechaRegistro
    ' The DataTableCollection indexer throws if the refresh batch returned fewer than seven
    ' tables; an empty table is handled by the message below.
    Dim dtFecha As DataTable = _scheduleDataSet.Tables(If(blnRegistro, 5, 6))
    If dtFecha.Rows.Count = 0 Then
      MsgBox("No existe un registro seleccionado.", MsgBoxStyle.Information, "TalviVan")
    Else
      ' Registration reads the Fecha column and modification reads Modificado; a DBNull value
      ' turns into empty text after the prefix.
      MsgBox(If(blnRegistro, "Registro creado el ", "Registro modificado el ") & dtFecha.Rows(0)(If(blnRegistro, "Fecha", "Modificado")).ToString.ToUpper, MsgBoxStyle.Information, "TalviVan")
    End If
  End Sub

End Class
End Namespace
