' Lets the user pick the rest days of one employee on a month calendar, working directly on a
' DataTable that the caller hands in and reads back after the form closes with OK. IniciarForma
' must run before the form is used: it stores the table and employee id, loads the employee header
' and shift grid from SQL, binds the day grid and bolds the employee's dates on the calendar.
' Selecting a date on the calendar toggles it: an existing row for that date is deleted, otherwise
' a new row is added. Rows can also be deleted from the grid with the Delete key or the toolbar
' button, and every change re-bolds the calendar from the table.
Namespace TalviVan

Public Class FrmDescansosRotativos_Dias


    'Atributos 
    Public dtFechas As DataTable
    Private idEmpleadoRegistradoSeleccionado As Integer
    Private dsEmpleadoRegistrado As DataSet
    Private dsTurnosMaestros As DataSet


    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '-----------------------Métodos--------------------------------''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public Sub IniciarForma(ByVal pDT As DataTable, ByVal pIdEmpleadoRegistrado As Integer)
        ' The table and employee id are stored first because the grid binding and the calendar
        ' refresh both filter dtFechas by idEmpleadoRegistradoSeleccionado.
        dtFechas = pDT
        idEmpleadoRegistradoSeleccionado = pIdEmpleadoRegistrado
        CargarDatosDelEmpleado(pIdEmpleadoRegistrado)
        RelacionarTablaConDGV()
        RefrescarFechasEnMC()

    End Sub



#Region "Controles"

    Private Sub CentrarForma(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Centrar la forma, en la pantalla actual
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + (27) - Me.Height + (27)) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub
    Private Sub CargarDatosDelEmpleado(ByVal pIdEmpleado As Integer)


        Dim strSQLQuery As String = String.Empty

        strSQLQuery &= "USE " & vbCr
        strSQLQuery &= "• " & vbCr
        ' Builds the query text for the employee lookup, filtered by the given employee id, and
        ' runs it through Obtener_dsDeSQL into dsEmpleadoRegistrado.
        strSQLQuery &= SELECT_Extraccion( _
                    "SE_EmpleadosQueSeVanARegistrar", _
                    "@CriterioASeguir= ,@Filtro= " & pIdEmpleado & ",@IdEmpresaRegistradaSeleccionada= " & modVariables.gl_Ad.QueryEmpleados, _
                    "Master", ini_Ad.NombreDelSistemaChecador)


        dsEmpleadoRegistrado = Obtener_dsDeSQL(strSQLQuery, "TablaEmple", "TablaEmple", "TablaEmple", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' The header boxes read the first returned row by column position, so the query must
        ' return at least one row in the column order used here.
        txtCodigo.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(2).ToString
        txtEmpleados.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(3).ToString
        txtHorario.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(6).ToString
        txtDepartamento.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(7).ToString
        txtPuesto.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(8).ToString
        txtArea.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(9).ToString
        txtCentroDeCostos.Text = dsEmpleadoRegistrado.Tables(0).Rows(0).Item(10).ToString


        ' Column 5 of that row holds the master schedule id that drives the shift grid below.
        IniciarCalendarioTurno(Convert.ToInt32(dsEmpleadoRegistrado.Tables(0).Rows(0).Item(5)))

    End Sub
    Private Sub IniciarCalendarioTurno(ByVal pIdHorarioMaestro As Integer)

        Dim strSQLQuery As String = String.Empty
        strSQLQuery &= SELECT_Extraccion( _
                    "SE_HorarioElegido", _
                    "@IdEmpresaRegistradaSeleccionada= " & gl_Ad.IdEmpresaRegistradaSeleccionada & ",@IdHorarioMaestro= " & pIdHorarioMaestro, _
                    "Maestro", ini_Ad.NombreDelSistemaChecador)

        ' The shift rows for the company and master schedule fill dgvTurnos, and its layout is
        ' applied after binding so the named columns exist.
        dsTurnosMaestros = Obtener_dsDeSQL(strSQLQuery, "TablaEmple", "TablaEmple", "TablaEmple", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        'Cargar el Turno Elegido, a la Vista
        dgvTurnos.DataSource = dsTurnosMaestros.Tables(0)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTurnos, "Layout de Control de Calendario de Turno")

        dgvTurnos.Focus()

        'Buscar la columna Turno Elegido y seleccionarla
        For Each gRowDGVTurnos As DataGridViewRow In dgvTurnos.Rows
            ' The first row whose Columna cell equals column 0 of the first result row gets its
            ' Turno cell made current, and the loop ends there; if none match, the current cell is
            ' left where it was.
            If dgvTurnos.Item("Columna", gRowDGVTurnos.Index).Value = dsTurnosMaestros.Tables(0).Rows(0).Item(0) Then
                dgvTurnos.CurrentCell = dgvTurnos.Item("Turno", gRowDGVTurnos.Index)
                Exit Sub
            End If
        Next


    End Sub


    Private Sub IniciarControles(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        tsbSalir.Visible = True

        ' Resetting DialogResult on focus keeps a stale result from closing the dialog, so only
        ' tsbAplicar returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.None
        mcDescansos.Focus()

    End Sub
    Private Sub tsbAplicar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAplicar.Click
        'Cerrar Forma y devolver OK
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub mcDescansos_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mcDescansos.DateSelected
        'Determinar si la Fecha es valida y JALAR el DIA SELECCIONADO y PROCESARLO 

        If Me.CapturaValida(e.Start.ToShortDateString) Then
            Me.AgregarFilaEnTablaTemporal(e.Start.ToShortDateString)
            Me.RefrescarFechasEnMC()
        End If

    End Sub
    Public Function CapturaValida(ByVal pFechaDescanso As Date) As Boolean

        ' Returns False only when a matching row was found and deleted; an empty table or no match
        ' returns True.
        CapturaValida = False

        'Buscar si existe un registro con esta FechaD
        If dtFechas.Rows.Count > 0 Then
            Dim DRFilas() As DataRow

            'Filtro 
            DRFilas = dtFechas.Select("IdEmpleadoReloj= " & CStr(idEmpleadoRegistradoSeleccionado) & " AND FechaDscStr= " & Format(pFechaDescanso.Year, "0000").ToString & Format(pFechaDescanso.Month, "00").ToString & Format(pFechaDescanso.Day, "00").ToString)

            ' Only the first matching row is deleted before the function exits, and the calendar
            ' is refreshed at once.
            For i As Integer = 0 To DRFilas.Length - 1
                DRFilas(i).Delete()
                Me.RefrescarFechasEnMC()
                Exit Function
            Next
        End If

        CapturaValida = True
    End Function
    Public Sub RefrescarFechasEnMC()
        'Controlar la Selección de Fechas en el Calendar, Vaciar el Calendar y Volverlo a Llenar con la Muestra de Fechas Marcadas

        Dim MarcadoDeFechasEnMC(dtFechas.Rows.Count - 1) As Date
        Dim ContadorDeIndice As Integer = -1

        'Agregar las Fechas que Sí tienen que Salir Marcadas en el Calendario
        Dim filas() As DataRow = dtFechas.Select("IdEmpleadoReloj= " & CStr(idEmpleadoRegistradoSeleccionado))

        For Each gDRFila As DataRow In filas
            ContadorDeIndice += 1

            'Armar la Fecha para poder Marcarla en el Calendario
            ' A row read from cat_DiasDescanso holds a date, a row added here yyyyMMdd text.
            If TypeOf gDRFila.Item(gc_strConstCampo_FechaDS) Is Date Then
                MarcadoDeFechasEnMC(ContadorDeIndice) = CDate(gDRFila.Item(gc_strConstCampo_FechaDS)).Date
            Else
                MarcadoDeFechasEnMC(ContadorDeIndice) = Date.ParseExact( _
                            gDRFila.Item(gc_strConstCampo_FechaDS).ToString, _
                            "yyyyMMdd", _
                            System.Globalization.CultureInfo.InvariantCulture)
            End If

        Next

        ' Assigning BoldedDates replaces the whole set, so dates removed from the table stop being
        ' bold.
        mcDescansos.BoldedDates = MarcadoDeFechasEnMC

        My.Application.DoEvents()
        'Actualizar en la tsslNumeroDeElementos.Text, el número de elementos que tiene el Layout
        tsslNumeroDeElementos.Text = Format(filas.Length, "000")

    End Sub


    Public Sub RelacionarTablaConDGV()
        dgvDiasDescansoDeUnEmpleado.DataSource = dtFechas
        My.Application.DoEvents()

        ' The grid is sorted newest first by FechaSQLD every time it is bound, and the layout is
        ' applied after the sort.
        dgvDiasDescansoDeUnEmpleado.Sort(dgvDiasDescansoDeUnEmpleado.Columns(gc_strConstCampo_FechaSQLD), System.ComponentModel.ListSortDirection.Descending)

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvDiasDescansoDeUnEmpleado, "Layout de Calendario de Descansos por Empleado")

    End Sub
    Public Sub AgregarFilaEnTablaTemporal(ByVal pFechaDescanso As Date)

        'Buscar si existe un registro con esta FechaD
        'Filtro pero no queremos borrrar
        Dim FilaExisteEnTablaTemporal As New DataView(dtFechas, "IdEmpleadoReloj= " & CStr(idEmpleadoRegistradoSeleccionado) & " AND DayStr= '" & Format(pFechaDescanso.Day, "00").ToString & "' AND MonthStr= '" & Format(pFechaDescanso.Month, "00").ToString & "' AND YearStr= '" & Format(pFechaDescanso.Year, "0000").ToString & "'", "", DataViewRowState.CurrentRows)

        If FilaExisteEnTablaTemporal.Count = 0 Then

            Dim DRFilaNueva As DataRow = dtFechas.NewRow
            DRFilaNueva.Item(gc_strConstCampo_IdEmpleadoReloj) = idEmpleadoRegistradoSeleccionado
            ' FechaD is stored as dd/MM/yyyy text and FechaDS as yyyyMMdd text; day 7 of month 3
            ' gives FechaD beginning 07/03/ and FechaDS ending 0307, the text form that
            ' RefrescarFechasEnMC parses back.
            DRFilaNueva.Item(gc_strConstCampo_FechaD) = Format(pFechaDescanso.Day, "00").ToString & "/" & Format(pFechaDescanso.Month, "00").ToString & "/" & Format(pFechaDescanso.Year, "0000").ToString
            DRFilaNueva.Item(gc_strConstCampo_FechaDS) = Format(pFechaDescanso.Year, "0000").ToString & Format(pFechaDescanso.Month, "00").ToString & Format(pFechaDescanso.Day, "00").ToString
            DRFilaNueva.Item(gc_strConstCampo_DiaSemanaL) = DiaDeNumeroHaciaLetra(pFechaDescanso)
            ' New rows carry no master schedule id, plus the id of the logged-in user who added
            ' them.
            DRFilaNueva.Item(gc_strCampoIdHorarioMAestro) = String.Empty
            DRFilaNueva.Item(gc_strConstCampo_IDUsuarioAlta) = gl_Ad.idUsuario
            dtFechas.Rows.Add(DRFilaNueva)

        End If

    End Sub

    Private Sub dgvDiasDescansoDeUnEmpleado_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDiasDescansoDeUnEmpleado.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Marking the key handled keeps the grid from running its own row delete, so the table
            ' row is removed only through EliminarFilaDelDGV and the calendar is then re-bolded.
            e.Handled = True
            EliminarFilaDelDGV()
            Me.RefrescarFechasEnMC()
        End If
    End Sub

    Public Sub EliminarFilaDelDGV()
        If dgvDiasDescansoDeUnEmpleado.Rows.Count > 0 Then

            ' The match uses the DayStr, MonthStr and YearStr cells of the grid's current row, so
            ' CurrentRow must be set whenever the grid has rows.
            Dim DRFilas() As DataRow = dtFechas.Select("IdEmpleadoReloj= " & CStr(idEmpleadoRegistradoSeleccionado) & " AND DayStr= '" & dgvDiasDescansoDeUnEmpleado.Item("DayStr", dgvDiasDescansoDeUnEmpleado.CurrentRow.Index).Value & "' AND MonthStr= '" & dgvDiasDescansoDeUnEmpleado.Item("MonthStr", dgvDiasDescansoDeUnEmpleado.CurrentRow.Index).Value & "' AND YearStr= '" & dgvDiasDescansoDeUnEmpleado.Item("YearStr", dgvDiasDescansoDeUnEmpleado.CurrentRow.Index).Value & "'")
            'Borrar
            For i As Integer = 0 To DRFilas.Length - 1
                DRFilas(i).Delete()
                ' Only the first match is deleted; the grid is then rebound and re-sorted, and
                ' focus moves to the calendar and back so the grid regains it.
                Me.RelacionarTablaConDGV()
                mcDescansos.Focus()
                dgvDiasDescansoDeUnEmpleado.Focus()
                Exit Sub
            Next
        End If
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim LnuevaRutabd As New RutasTempoAyuda
        LnuevaRutabd.ruta_tempoayuda(rt_TempoApoyo_h, Tipo_ayuda_h)
    End Sub
    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        'Cerrar Forma
        Me.Close()
    End Sub
#End Region

    Private Sub tsbsalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' The exit button shows an open-door image while the pointer is over it and goes back to
        ' the closed door when the pointer leaves.
        tsbSalir.Image = My.Resources.door_open
    End Sub
    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub lblEmpleado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEmpleado.Click

    End Sub

    Private Sub txtEmpleados_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmpleados.TextChanged

    End Sub

    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click

        ' Handles a multi-row selection by taking each selected row's FechaSQLD value and deleting
        ' every row for this employee with the same yyyyMMdd FechaDscStr.
        For Each gFila As DataGridViewRow In dgvDiasDescansoDeUnEmpleado.SelectedRows

            Dim fechaEliminar As Date = Convert.ToDateTime(gFila.Cells("FechaSQLD").Value)

            'Buscar si existe un registro con esta FechaD
            Dim DRFilas() As DataRow =
                dtFechas.Select("IdEmpleadoReloj= " & CStr(idEmpleadoRegistradoSeleccionado) &
                " AND FechaDscStr= " & Format(fechaEliminar.Year, "0000").ToString &
                Format(fechaEliminar.Month, "00").ToString &
                Format(fechaEliminar.Day, "00").ToString)

            For i As Integer = 0 To DRFilas.Length - 1
                DRFilas(i).Delete()
            Next
        Next
        ' The calendar is refreshed once, after all selected rows have been processed.
        Me.RefrescarFechasEnMC()
    End Sub
End Class
End Namespace
