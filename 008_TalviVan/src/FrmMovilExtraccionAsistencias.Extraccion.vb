' Pulls attendance records from the selected terminals into the shared _recordsTable, fills in
' extra columns from lookups, and binds the result to dgvRegistros. LanzarExtraccionNoSincronizada
' then reads the same table through a ModifiedCurrent view, so it only has rows after an
' extraction has run. OnTerminalCellClick and HabilitarBotones call LimpiarVentana to empty that
' table between runs. The table, _logMessages, _lastClickedTerminal and _notFoundExtractionForm
' are form state shared by these methods.
Imports System.Runtime.InteropServices.Marshal

Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Web
Imports Microsoft.VisualBasic.FileIO
Imports System.Linq
Imports System.Data.SqlClient
Imports Tempo_API_Contpaq

Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pulls attendance for each selected terminal between _fromDate and _toDate into
    ''' _recordsTable. It then fills five added columns per record from _dataView, _terminals and
    ''' the first table of _dataSet, shows the result and writes the log.
    ''' </summary>
    Public Sub ExtraerRegistrosDesdeTerminales_ConRelacionNube()
        Dim dtRegistros As DataTable
        Dim bTodas As Boolean
        Dim terminalMatch As TerminalMatchContext = Nothing
        Dim idTerminal As String
        Dim asistencias As IList(Of CTCRegistrosTerminales)
        Dim rowContext As ExtractionRowContext = Nothing
        Dim ultimoRegistro As Integer

        Me.Cursor = Cursors.WaitCursor
        dtRegistros = New DataTable
        ' bTodas is never set True before the guard below, so that guard never skips extraction.
        bTodas = False
        _logMessages = String.Empty
        dtRegistros = Nothing
        ' Reset drops columns as well as rows. Without it, the five Columns.Add calls further down
        ' would throw on a second run because the column names would already exist.
        _recordsTable.Reset()
        dgvRegistros.DataSource = Nothing

        If Not (dgvTerminales.Rows.Count = dgvTerminales.SelectedRows.Count And bTodas) Then
            Try
                For Each fila As Object In dgvTerminales.SelectedRows
                    ' IsMatch is passed to FirstOrDefault as the predicate, so a new context
                    ' carrying this row's key is built before each lookup.
                    terminalMatch = New TerminalMatchContext(terminalMatch)
                    ' The row index is read late-bound through CallByName, and the key comes from
                    ' that row's cell in the named column.
                    terminalMatch.TerminalKey = CStr(dgvTerminales(ResourceStringLoaderTen.DecodeString(1527848726, 1905405472, 1377805716), CInt(CallByName(fila, ResourceStringLoaderTen.DecodeString(173929997, 1905405466, 1377805704), CallType.Get))).Value)
                    ' If no terminal matches, FirstOrDefault yields Nothing and reading Id throws.
                    ' The Catch below reports it, and the remaining selected terminals are not
                    ' queried.
                    idTerminal = CStr(_terminals.FirstOrDefault(AddressOf terminalMatch.IsMatch).Id)
                    ' The terminal id is converted to Integer, and both dates are formatted as
                    ' text before the API call.
                    asistencias = _attendanceFunctions.ObtenerAsistencias_TalviVan(modVariables.Api_Resources.jwtoken, CInt(idTerminal), Format(_fromDate, ResourceStringLoaderTen.DecodeString(637190102, 1905405552, 1377805732)), Format(_toDate, ResourceStringLoaderTen.DecodeString(30960795, 1905405526, 1377805732)))
                    If asistencias IsNot Nothing Then
                        dtRegistros = toDatatable_Asistencias(asistencias)
                        ' Merge adds any columns the table lacks, so the first terminal's result
                        ' gives the reset table its schema. AcceptChanges then marks all merged
                        ' rows Unchanged.
                        _recordsTable.Merge(dtRegistros, True, MissingSchemaAction.Add)
                        _recordsTable.AcceptChanges()
                        asistencias = Nothing
                    Else
                        ' A terminal that returns Nothing adds nothing to the table and only
                        ' appends a log line naming the terminal and the date range.
                        _logMessages += ResourceStringLoaderTen.DecodeString(1066162305, 1905404352, 1377805576) & dgvTerminales(ResourceStringLoaderTen.DecodeString(1710839139, 1905404214, 1377805716), CInt(CallByName(fila, ResourceStringLoaderTen.DecodeString(525708315, 1905404192, 1377805704), CallType.Get))).Value & ResourceStringLoaderTen.DecodeString(109121828, 1905404196, 1377805702) & ResourceStringLoaderTen.DecodeString(1187069041, 1905404274, 1377805740) & Format(_fromDate, ResourceStringLoaderTen.DecodeString(469581939, 1905404232, 1377805732)) & ResourceStringLoaderTen.DecodeString(110926188, 1905404234, 1377805696) & Format(_toDate, ResourceStringLoaderTen.DecodeString(1575353301, 1905404064, 1377805732))
                    End If
                    dtRegistros = Nothing
                Next

                ' The closing log text differs for one versus several selected terminals. No text
                ' is added when nothing was merged.
                If _recordsTable.Rows.Count > 0 Then
                    If dgvTerminales.SelectedRows.Count = 1 Then
                        _logMessages &= ResourceStringLoaderTen.DecodeString(86593908, 1905403948, 1377805822)
                    ElseIf dgvTerminales.SelectedRows.Count > 1 Then
                        _logMessages &= ResourceStringLoaderTen.DecodeString(698271024, 1905404924, 1377805618)
                    End If
                End If
            Catch ex As Exception
                ' After the dialog, execution continues, so rows merged before the failure are
                ' still enriched and shown.
                MsgBox(ResourceStringLoaderTen.DecodeString(1934987733, 1905404798, 1377805568) & ex.Message & ResourceStringLoaderTen.DecodeString(1796825682, 1905404786, 1377805702) & ex.StackTrace, MsgBoxStyle.Critical, ResourceStringLoaderTen.DecodeString(2029067383, 1905404770, 1377805714))
            End Try
        End If

        If _recordsTable.Rows.Count > 0 Then
            ' These columns exist only after rows arrive, because Reset removed them. Each new
            ' value starts as DBNull until the loop fills it.
            _recordsTable.Columns.Add(New DataColumn(ResourceStringLoaderTen.DecodeString(254032774, 1905404754, 1377805714), GetType(String)))
            _recordsTable.Columns.Add(New DataColumn(ResourceStringLoaderTen.DecodeString(86089680, 1905404738, 1377805714), GetType(Integer)))
            _recordsTable.Columns.Add(New DataColumn(ResourceStringLoaderTen.DecodeString(1049006482, 1905404580, 1377805728), GetType(Integer)))
            _recordsTable.Columns.Add(New DataColumn(ResourceStringLoaderTen.DecodeString(469348878, 1905404554, 1377805716), GetType(String)))
            _recordsTable.Columns.Add(New DataColumn(ResourceStringLoaderTen.DecodeString(2116780088, 1905404550, 1377805710), GetType(String)))

            ' RowIndex must point at the current record before each FirstOrDefault call, since the
            ' IsTerminalForNumber and IsTerminalForModel predicates depend on this context.
            rowContext = New ExtractionRowContext(rowContext)
            rowContext.OwnerForm = Me
            ' The bound is taken once; the loop edits rows but never adds or removes them.
            ultimoRegistro = _recordsTable.Rows.Count - 1
            rowContext.RowIndex = 0
            While rowContext.RowIndex <= ultimoRegistro
                _dataView.RowFilter = Nothing
                ' The filter text is built from a fixed prefix plus this record's field value. For
                ' example, a value of 42 yields the prefix followed by 42.
                _dataView.RowFilter = CStr(ResourceStringLoaderTen.DecodeString(1794688790, 1905404628, 1377805740) & _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(2096864314, 1905404618, 1377805700)))
                If _dataView.Count > 0 Then
                    ' Only the first matching view row is used. With no match, both target columns
                    ' stay DBNull.
                    _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(1271242164, 1905404474, 1377805714)) = _dataView(0)(ResourceStringLoaderTen.DecodeString(979856179, 1905404458, 1377805714))
                    _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(1979422103, 1905404432, 1377805716)) = _dataView(0)(ResourceStringLoaderTen.DecodeString(895987771, 1905404422, 1377805716))
                End If

                ' A record still lacking a value in this column gets a fixed default.
                If _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(742610464, 1905404534, 1377805714)) Is DBNull.Value Then
                    _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(871522724, 1905404518, 1377805714)) = ResourceStringLoaderTen.DecodeString(536055173, 1905404518, 1377805698)
                End If

                ' Every pass writes the NumeroTerminal and Modelo columns, so each row leaves the
                ' loop in Modified state. That state is what the ModifiedCurrent view in
                ' LanzarExtraccionNoSincronizada selects. This code is outside the Try, so a
                ' missing terminal makes the exception leave the method.
                _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(976954420, 1905403320, 1377805728)) = _terminals.FirstOrDefault(AddressOf rowContext.IsTerminalForNumber).NumeroTerminal
                _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(1306206232, 1905403316, 1377805710)) = _terminals.FirstOrDefault(AddressOf rowContext.IsTerminalForModel).Modelo

                ' Each record scans every row of the first table, so the cost grows with records
                ' times rows. Each match overwrites the column, so the last matching row wins.
                For Each filaEmpleado As DataRow In _dataSet.Tables(0).Rows
                    If filaEmpleado(ResourceStringLoaderTen.DecodeString(1741118901, 1905403286, 1377805728)) = _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(221700747, 1905403368, 1377805728)) Then
                        _recordsTable.Rows(rowContext.RowIndex)(ResourceStringLoaderTen.DecodeString(1437961689, 1905403352, 1377805714)) = filaEmpleado(ResourceStringLoaderTen.DecodeString(1400725409, 1905403336, 1377805714))
                    End If
                Next

                rowContext.RowIndex += 1
            End While
            ' The filter is cleared so _dataView is left unfiltered for other code.
            _dataView.RowFilter = Nothing

            If dgvTerminales.SelectedRows.Count = 1 Then
                ' With one selection, the grid shows only the current terminal's records, sorted.
                ' The table itself still holds every merged row.
                dgvRegistros.DataSource = New DataView(_recordsTable, CStr(ResourceStringLoaderTen.DecodeString(911289611, 1905403198, 1377805716) & dgvTerminales(ResourceStringLoaderTen.DecodeString(1342218345, 1905403182, 1377805714), dgvTerminales.CurrentRow.Index).Value & ResourceStringLoaderTen.DecodeString(1682203481, 1905403140, 1377805732)), ResourceStringLoaderTen.DecodeString(1270884877, 1905403238, 1377805728), DataViewRowState.CurrentRows)
                modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, dgvRegistros, ResourceStringLoaderTen.DecodeString(888355168, 1905403036, 1377805764))
                lblRegistrosDeLasTerminales.Text = CStr(ResourceStringLoaderTen.DecodeString(813676364, 1905403106, 1377805748) & dgvTerminales(ResourceStringLoaderTen.DecodeString(548969579, 1905403090, 1377805714), dgvTerminales.CurrentRow.Index).Value)
            ElseIf dgvTerminales.SelectedRows.Count > 1 Then
                ' With several selections, one fixed filter and sort apply to the whole table.
                dgvRegistros.DataSource = New DataView(_recordsTable, ResourceStringLoaderTen.DecodeString(2057024484, 1905402942, 1377805726), ResourceStringLoaderTen.DecodeString(1815423902, 1905402896, 1377805728), DataViewRowState.CurrentRows)
                modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, dgvRegistros, ResourceStringLoaderTen.DecodeString(1286330816, 1905402954, 1377805768))
                lblRegistrosDeLasTerminales.Text = ResourceStringLoaderTen.DecodeString(365863674, 1905403776, 1377805764)
            End If
            dgvRegistros.Visible = True
            ' The count covers the whole table, not the filtered view.
            tsslNumRegistrosTodasTerminales.Text = Format(_recordsTable.Rows.Count, ResourceStringLoaderTen.DecodeString(1191739377, 1905403896, 1377805706))
            dgvRegistros.Focus()
        Else
            dgvTerminales.Focus()
        End If

        ' DoEvents lets pending paint messages run before the cursor is restored and the log
        ' window opens.
        My.Application.DoEvents()
        Me.Cursor = Cursors.Default

        If dgvTerminales.SelectedRows.Count = 1 Then
            ' No log is launched when no terminal is selected.
            modZK_Funciones.LanzarBitacora(Me, _logMessages, ResourceStringLoaderTen.DecodeString(301730356, 1905403690, 1377805776))
        ElseIf dgvTerminales.SelectedRows.Count > 1 Then
            modZK_Funciones.LanzarBitacora(Me, _logMessages, ResourceStringLoaderTen.DecodeString(550722838, 1905403724, 1377805792))
        End If
    End Sub

    ''' <summary>
    ''' Shows, in a modal dialog, the records that are both Modified and match a fixed filter.
    ''' </summary>
    Public Sub LanzarExtraccionNoSincronizada()
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' An empty table skips everything except restoring the cursor.
        If _recordsTable.Rows.Count <> 0 Then
            Dim dvNoSincronizados As New DataView(_recordsTable, ResourceStringLoaderTen.DecodeString(1458492839, 1905405800, 1377805720), ResourceStringLoaderTen.DecodeString(1895657146, 1905405592, 1377805778), DataViewRowState.ModifiedCurrent)
            If dvNoSincronizados.Count <> 0 Then
                tsslNumRegistrosNoSincronizados.Text = Format(dvNoSincronizados.Count, ResourceStringLoaderTen.DecodeString(1832870003, 1905405584, 1377805706))
                ' The existing dialog form is reused unless it was never created or has been
                ' disposed.
                If _notFoundExtractionForm Is Nothing OrElse _notFoundExtractionForm.IsDisposed Then
                    _notFoundExtractionForm = New FrmZKExtraccionNoEncontrados
                Else
                    _notFoundExtractionForm.BringToFront()
                End If
                _notFoundExtractionForm.IniciarForma(dvNoSincronizados, ResourceStringLoaderTen.DecodeString(1166978697, 1905405498, 1377805784))
                ' ShowDialog blocks until the user closes the dialog; Close runs after that.
                _notFoundExtractionForm.ShowDialog()
                _notFoundExtractionForm.Close()
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Marks inactive terminals by row color. Rows are never set back to another color, so a salmon
    ''' row stays salmon.
    ''' </summary>
    Public Sub ColorearTerminales_Inactivas()
        For Each fila As DataGridViewRow In dgvTerminales.Rows
            If fila.Cells(ResourceStringLoaderTen.DecodeString(1043219227, 1905405706, 1377805710)).Value = ResourceStringLoaderTen.DecodeString(978472057, 1905405710, 1377805702) Then
                fila.DefaultCellStyle.BackColor = Color.Salmon
            End If
        Next
    End Sub

    Private Sub OnTerminalCellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' The window is cleared only when AccessibleDescription is set, differs from one given
        ' value, and the clicked terminal's key differs from _lastClickedTerminal. Clicking the same terminal
        ' again keeps its results.
        If dgvTerminales.AccessibleDescription <> Nothing And dgvTerminales.AccessibleDescription <> ResourceStringLoaderTen.DecodeString(214337052, 1905405922, 1377805716) AndAlso _lastClickedTerminal <> dgvTerminales(ResourceStringLoaderTen.DecodeString(55387213, 1905405906, 1377805714), dgvTerminales.CurrentRow.Index).Value Then
            ' Storing the key here is what makes a second click on the same terminal keep its
            ' results.
            _lastClickedTerminal = CInt(dgvTerminales(ResourceStringLoaderTen.DecodeString(856852145, 1905405890, 1377805714), dgvTerminales.CurrentRow.Index).Value)
            LimpiarVentana()
        End If

        ' The status label follows the clicked row's status cell: green for one value, red for
        ' anything else.
        If dgvTerminales.CurrentRow.Cells(ResourceStringLoaderTen.DecodeString(1877098194, 1905405758, 1377805710)).Value = ResourceStringLoaderTen.DecodeString(1605492100, 1905405746, 1377805702) Then
            ToolStripStatusLabel_ActivoInactivo.Text = ResourceStringLoaderTen.DecodeString(1430371419, 1905405742, 1377805710)
            ToolStripStatusLabel_ActivoInactivo.ForeColor = Color.Green
        Else
            ToolStripStatusLabel_ActivoInactivo.Text = ResourceStringLoaderTen.DecodeString(1192713933, 1905405726, 1377805714)
            ToolStripStatusLabel_ActivoInactivo.ForeColor = Color.Red
        End If
        ' Recoloring runs on every click, whatever the branch above did.
        ColorearTerminales_Inactivas()
    End Sub

    ''' <summary>
    ''' Rows.Clear keeps the columns, unlike the Reset done at the start of extraction.
    ''' </summary>
    Public Sub LimpiarVentana()
        _recordsTable.Rows.Clear()
        dgvRegistros.DataSource = Nothing
        tsslNumRegistrosTodasTerminales.Text = ResourceStringLoaderTen.DecodeString(361854064, 1905404992, 1377805696)
        tsslNumRegistrosNoSincronizados.Text = ResourceStringLoaderTen.DecodeString(1204562274, 1905404994, 1377805696)
        lblRegistrosDeLasTerminales.Text = ResourceStringLoaderTen.DecodeString(1736709738, 1905405948, 1377805768)
    End Sub

    ''' <summary>
    ''' Switches toolbar and grid state by action key. A key that matches no Case changes nothing.
    ''' </summary>
    Public Sub HabilitarBotones(pAccion As String)
        Select Case pAccion
            Case ResourceStringLoaderTen.DecodeString(852577350, 1905405028, 1377805726)
                ' In both branches the terminal grid stays enabled; only the extract and
                ' select-all buttons depend on having terminals.
                If dgvTerminales.Rows.Count > 0 Then
                    tsbSeleccionarTodas.Enabled = True
                    tsbExtraer.Enabled = True
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                    dgvTerminales.Enabled = True
                Else
                    tsbSeleccionarTodas.Enabled = False
                    tsbExtraer.Enabled = False
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                    dgvTerminales.Enabled = True
                End If
                ' This action always empties the record table and labels, whatever the terminal
                ' count.
                LimpiarVentana()
                dgvTerminales.Focus()
            Case ResourceStringLoaderTen.DecodeString(13803916, 1905405010, 1377805708)
                ' With records loaded, terminal selection is locked and only saving or going back
                ' is offered. With no records, the form returns to the terminal-picking state.
                If dgvRegistros.Rows.Count > 0 Then
                    tsbSeleccionarTodas.Enabled = False
                    tsbExtraer.Enabled = False
                    tsbGrabar.Enabled = True
                    tsbVolver.Enabled = True
                    dgvTerminales.Enabled = False
                    dgvRegistros.Focus()
                Else
                    tsbSeleccionarTodas.Enabled = True
                    tsbExtraer.Enabled = True
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                    dgvTerminales.Enabled = True
                    dgvTerminales.Focus()
                End If
            ' Everything except tsbVolver is disabled, so going back is the only toolbar action
            ' left.
            Case ResourceStringLoaderTen.DecodeString(510203354, 1905405006, 1377805710)
                tsbSeleccionarTodas.Enabled = False
                tsbExtraer.Enabled = False
                tsbGrabar.Enabled = False
                tsbVolver.Enabled = True
                dgvTerminales.Enabled = False
                dgvRegistros.Focus()
        End Select
    End Sub

End Class
End Namespace
