' Loads a selected company's employees from the database into a filtered, sorted view, shows one
' employee's details and photo on the form, and loads that employee's normal schedule and the
' company's adjustments. Each query is assembled with modLMDs.SELECT_Extraccion and run by
' modLMDs.Obtener_dsDeSQL against the system and instance settings in ini_Ad. The calls depend on
' shared fields and have to run in order: RefrescaDataSetEmpleado fills _employeesView,
' ObtenerDatosEmpleadoPropiaDeTalviVan reads its table and sets SelectedRowView, and
' RefrescaDataSetHorarioNormal reads the employee id from SelectedRowView.
' CrearEstructuraDataTableNormal gives ServerTable its fixed 27-column layout.
Namespace TalviVan
Partial Public Class FrmConsultaRegistros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads the employees of the selected company and rebuilds _employeesView over the first result
    ''' table. On failure the error and the query text go to LanzarFormaDeExcepciones, and
    ''' _employeesView keeps whatever it held before.
    ''' </summary>
    Public Sub RefrescaDataSetEmpleado()
        Try
            ' The company id and gl_Ad.QueryEmpleados are joined straight into the filter text.
            ' Because _employeeQuery is a field assigned here, a failure on this line makes the
            ' Catch report the previous call's query text.
            _employeeQuery = modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(563471278, 29692227, 2074946120), _
                                                       TempoTextLoader.LoadTempoText(515367037, 29692215, 2074946108) & gl_Ad.IdEmpresaRegistradaSeleccionada & TempoTextLoader.LoadTempoText(1047821030, 29692169, 2074946058) & gl_Ad.QueryEmpleados, _
                                                       TempoTextLoader.LoadTempoText(492929241, 29692189, 2074946076), _
                                                       ini_Ad.NombreDelSistemaChecador)
            ' A fixed tail is added after the extraction text, so the query that runs is the
            ' SELECT_Extraccion result followed by this text.
            _employeeQuery &= TempoTextLoader.LoadTempoText(452736938, 29692179, 2074946062)

            ' If this call throws, _employeesDataSet keeps its earlier value, and the Catch
            ' receives the complete query built above.
            _employeesDataSet = modLMDs.Obtener_dsDeSQL(_employeeQuery, _
                                                TempoTextLoader.LoadTempoText(1880637210, 29692179, 2074946056), _
                                                TempoTextLoader.LoadTempoText(990598140, 29692179, 2074946056), _
                                                TempoTextLoader.LoadTempoText(728941619, 29692179, 2074946056), _
                                                ini_Ad.NombreDelSistemaChecador, _
                                                ini_Ad.BaseDatosInstanciaTalviVan, _
                                                True)

            ' CurrentRows leaves deleted rows out of the view. If the result has no tables,
            ' Tables(0) throws and control goes to the Catch.
            _employeesView = New DataView(_employeesDataSet.Tables(0), TempoTextLoader.LoadTempoText(1077232634, 29692179, 2074946056), TempoTextLoader.LoadTempoText(2040980885, 29692179, 2074946056), DataViewRowState.CurrentRows)
        Catch ex As Exception
            modFunciones.LanzarFormaDeExcepciones(ex, _employeeQuery)
        End Try
    End Sub

    ''' <summary>
    ''' With no Try, any failure here reaches the caller. Only _adjustmentDataSet is replaced, and
    ''' no view is built over it.
    ''' </summary>
    Public Sub RefrescaDataSetVentAjustes()
        Dim strSQL As String = String.Empty

        ' strSQL starts empty and gets one append, so it ends up equal to the SELECT_Extraccion
        ' result for the selected company.
        strSQL &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(1262542034, 29692127, 2074946070), _
                                            TempoTextLoader.LoadTempoText(1636435178, 29692035, 2074946108) & gl_Ad.IdEmpresaRegistradaSeleccionada, _
                                            TempoTextLoader.LoadTempoText(655901082, 29692035, 2074946056), _
                                            ini_Ad.NombreDelSistemaChecador)

        _adjustmentDataSet = modLMDs.Obtener_dsDeSQL(strSQL, _
                                                     TempoTextLoader.LoadTempoText(2126218391, 29692035, 2074946056), _
                                                     TempoTextLoader.LoadTempoText(582698613, 29692035, 2074946056), _
                                                     TempoTextLoader.LoadTempoText(756313256, 29692035, 2074946056), _
                                                     ini_Ad.NombreDelSistemaChecador, _
                                                     ini_Ad.BaseDatosInstanciaTalviVan, _
                                                     True)
    End Sub

    ''' <summary>
    ''' A value of -1 selects the employee in the first row of the loaded table. Any other value is
    ''' matched as an employee id.
    ''' </summary>
    Public Sub ObtenerDatosEmpleadoPropiaDeTalviVan(ByVal pIdEmpleadoRegistrado As Integer)
        Dim strQuery As String
        Try
            If pIdEmpleadoRegistrado = -1 Then
                Dim IdPrimerEmpleadoDeLaTablaGeneral As Integer
                ' This reads the underlying table's first row in load order, not the first row of
                ' _employeesView, so the view's filter and sort do not apply. An empty table throws
                ' here and lands in the Catch.
                IdPrimerEmpleadoDeLaTablaGeneral = CInt(_employeesView.Table.Rows(0)(TempoTextLoader.LoadTempoText(335120478, 29693917, 2074946080)))
                ' The first employee's id is appended to a filter prefix. For example, id 42
                ' becomes the loaded prefix followed by 42.
                strQuery = TempoTextLoader.LoadTempoText(728483730, 29693835, 2074946086) & IdPrimerEmpleadoDeLaTablaGeneral

            Else
                ' This uses a different loaded prefix from the -1 branch, with the given id
                ' appended.
                strQuery = TempoTextLoader.LoadTempoText(919296469, 29692025, 2074946086) & pIdEmpleadoRegistrado
            End If

            ' The filter runs against the whole loaded table, not against _employeesView's own
            ' filter. The result is kept in SelectedRowView, which RefrescaDataSetHorarioNormal
            ' reads later.
            SelectedRowView = New DataView(_employeesView.Table, strQuery, TempoTextLoader.LoadTempoText(1849530162, 29692025, 2074946056), DataViewRowState.CurrentRows)

            ' When no row matches, SelectedRowView(0) throws, the Catch runs, and the photo and
            ' text boxes keep the previous employee's values.
            If Not DBNull.Value.Equals(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1043803921, 29691981, 2074946076))) Then

                ' ExtraeImagen gets the matching rows copied into a new table by ToTable, and the
                ' photo is set only when the column holds a value.
                btnFotografia.BackgroundImage = ExtraeImagen(SelectedRowView.ToTable, TempoTextLoader.LoadTempoText(370607620, 29691985, 2074946076))
            Else
                ' Clearing the image keeps the previous employee's photo from staying on screen.
                btnFotografia.BackgroundImage = Nothing
            End If

            ' Only the first matching row is shown, so any duplicates are ignored. ToString turns
            ' a DBNull field into empty text.
            txtEmpleado.Text = SelectedRowView(0)(TempoTextLoader.LoadTempoText(1872664292, 29691937, 2074946072)).ToString
            txtHorario.Text = SelectedRowView(0)(TempoTextLoader.LoadTempoText(263269719, 29691967, 2074946054)).ToString
            txtDepartamento.Text = SelectedRowView(0)(TempoTextLoader.LoadTempoText(475530179, 29691911, 2074946064)).ToString
            txtPuesto.Text = SelectedRowView(0)(TempoTextLoader.LoadTempoText(1383634452, 29691923, 2074946052)).ToString
            txtArea.Text = SelectedRowView(0)(TempoTextLoader.LoadTempoText(2016893157, 29692139, 2074946048)).ToString
            txtCentroDeCostos.Text = SelectedRowView(0)(TempoTextLoader.LoadTempoText(1533598158, 29692145, 2074946078)).ToString

        Catch ex As Exception
            ' The error form gets a fixed loaded text here, not strQuery.
            LanzarFormaDeExcepciones(ex, TempoTextLoader.LoadTempoText(1710322805, 29692145, 2074946056))
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the schedule table's 27 columns (positions 0 to 26) and empties it. Code that reads
    ''' these columns by position relies on this order, so add, remove or reorder only at the end
    ''' and keep the index comments in step. ServerTable must already exist before this is
    ''' called.
    ''' </summary>
    Public Sub CrearEstructuraDataTableNormal()
        ' Clearing first lets this method run more than once, because adding a column name that
        ' already exists throws DuplicateNameException.
        ServerTable.Columns.Clear()
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(698184958, 29690513, 2074946088), GetType(Integer))) ' 0
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(647229252, 29690743, 2074946094), GetType(Integer))) '1
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1465225157, 29690717, 2074946078), GetType(String))) '2
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(2054200046, 29690685, 2074946088), GetType(Integer))) '3
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(610892071, 29690631, 2074946066), GetType(String))) '4
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1555078232, 29690875, 2074946092), GetType(String))) '5
        ' From position 6 onward the layout repeats a group of two Integer columns followed by two
        ' or more String columns.
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1342488727, 29690789, 2074946098), GetType(Integer))) '6
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1214965682, 29693049, 2074946124), GetType(Integer))) '7
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(80613232, 29693009, 2074946080), GetType(String))) '8
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(324989266, 29692983, 2074946094), GetType(String))) '9
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(131931827, 29693183, 2074946096), GetType(Integer))) '10
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(130825920, 29693105, 2074946122), GetType(Integer))) '11
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(670669641, 29693079, 2074946094), GetType(String))) '12
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1101974913, 29693259, 2074946092), GetType(String))) '13
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1665193427, 29693267, 2074946064), GetType(String))) '14
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(392159892, 29693417, 2074946126), GetType(Integer))) '15
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(724429610, 29693369, 2074946136), GetType(Integer))) '16
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(427806411, 29693549, 2074946108), GetType(String))) '17
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(800653805, 29693509, 2074946080), GetType(String))) '18
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(620876878, 29693465, 2074946124), GetType(Integer))) '19
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1064972131, 29693655, 2074946118), GetType(Integer))) '20
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(784007283, 29693593, 2074946106), GetType(String))) '21
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1981391578, 29693823, 2074946094), GetType(String))) '22
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1031807681, 29693739, 2074946084), GetType(String))) '23
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1754350734, 29693699, 2074946080), GetType(String))) '24
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1596151303, 29693929, 2074946078), GetType(String))) '25
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(241461058, 29693925, 2074946052), GetType(String))) '26


        ' The table ends up with the new schema and no rows.
        ServerTable.Rows.Clear()
    End Sub

    ''' <summary>
    ''' SelectedRowView must already hold a row. With no Catch, a failure reaches the caller after
    ''' Finally has restored the cursor.
    ''' </summary>
    Public Sub RefrescaDataSetHorarioNormal()
        ' The wait cursor is set before the Try, so the Finally can always restore it.
        Me.Cursor = Cursors.WaitCursor
        Try

        ' Setting the view to Nothing first means a failed load leaves no view, rather than the
        ' previous employee's schedule.
        _normalScheduleView = Nothing
        Dim strSQL As String = String.Empty

        strSQL &= TempoTextLoader.LoadTempoText(955579879, 29690231, 2074946100)
        strSQL &= TempoTextLoader.LoadTempoText(1208591996, 29690433, 2074946306)

        ' The employee id is taken from the first row of SelectedRowView as text and parsed with
        ' Convert.ToInt32. A null field becomes empty text, which cannot be parsed and throws
        ' FormatException.
        strSQL &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(612558836, 29690415, 2074946070), _
                                            TempoTextLoader.LoadTempoText(82535513, 29690387, 2074946108) & gl_Ad.IdEmpresaRegistradaSeleccionada & _
                                            TempoTextLoader.LoadTempoText(47892966, 29690587, 2074946096) & _
                                            Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1354448250, 29690555, 2074946088)).ToString), _
                                            TempoTextLoader.LoadTempoText(1793208007, 29690555, 2074946056), _
                                            ini_Ad.NombreDelSistemaChecador)

        strSQL &= TempoTextLoader.LoadTempoText(846101639, 29690545, 2074946062)

        ' Only a successful call replaces _normalScheduleDataSet. If it throws, the earlier
        ' dataset stays in place and the view stays Nothing.
        _normalScheduleDataSet = modLMDs.Obtener_dsDeSQL(strSQL, _
                                            TempoTextLoader.LoadTempoText(597236245, 29690545, 2074946056), _
                                            TempoTextLoader.LoadTempoText(1114827687, 29690545, 2074946056), _
                                            TempoTextLoader.LoadTempoText(1030479915, 29690545, 2074946056), _
                                            ini_Ad.NombreDelSistemaChecador, _
                                            ini_Ad.BaseDatosInstanciaTalviVan, _
                                            True)

        ' The view covers the first result table with a loaded filter and sort, and CurrentRows
        ' leaves deleted rows out.
        _normalScheduleView = New DataView(_normalScheduleDataSet.Tables(0), TempoTextLoader.LoadTempoText(1425212014, 29690545, 2074946056), TempoTextLoader.LoadTempoText(269379926, 29690545, 2074946056), DataViewRowState.CurrentRows)

        Finally
        ' The default cursor is restored whether or not the view was built.
        Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
End Namespace
