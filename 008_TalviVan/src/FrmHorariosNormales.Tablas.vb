' Loads the schedule data for this form into CatalogTables from one query built as a single text,
' and defines the column layout of two in-memory tables. RefrescaDataSet assembles the query from
' fragments returned by ResourceStringDecoder52.Decode and SELECT_Extraccion, runs it through
' Obtener_dsDeSQL, then wraps tables 0, 2 and 3 of the result in _horarioView, _detailView and
' _configurableView and updates the grid, text box, toolbar button and status label from them. The
' query text depends on intIdHorarioMaestro, gl_Ad.IdEmpresaRegistradaSeleccionada and
' ini_Ad.NombreDelSistemaChecador, so these must hold their intended values before the call.
' CrearEstructuraDataTable does not touch the query: it resets _scheduleTable and _detailTable to
' 28 columns each, with no rows.
Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds CatalogTables and the three views on every call. Nothing from an earlier load is
    ''' reused, so calling it again after intIdHorarioMaestro changes shows the new data.
    ''' </summary>
    Public Sub RefrescaDataSet()
        ' The wait cursor is set before the Try, and the Finally below always sets Default rather
        ' than whatever cursor was showing before the call.
        Me.Cursor = Cursors.WaitCursor
        Try
        ' Clearing this first means that if the query or any later step throws, _horarioView stays
        ' Nothing. _detailView and _configurableView still hold the views from the previous
        ' successful call.
        _horarioView = Nothing

        ' strFiltro is computed once and used only as the filter argument of the SELECT_Extraccion
        ' call that appends the eighth extraction below.
        Dim strFiltro As String = ResourceStringDecoder52.Decode(1056385682, 458387151, 1887239523)
        ' strConsulta grows by alternating a fixed decoded fragment and a SELECT_Extraccion
        ' result. The results are read below by table index, so reordering or inserting calls here
        ' can change which result each index reaches.
        Dim strConsulta As String = String.Empty
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1619836492, 458386955, 1887239625)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1956802492, 458386801, 1887239423)
        ' Every SELECT_Extraccion call gets four arguments, the last always
        ' ini_Ad.NombreDelSistemaChecador. Here the second argument concatenates
        ' gl_Ad.IdEmpresaRegistradaSeleccionada and intIdHorarioMaestro between decoded fragments,
        ' so their values enter the query as text. For example, an intIdHorarioMaestro of 7
        ' appears as the character 7 inside that argument.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(1101387597, 458386771, 1887239659), ResourceStringDecoder52.Decode(1688350813, 458386599, 1887239617) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoder52.Decode(1377908277, 458386687, 1887239629) & intIdHorarioMaestro, ResourceStringDecoder52.Decode(1899587065, 458386687, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(78834391, 458386657, 1887239667)
        ' Same company and schedule values as the previous extraction, but a further decoded
        ' fragment is appended after intIdHorarioMaestro.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(2029692348, 458386627, 1887239659), ResourceStringDecoder52.Decode(2085337493, 458386479, 1887239641) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoder52.Decode(1788333005, 458386557, 1887239623) & intIdHorarioMaestro & ResourceStringDecoder52.Decode(1225165337, 458386497, 1887239633), ResourceStringDecoder52.Decode(106278532, 458386497, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(2001182735, 458386507, 1887239667)
        ' No runtime value enters this argument list, so this part of the query depends only on
        ' decoded constants and the system name.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(20852966, 458386331, 1887239621), ResourceStringDecoder52.Decode(1201105776, 458386331, 1887239669), ResourceStringDecoder52.Decode(290932186, 458386331, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(816315994, 458386333, 1887239667)
        ' Built with the same shape as the first extraction: company id, then a fragment, then
        ' intIdHorarioMaestro.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(441105354, 458386209, 1887239569), ResourceStringDecoder52.Decode(1200374104, 458386189, 1887239641) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoder52.Decode(1852622489, 458386269, 1887239621) & intIdHorarioMaestro, ResourceStringDecoder52.Decode(343514908, 458386269, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1437823450, 458386247, 1887239667)
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(484917827, 458386081, 1887239659), ResourceStringDecoder52.Decode(849213899, 458386061, 1887239641) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoder52.Decode(1112613856, 458386141, 1887239621) & intIdHorarioMaestro, ResourceStringDecoder52.Decode(1387318647, 458386141, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1454863590, 458386119, 1887239667)
        ' Only intIdHorarioMaestro is inserted here. Unlike the earlier extractions, the company
        ' id is not part of this argument.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(1722495791, 458385941, 1887239623), ResourceStringDecoder52.Decode(232880052, 458386047, 1887239635) & intIdHorarioMaestro, ResourceStringDecoder52.Decode(633919371, 458386047, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(2002548746, 458386017, 1887239667)
        ' Like the previous extraction, this argument depends on intIdHorarioMaestro alone.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(1482331400, 458385847, 1887239623), ResourceStringDecoder52.Decode(1573911433, 458385907, 1887239625) & intIdHorarioMaestro, ResourceStringDecoder52.Decode(1756461743, 458385907, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1156980148, 458385909, 1887239667)
        ' The second argument here is the precomputed strFiltro, and the third argument differs
        ' from the pattern of the neighbouring calls.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(105136493, 458385859, 1887239647), strFiltro, ResourceStringDecoder52.Decode(1221586790, 458385779, 1887239589), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1106206640, 458385781, 1887239667)
        ' The schedule id comes first in this argument, followed by a decoded fragment, instead of
        ' being preceded by one.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(8518951, 458385599, 1887239603), intIdHorarioMaestro & ResourceStringDecoder52.Decode(272386933, 458385599, 1887239669), ResourceStringDecoder52.Decode(2012286748, 458385599, 1887239669), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(237334408, 458385569, 1887239667)
        ' Like the third extraction, this call uses only decoded constants and the system name.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(640576928, 458385539, 1887239659), ResourceStringDecoder52.Decode(214819331, 458385539, 1887239669), ResourceStringDecoder52.Decode(937360967, 458385659, 1887239661), ini_Ad.NombreDelSistemaChecador)
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1824431990, 458385661, 1887239667)
        ' This statement depends on the machine's local date at the moment of the call and on
        ' _idHorarioMaestroAnterior. _idHorarioMaestroAnterior is 0 until something assigns it.
        strConsulta = strConsulta & SELECT_Extraccion(ResourceStringDecoder52.Decode(1739405440, 458385625, 1887239657), ResourceStringDecoder52.Decode(1945475912, 458385525, 1887239593) & Format(Today.Date, ResourceStringDecoder52.Decode(968148925, 458385509, 1887239653)) & ResourceStringDecoder52.Decode(928185159, 458389417, 1887239601) & _idHorarioMaestroAnterior & ResourceStringDecoder52.Decode(561887536, 458389449, 1887239573), ResourceStringDecoder52.Decode(1135787948, 458389449, 1887239669), ini_Ad.NombreDelSistemaChecador)
        ' The final fragment is appended after the last extraction, which completes strConsulta
        ' before it is executed.
        strConsulta = strConsulta & ResourceStringDecoder52.Decode(1685903280, 458389299, 1887239667)

        ' The returned object replaces CatalogTables as a whole. Tables(0) through Tables(4) below
        ' are read from this new result only, and the final True and the instance name from ini_Ad
        ' are passed along with the query.
        CatalogTables = Obtener_dsDeSQL(strConsulta, ResourceStringDecoder52.Decode(615138347, 458389299, 1887239669), ResourceStringDecoder52.Decode(1914204293, 458389299, 1887239669), ResourceStringDecoder52.Decode(269674685, 458389299, 1887239669), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' Each view takes its row filter and sort order from decoded strings.
        ' DataViewRowState.CurrentRows excludes deleted rows and the original versions of edited
        ' rows. Tables(1) is not wrapped in a view here.
        _horarioView = New DataView(CatalogTables.Tables(0), ResourceStringDecoder52.Decode(664181862, 458389299, 1887239669), ResourceStringDecoder52.Decode(1694864232, 458389299, 1887239669), DataViewRowState.CurrentRows)
        ' _detailView is rebuilt on every refresh over Tables(2). Code holding the previous view
        ' keeps seeing the old table, not this one.
        _detailView = New DataView(CatalogTables.Tables(2), ResourceStringDecoder52.Decode(287417162, 458389299, 1887239669), ResourceStringDecoder52.Decode(240304273, 458389299, 1887239669), DataViewRowState.CurrentRows)
        ' _configurableView over Tables(3) is used only below to decide whether the configure
        ' button is enabled.
        _configurableView = New DataView(CatalogTables.Tables(3), ResourceStringDecoder52.Decode(1053138347, 458389299, 1887239669), ResourceStringDecoder52.Decode(655607464, 458389299, 1887239669), DataViewRowState.CurrentRows)

        ' The branch depends on the filtered view, not the raw table. If Tables(0) has rows but
        ' none pass the filter, the count is 0 and the form is cleared.
        If _horarioView.Count = 0 Then
            ' Unbinding the grid and removing it from tab order stops focus from landing on an
            ' empty grid. The schedule text box is cleared to match.
            dgvHorariosNormales.DataSource = Nothing
            Me.dgvHorariosNormales.TabStop = False
            Me.txtHorario.Text = String.Empty
        Else
            ' This branch does not assign dgvHorariosNormales.DataSource, so the grid keeps
            ' whatever source it already had.
            Me.dgvHorariosNormales.TabStop = True
            ' This assumes Tables(4) has at least one row whenever the filtered view of Tables(0)
            ' is not empty. If it has none, Rows(0) throws and the method exits by exception.
            Me.txtHorario.Text = CatalogTables.Tables(4).Rows(0)(ResourceStringDecoder52.Decode(1401938048, 458389309, 1887239675)).ToString.Trim
        End If

        ' The button state mirrors whether Tables(3) has any current row passing its filter. For
        ' example, a count of 0 disables it and a count of 3 enables it.
        If _configurableView.Count > 0 Then
            Me.tsbConfigurarHorario.Enabled = True
        Else
            Me.tsbConfigurarHorario.Enabled = False
        End If

        ' This shows the grid's RowCount after the branch above, not _horarioView.Count. The two
        ' can differ when the grid's DataSource is not this view.
        Me.tsslNumeroDeElementos.Text = Format(Me.dgvHorariosNormales.RowCount, ResourceStringDecoder52.Decode(1326054129, 458389281, 1887239665))

        Finally
        ' Runs on both normal exit and exception, so the wait cursor cannot remain after a failed
        ' query.
        Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Resets _scheduleTable and _detailTable to an empty, fixed schema of Int32 and String
    ''' columns. It can be called repeatedly, because each table's columns are cleared before being
    ''' added again.
    ''' </summary>
    Public Sub CrearEstructuraDataTable()


        ' Clearing first matters because DataColumnCollection.Add throws DuplicateNameException
        ' when a column name already exists. Without it, a second call would fail on the first
        ' Add.
        _scheduleTable.Columns.Clear()
        ' Columns are added in a fixed order, so any code that reads or fills rows by position,
        ' for example through ItemArray, depends on this order and these types.
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1691357399, 458381505, 1887239637), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(109908082, 458381355, 1887239635), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(770986750, 458381341, 1887239651), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(888483904, 458381437, 1887239637), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1779273153, 458381403, 1887239663), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(712658951, 458385343, 1887239633), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1441385688, 458385397, 1887239631), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(545874925, 458385209, 1887239601), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(858693724, 458385153, 1887239645), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1175377344, 458385259, 1887239635), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1674616264, 458385059, 1887239629), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(2058464013, 458385121, 1887239607), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1959101869, 458385099, 1887239635), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1707602294, 458384943, 1887239633), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(573273855, 458384903, 1887239661), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1694470268, 458384969, 1887239603), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(210587875, 458384889, 1887239589), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1877328079, 458384845, 1887239617), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(187896893, 458384661, 1887239645), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(252999088, 458384729, 1887239601), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(980025393, 458384523, 1887239611), GetType(System.Int32)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(11695224, 458384601, 1887239623), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(34767302, 458384419, 1887239635), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(429319890, 458384399, 1887239641), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(2094335818, 458384471, 1887239645), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(71824833, 458384457, 1887239651), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(840883919, 458384309, 1887239673), GetType(System.String)))
        _scheduleTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(738192262, 458384303, 1887239651), GetType(System.String)))

        ' After the new columns are defined, the rows are cleared so the table starts empty under
        ' the rebuilt schema.
        _scheduleTable.Rows.Clear()


        ' _detailTable receives the same Int32/String type sequence, position by position, as
        ' _scheduleTable. Changing one list without the other makes the two layouts differ.
        _detailTable.Columns.Clear()
        ' As with _scheduleTable, position and type here fix how rows must be built. The first two
        ' columns are Int32 and the third is String.
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(149824417, 458384271, 1887239637), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(914912668, 458384337, 1887239635), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(2039938739, 458384331, 1887239651), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(485313209, 458384171, 1887239637), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(827605377, 458384129, 1887239663), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1000619947, 458384229, 1887239633), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1644853321, 458384035, 1887239631), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1289348571, 458384103, 1887239601), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1848129546, 458384079, 1887239645), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1801259696, 458383889, 1887239635), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(34109120, 458383977, 1887239629), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1708625042, 458383791, 1887239607), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1369904784, 458383857, 1887239635), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1696585040, 458383829, 1887239633), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1022629183, 458383821, 1887239661), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1297851191, 458383735, 1887239603), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(621465345, 458383527, 1887239589), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1534489467, 458383611, 1887239617), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(701550896, 458383555, 1887239645), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1979549897, 458383367, 1887239601), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(2039226068, 458387377, 1887239611), GetType(System.Int32)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1907258157, 458387335, 1887239623), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1853482953, 458387433, 1887239635), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1589727318, 458387253, 1887239641), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1342486240, 458387229, 1887239645), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(667292382, 458387319, 1887239651), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(1890741731, 458387299, 1887239673), GetType(System.String)))
        _detailTable.Columns.Add(New DataColumn(ResourceStringDecoder52.Decode(843759077, 458387285, 1887239651), GetType(System.String)))

        ' Leaves _detailTable with 28 columns and zero rows, the same final state as
        ' _scheduleTable.
        _detailTable.Rows.Clear()

    End Sub

End Class
End Namespace
