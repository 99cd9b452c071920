' Loads schedule and attendance-record data for the employee in the first row of SelectedRowView
' and hands it to grids and to ServerTable. RefrescaDataSetPorHoras builds one long SQL text from
' loaded fragments and SELECT_Extraccion blocks, fills _hourlyScheduleDataSet and exposes its
' first table through the filtered, sorted _hourlyScheduleView. PoblarTablaDelServidorPorHoras
' then copies that view into ServerTable, so it must run after a refresh has completed.
' LoadHoursSummary and LoadOpenRecords run named, parameterized queries keyed by the same employee
' id, and RefrescaDataSetRegistros runs a nested query over the two date pickers' range. The
' methods share the selected row, the ini_Ad connection settings and the fields holding the last
' results.
Imports System.Data.SqlClient

Namespace TalviVan
Partial Public Class FrmConsultaRegistros
    Inherits System.Windows.Forms.Form

    Public Sub RefrescaDataSetPorHoras()

        ' The wait cursor stays up for the whole query build and database round trip and is set
        ' back to Default as the last step.
        Cursor = Cursors.WaitCursor
        ' The view is cleared before anything else, so while the refresh runs the field never
        ' points at a view over the previous dataset; PoblarTablaDelServidorPorHoras needs a
        ' non-Nothing view here.
        _hourlyScheduleView = Nothing

        ' This text is built once and used only as the second argument of the block appended after
        ' the fragment loaded just before it, further down.
        Dim q_Where As String = TempoTextLoader.LoadTempoText(197531625, 29709201, 2074946206)

        Dim query As String = String.Empty
        ' The statement grows by plain concatenation, so the order of these appends is the order
        ' of the final SQL text; moving one moves that part of the statement.
        query &= TempoTextLoader.LoadTempoText(622817191, 29711453, 2074946100)
        query &= TempoTextLoader.LoadTempoText(2127647849, 29711703, 2074946306)
        ' Several blocks build their second argument the same way: a loaded fragment, the selected
        ' company id, another fragment, then the employee id read from SelectedRowView(0) and
        ' passed through Convert.ToInt32. A cell holding "42" becomes 42 and is written as "42";
        ' an empty or non-numeric cell throws FormatException before any SQL runs.
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(1439207681, 29711669, 2074946070),
                                   TempoTextLoader.LoadTempoText(1415570014, 29711865, 2074946108) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                   TempoTextLoader.LoadTempoText(1237113537, 29711777, 2074946096) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1729704474, 29711745, 2074946088)).ToString),
                                   TempoTextLoader.LoadTempoText(1316101999, 29711745, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(1820483390, 29711751, 2074946062)
        ' Unlike the block above, this one appends a further loaded fragment after the employee
        ' id, so its condition text continues past the number.
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(737368013, 29711973, 2074946070),
                                   TempoTextLoader.LoadTempoText(401562308, 29711953, 2074946084) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                   TempoTextLoader.LoadTempoText(1022082392, 29711875, 2074946106) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(2067582777, 29712099, 2074946088)).ToString) &
                                   TempoTextLoader.LoadTempoText(1220807149, 29712071, 2074946092),
                                   TempoTextLoader.LoadTempoText(1696124232, 29712071, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(1061678415, 29712093, 2074946062)
        ' No company or employee value goes into this block's arguments, so its part of the result
        ' does not change with the selected row.
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(256170820, 29712013, 2074946104),
                                   TempoTextLoader.LoadTempoText(845359039, 29712013, 2074946056),
                                   TempoTextLoader.LoadTempoText(1875963728, 29712013, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(2056302763, 29712003, 2074946062)
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(2140958118, 29712167, 2074946156),
                                   TempoTextLoader.LoadTempoText(668459671, 29712147, 2074946084) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                   TempoTextLoader.LoadTempoText(201774283, 29712323, 2074946104) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(109448741, 29712291, 2074946088)).ToString),
                                   TempoTextLoader.LoadTempoText(1231831686, 29712291, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(496274236, 29712313, 2074946062)
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(1136707295, 29712263, 2074946070),
                                   TempoTextLoader.LoadTempoText(2004025351, 29710451, 2074946084) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                   TempoTextLoader.LoadTempoText(1452942012, 29710371, 2074946104) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(287208775, 29710339, 2074946088)).ToString),
                                   TempoTextLoader.LoadTempoText(1847428117, 29710339, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(574261411, 29710361, 2074946062)
        ' This block and the next carry only the employee id, without the selected company id.
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(251521059, 29710539, 2074946106),
                                   TempoTextLoader.LoadTempoText(520700285, 29710497, 2074946094) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(533313284, 29710465, 2074946088)).ToString),
                                   TempoTextLoader.LoadTempoText(1768457547, 29710465, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(1467799283, 29710471, 2074946062)
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(1928521883, 29710665, 2074946106),
                                   TempoTextLoader.LoadTempoText(303672200, 29710645, 2074946100) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(809185630, 29710613, 2074946088)).ToString),
                                   TempoTextLoader.LoadTempoText(1180952391, 29710613, 2074946056), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(547269132, 29710827, 2074946062)
        ' The second argument slot receives the prebuilt q_Where text unchanged.
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(1506671062, 29710789, 2074946082), q_Where,
                                   TempoTextLoader.LoadTempoText(267421824, 29710741, 2074946136), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(736496687, 29710955, 2074946062)
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(603324672, 29710881, 2074946126),
                                   TempoTextLoader.LoadTempoText(1152394305, 29710879, 2074946086) &
                                   Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(526839340, 29711103, 2074946088)).ToString),
                                   TempoTextLoader.LoadTempoText(2079783282, 29711003, 2074946132), ini_Ad.NombreDelSistemaChecador)
        query &= TempoTextLoader.LoadTempoText(191212534, 29710993, 2074946062)
        ' Like the earlier block without ids, this part does not depend on the selection.
        query &= SELECT_Extraccion(TempoTextLoader.LoadTempoText(72244609, 29711231, 2074946070),
                                   TempoTextLoader.LoadTempoText(1790234883, 29711231, 2074946056),
                                   TempoTextLoader.LoadTempoText(2059544573, 29711175, 2074946064), ini_Ad.NombreDelSistemaChecador)
        ' The final fragment is appended after the last block and closes the statement.
        query &= TempoTextLoader.LoadTempoText(551210401, 29711197, 2074946062)

        ' The whole concatenated text goes out in a single call; the result's first table is read
        ' next, so the call must return a dataset with at least one table.
        _hourlyScheduleDataSet = Obtener_dsDeSQL(query, TempoTextLoader.LoadTempoText(1684304009, 29711197, 2074946056),
                                    TempoTextLoader.LoadTempoText(1798834861, 29711197, 2074946056),
                                    TempoTextLoader.LoadTempoText(1310699698, 29711197, 2074946056),
                                    ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' Row filter and sort order both come from loaded text; DataViewRowState.CurrentRows shows
        ' current versions of unchanged, added and modified rows and leaves out deleted ones.
        _hourlyScheduleView = New DataView(_hourlyScheduleDataSet.Tables(0), TempoTextLoader.LoadTempoText(363196061, 29711197, 2074946056),
                                   TempoTextLoader.LoadTempoText(139673181, 29711197, 2074946056), DataViewRowState.CurrentRows)
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds ServerTable from scratch on every call; an empty view leaves it empty.
    ''' </summary>
    Public Sub PoblarTablaDelServidorPorHoras()

        ' The table is emptied first, so repeated calls never pile up rows from earlier views.
        ServerTable.Rows.Clear()
        Dim a_FilaInsertar As DataRow

        ' The counter is Int16, so indices run up to 32,767; with an empty view the bounds are 0
        ' To -1 and the body never runs.
        For i As Int16 = 0 To _hourlyScheduleView.Count - 1

            a_FilaInsertar = ServerTable.NewRow
            ' The two id columns are copied under the same literal names on both sides.
            a_FilaInsertar("IdEmpleado") = _hourlyScheduleView(i)("IdEmpleado")
            a_FilaInsertar("IdTolerancia") = _hourlyScheduleView(i)("IdTolerancia")

            ' "#" holds the 1-based position in the view's sort order, not a database value: the
            ' third row of the view gets 3, shaped by the loaded format text.
            a_FilaInsertar("#") = Format(i + 1, TempoTextLoader.LoadTempoText(647964900, 29709977, 2074946060))

            a_FilaInsertar(TempoTextLoader.LoadTempoText(1214084731, 29710201, 2074946088)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(856387013, 29710169, 2074946088))
            a_FilaInsertar(TempoTextLoader.LoadTempoText(162358557, 29710141, 2074946092)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(968599646, 29710091, 2074946054))
            a_FilaInsertar(TempoTextLoader.LoadTempoText(1338085804, 29710101, 2074946066)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(1219512204, 29710335, 2074946066))
            a_FilaInsertar(TempoTextLoader.LoadTempoText(1692686792, 29710265, 2074946098)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(45281416, 29708387, 2074946098))

            ' Only the day of the month is kept: a timestamp on the 7th gives 7. CDate throws
            ' InvalidCastException if the source cell is DBNull.
            a_FilaInsertar(TempoTextLoader.LoadTempoText(1252258334, 29708327, 2074946124)) = CDate(_hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(309980939, 29708317, 2074946094))).Day

            a_FilaInsertar(TempoTextLoader.LoadTempoText(1684288899, 29708533, 2074946080)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(379447766, 29708461, 2074946080))

            ' Format turns the date into text, so this column receives a string shaped by the
            ' loaded pattern, not a DateTime.
            a_FilaInsertar(TempoTextLoader.LoadTempoText(1140356162, 29708419, 2074946094)) = Format(CDate(_hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(1468835300, 29708665, 2074946094))), TempoTextLoader.LoadTempoText(587616663, 29708617, 2074946072))
            a_FilaInsertar(TempoTextLoader.LoadTempoText(537839497, 29708593, 2074946096)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(15894093, 29708793, 2074946096))

            ' Same day-of-month extraction as above, from a different source column.
            a_FilaInsertar(TempoTextLoader.LoadTempoText(192606812, 29708731, 2074946122)) = CDate(_hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(1634400293, 29708703, 2074946092))).Day

            a_FilaInsertar(TempoTextLoader.LoadTempoText(1905154815, 29708917, 2074946094)) = _hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(1128427636, 29708843, 2074946094))
            ' Formatted to text with its own loaded pattern, like the earlier formatted date
            ' column.
            a_FilaInsertar(TempoTextLoader.LoadTempoText(1690845769, 29708815, 2074946092)) = Format(CDate(_hourlyScheduleView(i)(TempoTextLoader.LoadTempoText(452067897, 29709027, 2074946092))), TempoTextLoader.LoadTempoText(1723063493, 29709043, 2074946072))

            ' ToString.Trim turns DBNull into an empty string and strips padding, so "8  " is
            ' stored as "8". The same applies to the next three columns.
            a_FilaInsertar("Horas_DesdeChecadasConf_DiaSemana") = _hourlyScheduleView(i)("Horas_DesdeChecadasConf_DiaSemana").ToString.Trim
            a_FilaInsertar("Horas_DesdeChecadasConf_DiaSemana_pTurnos_Ent") = _hourlyScheduleView(i)("Horas_DesdeChecadasConf_DiaSemana_pTurnos_Ent").ToString.Trim
            a_FilaInsertar("Horas_DiasEsperados") = _hourlyScheduleView(i)("Horas_DiasEsperados").ToString.Trim
            a_FilaInsertar("Horas_DiasEsperados_pTurnos") = _hourlyScheduleView(i)("Horas_DiasEsperados_pTurnos").ToString.Trim

            ' The row is added only after every column is set.
            ServerTable.Rows.Add(a_FilaInsertar)

        Next

        ' AcceptChanges marks every added row Unchanged, so ServerTable starts each rebuild with
        ' no pending Added state.
        ServerTable.AcceptChanges()

    End Sub

    Private Sub LoadHoursSummary()

        Dim ls_Parametros As New List(Of SqlParameter)
        ' The id is read as text and converted to Int32 for the parameter; a non-numeric cell
        ' throws FormatException before the query runs.
        ls_Parametros.Add(New SqlParameter("IdEmpleado", Convert.ToInt32(SelectedRowView(0)("IdEmpleado").ToString)))

        ' Only the first table of the named query's result is kept.
        Dim d_Asignar As DataTable = EjecutaConsulta(SeleccionaQuery("Tolerancia_Por_IdEmpleado_PorPeriodoHorario_PorHoras"), ls_Parametros,
                                                     ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0)

        ' Each of the thirteen calls pairs a loaded label with an integer minute count from the
        ' first result row. Rows(0) needs at least one returned row, and CInt throws if a column
        ' holds DBNull.
        SetDayDuration(
            TempoTextLoader.LoadTempoText(494812008, 29707115, 2074946050),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(570064878, 29707087, 2074946092))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(884074174, 29707099, 2074946052),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(1798029484, 29707057, 2074946094))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(239832945, 29707011, 2074946074),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(2045006949, 29707263, 2074946084))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(233022523, 29707211, 2074946052),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(6518386, 29707169, 2074946094))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(1626798472, 29707199, 2074946054),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(886106707, 29707159, 2074946080))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(563001252, 29709411, 2074946052),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(1723626180, 29709401, 2074946094))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(1918534442, 29709399, 2074946054),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(1941528085, 29709327, 2074946080))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(156340276, 29709547, 2074946068),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(473365630, 29709511, 2074946084))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(763355786, 29709503, 2074946080),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(996950271, 29709463, 2074946080))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(672703256, 29709641, 2074946090),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(1921995834, 29709615, 2074946094))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(1635909342, 29709575, 2074946080),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(1410379443, 29709813, 2074946086))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(1831756193, 29709731, 2074946086),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(1619350621, 29709715, 2074946104))))
        SetDayDuration(
            TempoTextLoader.LoadTempoText(192701461, 29709901, 2074946082),
           CInt(d_Asignar.Rows(0)(TempoTextLoader.LoadTempoText(471134730, 29709859, 2074946094))))

        d_Asignar = Nothing

    End Sub

#Region "Grilla Programacion Tempo;"

    Private Sub LoadOpenRecords()

        Dim ls_Parametros As New List(Of SqlParameter)
        ls_Parametros.Add(New SqlParameter("IdEmpleado", Convert.ToInt32(SelectedRowView(0)("IdEmpleado").ToString)))

        ' The named query runs with the same single IdEmpleado parameter used by LoadHoursSummary.
        Dim aDs As DataSet = EjecutaConsulta(SeleccionaQuery("SemanaProgramada_Por_IdEmpleado_PorPeriodoHorario_SPAbierto"), ls_Parametros,
                                                     ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)


        ' The grid is bound to the first result table before ConfiguraDgv runs, so configuration
        ' applies to the newly bound data.
        dgvAbierto.DataSource = aDs.Tables(0)
        ' The literal key names which stored grid layout applies to this grid.
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAbierto, "SemanaProgramadaAbierta")

        ' Keyboard focus moves to the grid once it is bound and configured.
        dgvAbierto.Focus()

    End Sub

    ''' <summary>
    ''' pDuracion is split into whole hours and leftover minutes by integer division by 60.
    ''' </summary>
    Private Sub SetDayDuration(pDia As String, pDuracion As Integer)
        ' Integer division truncates toward zero: 135 gives 2 hours, and -75 gives -1.
        Dim horas As Integer = pDuracion \ 60
        ' Subtracting the whole hours gives the remainder: 135 leaves 15 minutes, and -75 leaves
        ' -15.
        Dim minutos As Integer = pDuracion - (horas * 60)

    End Sub

#End Region

    Public Sub RefrescaDataSetRegistros()

        Cursor = Cursors.WaitCursor

        ' The selected row's cell is put into the text as its ToString value, without the
        ' Convert.ToInt32 step used in RefrescaDataSetPorHoras.
        Dim query As String = TempoTextLoader.LoadTempoText(1436306247, 29708257, 2074946104) &
                              SelectedRowView(0)(TempoTextLoader.LoadTempoText(1894931433, 29708249, 2074946080)).ToString &
                              TempoTextLoader.LoadTempoText(1931694574, 29708247, 2074946054)
        query &= TempoTextLoader.LoadTempoText(1537745218, 29706443, 2074946284)
        query &= TempoTextLoader.LoadTempoText(1776309385, 29706593, 2074946158)

        Dim querysuper As String


        querysuper = String.Empty

        ' The outer statement wraps the inner query: loaded fragments before, the extraction
        ' block, then more fragments after.
        querysuper &= TempoTextLoader.LoadTempoText(436310320, 29706559, 2074946118)
        querysuper &= TempoTextLoader.LoadTempoText(395106724, 29706509, 2074946054)

        ' The inner query is passed as the block's second argument, under the literal table name
        ' t_Registros.
        querysuper &= SELECT_Extraccion("t_Registros", query, TempoTextLoader.LoadTempoText(1341901455, 29706733, 2074946056), ini_Ad.NombreDelSistemaChecador)
        querysuper &= TempoTextLoader.LoadTempoText(1774701556, 29706653, 2074946168)
        querysuper &= TempoTextLoader.LoadTempoText(583754661, 29706647, 2074946050)

        ' The date range is passed as separate arguments alongside the SQL text, taken straight
        ' from the two pickers' current values.
        _recordsDataSet = Obtener_dsDeSQLRegistros(dtpFechaInicial.Value, dtpFechaFinal.Value, querysuper,
                                             TempoTextLoader.LoadTempoText(213449999, 29706647, 2074946056),
                                             TempoTextLoader.LoadTempoText(1184441292, 29706647, 2074946056),
                                             TempoTextLoader.LoadTempoText(715761912, 29706647, 2074946056),
                                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' The grid is given a fresh empty table before CrearDataTable runs, so it never shows rows
        ' from the previous load.
        dgvRegistros.DataSource = New DataTable()
        CrearDataTable()

        Cursor = Cursors.Default

    End Sub

End Class
End Namespace
