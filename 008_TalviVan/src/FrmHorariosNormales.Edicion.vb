' Manages the editing side of a schedule-template form. It fills the capture controls with
' defaults and recomputes shift and lunch lengths whenever a picker or combo changes. Clicking a
' grid row loads it back into the controls, and Enter or Delete removes the row, rebuilds the grid
' and re-totals the hours of "HORARIO" rows. Two AccessibleDescription strings act as shared
' flags: "NO HORARIO" on dtpEntradaTurno allows recalculation, and a non-empty grid description
' stops CellEnter from reloading the controls during a rebuild. Toolbar handlers cancel and
' reload, show record dates, open help, exit, and query the next identifier.
Imports TempoMantenimiento

Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------
    'Variables de modulo...
    '-------------------------------------------------

    Public Sub LimpiarCaptura()
        'Disponer de los controles para la captura...
        cmbDiaEntradaTurno.SelectedIndex = 0
        ' The defaults are a 7:00–16:00 shift with a 12:00–13:00 lunch. That is 9 hours minus 1,
        ' so the two text boxes below are preset to "01:00" and "08:00" to match.
        dtpEntradaTurno.Value = CDate("7:00:00 AM")
        cmbDiaSalidaTurno.SelectedIndex = 0
        dtpSalidaTurno.Value = CDate("4:00:00 PM")
        cmbAplicaComida.SelectedIndex = 1
        cmbDiaEntradaComida.SelectedIndex = 0
        dtpEntradaComida.Value = CDate("12:00:00 PM")
        cmbDiaSalidaComida.SelectedIndex = 0
        dtpSalidaComida.Value = CDate("1:00:00 PM")
        txtHorasMinutosDuraComida.Text = "01:00"
        txtHorasLaboralesDelDia.Text = "08:00"
        cmbAplicaTurno.SelectedIndex = 0
        cmbDiaEntradaTurno.Focus()
        ' The picker limits are recomputed last, once every default value is in place.
        ReorganizarMaxMinDTPs()
    End Sub


    Private Sub RecalculateOnEntryChanged(sender As Object, e As EventArgs) Handles dtpSalidaTurno.ValueChanged, dtpSalidaComida.ValueChanged, dtpEntradaComida.ValueChanged, dtpEntradaTurno.ValueChanged
        ' Recalculation runs only while the flag reads "NO HORARIO". During a row load the flag
        ' holds another value, so each ValueChanged raised by filling the pickers is ignored.
        If Not IsNothing(dtpEntradaTurno.AccessibleDescription) And dtpEntradaTurno.AccessibleDescription = "NO HORARIO" Then
            'Max y min de los otros DTPs...
            ReorganizarMaxMinDTPs()
            'Calcular horas...
            CalcularHoras()
        End If
    End Sub

    ''' <summary>
    ''' The results are written into txtHorasLaboralesDelDia and txtHorasMinutosDuraComida. The
    ''' string this function returns stays empty on every path.
    ''' </summary>
    Public Function CalcularHoras() As String
        Dim strHorasLaborales As String = String.Empty
        ' Pending window messages are processed before the control values are read.
        My.Application.DoEvents()
        ' Both totals start at "00:00", so the no-shift and non-positive cases leave zeros on
        ' screen.
        txtHorasLaboralesDelDia.Text = "00:00"
        txtHorasMinutosDuraComida.Text = "00:00"
        Dim hora_00_turno_a_dtp_entrada_turno As Long = 0
        Dim hora_00_comida_a_dtp_entrada_comida As Long = 0
        Dim hora_00_comida_a_dtp_salida_comida As Long = 0
        Dim nominal_hrs_del_dia As Long = 0
        ' Index 0 of cmbAplicaTurno means a shift applies. Any other index keeps both totals at
        ' "00:00".
        If cmbAplicaTurno.SelectedIndex = 0 Then
            ' Each picker is measured in seconds from 1/1/1900, and durations are differences of
            ' those counts. The date part therefore counts too, so an exit on a later date adds
            ' whole days.
            hora_00_turno_a_dtp_entrada_turno = DateDiff(DateInterval.Second, #1/1/1900#, dtpEntradaTurno.Value)
            Dim hora_00_turno_a_dtp_salida_turno_Duracion_Turno As Long = DateDiff(DateInterval.Second, #1/1/1900#, dtpSalidaTurno.Value) - hora_00_turno_a_dtp_entrada_turno 'hrs de turno 
            ' Lunch is subtracted only when the combo reads "SI", compared without regard to case.
            If cmbAplicaComida.Text.ToUpper = "SI" Then
                hora_00_comida_a_dtp_entrada_comida = DateDiff(DateInterval.Second, #1/1/1900#, dtpEntradaComida.Value)
                hora_00_comida_a_dtp_salida_comida = DateDiff(DateInterval.Second, #1/1/1900#, dtpSalidaComida.Value) - hora_00_comida_a_dtp_entrada_comida
                ' A zero or negative lunch span counts as no lunch, so it can never add hours to
                ' the day.
                If hora_00_comida_a_dtp_salida_comida > 0 Then
                    txtHorasMinutosDuraComida.Text = ConvertirSegundosEnHorasMinutosString(hora_00_comida_a_dtp_salida_comida)
                Else
                    hora_00_comida_a_dtp_salida_comida = 0
                End If
            End If
            ' Worked example: shift 07:00–16:00 is 32400 s, and lunch 12:00–13:00 is 3600 s. The
            ' result is 28800 s, which is passed to ConvertirSegundosEnHorasMinutosString.
            nominal_hrs_del_dia = hora_00_turno_a_dtp_salida_turno_Duracion_Turno - hora_00_comida_a_dtp_salida_comida
            ' A zero or negative result leaves "00:00".
            If nominal_hrs_del_dia > 0 Then txtHorasLaboralesDelDia.Text = ConvertirSegundosEnHorasMinutosString(nominal_hrs_del_dia)
        End If
        CalcularHoras = strHorasLaborales
    End Function

    ''' <summary>
    ''' Only rows whose column 1 holds "HORARIO" are added up. The hours text in column 6 of each is
    ''' converted by CalculoEnSegundos.
    ''' </summary>
    Public Sub CalcularSumaHorasLaborales()
        'Inicializar los controles...
        Me.txtSumaHorasLaborales.Text = "00:00"

        'Calcula la suma de las horas...
        Dim tempo_de_calculo_de_hrs_sum As Long = 0

        If dgvHorariosNormales.Rows.Count > 0 Then
            For i As Integer = 0 To dgvHorariosNormales.Rows.Count - 1
                If dgvHorariosNormales.Item(1, i).Value = "HORARIO" Then
                    tempo_de_calculo_de_hrs_sum += CalculoEnSegundos(dgvHorariosNormales.Item(6, i).Value.ToString.Trim)
                End If
            Next
            'Acá ya hay componentes de horas laborales que sumar...
            If tempo_de_calculo_de_hrs_sum > 0 Then
                ' The total replaces "00:00" only when it is positive.
                txtSumaHorasLaborales.Text = ConvertirSegundosEnHorasMinutosString(tempo_de_calculo_de_hrs_sum)
            End If
        End If
    End Sub

    Private Sub OnGridKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvHorariosNormales.KeyDown
        ' Ctrl+Shift+Alt shows every grid column.
        If e.Shift = True And e.Alt = True And e.Control = True Then
            VerTodasColumnasDelGrid(dgvHorariosNormales)
        End If
        ' Ctrl+Up sends focus back to the first capture combo and stops handling the key.
        If e.Control = True And e.KeyCode = Keys.Up Then
            cmbDiaEntradaTurno.Focus()
            e.Handled = True
            Exit Sub
        End If
        ' Enter is always marked handled. In "Alta" or "Modificar" mode nothing else happens;
        ' otherwise the current row is removed and the grid rebuilt.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If strModo = "Alta" Or strModo = "Modificar" Then
                Exit Sub
            Else
                ' A non-empty grid description makes OnGridCellClick ignore the CellEnter events
                ' raised while rows are removed and rebound.
                dgvHorariosNormales.AccessibleDescription = "Modificar fila del DGV"
                ' The row is removed before the table is repopulated and rebound, so the rebuilt
                ' data leaves it out.
                dgvHorariosNormales.Rows.Remove(dgvHorariosNormales.CurrentRow)
                PoblarTablaTemporalCapturada() 'recupera los datos capturados y expande el DataSet
                RelacionarTablaConDGV()        'Poblar la tabla con los datos capturados... 
                If dgvHorariosNormales.RowCount > 0 Then
                    ' The first cell is selected so CurrentRow points at a real row after the
                    ' rebind.
                    dgvHorariosNormales.CurrentCell() = dgvHorariosNormales(0, 0)
                End If
                ' Clearing the flag lets later cell entries load rows into the capture controls
                ' again.
                dgvHorariosNormales.AccessibleDescription = ""
                CalcularSumaHorasLaborales()
                'Disponer de los controles para nueva captura...
                cmbDiaEntradaTurno.Focus()
            End If
        End If
        ' Delete runs the same steps as Enter, but it is blocked in "Alta" and "Borrar" modes
        ' instead.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            If strModo = "Alta" Or strModo = "Borrar" Then
                Exit Sub
            Else
                dgvHorariosNormales.AccessibleDescription = "Modificar fila del DGV"
                dgvHorariosNormales.Rows.Remove(dgvHorariosNormales.CurrentRow)
                PoblarTablaTemporalCapturada() 'recupera los datos capturados y expande el DataSet
                RelacionarTablaConDGV()        'Poblar la tabla con los datos capturados... 
                If dgvHorariosNormales.RowCount > 0 Then
                    dgvHorariosNormales.CurrentCell() = dgvHorariosNormales(0, 0)
                End If
                dgvHorariosNormales.AccessibleDescription = ""
                CalcularSumaHorasLaborales()
                'Disponer de los controles para nueva captura...
                cmbDiaEntradaTurno.Focus()
            End If
        End If
        ' The row count is refreshed after every key, using thousands separators.
        tsslNumeroDeElementos.Text = Format(dgvHorariosNormales.RowCount, "###,###,##0")
    End Sub

    ''' <summary>
    ''' This handler is wired to CellEnter, so it also runs when the current cell moves by keyboard.
    ''' </summary>
    Private Sub OnGridCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvHorariosNormales.CellEnter

        ' The grid's text is empty except while the Enter or Delete handler rebuilds the rows. CellEnter
        ' events raised by that rebuild must not reload the capture controls.
        If dgvHorariosNormales.AccessibleDescription.Length = 0 Then
            ' The flag is switched away from "NO HORARIO" while the row loads, so the change
            ' handlers skip recalculation. Setting it back afterwards re-enables them without
            ' recomputing. The loaded totals come from the grid instead.
            dtpEntradaTurno.AccessibleDescription = "Modificar fila del DGV"
            DisponerDeCapturaParaSuModificacion()
            dtpEntradaTurno.AccessibleDescription = "NO HORARIO"
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row into the capture controls, so CurrentRow must not be Nothing. Each
    ''' picker value joins a date formatted "dd/MM/yyyy" with a time column and is converted
    ''' implicitly. The column pairs are 19/20 entry, 21/22 exit, 15/16 lunch entry and 18/23 lunch
    ''' exit.
    ''' </summary>
    Public Sub DisponerDeCapturaParaSuModificacion()
        cmbDiaEntradaTurno.Text = dgvHorariosNormales.Item(1, dgvHorariosNormales.CurrentRow.Index).Value.ToString.Trim
        dtpEntradaTurno.Value = Format(dgvHorariosNormales.Item(19, dgvHorariosNormales.CurrentRow.Index).Value, "dd/MM/yyyy") & " " & dgvHorariosNormales.Item(20, dgvHorariosNormales.CurrentRow.Index).Value
        cmbDiaSalidaTurno.Text = dgvHorariosNormales.Item(3, dgvHorariosNormales.CurrentRow.Index).Value.ToString.Trim
        dtpSalidaTurno.Value = Format(dgvHorariosNormales.Item(21, dgvHorariosNormales.CurrentRow.Index).Value, "dd/MM/yyyy") & " " & dgvHorariosNormales.Item(22, dgvHorariosNormales.CurrentRow.Index).Value
        cmbAplicaComida.Text = dgvHorariosNormales.Item(7, dgvHorariosNormales.CurrentRow.Index).Value
        cmbDiaEntradaComida.Text = dgvHorariosNormales.Item(13, dgvHorariosNormales.CurrentRow.Index).Value.ToString.Trim
        dtpEntradaComida.Value = Format(dgvHorariosNormales.Item(15, dgvHorariosNormales.CurrentRow.Index).Value, "dd/MM/yyyy") & " " & dgvHorariosNormales.Item(16, dgvHorariosNormales.CurrentRow.Index).Value
        cmbDiaSalidaComida.Text = dgvHorariosNormales.Item(17, dgvHorariosNormales.CurrentRow.Index).Value.ToString.Trim
        dtpSalidaComida.Value = Format(dgvHorariosNormales.Item(18, dgvHorariosNormales.CurrentRow.Index).Value, "dd/MM/yyyy") & " " & dgvHorariosNormales.Item(23, dgvHorariosNormales.CurrentRow.Index).Value
        txtHorasMinutosDuraComida.Text = dgvHorariosNormales.Item(14, dgvHorariosNormales.CurrentRow.Index).Value
        txtHorasLaboralesDelDia.Text = dgvHorariosNormales.Item(6, dgvHorariosNormales.CurrentRow.Index).Value
        ' Column 1 sets both the entry-day text and this choice: "HORARIO" gives index 0, anything
        ' else gives index 1.
        cmbAplicaTurno.SelectedIndex = IIf(dgvHorariosNormales.Item(1, dgvHorariosNormales.CurrentRow.Index).Value = "HORARIO", 0, 1)
        ReorganizarMaxMinDTPs()
    End Sub

    Private Sub SyncScheduleControls(sender As Object, e As EventArgs) Handles cmbDiaEntradaTurno.SelectedIndexChanged,
                                                                              cmbAplicaComida.SelectedIndexChanged,
                                                                              cmbDiaSalidaTurno.SelectedIndexChanged,
                                                                              cmbAplicaTurno.SelectedIndexChanged,
                                                                              cmbDiaSalidaComida.SelectedIndexChanged,
                                                                              cmbDiaEntradaComida.SelectedIndexChanged
        ' This runs when the combo that fired shows "SI" or is cmbAplicaComida. The lunch controls then follow
        ' cmbAplicaComida, and a "NO" there disables them.
        If sender Is cmbAplicaComida OrElse sender.Text.ToString.ToUpper = "SI" Then
            ' These tests are exact and case-sensitive, unlike the uppercased test above. Any
            ' other text leaves the lunch controls' Enabled state unchanged.
            If cmbAplicaComida.Text = "SI" Then
                cmbDiaEntradaComida.Enabled = True
                dtpEntradaComida.Enabled = True
                cmbDiaSalidaComida.Enabled = True
                dtpSalidaComida.Enabled = True
            ElseIf cmbAplicaComida.Text = "NO" Then
                cmbDiaEntradaComida.Enabled = False
                dtpEntradaComida.Enabled = False
                cmbDiaSalidaComida.Enabled = False
                dtpSalidaComida.Enabled = False
            End If
        End If

        ' When the combo that fired reads "LUNES", the exit day and both lunch days take the
        ' entry-day combo's index.
        If sender.Text.ToString.ToUpper = "LUNES" Then
            cmbDiaSalidaTurno.SelectedIndex = cmbDiaEntradaTurno.SelectedIndex
            cmbDiaEntradaComida.SelectedIndex = cmbDiaEntradaTurno.SelectedIndex
            cmbDiaSalidaComida.SelectedIndex = cmbDiaEntradaTurno.SelectedIndex
        End If

        ' The same "NO HORARIO" guard as the picker handler applies, so combo changes made during
        ' a row load do not recalculate.
        If Not IsNothing(dtpEntradaTurno.AccessibleDescription) And dtpEntradaTurno.AccessibleDescription = "NO HORARIO" Then
            'Max y min de los otros DTPs...
            ReorganizarMaxMinDTPs()
            'Calcular horas...
            CalcularHoras()
        End If
    End Sub


    Private Sub ConfirmAndReloadData(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        Dim L As Integer
        ' Any exception while reading table 0 is treated as a lost connection, and the cancel
        ' stops.
        Try
            L = CatalogTables.Tables(0).Rows.Count
        Catch ex As Exception
            MsgBox("No hay conexión con el Sistema-Tempo... Saliendo", MsgBoxStyle.Information, "Horarios")
            Exit Sub
        End Try
        ' DefaultButton2 makes "No" the default answer, so pressing Enter does not cancel.
        If MsgBox("¿Desea cancelar el proceso?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Control de Tiempos") = MsgBoxResult.Yes Then
            'Cancelar cualquier proceso...
            LimpiarCaptura()
            ' The grid's table is emptied before any reload.
            _scheduleTable.Rows.Clear()
            ' Data is reloaded only when the view has records, and txtHorario takes the first
            ' record's ID_HORARIO. Otherwise the grid stays empty.
            If _horarioView.Count > 0 Then
                PoblarTablaDelServidor() 'Siempre que se carga el DV. Verifique primero si tiene registros.
                txtHorario.Text = _horarioView.Item(0).Item("ID_HORARIO").ToString.Trim
            End If
            tsslNumeroDeElementos.Text = Format(dgvHorariosNormales.RowCount, "###,###,##0")
        End If
    End Sub

    Private Sub ShowTableFiveNotice(sender As Object, e As EventArgs) Handles tsslFechaRegistro.Click
        ' The registration date is read from row 0, item 3 of table 5. An empty table shows a
        ' notice instead.
        If CatalogTables.Tables(5).Rows.Count = 0 Then
            MsgBox("No hay datos del registro...", MsgBoxStyle.Information, "Plantilla de horarios")
            Exit Sub
        End If
        MsgBox("Fecha del registro: " & CatalogTables.Tables(5).Rows(0).Item(3).ToString.ToUpper, MsgBoxStyle.Information, "Plantilla de horarios")
    End Sub

    Private Sub ShowTableSixNotice(sender As Object, e As EventArgs) Handles tsslFechaModificacion.Click
        ' The last-modification value is read from row 0, item 12 of table 6, with the same
        ' empty-table notice.
        If CatalogTables.Tables(6).Rows.Count = 0 Then
            MsgBox("No hay datos de la última modificación del registro...", MsgBoxStyle.Information, "Plantilla de horarios")
            Exit Sub
        End If
        MsgBox("Última modificación: " & CatalogTables.Tables(6).Rows(0).Item(12).ToString.ToUpper, MsgBoxStyle.Information, "Plantilla de horarios")
    End Sub

    Private Sub OpenHelpRoute(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim R As New RutasTempoAyuda
        ' Opens the help document "FrmHorariosNormales.pdf" under the given title through
        ' RutasTempoAyuda.
        R.ruta_tempoayuda("FrmHorariosNormales.pdf", "Plantilla de horarios...")
    End Sub

    Private Sub OnExitClick(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub OnExitButtonMouseEnter(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' The image is reassigned on every mouse move over the button. MouseLeave restores the
        ' closed door.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub OnExitButtonMouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub


    'Obtener el id a partir de un SQL SERVER...
    Private Sub LoadNextIdentifier(modo As String)
        ' Only "Alta" mode queries an identifier; other modes leave lblID unchanged.
        If modo = "Alta" Then
            ' cve_horario is cast to bigint so the maximum is numeric rather than textual, and the
            ' result is cast back to int.
            Dim tmp_strSQL As String = "Select Cast(MAX(Cast(cve_horario as bigint)) as int) as ID From Horario_Cat"
            _detailsDataSet = Obtener_dsDeSQL(tmp_strSQL, "DtsHorario_Cat", "dt_registros_encontrados", True, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            If _detailsDataSet.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(_detailsDataSet.Tables(0).Rows(0).Item("ID")) Then
                ' Example: a stored maximum of 41 gives 42.
                Dim siguienteId As Integer = Convert.ToUInt32(_detailsDataSet.Tables(0).Rows(0).Item("ID")) + 1
                lblID.Text = siguienteId
            Else
                ' 1 is used when the query returns no rows or no maximum.
                lblID.Text = 1
            End If
        End If
    End Sub

End Class
End Namespace
