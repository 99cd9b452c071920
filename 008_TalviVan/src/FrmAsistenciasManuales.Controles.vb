' Handles the controls of the manual-attendance form: binding the manual-event rows to their grid,
' loading a selected event into the capture controls, saving a new capture, and coloring the
' grids. Date and filter handlers share one pattern: any change clears the events grid, the manual
' grid or both, so results never sit beside criteria they were not loaded with. Saving and data
' changes both end by recoloring the manual grid. Two helpers run SQL directly: one resets an
' absence-exclusion flag on employees, the other builds a period label from stored payroll dates.
Namespace TalviVan
Partial Public Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call wraps ManualEventRows in a new BindingSource. Sorting by EXCEPCION and applying
    ''' the saved grid layout happen only when rows exist, so an empty table is bound but left
    ''' unsorted and unconfigured.
    ''' </summary>
    Public Sub RelacionarTablaConDGVManuales()
        Dim bdsFuente As BindingSource = New BindingSource()
        bdsFuente.DataSource = ManualEventRows
        dgvEventosManualesPorEmpleadoManuales.DataSource = bdsFuente
        If dgvEventosManualesPorEmpleadoManuales.RowCount > 0 Then
            dgvEventosManualesPorEmpleadoManuales.Sort(dgvEventosManualesPorEmpleadoManuales.Columns.Item("EXCEPCION"), System.ComponentModel.ListSortDirection.Ascending)
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventosManualesPorEmpleadoManuales, "grid_vista_asistencias_manuales")
        End If

    End Sub

    Private Sub UpdateTimeHint(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If dgvEventosManualesPorEmpleado.AccessibleDescription.Length = 0 Then
            dtpHora.AccessibleDescription = ""
            dtpHora.AccessibleDescription = "EVENTO"
        End If
    End Sub

    ''' <summary>
    ''' Copies the time, note and granting user of the current event row into the capture controls
    ''' for editing. This needs a current row; CurrentRow.Index is read without a check.
    ''' </summary>
    Public Sub DisponerDeCapturaParaSuModificacion()
        dtpHora.Value = dgvEventosManualesPorEmpleado.Item("ETIEMPO", dgvEventosManualesPorEmpleado.CurrentRow.Index).Value
        txtObservaciones.Text = dgvEventosManualesPorEmpleado.Item("NOTA", dgvEventosManualesPorEmpleado.CurrentRow.Index).Value
        lblOtorgante.Text = "Otorgante: " + dgvEventosManualesPorEmpleado.Item("CLUSUARIO", dgvEventosManualesPorEmpleado.CurrentRow.Index).Value.ToString.Trim
    End Sub

    Private Sub ColorizeEmployeeGrid(ByVal sender As Object, ByVal e As EventArgs)
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
    End Sub

    Private Sub OpenHelpRoute(ByVal sender As Object, ByVal e As EventArgs)
        Dim rta As New RutasTempoAyuda
        rta.ruta_tempoayuda("EventosAsistenciasManuales", "delegadosproyecto")

    End Sub

    Private Sub ShowExitHoverImage(ByVal sender As Object, ByVal e As MouseEventArgs)
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub ShowExitNormalImage(ByVal sender As Object, ByVal e As EventArgs)
        tsbSalir.Image = My.Resources.door

    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the events grid first, then makes the final date equal the initial one, so a new
    ''' start date always yields a one-day range.
    ''' </summary>
    Private Sub SyncFinalDateWithInitial(ByVal sender As Object, ByVal e As EventArgs)
        ResetEventsGrid()
        dtpFechaFinal.Value = dtpFechaInicial.Value
    End Sub

    ''' <summary>
    ''' The menu switches to its history mode only when the employee grid becomes hidden; showing
    ''' the grid again changes nothing here.
    ''' </summary>
    Private Sub OnEmployeeGridVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not dgvEmpleados.Visible Then
            HabilitarMenuEventosManuales("HistorialEvento")
        End If

    End Sub

    ''' <summary>
    ''' An empty employee grid stops the save with an error message. A capture that fails
    ''' CapturaValida adds nothing, yet the grid is still recolored. After a save, the count label
    ''' uses thousands separators, so 1234 rows shows as "1,234".
    ''' </summary>
    Private Sub SaveCaptureClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        If dgvEmpleados.Rows.Count > 0 Then
            If CapturaValida() Then
                IntegrarFilaEnTablaTemporal()
                dgvEventosManualesPorEmpleadoManuales.Enabled = True
                LimpiarCaptura()
                tsslNumRegsEmpleadosConPermiso.Text = Format(dgvEventosManualesPorEmpleadoManuales.RowCount, "#,##0")
            End If
            ColorearGRILLA(dgvEventosManualesPorEmpleadoManuales, Color.White, Color.Lavender)
            ColorizeRows(Me.dgvEventosManualesPorEmpleadoManuales)
        Else
            MsgBox("No existen empleados seleccionados", MsgBoxStyle.Critical, "Eventos")
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rows whose Estatus equals the name of EstadoVerificacion.a are drawn in red, and all others
    ''' in black. The selection is then cleared so that no row starts out highlighted.
    ''' </summary>
    Private Sub ColorizeRows(ByVal sender As DataGridView)

        For Each row As DataGridViewRow In sender.Rows
            If row.Cells("Estatus").Value = EstadoVerificacion.a.ToString Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next
        sender.ClearSelection()
    End Sub

    Private Sub RefreshAfterDataChange(ByVal sender As Object, ByVal e As EventArgs)
        HabilitarMenuEventosManuales("CapturaRegistro")
        ColorearGRILLA(dgvEventosManualesPorEmpleadoManuales, Color.White, Color.Lavender)
        ColorizeRows(Me.dgvEventosManualesPorEmpleadoManuales)

    End Sub

    ''' <summary>
    ''' Both grids are cleared before the filter drop-down opens, so no results stay visible under a
    ''' filter that is about to change.
    ''' </summary>
    Private Sub OnFilterDropDownOpening(ByVal sender As Object, ByVal e As EventArgs)
        ResetEventsGrid()
        ResetManualGrid()
        tsbFiltroAistencias.ShowDropDown()
    End Sub

    Private Sub OnFilterButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ResetEventsGrid()
        ResetManualGrid()
        tsbFiltroAistencias.ShowDropDown()
    End Sub

    Private Sub ApplyFilterOnChange(ByVal sender As Object, ByVal e As EventArgs)
        ResetEventsGrid()
    End Sub

    Private Sub ApplyDefaultFilter(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFiltroEvento.SelectedIndexChanged
        ResetEventsGrid()
    End Sub

    ''' <summary>
    ''' Changing the start date clears the manual grid and copies that date to the end date. If the
    ''' end date actually changes, RefreshAgrFilter runs and clears the grid again.
    ''' </summary>
    Private Sub ApplyAgrDateRange(ByVal sender As Object, ByVal e As EventArgs) Handles dtpFechaInicialAgr.ValueChanged
        ResetManualGrid()
        dtpFechaFinalAgr.Value = dtpFechaInicialAgr.Value
    End Sub

    Private Sub RefreshAgrFilter(ByVal sender As Object, ByVal e As EventArgs) Handles dtpFechaFinalAgr.ValueChanged
        ResetManualGrid()
    End Sub

    ''' <summary>
    ''' Sets Excluir_Ausentismos to 0 for active (Baja '0'), non-nullified employees whose NumEmpCO
    ''' matches the selected company id, and returns the integer from Ejecutar_Afectacion.
    ''' </summary>
    Private Function ExecuteEmployeeAffectation() As Integer
        Return Ejecutar_Afectacion("Update Nom_Empleados set Excluir_Ausentismos=0 where NumEmpCO IN ( " + gl_Ad.IdEmpresaRegistradaSeleccionada.ToString + " ) and Nullificar='NO' AND Baja ='0'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Excluir_Ausentismos", True)
    End Function

    Private Function BuildPeriodKey(ByVal idTipoPeriodo As Integer, ByVal NumeroPeriodo As Integer, ByVal Ejercicio As Integer) As String
        Dim FechasInicioPeri As Object
        Dim FechaFinPeri As Object
        Dim PeriodoTexto As Object
        Dim rango As String
        ' Companies linked to Contpaq read the period dates from the payroll system's database
        ' without a company filter. Others read them from the checador database, filtered by
        ' IdEmpresa.
        If gl_Ad.PerteneceAContpaq Then
            FechasInicioPeri = Ejecutar_AfectacionDevuelveString("SELECT Periodo_anio_FechaInicioDeNomina from Nom_PeriodosParaAsistencias WHERE Periodo_anio_AnoNomina=" + idTipoPeriodo.ToString + " and Periodo_anio_NumPeri=" + NumeroPeriodo.ToString + " and Periodo_anio_Ejercicio=" + Ejercicio.ToString, ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, "CuotaDiariaInfonavit")
            FechaFinPeri = Ejecutar_AfectacionDevuelveString("SELECT Periodo_anio_FechaFinDeNomina from Nom_PeriodosParaAsistencias WHERE Periodo_anio_AnoNomina=" + idTipoPeriodo.ToString + " and Periodo_anio_NumPeri=" + NumeroPeriodo.ToString + " and Periodo_anio_Ejercicio=" + Ejercicio.ToString, ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, "CuotaDiariaInfonavit")
        Else
            FechasInicioPeri = Ejecutar_AfectacionDevuelveString("SELECT Periodo_anio_FechaInicioDeNomina from Nom_PeriodosParaAsistencias WHERE IdEmpresa=" + gl_Ad.IdEmpresaRegistradaSeleccionada.ToString + " and Periodo_anio_AnoNomina=" + idTipoPeriodo.ToString + " and Periodo_anio_NumPeri=" + NumeroPeriodo.ToString + " and Periodo_anio_Ejercicio=" + Ejercicio.ToString, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "CuotaDiariaInfonavit")
            FechaFinPeri = Ejecutar_AfectacionDevuelveString("SELECT Periodo_anio_FechaFinDeNomina from Nom_PeriodosParaAsistencias WHERE IdEmpresa=" + gl_Ad.IdEmpresaRegistradaSeleccionada.ToString + " and Periodo_anio_AnoNomina=" + idTipoPeriodo.ToString + " and Periodo_anio_NumPeri=" + NumeroPeriodo.ToString + " and Periodo_anio_Ejercicio=" + Ejercicio.ToString, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "CuotaDiariaInfonavit")
        End If
        ' Periods up to 9 are padded to two digits, so period 7 becomes "07" while period 12 stays
        ' "12".
        If NumeroPeriodo <= 9 Then
            PeriodoTexto = "0" + NumeroPeriodo.ToString
        Else
            PeriodoTexto = NumeroPeriodo
        End If
        rango = PeriodoTexto.ToString + " ( " + FechasInicioPeri.ToString + " al " + FechaFinPeri.ToString
        Return rango
    End Function
End Class
End Namespace
