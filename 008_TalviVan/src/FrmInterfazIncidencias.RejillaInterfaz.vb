' Backs the incidence interface grid, whose date columns carry a date after a line break in their
' Name. UbicarHHenFechaDisponible walks the grid's date range for one employee in the incidence
' table (_incidenceData.Tables(3)) to find a date without a blocking incidence, setting
' _freeDateFound for the caller. RefreshDetailGrids runs on every cell entry and refilters the
' checker-event and incidence grids from _incidenceData, or from _checkerEventsTable when the row
' has no cveempleado. It then computes the rotating-profile sequence, updates the counters and
' colours mismatched events red. The remaining handlers react to focus loss and sorting of
' dgvInterfaz.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form

    '#Region "Variables"

#Region "Controls"
#End Region

    ''' <summary>
    ''' Searches for a usable date starting at pFecha and wrapping from the last date column back to
    ''' the first. It returns "MM/dd/yyyy" when the employee has no rows that day and "MMddyyyy"
    ''' when rows exist but none blocks it, so callers get either format. If pFecha is already past
    ''' the last column, the loop never runs and the result is String.Empty with _freeDateFound
    ''' still True.
    ''' </summary>
    Public Function UbicarHHenFechaDisponible(ByVal pIdEmpleadoRegistrado As Integer, ByVal pFecha As String, Optional ByVal pCabe As Boolean = True) As String
        Dim vResult As String = String.Empty
        ' The date is the text after the CR LF in the column Name. For a one-character header,
        ' InStr returns 2 (the CR, 1-based), and Substring(3) starts just past the LF.
        Dim vFecha_Inicio As Date = dgvInterfaz.Columns(_firstColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(_firstColumnIndex).Name, Environment.NewLine) + 1)
        Dim vFecha_Termino As Date = dgvInterfaz.Columns(dgvInterfaz.Columns.Count - 1).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.Columns.Count - 1).Name, Environment.NewLine) + 1)
        Dim vFecha As Date = pFecha
        Dim vRowsReporte1() As DataRow
        Dim vExisteIncidenciaConValor As Boolean = False
        Dim vExisteRegistroFijoDiasFestivoVacioFechaDesPues As Boolean = False
        Dim vRowFecha As DataRow
        ' Sentinel meaning "no candidate remembered yet"; only the first qualifying date replaces
        ' it.
        Dim vNuevaFecha As Date = "#12/30/1800#"
        ' Assumed True, and set to False only when the scan returns to pFecha with every date
        ' taken.
        _freeDateFound = True
        Do Until vFecha > vFecha_Termino
            vRowsReporte1 = _incidenceData.Tables(3).Select("idempleado = " & pIdEmpleadoRegistrado & " AND fecha = #" & Format(vFecha, "MM/dd/yyyy").ToString & "#")
            If vRowsReporte1.Length > 0 Then
                vExisteIncidenciaConValor = False
                vExisteRegistroFijoDiasFestivoVacioFechaDesPues = False
                For Each vRowFecha In vRowsReporte1
                    ' A non-fixed row with idtipoincidencia "0" blocks the date outright.
                    If vRowFecha.Item("idtipoincidencia") = "0" And vRowFecha.Item("registrofijo") = "False" Then
                        vExisteIncidenciaConValor = True
                        Exit For
                    ElseIf vRowFecha.Item("dia_festivo") = "0" And vRowFecha.Item("registrofijo") = "False" Then
                        If vNuevaFecha = "#12/30/1800#" Then vNuevaFecha = vFecha
                        If pCabe = True Then Exit For
                        vExisteRegistroFijoDiasFestivoVacioFechaDesPues = True
                        Exit For
                    End If
                Next

                If vExisteIncidenciaConValor Or vExisteRegistroFijoDiasFestivoVacioFechaDesPues Then
                    vFecha = DateAdd(DateInterval.Day, 1, vFecha)
                    ' Wrap-around example: with columns spanning days 1 to 7 and pFecha on day 5,
                    ' the order tried is 5, 6, 7, 1, 2, 3, 4, stopping when day 5 comes up again.
                    If vFecha > vFecha_Termino Then vFecha = vFecha_Inicio
                    If vFecha <> pFecha Then Continue Do

                    ' Every date was taken: the remembered date is returned and _freeDateFound drops
                    ' to False.
                    vResult = vNuevaFecha
                    _freeDateFound = False
                Else
                    ' Only reached when the rows for this date hold nothing blocking.
                    vResult = Format(vFecha, "MMddyyyy")
                End If

                Exit Do
            End If
            '                                                                                       'La fecha no se encontro entre los registros del empleado, regresarla.
            vResult = Format(vFecha, "MM/dd/yyyy")
            ' A date with no rows for the employee ends the search at once.
            Exit Do
        Loop
        Return vResult
    End Function

    ''' <summary>
    ''' Rebuilds every detail panel for the cell just entered; each DataView filter is assembled
    ''' from column-name text, so the date text must be valid in a DataView expression.
    ''' </summary>
    Private Sub RefreshDetailGrids(sender As Object, e As DataGridViewCellEventArgs) Handles dgvInterfaz.CellEnter
        ' Skips refreshes while the main grid is disabled.
        If Not dgvInterfaz.Enabled Then Exit Sub

        Dim vFechaINI_AMOSTRAR As String = String.Empty
        Dim vIdEmpleado As Integer

        Dim vDataViewRotativo As DataView

        If dgvInterfaz.CurrentRow.Cells("cveempleado").Value <> "" Then
            vIdEmpleado = dgvInterfaz("cveempleado", dgvInterfaz.CurrentRow.Index).Value
            Dim vConvertDB_DateFechaIni As String
            If dgvInterfaz.CurrentCell.ColumnIndex >= _firstColumnIndex Then
                ' Shifts the column's date by _dayOffset days and formats it month-first for the
                ' week calculation.
                vConvertDB_DateFechaIni = Format(DateAdd(DateInterval.Day, _dayOffset, CDate(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, Environment.NewLine) + 1))), "MM/dd/yyyy").ToString
                ' The text is month first, so it is read back with the invariant culture, not the form's.
                Dim vDia As Date = Date.ParseExact(vConvertDB_DateFechaIni, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                ' Limits events to the Monday-to-Sunday week of vDia. For a Wednesday, Weekday is
                ' 3, so the range starts 2 days earlier and ends before the Monday 5 days later.
                vFechaINI_AMOSTRAR = " AND fecha_checada >= #" & Format(DateAdd(DateInterval.Day, 1 - Weekday(vDia, FirstDayOfWeek.Monday), vDia), "MM/dd/yyyy") & "# AND fecha_checada < #" & Format(DateAdd(DateInterval.Day, 8 - Weekday(vDia, FirstDayOfWeek.Monday), vDia), "MM/dd/yyyy") & "#"
            End If

            ' Outside the date columns, the filter holds only the employee, giving every event for
            ' that cveempleado.
            dgvEventosDelChecador.DataSource = New DataView(_incidenceData.Tables(1), "cveempleado = " & vIdEmpleado & vFechaINI_AMOSTRAR & "", "ordenentrada", DataViewRowState.CurrentRows)

        Else
            ' With no cveempleado, the events come from _checkerEventsTable for the exact date.
            ' Outside the date columns, only rows with an empty fecha_checada match.
            If dgvInterfaz.CurrentCell.ColumnIndex >= _firstColumnIndex Then
                vFechaINI_AMOSTRAR = " And fecha_checada= #" & dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.ToString.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, Environment.NewLine) + 1) & "#"
            Else : vFechaINI_AMOSTRAR = "And fecha_checada= '' "
            End If

            dgvEventosDelChecador.DataSource = New DataView(_checkerEventsTable, "cveempleado = " & dgvInterfaz.CurrentRow.Cells("cveempleado").Value & vFechaINI_AMOSTRAR, "ordenentrada", DataViewRowState.CurrentRows)
        End If

        If dgvEventosDelChecador.RowCount > 0 Then
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventosDelChecador, "Eventos del Checador")
            ' An empty filter suffix means no date restriction, so the date column is shown to
            ' tell the events apart.
            If vFechaINI_AMOSTRAR.Length = 0 Then
                dgvEventosDelChecador.Columns("fecha_checada").Visible = True
                dgvEventosDelChecador.Columns("evento").Width = 80

            End If
            dgvEventosDelChecador.Visible = True
        Else : dgvEventosDelChecador.DataSource = Nothing
        End If

        tsslMensaje.Text = " "
        If dgvInterfaz.CurrentCell.ColumnIndex >= _firstColumnIndex Then
            tsslMensaje.Text = "REVISANDO LA FECHA DEL " & ObtenerDiaAlfabetico(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, Environment.NewLine) + 1))
            vFechaINI_AMOSTRAR = " AND fecha = #" & dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.CurrentCell.ColumnIndex).Name, Environment.NewLine) + 1) & "#"
        Else
            vFechaINI_AMOSTRAR = "AND fecha= '' "
            tsslMensaje.Text = " "
        End If

        dgvIncidenciasSegunEventos.AccessibleDescription = "Incidencias para empleado del Checador:"
        ' Incidences are matched by idempleado and the exact column date, not by the week used for
        ' events.
        dgvIncidenciasSegunEventos.DataSource = New DataView(_incidenceData.Tables(3), "idempleado = " & dgvInterfaz.CurrentRow.Cells("idempleado").Value & vFechaINI_AMOSTRAR, "fecha", DataViewRowState.CurrentRows)

        dgvIncidenciasSegunEventos.AccessibleDescription = "Incidencias"
        If dgvIncidenciasSegunEventos.RowCount > 0 Then
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvIncidenciasSegunEventos, "Incidencias")
            ' The status label is shown only when the incidences panel is expanded.
            If scEmpleados_EventosIncidencias.Panel2Collapsed = False Then LblStatusIncidencia.Visible = True
        Else
            dgvIncidenciasSegunEventos.AccessibleDescription = "SIN FILTRO"
            dgvIncidenciasSegunEventos.DataSource = Nothing
            dgvIncidenciasSegunEventos.AccessibleDescription = "NADA"
            ' Resets the label so no style from a previous row carries over.
            LblStatusIncidencia.Font = New Font(FontFamily.GenericSansSerif, 8.25, FontStyle.Regular)
            LblStatusIncidencia.ForeColor = Color.Black
            LblStatusIncidencia.Text = String.Empty
            LblStatusIncidencia.Visible = False
        End If

        vDataViewRotativo = New DataView 'Verificar si la fila es persona Rotativa, así se le asigna la secuencia.
        If Trim(dgvInterfaz("cveempleado", dgvInterfaz.CurrentCell.RowIndex).Value) = "0" And dgvEventosDelChecador.RowCount > 0 Then

            ' The sequence is computed only for rows with cveempleado "0" that have events and at
            ' least one projection in Tables(16); otherwise lblPerfilRotativo keeps its previous
            ' text in the projection-less case.
            Dim vDataViewProyeciones_Empleados As DataView = New DataView(_incidenceData.Tables(16), "idempleado = " & dgvInterfaz.Item("idempleado", dgvInterfaz.CurrentRow.Index).Value, "fecha", DataViewRowState.CurrentRows)  'Se han proyectado para este empleado.
            If vDataViewProyeciones_Empleados.Count > 0 Then
                vDataViewRotativo = New DataView(_incidenceData.Tables(0), "idempleado = " & dgvInterfaz.Item("idempleado", dgvInterfaz.CurrentRow.Index).Value, "fecha", DataViewRowState.CurrentRows)   'Obtenemos la secuencia del perfil rotativo.
                ':::::::::::::::::::::   CODIGO PARA CALCULAR LA SECUENCIA DEL ROTATIVO EN LA FECHA QUE SE CONSULTA. :::::::::::::::::::::
                Dim vSecuencia_Actual As Integer = DateDiff(DateInterval.WeekOfYear, CDate(vDataViewProyeciones_Empleados(0)("priodo_desde")), New Date(Convert.ToInt32(dgvEventosDelChecador("fecha_checada", 0).Value.Substring(6, 4)), Convert.ToInt32(dgvEventosDelChecador("fecha_checada", 0).Value.Substring(3, 2)), Convert.ToInt32(dgvEventosDelChecador("fecha_checada", 0).Value.Substring(0, 2))), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) + IIf(vDataViewProyeciones_Empleados(0)("eshorarioentrada").DayOfWeek = DayOfWeek.Sunday, 0, 1)
                ' Zero is treated as the first step of the sequence.
                If vSecuencia_Actual = 0 Then
                    vSecuencia_Actual = 1
                Else
                    ' Repeated subtraction folds the count into 1..SecuenciaDelPerfilRotativo;
                    ' with a length of 4, a count of 10 becomes 6, then 2.
                    Do While vSecuencia_Actual > vDataViewRotativo(0)("SecuenciaDelPerfilRotativo")
                        vSecuencia_Actual -= vDataViewRotativo(0)("SecuenciaDelPerfilRotativo")
                    Loop
                End If
                ' Negative counts skip the loop above and are displayed as "-".
                If vSecuencia_Actual < 0 Then lblPerfilRotativo.Text = "-" Else lblPerfilRotativo.Text = vSecuencia_Actual
            End If
        Else
            lblPerfilRotativo.Text = "-"
        End If

        ' Projections are offered only to rows whose cveempleado is not "0".
        If Trim(dgvInterfaz("cveempleado", dgvInterfaz.CurrentCell.RowIndex).Value) = "0" Then
            tsbProyecciones.Visible = False
            sepProyecciones.Visible = False
        Else
            tsbProyecciones.Visible = True
            sepProyecciones.Visible = True
        End If

        ' Counts are zero-padded to three digits, so 7 shows as "007".
        lblEventos.Text = "Eventos: " & Format(dgvEventosDelChecador.Rows.Count, "000") & ""
        lblIncidencias.Text = "Incidencias: " & Format(dgvIncidenciasSegunEventos.Rows.Count, "000") & ""

        AplicarEstiloEnLosEventos(dgvEventosDelChecador)
        ' For date columns, each event's idempleado is compared with the first event's
        ' id_Registro. Any mismatch recolours the whole event grid rather than the offending row.
        If dgvInterfaz.CurrentCell.ColumnIndex > 2 Then
            Dim vCVE_EMP_REGISTRADO_ANTERIOR As Integer = 0
            For Each vRowEvento As DataGridViewRow In dgvEventosDelChecador.Rows
                If vRowEvento.Index = 0 Then vCVE_EMP_REGISTRADO_ANTERIOR = vRowEvento.Cells("id_Registro").Value
                If vCVE_EMP_REGISTRADO_ANTERIOR <> vRowEvento.Cells("idempleado").Value Then
                    MarkRowsInRed()
                End If
            Next
        End If
        AplicarEstiloEnLasIncidencias(dgvIncidenciasSegunEventos)
    End Sub

    ''' <summary>
    ''' Turns the six event columns red on every row; repeated calls only reapply the same colour.
    ''' </summary>
    Private Sub MarkRowsInRed()
        For Each vRowEvento As DataGridViewRow In dgvEventosDelChecador.Rows
            vRowEvento.Cells("id_Registro").Style.ForeColor = Color.Red
            vRowEvento.Cells("idempleado").Style.ForeColor = Color.Red
            vRowEvento.Cells("fecha_checada").Style.ForeColor = Color.Red
            vRowEvento.Cells("hora_checada").Style.ForeColor = Color.Red
            vRowEvento.Cells("evento").Style.ForeColor = Color.Red
            vRowEvento.Cells("ordenentrada").Style.ForeColor = Color.Red
        Next
    End Sub

    Private Sub DoNothing(sender As Object, e As EventArgs) Handles dgvInterfaz.DoubleClick
    End Sub

    ''' <summary>
    ''' Leaving the grid relabels the panel button and disables it.
    ''' </summary>
    Private Sub DisablePanelButton(sender As Object, e As EventArgs) Handles dgvInterfaz.LostFocus
        tsbPanel.Text = "Aplicar Cambios"
        tsbPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' Sorting moves rows, so the White/Lavender colouring is reapplied through ColorearGRILLA.
    ''' </summary>
    Private Sub ColorizeGridBackground(sender As Object, e As EventArgs) Handles dgvInterfaz.Sorted
        ColorearGRILLA(dgvInterfaz, Color.White, Color.Lavender)
    End Sub

End Class
End Namespace
