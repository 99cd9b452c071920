' Handles filtering and incidence keys on the incidences screen. It turns dd/MM/yyyy strings into
' Spanish weekday names, opens the employee filter dialog from several labels and a toolbar
' button, and reacts to F2, Insert and Delete on the main and summary grids. The selected-filter
' label texts hold the filter state: LanzarFiltro sends them to the filter form and copies them
' back once the modal dialog closes. Insert and Delete call ActivarInactivarIncidencias with "A"
' or "I", then recount rows with STATUS 'A' in table 3 of _incidenceData for the status bar.
' Entering a summary row refreshes LblStatusIncidencia from that row's flag columns.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the upper-case Spanish weekday name for a string laid out as dd/MM/yyyy: characters
    ''' 0-1 are the day, 3-4 the month and 6-9 the year. There is no guard, so a shorter string,
    ''' non-digit parts or an impossible date make Substring, Convert.ToInt32 or the Date
    ''' constructor throw.
    ''' </summary>
    Function ObtenerSoloDiaAlfabetico(pColumna As String) As String

        ' DayOfWeek.ToString gives the English enum name whatever the culture, which is why the
        ' Select below matches English names and maps them to Spanish.
        My.Application.ChangeCulture("es")

        Dim strResultado As String = String.Empty
        Dim strDiaAlfabetico As String = String.Empty

        Select Case New Date(Convert.ToInt32(pColumna.Substring(6, 4)), Convert.ToInt32(pColumna.Substring(3, 2)), Convert.ToInt32(pColumna.Substring(0, 2))).DayOfWeek.ToString.ToUpper
            Case "MONDAY" : strDiaAlfabetico = "Lunes"
            Case "TUESDAY" : strDiaAlfabetico = "Martes"
            Case "WEDNESDAY" : strDiaAlfabetico = "Miércoles"
            Case "THURSDAY" : strDiaAlfabetico = "Jueves"
            Case "FRIDAY" : strDiaAlfabetico = "Viernes"
            Case "SATURDAY" : strDiaAlfabetico = "Sábado"
            Case "SUNDAY" : strDiaAlfabetico = "Domingo"
        End Select

        ' Upper-casing keeps the accents, so a Wednesday gives "MIÉRCOLES" and a Saturday gives
        ' "SÁBADO".
        strResultado = strDiaAlfabetico.ToUpper.Trim

        Return strResultado
    End Function

    ''' <summary>
    ''' Uses the same weekday lookup as ObtenerSoloDiaAlfabetico, then appends the date. The result
    ''' is the day name, a space, "DEL", and then the ten-character date directly after "DEL", as in
    ''' "JUEVES DEL" followed by the date.
    ''' </summary>
    Function ObtenerDiaAlfabetico(pColumna As String) As String

        My.Application.ChangeCulture("es")

        Dim strResultado As String = String.Empty
        Dim strDiaAlfabetico As String = String.Empty

        Select Case New Date(Convert.ToInt32(pColumna.Substring(6, 4)), Convert.ToInt32(pColumna.Substring(3, 2)), Convert.ToInt32(pColumna.Substring(0, 2))).DayOfWeek.ToString.ToUpper
            Case "MONDAY" : strDiaAlfabetico = "Lunes"
            Case "TUESDAY" : strDiaAlfabetico = "Martes"
            Case "WEDNESDAY" : strDiaAlfabetico = "Miércoles"
            Case "THURSDAY" : strDiaAlfabetico = "Jueves"
            Case "FRIDAY" : strDiaAlfabetico = "Viernes"
            Case "SATURDAY" : strDiaAlfabetico = "Sábado"
            Case "SUNDAY" : strDiaAlfabetico = "Domingo"
        End Select

        ' In a custom format, "/" is replaced by the current culture's date separator, so the
        ' culture set above decides it.
        strResultado = strDiaAlfabetico.ToUpper.Trim & " " & "DEL" & Format(New DateTime(Convert.ToInt32(pColumna.Substring(6, 4)), Convert.ToInt32(pColumna.Substring(3, 2)), Convert.ToInt32(pColumna.Substring(0, 2))), "dd/MM/yyyy").ToUpper

        Return strResultado
    End Function


    ''' <summary>
    ''' Each click handler opens the same filter dialog through LanzarFiltro and passes the field
    ''' name the dialog should focus first.
    ''' </summary>
    Private Sub OnFilterAreaRequested(sender As System.Object, e As System.EventArgs) Handles tsbFiltro.Click
        LanzarFiltro("TOLERANCIAENTRADAPRIMERDESCANSO")
    End Sub

    Private Sub OnFilterCenterRequested(sender As Object, e As System.EventArgs) Handles LblPuestoSeleccionado.Click
        LanzarFiltro("PUESTODELPERSONAL")
    End Sub

    Private Sub OnFilterPositionRequested(sender As Object, e As System.EventArgs) Handles LblDepartamentoSeleccionado.Click
        LanzarFiltro("DEPARTAMENTODELPERSONAL")
    End Sub

    Private Sub OnFilterStatusRequested(sender As System.Object, e As System.EventArgs) Handles LblTiposDeHorarioSeleccionado.Click
        LanzarFiltro("TIPOSDEHORARIO")
    End Sub

    Private Sub OnFilterScheduleRequested(sender As System.Object, e As System.EventArgs) Handles LblHorarioSeleccionado.Click
        LanzarFiltro("HORARIO")
    End Sub

    Private Sub OnFilterEmployeeTypeRequested(sender As Object, e As System.EventArgs) Handles LblTipoEmpleadoSeleccionado.Click
        LanzarFiltro("ESEMPLEADOSINDICAL")
    End Sub

    Private Sub OnFilterDepartmentRequested(sender As Object, e As System.EventArgs) Handles LblEstadoSeleccionado.Click
        LanzarFiltro("ESTADO")
    End Sub

    Private Sub OnFilterStateRequested(sender As Object, e As System.EventArgs) Handles LblCentroCostos.Click
        LanzarFiltro("CENTRODECOSTOS")
    End Sub

    Private Sub OnFilterTimeTypesRequested(sender As Object, e As System.EventArgs) Handles LblArea.Click
        LanzarFiltro("AREA")
    End Sub

    ''' <summary>
    ''' Copies every selected-filter label into the filter form and shows it modally. It then writes
    ''' the possibly changed values back to the labels, and rebuilds or refocuses the grid only when
    ''' the dialog returned a filter.
    ''' </summary>
    Sub LanzarFiltro(ByVal pCampoDelFoco As String)
        Cursor = Cursors.WaitCursor
        ' DoEvents lets the wait cursor paint before the form is built.
        My.Application.DoEvents()

        ' The form is disposed at the end of this method, so a later call finds IsDisposed true
        ' and creates a new instance.
        If _employeeFilterForm Is Nothing OrElse _employeeFilterForm.IsDisposed Then
            _employeeFilterForm = New FrmFiltraEmpleados
        Else
            _employeeFilterForm.BringToFront()
        End If
        ' The label texts are the only filter state passed in, so the dialog starts from the
        ' current selections.
        _employeeFilterForm.strCampoDelFoco = pCampoDelFoco
        _employeeFilterForm.strTipoPeriodo = "INCIDENCIAS"
        _employeeFilterForm.strArea = LblArea.Text
        _employeeFilterForm.strCentroCosto = LblCentroCostos.Text
        _employeeFilterForm.strDepartamento = LblDepartamentoSeleccionado.Text
        _employeeFilterForm.strPuesto = LblPuestoSeleccionado.Text
        _employeeFilterForm.strTipoEmpleado = LblTipoEmpleadoSeleccionado.Text
        _employeeFilterForm.strTiposDeHorario = LblTiposDeHorarioSeleccionado.Text
        _employeeFilterForm.strHorario = LblHorarioSeleccionado.Text
        _employeeFilterForm.strEstado = LblEstadoSeleccionado.Text

        _employeeFilterForm.IniciarForma()
        ' ShowDialog blocks until the user closes the dialog, so the read-back below always sees
        ' the final choices.
        _employeeFilterForm.ShowDialog()
        LblArea.Text = _employeeFilterForm.strArea
        LblCentroCostos.Text = _employeeFilterForm.strCentroCosto
        LblDepartamentoSeleccionado.Text = _employeeFilterForm.strDepartamento
        LblPuestoSeleccionado.Text = _employeeFilterForm.strPuesto
        LblTipoEmpleadoSeleccionado.Text = _employeeFilterForm.strTipoEmpleado
        LblTiposDeHorarioSeleccionado.Text = _employeeFilterForm.strTiposDeHorario
        LblHorarioSeleccionado.Text = _employeeFilterForm.strHorario
        LblEstadoSeleccionado.Text = _employeeFilterForm.strEstado
        ' With an empty strFiltro, the labels are still updated but the grid is neither rebuilt
        ' nor refocused.
        If _employeeFilterForm.strFiltro.Length <> 0 Then
            ' The grid is rebuilt only when _boolFlag2 is set, while the first-row focus runs
            ' whenever rows exist.
            If _boolFlag2 Then
                DesplegarLeyenda_ExtrayendoInformacion()

                CrearEstructuraDeInterfaz("")
            End If

            If dgvInterfaz.RowCount > 0 Then
                EnfocarEnPrimerLinea()
            End If
        End If

        _employeeFilterForm.Dispose()

        Cursor = Cursors.Default
    End Sub

    Private Sub OnGridKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvInterfaz.KeyDown
        'Esta rutina está en varios lados

        If e.KeyCode = Windows.Forms.Keys.F2 Then
            'Variable para navegación de Hipervinculos:
            _focusState = 4

            ' _cellEditingEnabled allows F2, and _canInsertDeleteIncidences allows Insert and Delete. Without them only a
            ' message is shown.
            If _cellEditingEnabled Then
                ' The current cell's text decides whether the summary grid's incidences are
                ' reactivated, and an empty cell skips that step.
                _incidenciasList = dgvInterfaz.CurrentCell.Value.ToString

                If _incidenciasList.Length > 0 Then
                    dgvIncidenciasSegunEventos.Focus()
                    dgvIncidenciasSegunEventos.SelectAll()
                    ActivarInactivarIncidencias("A")
                    ' Compute counts the rows whose STATUS is 'A' and gives 0 when none match, and
                    ' the object result is shown as the status text.
                    tsslNumeroDeIncidenciasAplicadas.Text = _incidenceData.Tables(3).Compute("COUNT(CLAVEEVENTO)", "STATUS = 'A'")
                    dgvInterfaz.Focus()

                End If
                ' Columns 0 to 2 stay read-only. For higher columns, BeginEdit(False) starts
                ' editing without selecting the cell's contents.
                If dgvInterfaz.CurrentCell.ColumnIndex > 2 Then
                    dgvInterfaz.ReadOnly = False
                    dgvInterfaz.BeginEdit(False)
                End If
            Else
                MsgBox("Tu Usuario no tiene Acceso a Esta Forma.", MsgBoxStyle.Information, Titulo)
            End If


        End If
        ' Insert selects every summary row and marks it active. If the current column is a day
        ' column, it also colours the cell when that date is a Sunday.
        If e.KeyCode = Windows.Forms.Keys.Insert Then
            If _canInsertDeleteIncidences Then
                dgvIncidenciasSegunEventos.Focus()
                dgvIncidenciasSegunEventos.SelectAll()
                ActivarInactivarIncidencias("A")
                ' The date is the text after the first newline in the column name. For a name
                ' "LUN" plus CRLF plus the date, InStr returns 4 (1-based, at the CR), and
                ' Substring(5) skips CR and LF to start at the date.
                If dgvInterfaz.CurrentCell.ColumnIndex > 2 Then
                    'CAMBIAR EL COLOR DEL DOMINGO
                    Dim strDesplegar As String = dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, Environment.NewLine) + 1)
                    ' DayOfWeek 0 is Sunday, and only that case turns the cell text green.
                    Select Case New Date(Convert.ToInt32(strDesplegar.Substring(6, 4)), Convert.ToInt32(strDesplegar.Substring(3, 2)), Convert.ToInt32(strDesplegar.Substring(0, 2))).DayOfWeek
                        Case 0
                            dgvInterfaz.Item(dgvInterfaz.CurrentCell.ColumnIndex, dgvInterfaz.CurrentCell.RowIndex).Style.ForeColor = Color.Green
                    End Select
                End If
                tsslNumeroDeIncidenciasAplicadas.Text = _incidenceData.Tables(3).Compute("COUNT(CLAVEEVENTO)", "STATUS = 'A'")
                dgvInterfaz.Focus()
            Else
                MsgBox("Tu Usuario no tiene Acceso a Esta Forma.", MsgBoxStyle.Information, Titulo)
            End If

        ElseIf e.KeyCode = Windows.Forms.Keys.Delete Then
            ' Delete marks every summary row inactive with "I" and refreshes the active count.
            ' Unlike Insert, it makes no colour change.
            If _canInsertDeleteIncidences Then
                dgvIncidenciasSegunEventos.Focus()
                dgvIncidenciasSegunEventos.SelectAll()
                ActivarInactivarIncidencias("I")
                tsslNumeroDeIncidenciasAplicadas.Text = _incidenceData.Tables(3).Compute("COUNT(CLAVEEVENTO)", "STATUS = 'A'")
                dgvInterfaz.Focus()
            Else
                MsgBox("Tu Usuario no tiene Acceso a Esta Forma.", MsgBoxStyle.Information, Titulo)
            End If

        End If
        ' This is true when Shift, Alt and Control are all held, with any key, and it runs in
        ' addition to the F2, Insert and Delete handling above.
        If (e.Shift And e.Alt) And e.Control Then
            VerTodasColumnasDelGrid(dgvInterfaz)
        End If
    End Sub

    Private Sub OnSummaryCellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIncidenciasSegunEventos.CellEnter
        ' Any non-empty AccessibleDescription suppresses this handler, and it also needs an
        ' enabled grid with rows.
        If dgvIncidenciasSegunEventos.AccessibleDescription = "" AndAlso (dgvIncidenciasSegunEventos.Enabled And dgvIncidenciasSegunEventos.RowCount > 0) Then
            dgvIncidenciasSegunEventos.Focus()
            ' The row's "Dia" value must be in dd/MM/yyyy form, because ObtenerDiaAlfabetico
            ' slices it by position.
            tsslMensaje.Text = "" & ObtenerDiaAlfabetico(CStr(dgvIncidenciasSegunEventos.Item("Dia", dgvIncidenciasSegunEventos.CurrentRow.Index).Value))
        End If
    End Sub

    Private Sub OnSummaryDoubleClick(sender As Object, e As System.EventArgs) Handles dgvIncidenciasSegunEventos.DoubleClick
        If dgvIncidenciasSegunEventos.RowCount > 0 Then
            LanzarObservaciones()
        End If
    End Sub

    Private Sub OnSummaryKeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvIncidenciasSegunEventos.KeyDown
        ' Unlike the main grid's handler, this does not refocus or select all summary rows, so
        ' ActivarInactivarIncidencias works on whatever the summary grid already has selected.
        If e.KeyCode = Windows.Forms.Keys.Insert Then
            If _canInsertDeleteIncidences Then
                ActivarInactivarIncidencias("A")

                'CAMBIAR EL COLOR DEL DOMINGO
                If dgvInterfaz.CurrentCell.ColumnIndex > 2 Then
                    ' The Sunday check still reads the main grid's current column and cell, not
                    ' the summary grid's.
                    Dim strDesplegar As String = dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, Environment.NewLine) + 1)
                    Select Case New Date(Convert.ToInt32(strDesplegar.Substring(6, 4)), Convert.ToInt32(strDesplegar.Substring(3, 2)), Convert.ToInt32(strDesplegar.Substring(0, 2))).DayOfWeek
                        Case 0
                            dgvInterfaz.Item(dgvInterfaz.CurrentCell.ColumnIndex, dgvInterfaz.CurrentCell.RowIndex).Style.ForeColor = Color.Green
                    End Select
                End If
                tsslNumeroDeIncidenciasAplicadas.Text = _incidenceData.Tables(3).Compute("COUNT(CLAVEEVENTO)", "STATUS = 'A'")
            Else
                MsgBox("Tu Usuario no tiene Acceso a Esta Forma.", MsgBoxStyle.Information, Titulo)
            End If
        ElseIf e.KeyCode = Windows.Forms.Keys.Delete Then
            If _canInsertDeleteIncidences Then
                ActivarInactivarIncidencias("I")
                tsslNumeroDeIncidenciasAplicadas.Text = _incidenceData.Tables(3).Compute("COUNT(CLAVEEVENTO)", "STATUS = 'A'")
            Else
                MsgBox("Tu Usuario no tiene Acceso a Esta Forma.", MsgBoxStyle.Information, Titulo)
            End If
        End If
        If (e.Shift And e.Alt) And e.Control Then
            VerTodasColumnasDelGrid(dgvIncidenciasSegunEventos)
        End If
    End Sub

    ''' <summary>
    ''' The row index comes from the event arguments instead of CurrentRow, because during RowEnter
    ''' the current row can still be the one being left.
    ''' </summary>
    Private Sub OnGridCellStatusUpdate(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIncidenciasSegunEventos.RowEnter
        StatusIncidencias(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Builds the status label for one summary row in three steps: font from _generationMode, base
    ''' text and colour from DIASTRABAJADOS, then a colour override and a suffix from the boolean
    ''' columns.
    ''' </summary>
    Sub StatusIncidencias(pRow As Integer)
        ' Modes other than "A" and "T" leave the previous font unchanged.
        If _generationMode = "A" Then
            LblStatusIncidencia.Font = New Font(FontFamily.GenericSansSerif, 8.25, FontStyle.Regular)
        ElseIf _generationMode = "T" Then
            LblStatusIncidencia.Font = New Font(FontFamily.GenericSansSerif, 8.25, FontStyle.Bold)
        End If

        If dgvIncidenciasSegunEventos.Item("DIASTRABAJADOS", pRow).Value = "-2" Then
            LblStatusIncidencia.ForeColor = Color.Black
            LblStatusIncidencia.Text = "BAJA"
        ElseIf dgvIncidenciasSegunEventos.Item("DIASTRABAJADOS", pRow).Value = "-3" Then
            LblStatusIncidencia.ForeColor = Color.Red
            LblStatusIncidencia.Text = "BAJA IMSS"
        Else
            ' Here the fore colour is not reset, so it keeps whatever an earlier row or step set.
            LblStatusIncidencia.Text = ""
        End If
        ' These colours override the black or red set above, and the absence flags are checked
        ' before the lateness flags.
        If dgvIncidenciasSegunEventos.Item("INCIDENCIAFALTOAJUSTADO", pRow).Value = True Or dgvIncidenciasSegunEventos.Item("INCIDENCIAFALTOINJUACTUALIZADO", pRow).Value = True Then
            LblStatusIncidencia.ForeColor = Color.FromArgb(200, 150, 0)
        ElseIf dgvIncidenciasSegunEventos.Item("INCIDENCIALATENAJUSTADO", pRow).Value = True Or dgvIncidenciasSegunEventos.Item("INCIDENCIARETARDOSACTUALIZADO", pRow).Value = True Then
            LblStatusIncidencia.ForeColor = Color.FromArgb(240, 117, 9)
        End If
        ' A suffix is always appended. For example, DIASTRABAJADOS "-2" with INCAPACIDAD False
        ' gives "BAJA NO CAPTURADA", and an ordinary row gives " NO CAPTURADA" with a leading
        ' space.
        If dgvIncidenciasSegunEventos.Item("INCAPACIDAD", pRow).Value = True Then
            LblStatusIncidencia.Text &= " INCAPACIDAD EN PROCESO"
        Else
            LblStatusIncidencia.Text &= " NO CAPTURADA"
        End If
    End Sub

End Class
End Namespace
