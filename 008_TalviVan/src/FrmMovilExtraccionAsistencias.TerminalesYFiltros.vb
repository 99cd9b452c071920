Imports System.ComponentModel
Imports System.Reflection
Imports Tempo_API_Contpaq

Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the form's data in three steps. It builds _filteredView from one of two queries,
    ''' then loads _dataSet from a query assembled in pieces, then counts the rows of _dataView over
    ''' its second table. The cursor is only set back to Default when every step finishes without
    ''' throwing.
    ''' </summary>
    Public Sub RefrescaDataSet()
        Cursor = Cursors.WaitCursor

        ' str_Empleado is used only as the second argument of the first SELECT_Extraccion piece
        ' below.
        Dim str_Empleado As String = ResourceStringLoaderTen.DecodeString(1396410538, 1905409492, 1377805744)

        ' The Contpaq case queries the payroll system (NombreDelSistemaDeNominas). The other case
        ' queries the time-clock system and builds gl_Ad.IdEmpresaRegistradaSeleccionada into the
        ' query text. Both read the selected database.
        If (gl_Ad.PerteneceAContpaq = True) Then
            ' The DataView constructor takes, in order, the table, a RowFilter, a Sort and the row
            ' states, so only Tables(0) of the result is kept, already filtered and sorted.
            Me._filteredView = New DataView(Obtener_dsDeSQL(ResourceStringLoaderTen.DecodeString(412397092, 1905409492, 1377805698), ResourceStringLoaderTen.DecodeString(1662067985, 1905409476, 1377805714), ResourceStringLoaderTen.DecodeString(1861012771, 1905409476, 1377805698), ResourceStringLoaderTen.DecodeString(1187793062, 1905409476, 1377805698), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), ResourceStringLoaderTen.DecodeString(1115466271, 1905409476, 1377805698), ResourceStringLoaderTen.DecodeString(540571728, 1905409476, 1377805698), DataViewRowState.CurrentRows)
        Else
            Me._filteredView = New DataView(Obtener_dsDeSQL(ResourceStringLoaderTen.DecodeString(628670126, 1905409476, 1377805698), ResourceStringLoaderTen.DecodeString(985600993, 1905409334, 1377805712), ResourceStringLoaderTen.DecodeString(1276292839, 1905409402, 1377805750) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringLoaderTen.DecodeString(913662022, 1905409366, 1377805742), ResourceStringLoaderTen.DecodeString(773363533, 1905409366, 1377805698), ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), ResourceStringLoaderTen.DecodeString(1179065843, 1905409366, 1377805698), ResourceStringLoaderTen.DecodeString(563151745, 1905409366, 1377805698), DataViewRowState.CurrentRows)
        End If

        ' The rest of the form reads Tables(0) of this result as the terminal rows (the grid and
        ' the active-terminal check) and Tables(1) as the registered employees (the licence
        ' checks). The assembled text must therefore keep yielding at least two result sets in
        ' that order.
        Dim cons_RegistrosDeTerminales As String = String.Empty
        cons_RegistrosDeTerminales = SELECT_Extraccion(ResourceStringLoaderTen.DecodeString(1233833378, 1905409194, 1377805734), str_Empleado, ResourceStringLoaderTen.DecodeString(1384645749, 1905409170, 1377805722), ini_Ad.NombreDelSistemaChecador)
        cons_RegistrosDeTerminales += ResourceStringLoaderTen.DecodeString(1056106502, 1905409160, 1377805700)
        cons_RegistrosDeTerminales += SELECT_Extraccion(ResourceStringLoaderTen.DecodeString(1978561352, 1905409084, 1377805782), ResourceStringLoaderTen.DecodeString(702966872, 1905409062, 1377805720), ResourceStringLoaderTen.DecodeString(204276086, 1905409044, 1377805708), ini_Ad.NombreDelSistemaChecador)
        cons_RegistrosDeTerminales += ResourceStringLoaderTen.DecodeString(1792068544, 1905409034, 1377805700)
        cons_RegistrosDeTerminales += ResourceStringLoaderTen.DecodeString(728056369, 1905409878, 1377805502)

        ' This query runs against the TalviVan instance database, unlike _filteredView above,
        ' which reads gl_Ad.BaseDeDatosSeleccionada.
        Me._dataSet = Obtener_dsDeSQL(cons_RegistrosDeTerminales, ResourceStringLoaderTen.DecodeString(723887903, 1905409878, 1377805698), ResourceStringLoaderTen.DecodeString(1297416158, 1905409878, 1377805698), ResourceStringLoaderTen.DecodeString(822789451, 1905409878, 1377805698), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Me._dataView = New DataView(_dataSet.Tables(1), ResourceStringLoaderTen.DecodeString(474387275, 1905409878, 1377805698), ResourceStringLoaderTen.DecodeString(1522376669, 1905409878, 1377805698), DataViewRowState.CurrentRows)
        ' The count is taken from the filtered and sorted view, not from the raw table that
        ' CheckLicenseAndExtract counts.
        intCantidadEmpleadosRegistrados = _dataView.Count

        ' A count above the licence marks the whole count as -1. For example, with LicNoUsuarios
        ' "50", 51 rows give -1 and 50 rows stay 50. CDbl throws on a non-numeric licence value.
        If intCantidadEmpleadosRegistrados > CDbl(ini_Ad.LicNoUsuarios) Then
            intCantidadEmpleadosRegistrados = -1
        End If

        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Needs RefrescaDataSet to have filled _dataSet and _clientToken to hold the client token,
    ''' which ConsultaTokenNube sets. Every terminal row with no cloud terminal of the same serial
    ''' is marked. Any exception, including a missing _dataSet, ends in the generic error box and
    ''' leaves _terminals as it was when the cloud call itself threw.
    ''' </summary>
    Public Sub VerificarTerminalesActivasMovil()
        Try
            _terminals = _terminalFunctions.ObtenerTerminales_TalviVan_Series_TokenCliente(Api_Resources.jwtoken, _clientToken, _terminalMode)

            For Each row As DataRow In _dataSet.Tables(0).Rows
                Dim encontrado As Boolean = False

                For Each item As CTCTerminales In _terminals
                    ' Only the row value is trimmed, not SerieTerminal. A DBNull cell fails the
                    ' conversion to String and jumps to the Catch, so the rows after it are not
                    ' checked.
                    If Trim(row(ResourceStringLoaderTen.DecodeString(1537763941, 1905402562, 1377805716))) = item.SerieTerminal Then
                        encontrado = True
                        Exit For
                    End If
                Next

                If encontrado = False Then
                    ' Matched rows are never reset, so a mark written by an earlier run stays on a
                    ' row until _dataSet is reloaded. The change goes into the DataTable itself,
                    ' so the grid bound to a view of it shows it.
                    row(ResourceStringLoaderTen.DecodeString(642937221, 1905402430, 1377805710)) = ResourceStringLoaderTen.DecodeString(268060555, 1905402418, 1377805702)
                End If
            Next

            ' With an empty cloud list every row was already marked by the loop above, before this
            ' warning appears.
            If _terminals.Count = 0 Then
                MsgBox(ResourceStringLoaderTen.DecodeString(1234716426, 1905402486, 1377805766), MsgBoxStyle.Critical, ResourceStringLoaderTen.DecodeString(1084123815, 1905402478, 1377805706))
            End If
        Catch ex As Exception
            MsgBox(ResourceStringLoaderTen.DecodeString(740007343, 1905409426, 1377805782), MsgBoxStyle.Critical, ResourceStringLoaderTen.DecodeString(1551420488, 1905409410, 1377805714))
        End Try
    End Sub

    Public Sub LlenarElGridDeTerminales()
        ' A new view over Tables(0) is bound on every call, so changes written into that table
        ' (such as the inactive marks) show without rebinding.
        Me.dgvTerminales.DataSource = New DataView(_dataSet.Tables(0), ResourceStringLoaderTen.DecodeString(1463365204, 1905402608, 1377805698), ResourceStringLoaderTen.DecodeString(496863300, 1905402608, 1377805698), DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvTerminales, ResourceStringLoaderTen.DecodeString(2077516470, 1905402596, 1377805718))
        ' The status label counts grid rows, which are the rows left after the view's filter.
        Me.tsslNumeroDeTerminales.Text = Format(Me.dgvTerminales.Rows.Count, ResourceStringLoaderTen.DecodeString(1244878179, 1905402588, 1377805706))
    End Sub

    ''' <summary>
    ''' Builds a DataTable with one column per public instance property of CTCRegistrosTerminales
    ''' and one row per list item. An empty list gives the columns and no rows.
    ''' </summary>
    Public Function toDatatable_Asistencias(ByVal list As ICollection(Of CTCRegistrosTerminales)) As DataTable
        Dim dt As New DataTable(GetType(CTCRegistrosTerminales).Name)

        ' Adding the two flags gives the same value as Or, because they are distinct bits. Columns
        ' and row values both come from this one props array, so each value lands in the column of
        ' its own property, whatever order GetProperties returns.
        Dim props() As PropertyInfo = GetType(CTCRegistrosTerminales).GetProperties(BindingFlags.Instance + BindingFlags.Public)
        For Each prop As PropertyInfo In props
            Dim type = prop.PropertyType
            ' DataColumn does not accept Nullable(Of T) as its type, so such a property becomes a
            ' column of T. A Nothing value placed in the row then takes the column default, which
            ' is DBNull here.
            If type.IsGenericType AndAlso type.GetGenericTypeDefinition().Equals(GetType(Nullable(Of ))) Then
                type = New NullableConverter(type).UnderlyingType
            End If
            dt.Columns.Add(prop.Name, type)
        Next

        For Each Terminal As CTCRegistrosTerminales In list
            Dim values(props.Length - 1) As Object
            For i As Integer = 0 To props.Length - 1
                values(i) = props(i).GetValue(Terminal, Nothing)
            Next
            dt.Rows.Add(values)
        Next
        Return dt
    End Function


#Region "Menú Contextual"
    Private Sub OnCloseClick(sender As Object, e As EventArgs)
        Close()
    End Sub
    Private Sub OnSelectAllTerminalsClick(sender As Object, e As EventArgs)
        ' FullRowSelect is set before SelectAll so whole rows are selected rather than single
        ' cells. Select gives the grid focus first.
        Me.dgvTerminales.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Select()
        Me.dgvTerminales.SelectAll()
    End Sub
    Private Sub OnDateRangeClick(sender As Object, e As EventArgs)
        Dim frm As New FrmRangoDeFechas
        ' The dialog opens with today at both ends of the range.
        frm.IniciarForma(Now, Now)
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Both dates are stored before extraction starts, since the cloud requests in this
            ' class (GetAsistenciasNube, GetAsistenciasTerminal, PostAsistenciasEvidencias) send
            ' _fromDate and _toDate.
            Me._fromDate = frm.dtpDesde.Value
            Me._toDate = frm.dtpHasta.Value
            Me.lblFechaInicial.Text = Format(Me._fromDate, ResourceStringLoaderTen.DecodeString(66541403, 1905402508, 1377805718))
            Me.lblFechaFinal.Text = Format(Me._toDate, ResourceStringLoaderTen.DecodeString(1257530415, 1905402608, 1377805718))
            ' If the employee filter is cancelled, extraction still runs with the filter left from
            ' before.
            ShowEmployeeFilter()
            CheckLicenseAndExtract()
        End If
    End Sub

    Private Sub OnPeriodFilterClick(sender As Object, e As EventArgs)
        Dim frm As New FrmFiltraPeriodos
        frm.IniciaForma()
        frm.ShowDialog()

        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            Me._fromDate = frm.strDesde
            Me._toDate = frm.strHasta
            Me.lblFechaInicial.Text = Format(Me._fromDate, ResourceStringLoaderTen.DecodeString(1257393405, 1905402548, 1377805718))
            Me.lblFechaFinal.Text = Format(Me._toDate, ResourceStringLoaderTen.DecodeString(1968413618, 1905402520, 1377805718))
            ' The period type is stored upper-cased before ShowEmployeeFilter(True) copies it into
            ' the filter dialog and locks its button. That way the employee filter keeps the
            ' period chosen here.
            _employeeFilter.TipoPeriodo = frm.strTipoPeriodo.ToUpper
            ShowEmployeeFilter(True)
            CheckLicenseAndExtract()
        End If

    End Sub

    ''' <summary>
    ''' Nothing on the form changes when the dialog is not accepted, including _employeeFilter,
    ''' _filteredEmployees and _employeeKeyList.
    ''' </summary>
    Private Sub ShowEmployeeFilter(Optional pPorPeriodo As Boolean = False)
        Dim frm As New FrmFiltraEmpleados

        'Si se trata de un filtrado de incidencias al seleccionar un rango de fechas se deja el periodo del empleado elegido. Pero si es 
        'por periodo se toma el que se seleccionó
        frm.strTipoPeriodo = _employeeFilter.TipoPeriodo
        frm.strArea = _employeeFilter.Area
        frm.strCentroCosto = _employeeFilter.CentroCosto
        frm.strDepartamento = _employeeFilter.Departamento
        frm.strPuesto = _employeeFilter.Puesto
        frm.strTiposDeHorario = _employeeFilter.TipoHorario
        frm.strHorario = _employeeFilter.Horario
        frm.strTipoEmpleado = _employeeFilter.TipoEmpleado
        ' The status is fixed on both sides: it is sent with its button disabled, and Status is
        ' overwritten with a constant on OK, so the user never chooses it.
        frm.strEstado = ResourceStringLoaderTen.DecodeString(713299166, 1905403496, 1377805710)
        frm.tsbEstado.Enabled = False
        If pPorPeriodo = True Then
            frm.tsbTipoPeriodo.Enabled = False
        End If

        frm.IniciarForma()
        frm.ShowDialog()
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            _employeeFilter.TipoPeriodo = frm.strTipoPeriodo
            _employeeFilter.Area = frm.strArea
            _employeeFilter.CentroCosto = frm.strCentroCosto
            _employeeFilter.Departamento = frm.strDepartamento
            _employeeFilter.Puesto = frm.strPuesto
            _employeeFilter.TipoEmpleado = frm.strTipoEmpleado
            _employeeFilter.TipoHorario = frm.strTiposDeHorario
            _employeeFilter.Horario = frm.strHorario
            _employeeFilter.Status = ResourceStringLoaderTen.DecodeString(1139109504, 1905403492, 1377805710)
            ' The six Replace calls run left to right, and each one sees the output of the one
            ' before. Reordering them can change the resulting filter text.
            _employeeFilter.Filtro = frm.strFiltro.Replace(ResourceStringLoaderTen.DecodeString(45886111, 1905403476, 1377805714), ResourceStringLoaderTen.DecodeString(1157786083, 1905403468, 1377805706)).Replace(ResourceStringLoaderTen.DecodeString(347089332, 1905402280, 1377805726), ResourceStringLoaderTen.DecodeString(497772304, 1905402354, 1377805752)).Replace(ResourceStringLoaderTen.DecodeString(506781, 1905402324, 1377805728), ResourceStringLoaderTen.DecodeString(1303528630, 1905402172, 1377805722)).Replace(ResourceStringLoaderTen.DecodeString(1898663383, 1905402130, 1377805732), ResourceStringLoaderTen.DecodeString(916831320, 1905402182, 1377805782)).Replace(ResourceStringLoaderTen.DecodeString(1957541499, 1905402024, 1377805712), ResourceStringLoaderTen.DecodeString(524786252, 1905401984, 1377805738)).Replace(ResourceStringLoaderTen.DecodeString(148510499, 1905402100, 1377805718), ResourceStringLoaderTen.DecodeString(231956702, 1905402062, 1377805736))

            'la operación del filtro
            Me._filteredEmployees = Obtener_dsDeSQL(ResourceStringLoaderTen.DecodeString(931667358, 1905402738, 1377805526) & _employeeFilter.Filtro, ResourceStringLoaderTen.DecodeString(1448594070, 1905402738, 1377805698), ResourceStringLoaderTen.DecodeString(2097585859, 1905402738, 1377805698), ResourceStringLoaderTen.DecodeString(811487951, 1905402738, 1377805698), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False).Tables(0)

            ' The key list is emptied before rebuilding, so keys from an earlier filter do not
            ' remain. An empty filter result leaves it as an empty string.
            _employeeKeyList = String.Empty
            For Each Fila As DataRow In Me._filteredEmployees.Rows
                _employeeKeyList += ResourceStringLoaderTen.DecodeString(1771647534, 1905402740, 1377805696) & Fila(ResourceStringLoaderTen.DecodeString(1196408397, 1905402700, 1377805738)) & ResourceStringLoaderTen.DecodeString(1198752730, 1905402688, 1377805702)
            Next

        End If
    End Sub

    ''' <summary>
    ''' Compares the raw row count of Tables(1) with CInt(LicNoUsuarios). For example, with a limit
    ''' of 50, 51 rows show the warning and nothing is extracted, while exactly 50 rows go ahead.
    ''' </summary>
    Private Sub CheckLicenseAndExtract()
        Dim cant As Integer = _dataSet.Tables(1).Rows.Count

        If cant > CInt(ini_Ad.LicNoUsuarios) Then
            MsgBox(ResourceStringLoaderTen.DecodeString(997192244, 1905403566, 1377805728) & ini_Ad.LicNoUsuarios & ResourceStringLoaderTen.DecodeString(1638605799, 1905403450, 1377805806) & cant & ResourceStringLoaderTen.DecodeString(1703227779, 1905403422, 1377805734), MsgBoxStyle.Exclamation, ResourceStringLoaderTen.DecodeString(1992334134, 1905403406, 1377805714))
            Exit Sub
        End If


        ' Extraction with the cloud relation runs first, then the unsynchronised extraction, then
        ' the buttons, the grid colours and lastly the inactive-terminal colouring.
        Me.ExtraerRegistrosDesdeTerminales_ConRelacionNube()
        Me.LanzarExtraccionNoSincronizada()
        Me.HabilitarBotones(ResourceStringLoaderTen.DecodeString(333091497, 1905403516, 1377805708))
        ColorearGRILLA(Me.dgvTerminales, Color.White, Color.Lavender)
        ColorearGRILLA(Me.dgvRegistros, Color.White, Color.Lavender)
        ColorearTerminales_Inactivas()
    End Sub

#End Region

End Class
End Namespace
