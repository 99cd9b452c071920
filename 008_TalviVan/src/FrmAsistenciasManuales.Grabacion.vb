' Saves the manual attendance changes made on the form in two phases. First it sends one statement
' batch for each qualifying row of dgvEliminados. Then, for each selected employee, it builds one
' batch from the qualifying rows of dgvEventosManualesPorEmpleadoManuales. ActiveFilter picks
' which of three statement shapes each phase builds, and _dataView supplies the event and employee
' keys for each event row. The counts returned by Ejecutar_Afectacion are summed, and only a
' positive total triggers the data refresh and success message. SqlText doubles single quotes in
' the text values it is given before they are spliced into the SQL.
Namespace TalviVan
    Partial Public Class FrmAsistenciasManuales
        Inherits Form

        ''' <summary>
        ''' Runs as a single pass inside While True so that any check can abandon the save with Exit
        ''' While. Every such exit first restores the default cursor, and every exit then reaches
        ''' dtpFechaInicial.Focus() after the loop. An early exit does not undo statements already
        ''' executed; it only skips the refresh and recoloring at the end.
        ''' </summary>
        Private Sub SaveManualAttendance(sender As Object, e As EventArgs)
            While True
                ' The wait cursor stays on through all database work and is reset on each Exit
                ' While path below.
                Me.Cursor = Cursors.WaitCursor
                ' With no employees listed there is nothing to save, so the method shows a
                ' critical message and leaves before touching the database.
                If dgvEmpleados.Rows.Count <= 0 Then
                    MsgBox(ResourceStringDecoder9.DecodeResource(159704473, 1993738403, 2101474503), MsgBoxStyle.Critical, ResourceStringDecoder9.DecodeResource(591060158, 1993738451, 2101474381))
                    Me.Cursor = Cursors.Default
                    Exit While
                End If
                ' Running total of the values returned by Ejecutar_Afectacion across both phases.
                ' Only a total above zero leads to the refresh below.
                Dim contador As Integer = 0
                ' Reused as the statement buffer in both phases. Phase one clears it per deleted
                ' row, and phase two clears it per selected employee.
                Dim sql As String = String.Empty

                If dgvEventosManualesPorEmpleadoManuales.RowCount > 0 Then
                    ' Takes the date of the first event row only. When the events grid is empty,
                    ' _auxiliaryDatePicker keeps whatever value it already had.
                    _auxiliaryDatePicker.Value = CDate(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(1509995163, 1993746805, 2101474383), 0).Value)
                End If
                ' Phase one covers all rows in dgvEliminados, whichever employees are selected,
                ' and it runs before any new events are written.
                For Each row2 As DataGridViewRow In dgvEliminados.Rows
                    ' Cleared per row, so each deleted row becomes its own batch and is executed
                    ' on its own.
                    sql = String.Empty
                    ' A row takes part only if either of two status cells equals the decoded
                    ' marker. VB's Or evaluates both comparisons, even when the first is already
                    ' true.
                    If row2.Cells(ResourceStringDecoder9.DecodeResource(878273796, 1993746809, 2101474385)).Value = ResourceStringDecoder9.DecodeResource(105658461, 1993746789, 2101474393) Or row2.Cells(ResourceStringDecoder9.DecodeResource(1328569680, 1993746793, 2101474385)).Value = ResourceStringDecoder9.DecodeResource(643938189, 1993746837, 2101474393) Then
                        ' The three ActiveFilter branches build different statement shapes. If
                        ' ActiveFilter matches none of them, sql stays empty for this row.
                        If ActiveFilter = ResourceStringDecoder9.DecodeResource(464607448, 1993746817, 2101474377) Then
                            sql &= ResourceStringDecoder9.DecodeResource(1021633299, 1993746867, 2101474387)
                            sql &= ResourceStringDecoder9.DecodeResource(828091690, 1993746911, 2101474425)
                            sql &= ResourceStringDecoder9.DecodeResource(399099264, 1993746887, 2101474389)
                            sql &= ResourceStringDecoder9.DecodeResource(334622070, 1993746939, 2101474369)
                            sql &= ResourceStringDecoder9.DecodeResource(1034042388, 1993746927, 2101474385)
                            ' Cell values pass through SqlText, so a Nothing or DBNull cell adds
                            ' an empty string rather than raising an error at this point.
                            sql &= ResourceStringDecoder9.DecodeResource(1649497585, 1993748031, 2101474413) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(1792796658, 1993748039, 2101474421)).Value)
                            ' Date cells are turned into text with CStr and then reformatted by
                            ' ConvierteHacia_aaaa_mm_dd_HHmmss before being placed between literal
                            ' pieces.
                            sql &= ResourceStringDecoder9.DecodeResource(843880685, 1993748151, 2101474317) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(131261917, 1993748133, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(672591044, 1993748131, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(1159893106, 1993748141, 2101474395)
                            ' One line appends both a text key and a formatted date from the same
                            ' row, so the statement refers to that pair together.
                            sql &= ResourceStringDecoder9.DecodeResource(56810092, 1993748379, 2101474447) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(1368464992, 1993748387, 2101474421)).Value) & ResourceStringDecoder9.DecodeResource(2136754400, 1993747471, 2101474361) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(1581891258, 1993747517, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(400057137, 1993747515, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(1257306896, 1993747493, 2101474395)
                            sql &= ResourceStringDecoder9.DecodeResource(853230367, 1993747543, 2101474387)
                            sql &= ResourceStringDecoder9.DecodeResource(1327148340, 1993747581, 2101474423)
                            sql &= ResourceStringDecoder9.DecodeResource(1956975157, 1993747557, 2101474389)
                            sql &= ResourceStringDecoder9.DecodeResource(662459604, 1993747609, 2101474369)
                            sql &= ResourceStringDecoder9.DecodeResource(1724186133, 1993747597, 2101474385)
                            sql &= ResourceStringDecoder9.DecodeResource(1166034740, 1993747677, 2101474413) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(1067918154, 1993747685, 2101474421)).Value)
                            sql &= ResourceStringDecoder9.DecodeResource(1907315466, 1993747777, 2101474361) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(1544291242, 1993747839, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(1402603177, 1993747837, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(842973986, 1993747849, 2101474409)
                            sql &= ResourceStringDecoder9.DecodeResource(82752253, 1993744917, 2101474361)
                            sql &= ResourceStringDecoder9.DecodeResource(2048683467, 1993744927, 2101474395)
                        ElseIf ActiveFilter = ResourceStringDecoder9.DecodeResource(267193584, 1993744897, 2101474387) Then
                            ' Same layout as the first branch: text key, formatted date, and again
                            ' the key and date from the same row. Only the fixed fragments are
                            ' swapped for another set.
                            sql &= ResourceStringDecoder9.DecodeResource(665523859, 1993744947, 2101474387)
                            sql &= ResourceStringDecoder9.DecodeResource(1430521607, 1993744991, 2101474425)
                            sql &= ResourceStringDecoder9.DecodeResource(1222185765, 1993744967, 2101474389)
                            sql &= ResourceStringDecoder9.DecodeResource(1932470382, 1993745019, 2101474369)
                            sql &= ResourceStringDecoder9.DecodeResource(1889086739, 1993745007, 2101474385)
                            sql &= ResourceStringDecoder9.DecodeResource(2041561221, 1993745087, 2101474413) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(1530922675, 1993745095, 2101474421)).Value)
                            sql &= ResourceStringDecoder9.DecodeResource(934020702, 1993745207, 2101474317) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(847502135, 1993745189, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(1555573856, 1993745187, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(1080052854, 1993745197, 2101474395)
                            ' As in the first branch, the text key and the date from the current
                            ' deleted row appear together on this line.
                            sql &= ResourceStringDecoder9.DecodeResource(286058335, 1993744395, 2101474495) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(421296765, 1993744467, 2101474421)).Value) & ResourceStringDecoder9.DecodeResource(1975098895, 1993744575, 2101474361) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(410072635, 1993744557, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(2057096944, 1993744555, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(1211624898, 1993744597, 2101474395)
                            sql &= ResourceStringDecoder9.DecodeResource(717825425, 1993744583, 2101474387)
                            sql &= ResourceStringDecoder9.DecodeResource(1234077263, 1993744621, 2101474423)
                            sql &= ResourceStringDecoder9.DecodeResource(433467417, 1993744661, 2101474389)
                            sql &= ResourceStringDecoder9.DecodeResource(1020978692, 1993744649, 2101474369)
                            sql &= ResourceStringDecoder9.DecodeResource(477893949, 1993744701, 2101474385)
                            sql &= ResourceStringDecoder9.DecodeResource(1648696795, 1993744717, 2101474413) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(2112556340, 1993744789, 2101474421)).Value)
                            sql &= ResourceStringDecoder9.DecodeResource(112421451, 1993744881, 2101474361) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(458504567, 1993744879, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(1712875356, 1993744877, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(1171346160, 1993745977, 2101474409)
                            sql &= ResourceStringDecoder9.DecodeResource(1525671357, 1993746053, 2101474361)
                            sql &= ResourceStringDecoder9.DecodeResource(242601982, 1993746063, 2101474395)
                        ElseIf ActiveFilter = ResourceStringDecoder9.DecodeResource(1358132524, 1993746101, 2101474391) Then
                            ' Unlike the other two branches, this one builds a short statement
                            ' from just one formatted date and one text cell of the deleted row.
                            sql &= ResourceStringDecoder9.DecodeResource(1833797162, 1993746217, 2101474497) & ConvierteHacia_aaaa_mm_dd_HHmmss(CStr(row2.Cells(ResourceStringDecoder9.DecodeResource(243149411, 1993746247, 2101474383)).Value)) & ResourceStringDecoder9.DecodeResource(1486063624, 1993746245, 2101474399)
                            sql &= ResourceStringDecoder9.DecodeResource(544985419, 1993746335, 2101474411) & SqlText(row2.Cells(ResourceStringDecoder9.DecodeResource(846508894, 1993746343, 2101474421)).Value)
                        End If
                        ' Runs once per row that passed the marker test, so contador grows by
                        ' whatever each call reports. For example, three qualifying rows that each
                        ' report 1 add 3.
                        contador += Ejecutar_Afectacion(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder9.DecodeResource(630099498, 1993746339, 2101474393), True)
                        ' Called after each deleted row is processed.
                        ClearMemory()
                    End If
                Next

                ' Phase two walks the selected employee rows by position. i indexes SelectedRows,
                ' not the grid's display order.
                For i As Integer = 0 To dgvEmpleados.SelectedRows.Count - 1
                    ' Cleared per employee, so statements from all of that employee's qualifying
                    ' event rows pile up in one batch.
                    sql = String.Empty
                    ' vAE comes from the selected row's cell and is reused in every statement
                    ' built for this employee.
                    Dim vAE As Integer = CInt(dgvEmpleados.SelectedRows(i).Cells(ResourceStringDecoder9.DecodeResource(1593087996, 1993746349, 2101474395)).Value)
                    ' Each event row in the manual grid is checked against the current employee.
                    For Each row As DataGridViewRow In dgvEventosManualesPorEmpleadoManuales.Rows
                        'Evita que se encimen franquicias.
                        If ActiveFilter = ResourceStringDecoder9.DecodeResource(330433797, 1993746387, 2101474391) And dgvEventosManualesPorEmpleado.Rows.Count > 0 Then
                            MsgBox(ResourceStringDecoder9.DecodeResource(1992706231, 1993745423, 2101474313), MsgBoxStyle.Exclamation, ResourceStringDecoder9.DecodeResource(2099661408, 1993745471, 2101474381))
                            Me.Cursor = Cursors.Default
                            ' Leaves the whole save, including the employee loop. Batches already
                            ' sent for earlier employees and the deletions above stay executed.
                            Exit While
                        End If
                        ' Same two-cell marker test as in phase one, applied to the event row.
                        If row.Cells(ResourceStringDecoder9.DecodeResource(1477871722, 1993745443, 2101474385)).Value = ResourceStringDecoder9.DecodeResource(1928749368, 1993745455, 2101474393) Or row.Cells(ResourceStringDecoder9.DecodeResource(1099681478, 1993745491, 2101474385)).Value = ResourceStringDecoder9.DecodeResource(197656786, 1993745503, 2101474393) Then
                            Dim idAsignacion As Integer = 0
                            ' Reads the name from the grid row at the selected row's Index, the
                            ' same row vAE came from, and upper-cases it before use in the filter
                            ' and in the SQL.
                            Dim nombre As String = dgvEmpleados.Item(ResourceStringDecoder9.DecodeResource(370707350, 1993745481, 2101474379), dgvEmpleados.SelectedRows(i).Index).Value.ToString().ToUpper
                            Dim clave_evento As Integer = 0
                            Dim ID_Empleado As Integer = 0
                            Dim RefID As Integer = 0
                            Dim vAS As Integer = 0
                            ' The event date is formatted with a decoded pattern so it can be
                            ' placed as text into the RowFilter expression below.
                            Dim FECHA As String = Format(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(1987436402, 1993745511, 2101474383), row.Index).Value, ResourceStringDecoder9.DecodeResource(253815248, 1993745559, 2101474381))

                            ' Narrows _dataView to the rows for this employee name and event date.
                            ' FECHA is placed in the filter twice. nombre goes through SqlText,
                            ' which doubles quotes, and RowFilter also uses single-quoted
                            ' literals.
                            _dataView.RowFilter = ResourceStringDecoder9.DecodeResource(752961332, 1993745545, 2101474371) & SqlText(nombre) & ResourceStringDecoder9.DecodeResource(26953233, 1993745607, 2101474415) & FECHA & ResourceStringDecoder9.DecodeResource(1265678174, 1993745645, 2101474423) & FECHA
                            ' Exactly one matching row is required. With zero or several matches,
                            ' the keys read below would be missing or ambiguous, so the whole save
                            ' stops with an information message.
                            If _dataView.Count = 0 Then
                                MsgBox(ResourceStringDecoder9.DecodeResource(2106758937, 1993745765, 2101474341), MsgBoxStyle.Information, ResourceStringDecoder9.DecodeResource(417045457, 1993745813, 2101474381))
                                Me.Cursor = Cursors.Default
                                Exit While
                            ElseIf _dataView.Count > 1 Then
                                MsgBox(ResourceStringDecoder9.DecodeResource(335280484, 1993745875, 2101474335), MsgBoxStyle.Information, ResourceStringDecoder9.DecodeResource(1910535731, 1993745859, 2101474381))
                                Me.Cursor = Cursors.Default
                                Exit While
                            End If

                            ' All four keys come from the single matching _dataView row and feed
                            ' the statements below.
                            clave_evento = CInt(_dataView.Item(0)(ResourceStringDecoder9.DecodeResource(2122811669, 1993745905, 2101474383)))
                            idAsignacion = CInt(_dataView.Item(0)(ResourceStringDecoder9.DecodeResource(2119702956, 1993745903, 2101474383)))
                            ' RefID is read here for every filter, but only the third branch uses
                            ' it, through BuildPeriodKey.
                            RefID = CInt(_dataView.Item(0)(ResourceStringDecoder9.DecodeResource(130498585, 1993751045, 2101474375)))
                            ID_Empleado = CInt(_dataView.Item(0)(ResourceStringDecoder9.DecodeResource(948134164, 1993751099, 2101474375)))
                            ' vAS is read from selected row i, the same row as vAE.
                            vAS = CInt(dgvEmpleados.SelectedRows.Item(i).Cells(ResourceStringDecoder9.DecodeResource(2108461423, 1993751127, 2101474377)).Value)

                            ' The first filter's batch for one event row is made of several
                            ' statements. They combine vAE, event dates from the grid, the current
                            ' user id, the keys taken from _dataView, and _selectedEmployeeCode.
                            If ActiveFilter = ResourceStringDecoder9.DecodeResource(1494673922, 1993751107, 2101474377) Then
                                ' row.Cells(...) and dgvEventosManualesPorEmpleadoManuales(column,
                                ' row.Index) read the same grid row. Both forms are used in these
                                ' lines.
                                sql &= ResourceStringDecoder9.DecodeResource(789001197, 1993751321, 2101474535) & vAE & ResourceStringDecoder9.DecodeResource(2032300531, 1993751369, 2101474317) & Format(row.Cells(ResourceStringDecoder9.DecodeResource(505060153, 1993751399, 2101474383)).Value, ResourceStringDecoder9.DecodeResource(933452912, 1993751431, 2101474429)) & ResourceStringDecoder9.DecodeResource(1657351699, 1993751519, 2101474405)
                                sql &= ResourceStringDecoder9.DecodeResource(512020540, 1993750717, 2101474495)
                                sql &= ResourceStringDecoder9.DecodeResource(1727199398, 1993750699, 2101474383) & vAE & ResourceStringDecoder9.DecodeResource(1786325270, 1993750741, 2101474395) & Format(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(1609817126, 1993750723, 2101474383), row.Index).Value, ResourceStringDecoder9.DecodeResource(362346459, 1993750761, 2101474423)) & ResourceStringDecoder9.DecodeResource(705151594, 1993750803, 2101474395)
                                ' The event grid's text cell is quoted through SqlText, and the
                                ' user id is inserted with no conversion.
                                sql &= SqlText(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(838540256, 1993750793, 2101474375), row.Index).Value) & ResourceStringDecoder9.DecodeResource(2076820311, 1993750837, 2101474393) & gl_Ad.idUsuario & ResourceStringDecoder9.DecodeResource(36784308, 1993750865, 2101474425) & ResourceStringDecoder9.DecodeResource(123453185, 1993750877, 2101474393)
                                sql &= ResourceStringDecoder9.DecodeResource(1684241689, 1993750849, 2101474385)
                                sql &= ResourceStringDecoder9.DecodeResource(1262408881, 1993752117, 2101474449) & vAE & ResourceStringDecoder9.DecodeResource(1783835652, 1993752209, 2101474361) & Format(row.Cells(ResourceStringDecoder9.DecodeResource(685189782, 1993752207, 2101474383)).Value, ResourceStringDecoder9.DecodeResource(1851812269, 1993752239, 2101474429)) & ResourceStringDecoder9.DecodeResource(1452257448, 1993752295, 2101474405)
                                sql &= ResourceStringDecoder9.DecodeResource(444147607, 1993752361, 2101474323)
                                sql &= ResourceStringDecoder9.DecodeResource(716354662, 1993752397, 2101474369) & vAE & ResourceStringDecoder9.DecodeResource(938412526, 1993752441, 2101474377) & Format(row.Cells(ResourceStringDecoder9.DecodeResource(1899458647, 1993752471, 2101474383)).Value, ResourceStringDecoder9.DecodeResource(1723209591, 1993752509, 2101474423)) & ResourceStringDecoder9.DecodeResource(912416086, 1993752495, 2101474387) & gl_Ad.idUsuario & ResourceStringDecoder9.DecodeResource(686105592, 1993752523, 2101474425)
                                sql &= ResourceStringDecoder9.DecodeResource(626284971, 1993751607, 2101474329) & vAE
                                sql &= ResourceStringDecoder9.DecodeResource(2026319439, 1993751601, 2101474395) & Format(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(545662780, 1993751599, 2101474383), row.Index).Value, ResourceStringDecoder9.DecodeResource(328940304, 1993751669, 2101474423)) & ResourceStringDecoder9.DecodeResource(974061116, 1993751667, 2101474399)
                                ' The keys from the matched _dataView row are inserted here:
                                ' idAsignacion, the quoted name, clave_evento and ID_Empleado.
                                sql &= ResourceStringDecoder9.DecodeResource(1529932500, 1993751679, 2101474393) & idAsignacion & ResourceStringDecoder9.DecodeResource(385381870, 1993751673, 2101474395) & SqlText(nombre) & ResourceStringDecoder9.DecodeResource(1993467554, 1993751651, 2101474395) & clave_evento & ResourceStringDecoder9.DecodeResource(1106918667, 1993751649, 2101474399) & ID_Empleado
                                ' In this branch, the user id is followed by the event grid's text
                                ' cell, converted with ToString before quoting.
                                sql &= ResourceStringDecoder9.DecodeResource(573129793, 1993751661, 2101474393) & gl_Ad.idUsuario & ResourceStringDecoder9.DecodeResource(213683744, 1993751703, 2101474395) & SqlText(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(676271991, 1993751693, 2101474375), row.Index).Value.ToString()) & ResourceStringDecoder9.DecodeResource(1333192681, 1993751691, 2101474399)
                                sql &= ResourceStringDecoder9.DecodeResource(1330641843, 1993751743, 2101474385)
                                ' _selectedEmployeeCode is shared form state. It is not read from
                                ' the selected row, so it is the same value for every employee in
                                ' this loop.
                                sql &= ResourceStringDecoder9.DecodeResource(1375456658, 1993751737, 2101474395) & SqlText(_selectedEmployeeCode) & ResourceStringDecoder9.DecodeResource(1168989518, 1993751719, 2101474399)
                                sql &= ResourceStringDecoder9.DecodeResource(1778327159, 1993751713, 2101474395)
                                sql &= ResourceStringDecoder9.DecodeResource(1143645862, 1993751725, 2101474393)
                                sql &= ResourceStringDecoder9.DecodeResource(1760645151, 1993751761, 2101474385)
                            ElseIf ActiveFilter = ResourceStringDecoder9.DecodeResource(822015365, 1993751747, 2101474387) Then
                                ' The second filter builds the same kind of multi-statement batch
                                ' as the first, using the same values but its own fixed fragments.
                                sql &= ResourceStringDecoder9.DecodeResource(862386405, 1993751961, 2101474535) & vAE & ResourceStringDecoder9.DecodeResource(226263542, 1993752009, 2101474317) & Format(row.Cells(ResourceStringDecoder9.DecodeResource(1098967333, 1993752039, 2101474383)).Value, ResourceStringDecoder9.DecodeResource(1374602764, 1993748999, 2101474429)) & ResourceStringDecoder9.DecodeResource(633338751, 1993749087, 2101474405)
                                sql &= ResourceStringDecoder9.DecodeResource(22687317, 1993749309, 2101474495)
                                sql &= ResourceStringDecoder9.DecodeResource(195442208, 1993749291, 2101474383) & vAE & ResourceStringDecoder9.DecodeResource(794871426, 1993749333, 2101474395) & Format(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(1184151919, 1993749315, 2101474383), row.Index).Value, ResourceStringDecoder9.DecodeResource(1232369531, 1993749353, 2101474423)) & ResourceStringDecoder9.DecodeResource(1131234184, 1993749395, 2101474395)
                                sql &= SqlText(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(417668877, 1993749385, 2101474375), row.Index).Value) & ResourceStringDecoder9.DecodeResource(1349813882, 1993749429, 2101474393) & gl_Ad.idUsuario & ResourceStringDecoder9.DecodeResource(1556611417, 1993749457, 2101474425) & ResourceStringDecoder9.DecodeResource(1076380563, 1993749469, 2101474393)
                                sql &= ResourceStringDecoder9.DecodeResource(105793666, 1993749441, 2101474385)
                                sql &= ResourceStringDecoder9.DecodeResource(1084682832, 1993748647, 2101474439) & vAE & ResourceStringDecoder9.DecodeResource(761758635, 1993748739, 2101474361) & Format(row.Cells(ResourceStringDecoder9.DecodeResource(1820681041, 1993748785, 2101474383)).Value, ResourceStringDecoder9.DecodeResource(2103177916, 1993748817, 2101474429)) & ResourceStringDecoder9.DecodeResource(764452608, 1993748841, 2101474405)
                                sql &= ResourceStringDecoder9.DecodeResource(555866429, 1993748941, 2101474305)
                                sql &= ResourceStringDecoder9.DecodeResource(411000281, 1993748961, 2101474369) & vAE & ResourceStringDecoder9.DecodeResource(576593068, 1993750043, 2101474379) & Format(row.Cells(ResourceStringDecoder9.DecodeResource(1386304858, 1993750025, 2101474383)).Value, ResourceStringDecoder9.DecodeResource(1744192732, 1993750111, 2101474423)) & ResourceStringDecoder9.DecodeResource(106690248, 1993750081, 2101474387) & gl_Ad.idUsuario & ResourceStringDecoder9.DecodeResource(1272252803, 1993750125, 2101474425)
                                sql &= ResourceStringDecoder9.DecodeResource(1350127456, 1993750187, 2101474335) & vAE
                                sql &= ResourceStringDecoder9.DecodeResource(447122591, 1993750229, 2101474395) & Format(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(398777875, 1993750211, 2101474383), row.Index).Value, ResourceStringDecoder9.DecodeResource(721753385, 1993750249, 2101474423)) & ResourceStringDecoder9.DecodeResource(1748817227, 1993750295, 2101474399)
                                sql &= ResourceStringDecoder9.DecodeResource(1903657627, 1993750291, 2101474393) & idAsignacion & ResourceStringDecoder9.DecodeResource(508461579, 1993750301, 2101474395) & SqlText(nombre) & ResourceStringDecoder9.DecodeResource(471693940, 1993750279, 2101474395) & clave_evento & ResourceStringDecoder9.DecodeResource(1773590552, 1993750277, 2101474399) & ID_Empleado
                                ' Here the user id ends the line, and the next fixed fragment
                                ' follows instead of the event grid's text cell used in the first
                                ' branch.
                                sql &= ResourceStringDecoder9.DecodeResource(449607750, 1993750273, 2101474393) & gl_Ad.idUsuario
                                sql &= ResourceStringDecoder9.DecodeResource(1449270770, 1993750319, 2101474431)
                                ' As above, _selectedEmployeeCode comes from form state, not from
                                ' the selected row.
                                sql &= ResourceStringDecoder9.DecodeResource(808747079, 1993750313, 2101474395) & SqlText(_selectedEmployeeCode) & ResourceStringDecoder9.DecodeResource(803946074, 1993750359, 2101474399)
                                sql &= ResourceStringDecoder9.DecodeResource(770290233, 1993750363, 2101474385)
                            ElseIf ActiveFilter = ResourceStringDecoder9.DecodeResource(244457129, 1993750337, 2101474391) Then
                                ' The third filter builds one statement per event row. It includes
                                ' the selected company id, vAE, vAS, the _dataView keys, a period
                                ' key, the result of ExecuteEmployeeAffectation, two event grid
                                ' values and gl_Ad.DiasDesfaseDelPeriodoEnInterfaz.
                                sql &= ResourceStringDecoder9.DecodeResource(1893349403, 1993749767, 2101474791)
                                sql &= ResourceStringDecoder9.DecodeResource(2145911332, 1993738843, 2101474657)
                                sql &= ResourceStringDecoder9.DecodeResource(1224639157, 1993738825, 2101474383) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoder9.DecodeResource(648428829, 1993738869, 2101474393) & vAE & ResourceStringDecoder9.DecodeResource(2083602408, 1993738865, 2101474393) & vAS & ResourceStringDecoder9.DecodeResource(562405900, 1993738877, 2101474393) & idAsignacion & ResourceStringDecoder9.DecodeResource(416676812, 1993738855, 2101474395) & SqlText(nombre) & ResourceStringDecoder9.DecodeResource(1240763156, 1993738849, 2101474395) & clave_evento & ResourceStringDecoder9.DecodeResource(371498832, 1993738857, 2101474389)
                                ' BuildPeriodKey and ExecuteEmployeeAffectation are both called
                                ' while the text is being built, once per qualifying event row and
                                ' before this employee's batch is executed.
                                sql &= ID_Empleado & ResourceStringDecoder9.DecodeResource(114236057, 1993738897, 2101474389) & BuildPeriodKey(RefID, ID_Empleado, clave_evento) & ResourceStringDecoder9.DecodeResource(1804518544, 1993738909, 2101474393) & ExecuteEmployeeAffectation() & ResourceStringDecoder9.DecodeResource(416667990, 1993738977, 2101474353) & SqlText(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(945085479, 1993739039, 2101474383), row.Index).Value) & ResourceStringDecoder9.DecodeResource(821648693, 1993739015, 2101474389) & Format(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(1087791223, 1993739061, 2101474383), row.Index).Value, ResourceStringDecoder9.DecodeResource(1163649437, 1993739099, 2101474423)) & ResourceStringDecoder9.DecodeResource(1652733496, 1993739131, 2101474429) & SqlText(dgvEventosManualesPorEmpleadoManuales(ResourceStringDecoder9.DecodeResource(686690787, 1993739153, 2101474375), row.Index).Value) & ResourceStringDecoder9.DecodeResource(1077057461, 1993739163, 2101474395) & gl_Ad.DiasDesfaseDelPeriodoEnInterfaz & ResourceStringDecoder9.DecodeResource(1676270578, 1993739185, 2101474375) & ResourceStringDecoder9.DecodeResource(2122741455, 1993739197, 2101474393)
                            End If
                        End If
                    Next
                    ' Runs once per employee with the whole batch. An employee with no qualifying
                    ' event rows leaves sql empty and triggers no call. For example, two employees
                    ' with one qualifying event each lead to two calls.
                    If sql.Length <> 0 Then contador += Ejecutar_Afectacion(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder9.DecodeResource(1353698892, 1993739193, 2101474393), True)
                    ' Called once per selected employee, whether or not a batch was executed.
                    ClearMemory()
                Next
                ' The Try wraps only the post-save refresh, not the statements sent above.
                Try
                    ' If nothing reported affected rows, the refresh, focus changes and success
                    ' message are skipped, but the menu call below still runs.
                    If contador > 0 Then
                        ' Reloads the form's data so the grids show what was just written.
                        RefrescaDataSet()
                        txtObservaciones.Focus()
                        ' Focus is moved to txtObservaciones and then to dgvEmpleados, so it ends
                        ' on the employee grid.
                        dgvEmpleados.Focus()
                        ' Only for one filter value are the events grid contents reset after the
                        ' refresh.
                        If ActiveFilter = ResourceStringDecoder9.DecodeResource(703997158, 1993739183, 2101474391) Then ResetEventsGrid()
                        MsgBox(ResourceStringDecoder9.DecodeResource(2051227785, 1993739241, 2101474331), MsgBoxStyle.Information, ResourceStringDecoder9.DecodeResource(1639604814, 1993738265, 2101474381))
                    End If
                    ' Runs whether or not anything was saved, as long as the refresh steps above
                    ' did not throw.
                    HabilitarMenuEventosManuales(ResourceStringDecoder9.DecodeResource(597335675, 1993738253, 2101474385))
                Catch ex As Exception
                    ' Exceptions from the refresh steps go to LanzarFormaDeExcepciones instead of
                    ' leaving the method, so the coloring and cursor reset below still run.
                    LanzarFormaDeExcepciones(ex, ResourceStringDecoder9.DecodeResource(458048745, 1993738253, 2101474397))
                End Try

                ' Re-applies the alternating white and lavender colors and then ColorizeRows to
                ' the events grid. These steps are reached only on the normal path, not after an
                ' early Exit While.
                ColorearGRILLA(dgvEventosManualesPorEmpleadoManuales, Color.White, Color.Lavender)
                ColorizeRows(dgvEventosManualesPorEmpleadoManuales)
                Me.Cursor = Cursors.Default
                ' Without this exit, While True would repeat the whole save.
                Exit While
            End While
            ' Reached after every Exit While, so the start date picker gets focus whether the save
            ' finished or was abandoned.
            dtpFechaInicial.Focus()
        End Sub

        ''' <summary>
        ''' Turns a cell or variable value into text that can sit inside a single-quoted SQL
        ''' literal. Nothing and DBNull both give an empty string. Other values go through CStr and
        ''' have each single quote doubled, so O'Neil becomes O''Neil and the integer 42 becomes 42.
        ''' The caller supplies the surrounding quotes through the fixed fragments.
        ''' </summary>
        Private Shared Function SqlText(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
            Return CStr(value).Replace("'", "''")
        End Function
    End Class
End Namespace
