' Loads the rotating-schedule data for the selected company and master schedule into the form, and
' prepares two in-memory tables with a matching column layout. RefrescaDataSet builds one query
' string from fixed fragments and eleven SELECT_Extraccion calls. It runs that string through
' Obtener_dsDeSQL and stores the result in _scheduleDataSet. It then wraps three of the result
' tables in DataViews, which drive the grid, the schedule text box, the configure button and the
' status count. CrearEstructuraDataTable resets _localDataTable and _detailTable to the same
' thirty-column type sequence and empties their rows; the two methods touch separate fields.
Namespace TalviVan
Partial Public Class FrmHorariosRotativos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the schedule data from the database on every call. It replaces _scheduleDataSet and
    ''' the three views rather than merging into them, so changes held only in the previous data set
    ''' are not carried into the new one. intIdHorarioMaestro and _previousMasterScheduleId are read
    ''' as they stand while the query text is built, so they must be set before calling.
    ''' </summary>
    Public Sub RefrescaDataSet()
        ' The wait cursor is set before the query is built and reset only at the end, so it covers
        ' the database round trip. _ctrlHorariosData is cleared first, so until the new view is
        ' assigned any code reading it sees Nothing instead of a view over the old data set.
        Me.Cursor = Cursors.WaitCursor : _ctrlHorariosData = Nothing
        ' strConsulta starts empty and is only extended with &=, so text reaches Obtener_dsDeSQL
        ' in exactly the order the pieces are appended below.
        Dim strFiltro As String = EmbeddedStringDecoder.ReadDecodedString(269589456, 1108113497, 1314721433) : Dim strConsulta As String = String.Empty
        ' Fixed fragments alternate with SELECT_Extraccion results, and every extraction is
        ' generated for ini_Ad.NombreDelSistemaChecador.
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(455964079, 1108113437, 1314721331)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1621295568, 1108113171, 1314721541)
        ' The filter for this extraction places gl_Ad.IdEmpresaRegistradaSeleccionada and
        ' intIdHorarioMaestro between fixed pieces, so it follows the selected company and master
        ' schedule. The fourth and fifth extractions use the same pattern.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1748977137, 1108113141, 1314721297), EmbeddedStringDecoder.ReadDecodedString(342821732, 1108113089, 1314721339) & gl_Ad.IdEmpresaRegistradaSeleccionada & EmbeddedStringDecoder.ReadDecodedString(1543238573, 1108113033, 1314721335) & intIdHorarioMaestro, EmbeddedStringDecoder.ReadDecodedString(1241340378, 1108112953, 1314721375), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1444394285, 1108112947, 1314721289)
        ' Uses the same company and master-schedule filter as the first extraction, with one more
        ' fixed piece appended after intIdHorarioMaestro.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(36640981, 1108112917, 1314721297), EmbeddedStringDecoder.ReadDecodedString(817173344, 1108112873, 1314721315) & gl_Ad.IdEmpresaRegistradaSeleccionada & EmbeddedStringDecoder.ReadDecodedString(1280801824, 1108112823, 1314721341) & intIdHorarioMaestro & EmbeddedStringDecoder.ReadDecodedString(1742789486, 1108112787, 1314721323), EmbeddedStringDecoder.ReadDecodedString(1025689954, 1108112787, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1100620641, 1108112781, 1314721289)
        ' The filter and the other string arguments here are all fixed, so this extraction does
        ' not vary with the selected company or schedule; the second-to-last extraction is of the
        ' same kind.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1632165776, 1108112733, 1314721343), EmbeddedStringDecoder.ReadDecodedString(1308750654, 1108112733, 1314721295), EmbeddedStringDecoder.ReadDecodedString(70533621, 1108112733, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1216909231, 1108112727, 1314721289)
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(200582031, 1108112627, 1314721387), EmbeddedStringDecoder.ReadDecodedString(238896853, 1108112583, 1314721315) & gl_Ad.IdEmpresaRegistradaSeleccionada & EmbeddedStringDecoder.ReadDecodedString(159212576, 1108112535, 1314721343) & intIdHorarioMaestro, EmbeddedStringDecoder.ReadDecodedString(521424503, 1108112535, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1161056377, 1108112529, 1314721289)
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1892328600, 1108112499, 1314721297), EmbeddedStringDecoder.ReadDecodedString(1041708829, 1108112455, 1314721315) & gl_Ad.IdEmpresaRegistradaSeleccionada & EmbeddedStringDecoder.ReadDecodedString(128640581, 1108112407, 1314721343) & intIdHorarioMaestro, EmbeddedStringDecoder.ReadDecodedString(2121119622, 1108112407, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1132306350, 1108112401, 1314721289)
        ' This filter and the next one use intIdHorarioMaestro alone, without the company id, so
        ' they depend only on the master schedule.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1598317400, 1108112351, 1314721341), EmbeddedStringDecoder.ReadDecodedString(1068968373, 1108112313, 1314721321) & intIdHorarioMaestro, EmbeddedStringDecoder.ReadDecodedString(1612171141, 1108112313, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1359955312, 1108112307, 1314721289)
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(860073806, 1108112257, 1314721341), EmbeddedStringDecoder.ReadDecodedString(1258431332, 1108112197, 1314721331) & intIdHorarioMaestro, EmbeddedStringDecoder.ReadDecodedString(1269859694, 1108112197, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(142920202, 1108112191, 1314721289)
        ' strFiltro, decoded at the start of the method, serves as the filter here, and this is
        ' the only extraction that uses it.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1896310779, 1108112149, 1314721317), strFiltro, EmbeddedStringDecoder.ReadDecodedString(738597779, 1108112069, 1314721375), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(14680903, 1108112063, 1314721289)
        ' The binary If returns CStr(intIdHorarioMaestro) unless that conversion yields Nothing;
        ' only then is the decoded fallback string used as the filter.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(245761260, 1108111993, 1314721353), If(CStr(intIdHorarioMaestro), EmbeddedStringDecoder.ReadDecodedString(633233467, 1108111993, 1314721295)), EmbeddedStringDecoder.ReadDecodedString(1718696452, 1108111993, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1987401035, 1108111987, 1314721289)
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1589376001, 1108111957, 1314721297), EmbeddedStringDecoder.ReadDecodedString(1411086337, 1108111957, 1314721295), EmbeddedStringDecoder.ReadDecodedString(721120456, 1108111933, 1314721303), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1826474471, 1108111927, 1314721289)
        ' The filter embeds today's date and _previousMasterScheduleId. Refreshing after midnight
        ' therefore reads a different day's sequence with no other change.
        strConsulta &= SELECT_Extraccion(EmbeddedStringDecoder.ReadDecodedString(1010068475, 1108111899, 1314721299), EmbeddedStringDecoder.ReadDecodedString(1485047768, 1108111807, 1314721363) & Format(Today.Date, EmbeddedStringDecoder.ReadDecodedString(739470600, 1108111791, 1314721311)) & EmbeddedStringDecoder.ReadDecodedString(793347209, 1108111723, 1314721355) & _previousMasterScheduleId & EmbeddedStringDecoder.ReadDecodedString(202535498, 1108111627, 1314721391), EmbeddedStringDecoder.ReadDecodedString(1501828856, 1108111627, 1314721295), ini_Ad.NombreDelSistemaChecador)
        strConsulta &= EmbeddedStringDecoder.ReadDecodedString(1610903228, 1108111621, 1314721289)
        ' Sends the assembled text in a single call, passing the system name and
        ' ini_Ad.BaseDatosInstanciaTalviVan, and returns the data set. The views below address its
        ' tables by position 0, 2, 3 and 4. If fragments are added or reordered, the order of the
        ' result tables the query produces must still match those indexes.
        _scheduleDataSet = Obtener_dsDeSQL(strConsulta, EmbeddedStringDecoder.ReadDecodedString(909429433, 1108111621, 1314721295), EmbeddedStringDecoder.ReadDecodedString(1124854817, 1108111621, 1314721295), EmbeddedStringDecoder.ReadDecodedString(191401176, 1108111621, 1314721295), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Each view gets a row filter, a sort string and DataViewRowState.CurrentRows, so rows
        ' marked deleted are left out while added and modified rows show their current values.
        ' Table 1 of the data set is not wrapped in a view here.
        _ctrlHorariosData = New DataView(_scheduleDataSet.Tables(0), EmbeddedStringDecoder.ReadDecodedString(2036413613, 1108111621, 1314721295), EmbeddedStringDecoder.ReadDecodedString(1039936610, 1108111621, 1314721295), DataViewRowState.CurrentRows)
        ' _detailDataView reads table 2 with its own filter and sort, and none of the UI checks
        ' below consult it.
        _detailDataView = New DataView(_scheduleDataSet.Tables(2), EmbeddedStringDecoder.ReadDecodedString(1033296842, 1108111621, 1314721295), EmbeddedStringDecoder.ReadDecodedString(1104890808, 1108111621, 1314721295), DataViewRowState.CurrentRows)
        ' _assignmentsView over table 3 is the view whose row count decides whether
        ' tsbConfigurarHorario is enabled.
        _assignmentsView = New DataView(_scheduleDataSet.Tables(3), EmbeddedStringDecoder.ReadDecodedString(384962295, 1108111621, 1314721295), EmbeddedStringDecoder.ReadDecodedString(1439579219, 1108111621, 1314721295), DataViewRowState.CurrentRows)
        ' In a single-line If, every colon-separated statement after Then belongs to the Then
        ' branch and every one after Else to the Else branch. With an empty view the grid is
        ' unbound, skipped by Tab, and the text box is cleared. Otherwise the grid keeps its
        ' current DataSource and regains its tab stop, and txtHorario takes the trimmed value from
        ' the first row of table 4, which must then hold at least one row or Rows(0) throws.
        If _ctrlHorariosData.Count = 0 Then dgvHorariosRotativos.DataSource = Nothing : dgvHorariosRotativos.TabStop = False : txtHorario.Text = String.Empty Else dgvHorariosRotativos.TabStop = True : txtHorario.Text = _scheduleDataSet.Tables(4).Rows(0)(EmbeddedStringDecoder.ReadDecodedString(299573566, 1108111607, 1314721281)).ToString.Trim()
        ' Example: three assignment rows give Count 3 and enable the button, while zero rows
        ' disable it, so the button's state is recomputed from the freshly loaded assignments on
        ' every refresh.
        If _assignmentsView.Count > 0 Then tsbConfigurarHorario.Enabled = True Else tsbConfigurarHorario.Enabled = False
        ' The label counts rows of the grid itself, not of _ctrlHorariosData, so it reflects
        ' whatever the grid is bound to at this moment, formatted with the decoded pattern.
        tsslNumeroDeElementos.Text = Format(dgvHorariosRotativos.RowCount, EmbeddedStringDecoder.ReadDecodedString(1991660672, 1108111603, 1314721291))
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Defines the column layout of _localDataTable and _detailTable from scratch on every call.
    ''' Both tables receive thirty columns whose types follow the same order (Integer, Integer,
    ''' String, Integer, String, String and so on), so the types line up at each column index
    ''' between the two tables.
    ''' </summary>
    Public Sub CrearEstructuraDataTable()
        ' Clearing first makes the method repeatable: a second call leaves exactly thirty columns
        ' instead of adding the same names again, which Columns.Add would reject as duplicates.
        _localDataTable.Columns.Clear()
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(483597589, 1108099835, 1314721327), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1407437699, 1108099797, 1314721321), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(436616025, 1108099775, 1314721305), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(949599854, 1108099743, 1314721327), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(873160753, 1108099717, 1314721301), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(377172419, 1108099681, 1314721323), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1978730805, 1108099623, 1314721333), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(2108534039, 1108099555, 1314721355), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1089139283, 1108099515, 1314721319), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1545074636, 1108099477, 1314721321), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1489513036, 1108099421, 1314721335), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(846839412, 1108099355, 1314721357), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(2031347526, 1108099317, 1314721321), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(734949886, 1108099281, 1314721323), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(657428440, 1108099257, 1314721303), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1745266875, 1108099187, 1314721353), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1803337603, 1108099107, 1314721375), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1223944129, 1108115439, 1314721339), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(64098095, 1108115399, 1314721319), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(230709097, 1108115331, 1314721355), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1924301134, 1108115253, 1314721345), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(320071393, 1108115203, 1314721341), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(747396329, 1108115165, 1314721321), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(58708487, 1108115121, 1314721315), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1366853476, 1108115081, 1314721319), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(776690959, 1108115059, 1314721305), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1740466053, 1108115047, 1314721283), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1094823851, 1108115019, 1314721299), GetType(Integer)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1759565734, 1108114971, 1314721343), GetType(String)))
        _localDataTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(781270538, 1108114949, 1314721305), GetType(String)))
        ' Rows are cleared after the columns are rebuilt, so the table ends empty under the new
        ' layout whatever it held before.
        _localDataTable.Rows.Clear()
        ' _detailTable gets the same treatment: its columns are cleared, the thirty-column layout
        ' is added in the same type order as above, and its rows are emptied.
        _detailTable.Columns.Clear()
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(176435198, 1108114917, 1314721327), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(992702714, 1108114879, 1314721321), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(305787637, 1108114857, 1314721305), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1643608333, 1108114825, 1314721327), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(348216769, 1108114799, 1314721301), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1209755394, 1108114763, 1314721323), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1820234798, 1108114705, 1314721333), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(873988350, 1108114637, 1314721355), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(916891363, 1108114597, 1314721319), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1633621743, 1108114559, 1314721321), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(250789784, 1108114503, 1314721335), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(196880346, 1108114437, 1314721357), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(9111231, 1108114399, 1314721321), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1352581302, 1108114363, 1314721323), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(443028606, 1108114339, 1314721303), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1044016711, 1108114269, 1314721353), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1975321285, 1108114189, 1314721375), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(2141608949, 1108114137, 1314721339), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1892470950, 1108114097, 1314721319), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(2090270855, 1108114029, 1314721355), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(321579212, 1108113951, 1314721345), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1307154051, 1108113901, 1314721341), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(620848979, 1108113863, 1314721321), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(2093038344, 1108113819, 1314721315), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1947582158, 1108113779, 1314721319), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(140193781, 1108113757, 1314721305), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(54919079, 1108113745, 1314721283), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1866341478, 1108113717, 1314721299), GetType(Integer)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1417376335, 1108113669, 1314721343), GetType(String)))
        _detailTable.Columns.Add(New DataColumn(EmbeddedStringDecoder.ReadDecodedString(1114331699, 1108113647, 1314721305), GetType(String)))
        ' After this call both tables have their full column set and no rows, ready to be filled.
        _detailTable.Rows.Clear()
    End Sub
End Class
End Namespace
