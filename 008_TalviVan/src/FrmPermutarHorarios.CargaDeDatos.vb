' Loads one company's employees, schedules, rotating-shift start dates and existing swaps into a
' form where two employee grids are compared on a chosen date. LoadData runs five queries in one
' batch and binds each result table to a grid or combo box. Grid selection changes, radio buttons,
' the rotation spinner and the add button all lead to the shift loaders, which read the cached
' DataSet and fill the shift text boxes. A grid whose AccessibleDescription is "NoCambiar", or a
' current row of Nothing, skips these updates, so the DataSet must be loaded before any handler
' runs.
Imports System.Data.SqlClient
Imports System.IO.File
Imports System.Text.Encoding

Namespace TalviVan
Partial Public Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

#Region "DECLARACIÓN DE VARIABLES"

#End Region

#Region "PROCEDIMIENTOS"

    Private Sub LoadData()
        Try
            Dim query As String = String.Empty
            ' The five statements are joined with semicolons into one batch, so the returned
            ' tables follow query order: 0 employees, 1 employee schedules by day, 2
            ' rotating-shift start dates, 3 existing swaps, 4 company schedules. Code below
            ' indexes tables by this position, so reordering the queries breaks it.
            query = SELECT_Extraccion("NombreEmpleado AS Empleado,Empleados.IdEmpleado AS IdEmpleado", "Empleados WHERE Empleados.IdEmpresa_Empleados = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) + " " + gl_Ad.QueryEmpleados, "NombreEmpleado", ini_Ad.NombreDelSistemaChecador)
            query += ";"
            query += SELECT_Extraccion("*", "VistaHorariosEmpleados WHERE IdEmpresa = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), "Empleado", ini_Ad.NombreDelSistemaChecador)
            query += ";"
            query += SELECT_Extraccion("Turno,Fecha", "TurnosRotativos WHERE IdEmpresa = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), "Turno", ini_Ad.NombreDelSistemaChecador)
            query += ";"
            query += SELECT_Extraccion("*", "HorariosEmpleadosPermutados_Permisos WHERE IdEmpresa = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), "FechaHora", ini_Ad.NombreDelSistemaChecador)
            query += ";"
            query += SELECT_Extraccion("s.IdHorario,s.NombreHorario AS Descripcion", "Horarios AS s INNER JOIN HorariosEmpresas ON HorarioEmpresas_Horarios = IdHorarioEmpresas AND HorariosEmpresas.IdEmpresa_HorariosEmpresas = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), "s.NombreHorario", ini_Ad.NombreDelSistemaChecador)
            query += ";"
            _scheduleDataSet = Obtener_dsDeSQL(query, "Empleados", "Incidencias", "IncidenciasEstandar", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            ' Two separate DataView objects over the same table give each employee grid its own
            ' binding position, so selecting a row in one grid does not move the other.
            Dim dv1 As New DataView(_scheduleDataSet.Tables(0), "Empleado <> ''", "Empleado ASC", DataViewRowState.CurrentRows)
            Dim dv2 As New DataView(_scheduleDataSet.Tables(0), "Empleado <> ''", "Empleado ASC", DataViewRowState.CurrentRows)
            Me._sourceView = New DataView(_scheduleDataSet.Tables(3), "IdHorariosEmpleadosPermutados_Permisos > 0", "FechaHora ASC", DataViewRowState.CurrentRows)
            Me._scheduleView = New DataView(_scheduleDataSet.Tables(4), "IdHorario <> -1", "Descripcion ASC", DataViewRowState.CurrentRows)
            ' The DataSource is cleared before the new view is set, so the grid drops its previous
            ' binding first.
            dgvEmpleado1.DataSource = Nothing
            dgvEmpleado1.DataSource = dv1
            dgvEmpleado1.Refresh()
            dgvEmpleado2.DataSource = Nothing
            dgvEmpleado2.DataSource = dv2
            dgvEmpleado2.Refresh()
            dgvPermutas.DataSource = Me._sourceView
            cbHorarios.DataSource = _scheduleDataSet.Tables(4)
            cbHorarios.DisplayMember = "Descripcion"
            cbHorarios.ValueMember = "IdHorario"
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleado1, "HorariosEmpleadosPermutados_Permisos")
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleado2, "HorariosEmpleadosPermutados_Permisos")
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvPermutas, "HorariosEmpleadosPermutados_Permisos")
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Permutar Horarios")
        End Try
    End Sub

    ''' <summary>
    ''' The Horario cell is copied into the text box before the shift is loaded for the date picked
    ''' in dtpFechaPermuta.
    ''' </summary>
    Private Sub ShowEmployee1Shift() Handles dgvEmpleado1.SelectionChanged
        If dgvEmpleado1.AccessibleDescription <> "NoCambiar" And Not dgvEmpleado1.CurrentRow Is Nothing Then
            txtHorarioEmpleado1.Text = dgvEmpleado1.Item("Horario", dgvEmpleado1.CurrentRow.Index).Value
            LoadEmployee1Shift()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the radio-button changes, not on a selection change in dgvEmpleado2, so picking a
    ''' second employee does not refresh this text by itself.
    ''' </summary>
    Private Sub ShowEmployee2Shift() Handles rbConOtroEmpleado.CheckedChanged, rbSimple.CheckedChanged, rbExtension.CheckedChanged
        If dgvEmpleado2.AccessibleDescription <> "NoCambiar" And Not dgvEmpleado2.CurrentRow Is Nothing Then
            txtHorarioEmpleado2.Text = dgvEmpleado2.Item("Horario", dgvEmpleado2.CurrentRow.Index).Value
            LoadEmployee2Shift()
        End If
    End Sub
    Private Sub ColorEmployee1Grid(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvEmpleado1.Sorted
        ColorearGRILLA(dgvEmpleado1, Color.White, Color.Lavender)
    End Sub
    Private Sub ColorEmployee2Grid(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvEmpleado2.Sorted
        ColorearGRILLA(dgvEmpleado2, Color.White, Color.Lavender)
    End Sub
    Private Sub RefreshAllSelections() Handles nupPerfilRotativo.ValueChanged
        If dgvEmpleado1.AccessibleDescription <> "NoCambiar" And Not dgvEmpleado1.CurrentRow Is Nothing Then
            LoadEmployee1Shift()
        End If
        If dgvEmpleado2.AccessibleDescription <> "NoCambiar" And Not dgvEmpleado2.CurrentRow Is Nothing Then
            LoadEmployee2Shift()
        End If
        ' An empty AccessibleName on the date picker lets the swap list refresh; any other value
        ' skips the refresh.
        If dtpFechaPermuta.AccessibleName = "" Then
            RefreshPermutas()
        End If
    End Sub

    ''' <summary>
    ''' Also wired to the add button, so adding a swap recomputes employee 1's shift first. Errors,
    ''' such as no TurnosRotativos row for the employee's Turno, reach the shared exception form.
    ''' </summary>
    Private Sub LoadEmployee1Shift() Handles bAgregarPermuta.Click
        Try
            Dim filtroTurno As String = String.Empty
            If dgvEmpleado1.Item("LunesEmpleado1", dgvEmpleado1.CurrentRow.Index).Value = "True" Then
                Dim dvTemp As New DataView(_scheduleDataSet.Tables(2), "Turno = " & dgvEmpleado1.Item("Turno", dgvEmpleado1.CurrentRow.Index).Value, "", DataViewRowState.CurrentRows)
                ' On the rotating path the week count runs from the shift's start date to the
                ' chosen date. Formatting and re-parsing the date drops its time part. Counting
                ' Monday boundaries, a Monday 6 Jan start and a Wednesday 29 Jan date give 3, and
                ' the next line makes it 4.
                Dim semana As Integer = DateDiff(DateInterval.WeekOfYear, CDate(Format(dvTemp(0).Item("Fecha"), "dd/MM/yyyy")), dtpFechaPermuta.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                semana += IIf(dtpFechaPermuta.Value > CDate(Format(dvTemp(0).Item("Fecha"), "dd/MM/yyyy")), 1, 0)

                ' A positive week is brought into 1..IntervaloDias by repeated subtraction. With
                ' an interval of 3, week 4 becomes 1, and week 6 stays 3 because the loop stops at
                ' equality. A date on or before the start date leaves semana at 0 or below, so no
                ' filter is built.
                If semana > 0 Then
                    While semana > dgvEmpleado1.Item("IntervaloDias", dgvEmpleado1.CurrentRow.Index).Value
                        semana -= dgvEmpleado1.Item("IntervaloDias", dgvEmpleado1.CurrentRow.Index).Value
                    End While

                    filtroTurno = " AND Tk_IdCheckada = " & semana
                End If
            End If

            ' Single quotes in the name are doubled for the DataView filter. IdDia uses a
            ' Monday-first weekday, so Monday is 1 and Sunday is 7. Only the first matching row is
            ' used.
            Dim dvEmpleado As New DataView(_scheduleDataSet.Tables(1), "Empleado = '" & Strings.Replace(System.Convert.ToString(dgvEmpleado1.Item("Empleado", dgvEmpleado1.CurrentRow.Index).Value), "'", "''") & "' AND IdDia = " & DatePart(DateInterval.Weekday, dtpFechaPermuta.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1) & filtroTurno, "", DataViewRowState.CurrentRows)
            If dvEmpleado.Count > 0 Then
                With dvEmpleado(0)
                    txtTurnoEmpleado1.Text = Me.VerificaValor(.Item("Nombre"), .Item("Descripcion"), CDate(.Item("Entrada")), CDate(.Item("Salida")), CDate(.Item("SalidaDia1")), CDate(.Item("EntradaDia2")))
                    ' Fields from that first row are stored for the other methods of this form.
                    _entryTime = CDate(.Item("EntradaDia2"))
                    _endDate = CDate(.Item("SalidaDia1"))
                    _lateCount = CInt(.Item("LlegoTarde"))
                    _earlyLeaveCount = CInt(.Item("SalioTemprano"))
                End With
            Else
                txtTurnoEmpleado1.Text = "ESTE EMPLEADO NO TIENE UN HORARIO ASIGNADO PARA HOY"
            End If

            ' filtroTurno stays empty on the rotating path when no week was computed, so this
            ' fires then and overwrites the text set above.
            If (dgvEmpleado1.Item("LunesEmpleado1", dgvEmpleado1.CurrentRow.Index).Value = "True" And filtroTurno = "") Then
                txtTurnoEmpleado1.Text = "ESTE DÍA LE TOCA DESCANSO SEGÚN EL CÁLCULO DEL HORARIO, NO PUEDE SER PERMUTADO."
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Permutar Horarios")
        End Try
    End Sub

#End Region

End Class
End Namespace
