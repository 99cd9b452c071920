' Builds the employee-by-day grid for the incidence form from the tables in _incidenceData, then
' fills its day cells. Rows of table 0 are collapsed to one grid row per id, with one column per
' day between LblDesde and LblHasta. Each day cell is then either generated through
' GenerarIncidenciaPorDia or filled from table 3 through DesplegarIncidenciasDelSELECT, depending
' on the mode, the delete flag and whether table 3 already holds rows. In some modes, period-level
' incidences are generated and two stored procedures run per employee. The method relies on form
' fields shared with those helpers (_currentEmployeeId, _generationMode, _dayOffset and the log
' strings) and resets several of them before it returns.
Imports System.Data.SqlClient

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds dgvInterfaz from scratch on each call. The incidence count taken after the optional
    ''' purge of table 3 is compared with pModo to choose, per day cell, between generating
    ''' incidences and showing the existing ones. When pModo is omitted, it only takes part in the
    ''' comparisons.
    ''' </summary>
    Public Sub AgregarColumnas(Optional ByVal pModo As String = "")
        TimeEntryTable.Rows.Clear()
        ' The purge runs only when pModo matches this text and _deletePeriodBeforeAdding is set.
        ' And does not short-circuit, so both sides are always evaluated.
        If pModo = EncodedTextResourceReader.ReadEncodedText(1563981729, 714886982, 1440139475) And _deletePeriodBeforeAdding Then
            Dim indice As Integer = 0
            For contador As Integer = 0 To _incidenceData.Tables(3).Rows.Count - 1
                If _incidenceData.Tables(3).Rows(indice)(EncodedTextResourceReader.ReadEncodedText(297795316, 714887000, 1440139481)).ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(579322950, 714887078, 1440139461) Then
                    ' AcceptChanges right after Delete removes the row from the collection, so the
                    ' rows after it shift down by one.
                    _incidenceData.Tables(3).Rows(indice).Delete()
                    _incidenceData.AcceptChanges()
                    ' Stepping the index back cancels the increment below, so the row that moved
                    ' into this position is tested next instead of being skipped. For example,
                    ' deleting row 2 makes the old row 3 the new row 2, and indice stays at 2.
                    indice -= 1
                End If
                indice += 1
            Next
        End If

        Dim incidenciasDesplegadas As Boolean = False
        ' The count is captured after the purge and before any generation. Every later branch
        ' choice uses this snapshot, not the live count.
        Dim totalIncidencias As Integer = _incidenceData.Tables(3).Rows.Count
        dgvIncidenciasSegunEventos.AccessibleDescription = EncodedTextResourceReader.ReadEncodedText(1002525260, 714887088, 1440139473)
        dgvIncidenciasSegunEventos.DataSource = _incidenceData.Tables(3)
        dgvIncidenciasSegunEventos.AccessibleDescription = EncodedTextResourceReader.ReadEncodedText(1909669051, 714887088, 1440139463)
        ' Compute aggregates table 3 under a filter expression, and CStr turns the result into the
        ' status label text.
        tsslNumeroDeIncidenciasAplicadas.Text = CStr(_incidenceData.Tables(3).Compute(EncodedTextResourceReader.ReadEncodedText(1573716714, 714887146, 1440139505), EncodedTextResourceReader.ReadEncodedText(1782536361, 714887116, 1440139481)))
        ' The old binding and rows are cleared before the new table is bound, so nothing from a
        ' previous call remains in the grid.
        dgvInterfaz.DataSource = Nothing
        dgvInterfaz.Rows.Clear()

        Dim tabla As New DataTable()
        tabla.Columns.Clear()
        ' These nine fixed columns must keep the same names that the row-filling code below and
        ' the later cell reads by name use. A mismatch would throw at run time.
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(2003804489, 714887120, 1440139467), GetType(String)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(978910286, 714886180, 1440139467), GetType(String)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(2034058504, 714886190, 1440139457), GetType(Integer)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(801209640, 714886156, 1440139493), GetType(Integer)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1168261248, 714886252, 1440139495), GetType(Integer)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1939221580, 714886210, 1440139485), GetType(String)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1452676499, 714886304, 1440139493), GetType(Integer)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1306652447, 714886324, 1440139467), GetType(String)))
        tabla.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(455496476, 714886272, 1440139475), GetType(String)))

        ' Both ends are inclusive. A range whose DateDiff is 2 gives numeroDeDias = 3, so three
        ' day columns are added.
        Dim numeroDeDias As Long = 1 + DateDiff(DateInterval.Day, CDate(LblDesde.Text), CDate(LblHasta.Text))
        Dim fecha As Date = CDate(LblDesde.Text)
        For dia As Integer = 0 To CInt(numeroDeDias - 1)
            ' Each day column header has two lines: the date in one format, upper-cased, then a
            ' newline, then the same date in a second format.
            tabla.Columns.Add(New DataColumn(Format(fecha, EncodedTextResourceReader.ReadEncodedText(1052922028, 714886280, 1440139471)).ToUpper() & Environment.NewLine & Format(fecha, EncodedTextResourceReader.ReadEncodedText(1537322566, 714886372, 1440139475)), GetType(String)))
            fecha = DateAdd(DateInterval.Day, 1, fecha)
        Next

        tabla.Rows.Clear()
        Dim incluir As Boolean = True
        Dim idActual As Integer = -1
        ' The counter is an Integer, so it covers every row count a DataTable can hold.
        ' An empty table gives an upper bound of -1, so the loop makes no pass.
        For indiceFila As Integer = 0 To _incidenceData.Tables(0).Rows.Count - 1
            ' A new grid row starts only when the id differs from the previous row's id. Rows
            ' sharing an id must therefore be adjacent to be merged, and only the first row of
            ' each run supplies the values. idActual starts at -1 so the first row always starts a
            ' group.
            If idActual <> _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(106452351, 714886348, 1440139503)) Then
                idActual = CInt(_incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(1811017005, 714886452, 1440139503)))
                incluir = True
                ' A group is dropped when this column equals the given text and the Compute over
                ' table 1, filtered by the current row's id, gives 0. The value is converted with
                ' CInt, so a non-numeric result would throw.
                If _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(952007210, 714886456, 1440139467)) = EncodedTextResourceReader.ReadEncodedText(1993496326, 714886404, 1440139459) AndAlso CInt(_incidenceData.Tables(1).Compute(EncodedTextResourceReader.ReadEncodedText(508230592, 714886526, 1440139505), CStr(EncodedTextResourceReader.ReadEncodedText(1583711768, 714886560, 1440139497) & _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(732230985, 714886536, 1440139503))))) = 0 Then
                    incluir = False
                End If
                If incluir Then
                    Dim nuevaFila As DataRow = tabla.NewRow()
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(500129422, 714886556, 1440139467)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(1542238486, 714886624, 1440139467)).ToString().ToUpper()
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(1166901453, 714886644, 1440139467)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(680145071, 714886648, 1440139467)).ToString().ToUpper()
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(219319594, 714886594, 1440139457)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(786903773, 714885674, 1440139503))
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(2122383213, 714885640, 1440139493)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(1213571723, 714885736, 1440139495))
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(57079656, 714885704, 1440139495)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(1491498384, 714885800, 1440139495))
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(76676928, 714885774, 1440139485)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(1276363320, 714885860, 1440139485))
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(711236829, 714885826, 1440139493)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(374606722, 714885920, 1440139493))
                    nuevaFila(EncodedTextResourceReader.ReadEncodedText(1848349124, 714885940, 1440139467)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(282467915, 714885944, 1440139467))
                    ' The ninth column is filled only when PerteneceANorrivo is 1. Otherwise that
                    ' cell stays DBNull.
                    If modVariables.gl_Ad.PerteneceANorrivo = 1 Then
                        nuevaFila(EncodedTextResourceReader.ReadEncodedText(384020478, 714885908, 1440139475)) = _incidenceData.Tables(0).Rows(indiceFila)(EncodedTextResourceReader.ReadEncodedText(1710477413, 714885984, 1440139475))
                    End If
                    tabla.Rows.Add(nuevaFila)
                End If
            End If
        Next

        Dim origenDeDatos As New BindingSource()
        origenDeDatos.DataSource = tabla
        ' The grid is hidden while it is bound and every day cell is filled. It is shown again
        ' only near the end, after the period work.
        Me.Cursor = Cursors.WaitCursor
        dgvInterfaz.Visible = False
        dgvInterfaz.DataSource = origenDeDatos
        ' RowCount is read after binding, so it reflects the number of id groups that were kept.
        tsslNumeroDeEmpleados.Text = Format(dgvInterfaz.RowCount, EncodedTextResourceReader.ReadEncodedText(1731654935, 714886004, 1440139467))
        modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, dgvInterfaz, EncodedTextResourceReader.ReadEncodedText(969167283, 714885956, 1440139479))

        ' colorFila acts as a toggle that alternates White and Lavender backgrounds row by row.
        ' The text it starts with decides which color the first row gets.
        Dim colorFila As String = EncodedTextResourceReader.ReadEncodedText(530846248, 714885952, 1440139459)
        For Each filaEmpleado As DataGridViewRow In dgvInterfaz.Rows
            ' Reset at the start of each employee row, alongside _lastResult at the end of the
            ' row.
            _intValue3 = 0
            ' Rows whose cell in this column equals the given text also get red foreground text,
            ' on top of the alternating background.
            If dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(19069921, 714885972, 1440139467), filaEmpleado.Index).Value = EncodedTextResourceReader.ReadEncodedText(741547341, 714885968, 1440139459) Then
                dgvInterfaz.Rows(filaEmpleado.Index).DefaultCellStyle.ForeColor = Color.Red
            End If
            If colorFila = EncodedTextResourceReader.ReadEncodedText(1599982514, 714885980, 1440139459) Then
                dgvInterfaz.Rows(filaEmpleado.Index).DefaultCellStyle.BackColor = Color.White
                colorFila = EncodedTextResourceReader.ReadEncodedText(609078913, 714885976, 1440139459)
            Else
                dgvInterfaz.Rows(filaEmpleado.Index).DefaultCellStyle.BackColor = Color.Lavender
                colorFila = EncodedTextResourceReader.ReadEncodedText(1154492983, 714886052, 1440139459)
            End If
            For Each columna As Object In dgvInterfaz.Columns
                ' The column property is read late-bound through CallByName. Only columns whose
                ' value reaches _firstColumnIndex are processed, which is the same threshold used
                ' for auto-sizing below.
                If CallByName(columna, EncodedTextResourceReader.ReadEncodedText(1268712193, 714886058, 1440139469), CallType.Get) >= _firstColumnIndex Then
                    ' There are three branches. First, a match on this mode with the delete flag
                    ' off and existing incidences generates new ones. Second, the other mode, or
                    ' an empty table 3, also generates. Third, any remaining case with existing
                    ' incidences only displays them.
                    If pModo = EncodedTextResourceReader.ReadEncodedText(575420878, 714886022, 1440139475) And Not _deletePeriodBeforeAdding And totalIncidencias > 0 Then
                        ' _currentEmployeeId is set before each call, which is how the employee is
                        ' passed alongside the column and row indexes.
                        _currentEmployeeId = CStr(filaEmpleado.Cells(EncodedTextResourceReader.ReadEncodedText(38002312, 714886026, 1440139467)).Value)
                        GenerarIncidenciaPorDia(CInt(CallByName(columna, EncodedTextResourceReader.ReadEncodedText(1558526400, 714886032, 1440139469), CallType.Get)), filaEmpleado.Index, CStr(filaEmpleado.Cells(EncodedTextResourceReader.ReadEncodedText(1179685770, 714886134, 1440139485)).Value))
                        tsslIncidenciasGenCal.Text = EncodedTextResourceReader.ReadEncodedText(1184860044, 714885158, 1440139511)
                        _generationMode = EncodedTextResourceReader.ReadEncodedText(1600778294, 714885170, 1440139475)
                    ElseIf pModo = EncodedTextResourceReader.ReadEncodedText(905189585, 714885134, 1440139475) Or totalIncidencias = 0 Then
                        _currentEmployeeId = CStr(filaEmpleado.Cells(EncodedTextResourceReader.ReadEncodedText(939073270, 714885138, 1440139467)).Value)
                        GenerarIncidenciaPorDia(CInt(CallByName(columna, EncodedTextResourceReader.ReadEncodedText(463915623, 714885144, 1440139469), CallType.Get)), filaEmpleado.Index, CStr(filaEmpleado.Cells(EncodedTextResourceReader.ReadEncodedText(726106285, 714885246, 1440139485)).Value))
                        tsslIncidenciasGenCal.Text = EncodedTextResourceReader.ReadEncodedText(1031874288, 714885294, 1440139511)
                        _generationMode = EncodedTextResourceReader.ReadEncodedText(1335551611, 714885306, 1440139475)
                    ElseIf totalIncidencias > 0 Then
                        DesplegarIncidenciasDelSELECT(CInt(CallByName(columna, EncodedTextResourceReader.ReadEncodedText(815948008, 714885248, 1440139469), CallType.Get)), filaEmpleado.Index)
                        ' Once any cell shows stored incidences, the day-offset rearrangement and
                        ' logging at the end are skipped.
                        incidenciasDesplegadas = True
                        tsslIncidenciasGenCal.Text = EncodedTextResourceReader.ReadEncodedText(962061587, 714885362, 1440139497)
                        _generationMode = EncodedTextResourceReader.ReadEncodedText(899190113, 714885312, 1440139477)
                    End If
                End If
            Next
            _lastResult = 0
        Next

        ' Auto-sizing applies only to the columns that received per-day content, and only after
        ' all of them have been filled.
        For Each columnaDia As DataGridViewColumn In dgvInterfaz.Columns
            If columnaDia.Index >= _firstColumnIndex Then
                columnaDia.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
        Next

        Lbl_Leyenda_Frontal.Visible = False
        ' Period-level work runs when pModo matches, or when the cell loop set _generationMode to
        ' this value. A generating call can therefore trigger it even under a different pModo.
        If pModo = EncodedTextResourceReader.ReadEncodedText(621474278, 714885340, 1440139475) Or _generationMode = EncodedTextResourceReader.ReadEncodedText(1394301096, 714885416, 1440139475) Then
            ' Generation for the whole period comes first. Each row then has the delay-to-absence
            ' rule applied before its period incidences are displayed, and that order lets the
            ' display include the effect of the rule.
            GenerarIncidenciasPorPeriodo()
            For Each filaPeriodo As DataGridViewRow In dgvInterfaz.Rows
                AplicarFaltaSiSeExcedeCantidadRetardosEnPeriodo(filaPeriodo.Index)
                DesplegarIncidenciasGeneradasDelPeriodoPorEmp(filaPeriodo.Index)
            Next
            For Each filaGuardar As DataGridViewRow In dgvInterfaz.Rows
                Dim parametrosPeriodo As New List(Of SqlParameter)
                ' The first procedure gets the employee cell, the period id label, and both period
                ' bounds converted by ConvierteHacia_aaaammdd with a fixed suffix appended.
                parametrosPeriodo.Add(New SqlParameter(EncodedTextResourceReader.ReadEncodedText(2089648410, 714885406, 1440139501), filaGuardar.Cells(EncodedTextResourceReader.ReadEncodedText(1864517717, 714885400, 1440139457)).Value))
                parametrosPeriodo.Add(New SqlParameter(EncodedTextResourceReader.ReadEncodedText(1399084331, 714885492, 1440139475), LblIdPeriodo.Text))
                parametrosPeriodo.Add(New SqlParameter(EncodedTextResourceReader.ReadEncodedText(2005834512, 714885452, 1440139487), CStr(modFunciones.ConvierteHacia_aaaammdd(LblDesde.Text)) & EncodedTextResourceReader.ReadEncodedText(408331509, 714885466, 1440139477)))
                parametrosPeriodo.Add(New SqlParameter(EncodedTextResourceReader.ReadEncodedText(1568903789, 714885556, 1440139473), CStr(modFunciones.ConvierteHacia_aaaammdd(LblHasta.Text)) & EncodedTextResourceReader.ReadEncodedText(634736035, 714885506, 1440139477)))
                modLMDs.EjecutaStoredProcedure(EncodedTextResourceReader.ReadEncodedText(1828000089, 714885598, 1440139411), parametrosPeriodo, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan)
                Dim parametrosEjercicio As New List(Of SqlParameter)
                ' The second procedure runs once per employee with the same employee cell and the
                ' fiscal-year label text.
                parametrosEjercicio.Add(New SqlParameter(EncodedTextResourceReader.ReadEncodedText(882419973, 714884612, 1440139501), filaGuardar.Cells(EncodedTextResourceReader.ReadEncodedText(1293787271, 714884622, 1440139457)).Value))
                parametrosEjercicio.Add(New SqlParameter(EncodedTextResourceReader.ReadEncodedText(837494738, 714884634, 1440139475), LblEjercicio.Text))
                modLMDs.EjecutaStoredProcedure(EncodedTextResourceReader.ReadEncodedText(1702266828, 714884786, 1440139423), parametrosEjercicio, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan)
            Next
        End If

        ' Both counters are recalculated because generation may have changed the rows in table 3
        ' since the first Compute.
        tsslNumeroDeIncidencias.Text = Format(_incidenceData.Tables(3).Rows.Count, EncodedTextResourceReader.ReadEncodedText(130373062, 714884794, 1440139471))
        tsslNumeroDeIncidenciasAplicadas.Text = CStr(_incidenceData.Tables(3).Compute(EncodedTextResourceReader.ReadEncodedText(1082358562, 714884852, 1440139505), EncodedTextResourceReader.ReadEncodedText(920453591, 714884822, 1440139481)))
        dgvInterfaz.Visible = True

        ' This block runs only with a nonzero _dayOffset and when no stored incidences were
        ' displayed. It shifts the incidences and then assembles a log message from the shared
        ' note fields.
        If _dayOffset <> 0 And Not incidenciasDesplegadas Then
            ReacomodarIncidenciasPorDiasDeDesfase()
            If _extraNote.Length > 0 Then
                ' The summary is restarted from this text only when _extraNote has content.
                ' Otherwise it keeps its current value.
                _incidentSummary = EncodedTextResourceReader.ReadEncodedText(763321822, 714885036, 1440139357)
                _incidentSummary &= _extraNote
            End If
            _logMessage &= EncodedTextResourceReader.ReadEncodedText(266030461, 714885008, 1440139499)
            _logMessage &= EncodedTextResourceReader.ReadEncodedText(1202096840, 714885060, 1440139499) & CStr(dgvInterfaz.RowCount) & EncodedTextResourceReader.ReadEncodedText(767302053, 714885068, 1440139471)
            _logMessage &= EncodedTextResourceReader.ReadEncodedText(404987526, 714884278, 1440139361)
            _logMessage &= _incidentSummary & EncodedTextResourceReader.ReadEncodedText(1538516209, 714884274, 1440139459)
            _logMessage &= EncodedTextResourceReader.ReadEncodedText(1374508562, 714884380, 1440139361)
            If _logDetail.Length > 0 Then
                _logMessage &= EncodedTextResourceReader.ReadEncodedText(193225926, 714884550, 1440139361)
                _logMessage &= _logDetail
            End If
            ' The log entry is sent only when at least one of _extraNote or _logDetail has
            ' content. A shift that produced neither leaves the built message unused.
            If _extraNote.Length > 0 Or _logDetail.Length > 0 Then
                modZK_Funciones.LanzarBitacora(Me, _logMessage, EncodedTextResourceReader.ReadEncodedText(756751281, 714883624, 1440139497))
            End If
        End If

        ' These shared counters, flags and text fields are reset so the next call does not build
        ' on notes, summaries or log text from this one.
        _examinedPairCount = 0
        _boolFlag7 = False
        _extraNote = EncodedTextResourceReader.ReadEncodedText(1033174379, 714883624, 1440139463)
        _logMessage = EncodedTextResourceReader.ReadEncodedText(1446013953, 714883624, 1440139463)
        _incidentSummary = EncodedTextResourceReader.ReadEncodedText(506190433, 714883624, 1440139463)
        _logDetail = EncodedTextResourceReader.ReadEncodedText(1812382697, 714883624, 1440139463)
        ' The wait cursor set before binding is restored only here. An exception in any earlier
        ' step would leave the wait cursor showing.
        Me.Cursor = Cursors.Default
    End Sub
End Class
End Namespace
