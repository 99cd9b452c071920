' Loads the attendance adjustment data for the employee in row 0 of SelectedRowView and shapes it
' for the form. RefrescaDatasetAjustesNormal concatenates many modLMDs.SELECT_Extraccion
' statements and loaded text pieces into one SQL batch. It fills AdjustmentsDataSet with it, wraps
' tables of that set in sorted DataView fields, and then calls
' DesplegarFormularioPorIdEmpleadoRegistradoNormal, which filters by ServerTable's first row.
' RefrescaDataSetHorarioRotativo does the same for the rotating schedule, filling
' RotativeScheduleDataSet and RotativeScheduleView. CrearEstructuraDataTableRotativo empties
' ServerTable and redefines its columns, so it leaves no row 0 until the table is filled again.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports PdfSharp
Imports System.Security
Imports System.Management
Imports DataMatrix.net


Namespace TalviVan
Partial Public Class FrmConsultaRegistros
    Inherits Form

#Region "Variables Datasets Generales"

    Public Sub RefrescaDatasetAjustesNormal()
        ' The dataset and the first three views are dropped before the rebuild, so if the query
        ' below throws, these fields stay Nothing rather than holding stale data.
        AdjustmentsDataSet = Nothing
        PrimaryRecordsView = Nothing
        SecondaryRecordsView = Nothing
        ThirdRecordsView = Nothing

        Dim cWhere As String = String.Empty
        Dim cWhereTurnos As String = String.Empty

        ' The flag is read as text and converted, so it must hold numeric text or Convert.ToInt32
        ' throws. Any value other than -1 builds the employee filter and leaves cWhereTurnos
        ' empty. A value of -1 builds only the shift filter and leaves cWhere empty.
        If System.Convert.ToInt32(SelectedRowView(0)("lActivadaPD_NomRe").ToString()) <> -1 Then
            If Len(cWhere) > 0 Then cWhere &= " OR "
            ' cWhere starts empty, so on this path it becomes one equality test, e.g.
            ' nIdEmpleado_NomRe 42 gives "IdEmpleado_NomRe = 42".
            cWhere &= "IdEmpleado_NomRe = " & CStr(System.Convert.ToInt32(SelectedRowView(0)("nIdEmpleado_NomRe").ToString()))
        Else
            ' The value of dUltimaFecha_NomRe is converted to an integer and compared with
            ' IdFicha_NomRe, e.g. "123" gives " IdFicha_NomRe = 123", followed by a loaded text
            ' piece.
            cWhereTurnos &= " IdFicha_NomRe = " & CStr(System.Convert.ToInt32(SelectedRowView(0)("dUltimaFecha_NomRe").ToString()))
            cWhereTurnos &= TempoTextLoader.LoadTempoText(2117118417, 29703611, 2074946092)
        End If


        Dim cFiltroEmpleados As String = String.Empty

        ' Nothing and an empty QueryEmpleados both leave cFiltroEmpleados empty.
        If IsNothing(gl_Ad.QueryEmpleados) = False Then
            If gl_Ad.QueryEmpleados.Length > 0 Then
                ' Mid from position 4 drops the first three characters, e.g. "OR a=1 OR b=2"
                ' becomes " AND (a=1 OR b=2)".
                cFiltroEmpleados = " AND (" & Mid(gl_Ad.QueryEmpleados, 4) & ")"
            End If
        End If

        ' Used as the filter for only one of the statements in the batch below.
        Dim cWhereEspecial As String = TempoTextLoader.LoadTempoText(1537453150, 29703711, 2074946206)


        Dim cSQLEmpleados As String = String.Empty


        ' The views further down read the results by position, from Tables(0) to Tables(10). Keep
        ' the order of these appends in step with those indexes.
        cSQLEmpleados &= modLMDs.SELECT_Extraccion("idEmpleado_NomRe,cCodigoEmpleado_NomRe as idEmpleado_Resumen,CallMe_PD_Nomre as EMPLEADO,cFoto_PD_NomRe as FOTO", cWhere, "NomRe_Empleados", modVariables.ini_Ad.NombreDelSistemaChecador)
        ' Each loaded piece between two SELECT_Extraccion calls is appended between consecutive
        ' statements of the batch.
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(2117224280, 29703887, 2074946062)
        cSQLEmpleados &= modLMDs.SELECT_Extraccion("idEmpleado_NomRe,cCodigoEmpleado_NomRe as idEmpleado_Resumen,CallMe_PD_Nomre as EMPLEADO,cFoto_PD_NomRe as FOTO", cWhere, "NomRe_Empleados_BAJAS", modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(1009352447, 29703867, 2074946062)
        cSQLEmpleados &= modLMDs.SELECT_Extraccion("idEmpleado_NomRe,cCodigoEmpleado_NomRe as idEmpleado_Resumen,CallMe_PD_Nomre as EMPLEADO,cFoto_PD_NomRe as FOTO", cWhere, "NomRe_Empleados_HISTORIAL", modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(1677649990, 29703831, 2074946062)
        ' This statement uses cWhereTurnos while the three before it use cWhere. Exactly one of
        ' the two filters is non-empty, depending on the flag checked above.
        cSQLEmpleados &= modLMDs.SELECT_Extraccion("idEmpleado_NomRe,cCodigoEmpleado_NomRe as idEmpleado_Resumen,CallMe_PD_Nomre as EMPLEADO,cFoto_PD_NomRe as FOTO", cWhereTurnos, "NomRe_Empleados_SinPD", modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(821613699, 29703957, 2074946062)
        cSQLEmpleados &= modLMDs.SELECT_Extraccion("idEmpleado_NomRe,cCodigoEmpleado_NomRe as idEmpleado_Resumen,CallMe_PD_Nomre as EMPLEADO,cFoto_PD_NomRe as FOTO", TempoTextLoader.LoadTempoText(1868029459, 29704133, 2074946056), "NomRe_Empleados_BAJAS_SinPD", modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(1109651260, 29704155, 2074946062)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(77396465, 29704071, 2074946100)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(1228289614, 29702365, 2074946254) & CStr(System.Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1496870750, 29702333, 2074946088)).ToString())) & TempoTextLoader.LoadTempoText(2039582213, 29702523, 2074946102)
        ' The filter combines the registered company id with an integer read from the selected
        ' row. RefrescaDataSetHorarioRotativo builds its first statement the same way.
        cSQLEmpleados &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(292460070, 29702489, 2074946070), TempoTextLoader.LoadTempoText(38261007, 29702413, 2074946108) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & TempoTextLoader.LoadTempoText(1783722801, 29702645, 2074946096) & CStr(System.Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1939860496, 29702613, 2074946088)).ToString())), TempoTextLoader.LoadTempoText(1138848803, 29702755, 2074946118), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(449759008, 29702777, 2074946062)
        cSQLEmpleados &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(577627193, 29702739, 2074946082), cWhereEspecial, TempoTextLoader.LoadTempoText(1717798223, 29702883, 2074946136), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(47399173, 29702905, 2074946062)
        ' The where argument here is only the integer taken from the selected row, with no column
        ' name around it.
        cSQLEmpleados &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(1289135811, 29702847, 2074946126), CStr(System.Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1304437187, 29702815, 2074946088)).ToString())), TempoTextLoader.LoadTempoText(1040808732, 29702815, 2074946056), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(792522456, 29702805, 2074946062)
        cSQLEmpleados &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(508777647, 29703027, 2074946070), TempoTextLoader.LoadTempoText(1181175259, 29703027, 2074946056), TempoTextLoader.LoadTempoText(195344600, 29703003, 2074946064), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(1868054360, 29702993, 2074946062)
        ' Mirrors the second statement of RefrescaDataSetHorarioRotativo: the company id and the
        ' selected row's integer are joined by a loaded piece.
        cSQLEmpleados &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(1058245646, 29702945, 2074946072), TempoTextLoader.LoadTempoText(806167362, 29702941, 2074946084) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & TempoTextLoader.LoadTempoText(2055375620, 29703117, 2074946104) & CStr(System.Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1458440273, 29703085, 2074946088)).ToString())), TempoTextLoader.LoadTempoText(1233819504, 29703085, 2074946056), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(219203241, 29703075, 2074946062)
        ' cWhere is reused here, so this statement carries the employee filter only when the flag
        ' is not -1.
        cSQLEmpleados &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(1252702309, 29703047, 2074946092), cWhere, TempoTextLoader.LoadTempoText(1459698788, 29703047, 2074946056), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEmpleados &= TempoTextLoader.LoadTempoText(865227139, 29703069, 2074946062)

        ' The returned set must hold at least eleven tables, because Tables(10) is read below.
        ' With fewer tables, building the views throws before the display step runs.
        AdjustmentsDataSet = modLMDs.Obtener_dsDeSQL(cSQLEmpleados, "NomRe_Empleados", "NomRe_Empleados_BAJAS", "NomRe_Empleados_HISTORIAL", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

        Dim cWhereExtraordinarios As String = String.Empty

        ' Only set when the flag is not -1, e.g. id 42 gives " Reporta_a_Id_NomRe = 42". Otherwise
        ' the empty filter lets the view show every row of table 3.
        If System.Convert.ToInt32(SelectedRowView(0)("lActivadaPD_NomRe").ToString()) <> -1 Then
            cWhereExtraordinarios = " Reporta_a_Id_NomRe = " & CStr(System.Convert.ToInt32(SelectedRowView(0)("nIdEmpleado_NomRe").ToString()))
        End If

        ' Each view shows current rows only, sorted by EMPLEADO. The table must have that column,
        ' or the DataView constructor throws.
        PrimaryRecordsView = New DataView(AdjustmentsDataSet.Tables(0), TempoTextLoader.LoadTempoText(1457091004, 29688859, 2074946056), "EMPLEADO", DataViewRowState.CurrentRows)
        SecondaryRecordsView = New DataView(AdjustmentsDataSet.Tables(1), TempoTextLoader.LoadTempoText(980370766, 29688859, 2074946056), "EMPLEADO", DataViewRowState.CurrentRows)
        ThirdRecordsView = New DataView(AdjustmentsDataSet.Tables(2), TempoTextLoader.LoadTempoText(2125121242, 29688859, 2074946056), "EMPLEADO", DataViewRowState.CurrentRows)

        TableThreeView = New DataView(AdjustmentsDataSet.Tables(3), cWhereExtraordinarios, "EMPLEADO", DataViewRowState.CurrentRows)


        TableFourView = New DataView(AdjustmentsDataSet.Tables(4), TempoTextLoader.LoadTempoText(1733427468, 29688859, 2074946056), "EMPLEADO", DataViewRowState.CurrentRows)
        ' An empty row filter keeps every current row of table 5.
        TableFiveView = New DataView(AdjustmentsDataSet.Tables(5), "", "EMPLEADO", DataViewRowState.CurrentRows)

        ' Tables 9 and 10 are sorted by "Empleado" rather than "EMPLEADO".
        TableNineView = New DataView(AdjustmentsDataSet.Tables(9), TempoTextLoader.LoadTempoText(828863152, 29688859, 2074946056), "Empleado", DataViewRowState.CurrentRows)
        TableTenView = New DataView(AdjustmentsDataSet.Tables(10), TempoTextLoader.LoadTempoText(1367431278, 29688859, 2074946056), "Empleado", DataViewRowState.CurrentRows)

        ' This needs ServerTable to be filled already, because it reads that table's
        ' first row.
        DesplegarFormularioPorIdEmpleadoRegistradoNormal()

    End Sub


    Public Sub RefrescaDataSetHorarioRotativo()
        ' The wait cursor is restored to Default only after the query and the view have completed.
        Me.Cursor = Cursors.WaitCursor
        ' Dropped first, so a failed query leaves no view built on the previous dataset.
        RotativeScheduleView = Nothing
        Dim cSQLEventos As String = String.Empty

        cSQLEventos &= TempoTextLoader.LoadTempoText(1053563441, 29698735, 2074946100)
        cSQLEventos &= TempoTextLoader.LoadTempoText(1672884440, 29699001, 2074946306)
        ' The filter joins the registered company id and an integer from the selected row with
        ' loaded text, e.g. company 3 and value 15 put "3" and "15" into the filter.
        cSQLEventos &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(1940483716, 29698951, 2074946070), TempoTextLoader.LoadTempoText(66938436, 29701195, 2074946108) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & TempoTextLoader.LoadTempoText(916667239, 29701171, 2074946096) & CStr(System.Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(979565979, 29701139, 2074946088)).ToString())), TempoTextLoader.LoadTempoText(1550392373, 29701283, 2074946136), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEventos &= TempoTextLoader.LoadTempoText(1626483687, 29701305, 2074946062)
        cSQLEventos &= modLMDs.SELECT_Extraccion(TempoTextLoader.LoadTempoText(1708131229, 29701255, 2074946070), TempoTextLoader.LoadTempoText(1137269442, 29701491, 2074946084) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & TempoTextLoader.LoadTempoText(1743622576, 29701411, 2074946104) & CStr(System.Convert.ToInt32(SelectedRowView(0)(TempoTextLoader.LoadTempoText(1764648708, 29701379, 2074946088)).ToString())), TempoTextLoader.LoadTempoText(767321820, 29701379, 2074946056), modVariables.ini_Ad.NombreDelSistemaChecador)
        cSQLEventos &= TempoTextLoader.LoadTempoText(876665727, 29701401, 2074946062)


        ' The same table name is passed in all three name positions, unlike the adjustments load.
        RotativeScheduleDataSet = modLMDs.Obtener_dsDeSQL(cSQLEventos, "NomRe_PeriodosDes_Empleados", "NomRe_PeriodosDes_Empleados", "NomRe_PeriodosDes_Empleados", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' The sort lists the highest idFicha first, then the highest employee id within a ficha.
        ' Within one ficha and employee, rows run by start date and then end date ascending, e.g.
        ' ficha 5 rows come before ficha 3 rows.
        RotativeScheduleView = New DataView(RotativeScheduleDataSet.Tables(0), "", "idFicha_PD_NomRe desc, idEmpleado_PD_NomRe desc, dInicial_PD_NomRe Asc, dFinal_PD_NomRe Asc", DataViewRowState.CurrentRows)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Expects row 0 of SelectedRowView, row 0 of ServerTable with an Empleado_id column,
    ''' and AdjustmentsDataSet tables 0, 1, 2, 9 and 10.
    ''' </summary>
    Public Sub DesplegarFormularioPorIdEmpleadoRegistradoNormal()

        ' The body runs once because Exit While ends it. The loop gives the body a block it could
        ' leave early with Exit While.
        While 1 = 1
            Dim nIdEmpleado As Integer = -1
            ' The initial -1 is always overwritten. Non-numeric text in nIdEmpleado_NomRe makes
            ' Convert.ToInt32 throw.
            nIdEmpleado = System.Convert.ToInt32(SelectedRowView(0)("nIdEmpleado_NomRe").ToString())
            ' The filter is built by text concatenation, e.g. Empleado_id 7 and employee 42 give
            ' "Empleado_id = 7 AND idEmpleado_Resumen = 42". A DBNull in ServerTable concatenates
            ' as empty text and leaves an invalid expression, which throws. An empty ServerTable
            ' throws at Rows(0).
            Dim dvTabla0 As DataView = New DataView(AdjustmentsDataSet.Tables(0), "Empleado_id = " & ServerTable.Rows(0)("Empleado_id") & " AND idEmpleado_Resumen = " & nIdEmpleado, "", DataViewRowState.CurrentRows)
            Dim dvTabla1 As DataView = New DataView(AdjustmentsDataSet.Tables(1), "Empleado_id = " & ServerTable.Rows(0)("Empleado_id") & " AND idEmpleado_Resumen = " & nIdEmpleado, "", DataViewRowState.CurrentRows)
            Dim dvTabla2 As DataView = New DataView(AdjustmentsDataSet.Tables(2), "Empleado_id = " & ServerTable.Rows(0)("Empleado_id") & " AND idEmpleado_Resumen = " & nIdEmpleado, "", DataViewRowState.CurrentRows)
            Dim dvTabla10 As DataView = New DataView(AdjustmentsDataSet.Tables(10), "Empleado_id = " & ServerTable.Rows(0)("Empleado_id") & " AND idEmpleado_Resumen = " & nIdEmpleado, "", DataViewRowState.CurrentRows)
            ' Same two conditions in reverse order. AND gives the same rows either way.
            Dim dvTabla9 As DataView = New DataView(AdjustmentsDataSet.Tables(9), " idEmpleado_Resumen = " & nIdEmpleado & " AND Empleado_id = " & ServerTable.Rows(0)("Empleado_id"), "", DataViewRowState.CurrentRows)

            Exit While
        End While


    End Sub


    ''' <summary>
    ''' Rebuilds the column layout of ServerTable from scratch. The table must already
    ''' exist, since it is never created here.
    ''' </summary>
    Public Sub CrearEstructuraDataTableRotativo()
        ' Runs once, like the display method's loop.
        While 1 = 1
            ' Columns are cleared first, so calling this again rebuilds the layout instead of
            ' adding duplicate column names, which Add would reject.
            ServerTable.Columns.Clear()
            ' Columns are added in this order, which fixes their ordinal positions for any code
            ' that reads them by index.
            ServerTable.Columns.Add(New DataColumn("FICHA", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cx_id", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cx_uuid", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("idEmpleado_id", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cx_ref", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("cdx_string", GetType(String)))
            ' Both the start and the end date are stored as Integer, not DateTime, while the hour
            ' columns hold String.
            ServerTable.Columns.Add(New DataColumn("cdx_FechaInicial", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cdx_FechaFinal", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cdx_HoraInicial", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("cdx_HoraFinal", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("cdx_id", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cdx_VAC_Becerro", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("cdx_Vct_Costo", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("CAP_CANCELADO", GetType(String)))
            ' This column takes its name from loaded text, as do the last seven columns.
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1466271861, 29702075, 2074946064), GetType(String)))
            ServerTable.Columns.Add(New DataColumn("ordenamiento3", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("c_hx", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("ordenamiento2", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("ordenamiento", GetType(String)))
            ServerTable.Columns.Add(New DataColumn("ordenamiento4", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn("ordenamiento5", GetType(Integer)))
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(191744061, 29700577, 2074946106), GetType(String)))
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1097363517, 29700551, 2074946094), GetType(String)))
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1992064430, 29700531, 2074946084), GetType(String)))
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1968350727, 29700715, 2074946080), GetType(String)))
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(598434793, 29700721, 2074946078), GetType(String)))
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1999365423, 29700685, 2074946052), GetType(String)))
            ' The last column is the only loaded-name column typed Integer.
            ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(905308536, 29700649, 2074946068), GetType(Integer)))
            ' Clearing the rows leaves the table with its new layout but no data.
            ' DesplegarFormularioPorIdEmpleadoRegistradoNormal then throws at Rows(0) until a row
            ' is added.
            ServerTable.Rows.Clear()
            Exit While
        End While

    End Sub


#End Region


End Class
End Namespace
