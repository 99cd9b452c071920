' Fills and reshapes the in-memory tables behind the form's manual-attendance grids.
' PoblarTablaDelServidorManuales copies the selected employee's rows for the chosen date range and
' status from one of two dataset tables into ManualEventRows, then binds that table to its grid.
' IntegrarFilaEnTablaTemporal appends one new row per day of the range to the same table. After
' each append, PoblarTablaTemporalCapturada rebuilds ManualEventRows through StagingRows so that
' "#" follows date order. RelacionarTablaConDGV binds a separate table, EmployeeEventRows, to the
' second grid. Both populating methods read the current row of dgvEmpleados and the two date
' pickers, so those must be set first.
Imports System.ComponentModel
Imports System.Management
Imports ExcelDataReader
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Namespace TalviVan
Partial Public Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

    Public Sub PoblarTablaDelServidorManuales()
        ManualEventRows.Rows.Clear()

        ' Status clause appended to both Select filters below; with neither menu filter checked,
        ' only 'tr' rows are shown.
        Dim Situacion As String = "AND situacion = 'tr' "

        ' The checks run in order and each one overwrites the clause, so when both items are
        ' checked the last block wins and all three statuses show; with only the active item
        ' checked, 'tr' is kept only under the cutoff-date filter.
        If tsmiFiltroActivas.Checked = True Then
            If ActiveFilter = "desde la última fecha de corte" Then
                Situacion = "AND (situacion = 'tr' OR situacion = 'ar') "
            Else
                Situacion = "AND (situacion = 'ar') "
            End If
        End If
        If tsmiFiltroInactivas.Checked = True Then
            Situacion = "AND situacion = 'ir' "
        End If
        If tsmiFiltroActivas.Checked = True And tsmiFiltroInactivas.Checked = True Then
            Situacion = "AND (situacion = 'ir' OR situacion = 'ar' OR situacion = 'tr') "
        End If


        ' Running counter written into "#" as a two-digit string, so the third match becomes "03".
        Dim rowsAAgregar As Integer = 0

        ' With no selected employee the table stays empty, and the grid below is disabled.
        If Not dgvEmpleados.CurrentRow Is Nothing Then
            ' These two filter modes read table 5, whose rows carry datecreated; any other mode
            ' reads table 1 and leaves datecreated blank. Both ends of the date range are
            ' inclusive, compared against yyyy-MM-dd text.
            If ActiveFilter = "desde la última fecha de corte" Or ActiveFilter = "de inicio a fin de mes" Then
                If _dataSet.Tables(5).Select("empleado_id = '" & dgvEmpleados("empleado_id", dgvEmpleados.CurrentRow.Index).Value & "' and ano_dia_registro >= '" & Format(dtpFechaInicialAgr.Value, "yyyy-MM-dd") & "' and ano_dia_registro <= '" & Format(dtpFechaFinalAgr.Value, "yyyy-MM-dd") & "' " & Situacion).Length > 0 Then
                    For Each reg As DataRow In _dataSet.Tables(5).Select("empleado_id = '" & dgvEmpleados("empleado_id", dgvEmpleados.CurrentRow.Index).Value & "' and ano_dia_registro >= '" & Format(dtpFechaInicialAgr.Value, "yyyy-MM-dd") & "' and ano_dia_registro <= '" & Format(dtpFechaFinalAgr.Value, "yyyy-MM-dd") & "' " & Situacion)
                        rowsAAgregar += 1
                        Dim nr As DataRow = ManualEventRows.NewRow
                        nr.Item("eliminar") = reg.Item("eliminar")
                        nr.Item("empleado_id") = reg.Item("empleado_id")
                        nr.Item("#") = Format(rowsAAgregar, "00")
                        nr.Item("ano_dia_registro") = reg.Item("ano_dia_registro")
                        nr.Item("observaciones") = reg.Item("observaciones")
                        nr.Item("datecreated") = reg.Item("datecreated")
                        nr.Item("situacion") = reg.Item("situacion")
                        ManualEventRows.Rows.Add(nr)
                    Next
                End If
            ElseIf _dataSet.Tables(1).Select("empleado_id = '" & dgvEmpleados("empleado_id", dgvEmpleados.CurrentRow.Index).Value & "' and ano_dia_registro >= '" & Format(dtpFechaInicialAgr.Value, "yyyy-MM-dd") & "' and ano_dia_registro <= '" & Format(dtpFechaFinalAgr.Value, "yyyy-MM-dd") & "' " & Situacion).Length > 0 Then
                For Each reg As DataRow In _dataSet.Tables(1).Select("empleado_id = '" & dgvEmpleados("empleado_id", dgvEmpleados.CurrentRow.Index).Value & "' and ano_dia_registro >= '" & Format(dtpFechaInicialAgr.Value, "yyyy-MM-dd") & "' and ano_dia_registro <= '" & Format(dtpFechaFinalAgr.Value, "yyyy-MM-dd") & "' " & Situacion)
                    rowsAAgregar += 1
                    Dim nr As DataRow = ManualEventRows.NewRow
                    nr.Item("eliminar") = reg.Item("eliminar")
                    nr.Item("empleado_id") = reg.Item("empleado_id")
                    nr.Item("#") = Format(rowsAAgregar, "00")
                    nr.Item("ano_dia_registro") = reg.Item("ano_dia_registro")
                    nr.Item("observaciones") = reg.Item("observaciones")
                    nr.Item("datecreated") = ""
                    nr.Item("situacion") = reg.Item("situacion")
                    ManualEventRows.Rows.Add(nr)
                Next
            End If

        End If

        dgvEventosManualesPorEmpleadoManuales.DataSource = ManualEventRows

        ' The status label shows the grid's row count, which equals the number of rows copied
        ' above.
        tsslNumRegsEmpleadosConPermiso.Text = dgvEventosManualesPorEmpleadoManuales.RowCount
        'Configuración dgv
        If dgvEventosManualesPorEmpleadoManuales.RowCount > 0 Then
            dgvEventosManualesPorEmpleadoManuales.Enabled = True
            ' Column layout is applied only when there are rows; an empty grid is disabled
            ' instead.
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventosManualesPorEmpleadoManuales, "datosManuales")
        Else
            dgvEventosManualesPorEmpleadoManuales.Enabled = False
        End If

        RelacionarTablaConDGVManuales()
    End Sub
    Public Sub IntegrarFilaEnTablaTemporal()
        ' DateDiff counts whole days, and the extra hour keeps an end time slightly earlier in the
        ' day from losing a day. For example, start Mar 1 09:00 and end Mar 3 09:00 give 2.04
        ' days, so tope is 2.
        Dim tope As Integer = DateDiff(DateInterval.Day, dtpFechaInicialAgr.Value, DateAdd(DateInterval.Hour, 1, dtpFechaFinalAgr.Value))


        ' The inclusive bound yields tope + 1 rows, so the example above adds Mar 1, 2 and 3.
        For f As Integer = 0 To tope
            Dim nr As DataRow = ManualEventRows.NewRow
            ' Under the two period filters the row takes its time from dtpHora and status 'ir';
            ' otherwise it is midnight of that day with status 'ar'.
            If ActiveFilter = "desde la última fecha de corte" Or ActiveFilter = "de inicio a fin de mes" Then

                ' Every new row starts with eliminar -1 and a placeholder "#" of 00;
                ' PoblarTablaTemporalCapturada assigns the real number.
                nr.Item("eliminar") = -1
                ' Unlike PoblarTablaDelServidorManuales, this method does not check that
                ' dgvEmpleados has a current row before reading it.
                nr.Item("empleado_id") = dgvEmpleados("empleado_id", dgvEmpleados.CurrentRow.Index).Value
                nr.Item("#") = Format(0, "00")
                nr.Item("ano_dia_registro") = CDate(Format(DateAdd(DateInterval.Day, f, dtpFechaInicialAgr.Value), "yyyy-MM-dd") + " " + Format(dtpHora.Value, "HH:mm:ss"))

                nr.Item("observaciones") = txtObservaciones.Text
                ' datecreated here holds the user name shown in the main form's status strip, not
                ' a date.
                nr.Item("datecreated") = FrmPrincipal.tsslNombreUsuario.Text
                nr.Item("situacion") = "ir"

            Else
                nr.Item("eliminar") = -1
                nr.Item("empleado_id") = dgvEmpleados("empleado_id", dgvEmpleados.CurrentRow.Index).Value
                nr.Item("#") = Format(0, "00")
                ' Only the date text reaches CDate, so the value is midnight of that day.
                nr.Item("ano_dia_registro") = CDate(Format(DateAdd(DateInterval.Day, f, dtpFechaInicialAgr.Value), "yyyy-MM-dd") + " ")

                nr.Item("observaciones") = txtObservaciones.Text
                nr.Item("datecreated") = FrmPrincipal.tsslNombreUsuario.Text
                nr.Item("situacion") = "ar"
            End If
            ManualEventRows.Rows.Add(nr)

            ' The rebuild and rebind run inside the loop, once per added day, so a three-day range
            ' renumbers and rebinds three times.
            PoblarTablaTemporalCapturada()

            RelacionarTablaConDGVManuales()
        Next
    End Sub
    Public Sub PoblarTablaTemporalCapturada()
        ' Rows whose situacion is empty or null fail this filter and drop out of the rebuilt
        ' table; the remaining rows are taken in date order.
        Dim dv As New DataView(ManualEventRows, "situacion <> ''", "ano_dia_registro", DataViewRowState.CurrentRows)

        StagingRows.Rows.Clear()
        For f As Int16 = 0 To dv.Count - 1
            Dim nr As DataRow = StagingRows.NewRow
            nr.Item("eliminar") = dv.Item(f).Item("eliminar")
            nr.Item("empleado_id") = dv.Item(f).Item("empleado_id")
            ' Numbering follows date order: the earliest row gets "01" and the tenth gets "10".
            nr.Item("#") = Format(f + 1, "00")
            nr.Item("ano_dia_registro") = dv.Item(f).Item("ano_dia_registro")
            nr.Item("observaciones") = dv.Item(f).Item("observaciones")
            nr.Item("datecreated") = dv.Item(f).Item("datecreated")
            nr.Item("situacion") = dv.Item(f).Item("situacion")
            StagingRows.Rows.Add(nr)
        Next

        ' The second pass reads the staging copy sorted by login_id and copies it back, keeping
        ' the "#" assigned in date order.
        dv = New DataView(StagingRows, "", "login_id", DataViewRowState.CurrentRows)
        ' ManualEventRows is cleared only after StagingRows holds the full copy, since the view
        ' above now reads from StagingRows.
        ManualEventRows.Rows.Clear()
        For f As Int16 = 0 To dv.Count - 1
            Dim nr As DataRow = ManualEventRows.NewRow
            nr.Item("eliminar") = dv.Item(f).Item("eliminar")
            nr.Item("empleado_id") = dv.Item(f).Item("empleado_id")
            nr.Item("#") = dv.Item(f).Item("#")
            nr.Item("ano_dia_registro") = dv.Item(f).Item("ano_dia_registro")
            nr.Item("observaciones") = dv.Item(f).Item("observaciones")
            nr.Item("datecreated") = dv.Item(f).Item("datecreated")
            nr.Item("situacion") = dv.Item(f).Item("situacion")
            ManualEventRows.Rows.Add(nr)
        Next
    End Sub
    Public Sub RelacionarTablaConDGV()
        ' Each call creates a new BindingSource, which replaces the grid's previous data source.
        Dim bs As New BindingSource()
        bs.DataSource = EmployeeEventRows
        dgvEventosManualesPorEmpleado.DataSource = bs
        ' Sorting and layout are skipped for an empty table; the sort goes through the binding
        ' source and orders the shown rows by empleado_id.
        If dgvEventosManualesPorEmpleado.RowCount > 0 Then
            dgvEventosManualesPorEmpleado.Sort(dgvEventosManualesPorEmpleado.Columns("empleado_id"), System.ComponentModel.ListSortDirection.Ascending)
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventosManualesPorEmpleado, "datosManualesAModificar")
        End If
    End Sub
End Class
End Namespace
