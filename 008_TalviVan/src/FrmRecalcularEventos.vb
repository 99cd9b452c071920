Namespace TalviVan
Public Class FrmRecalcularEventos

    ''' <summary>
    ''' The dialogs are kept between uses and created again only after they have been disposed.
    ''' </summary>
    Private frmFiltroDePeriodos As FrmFiltraPeriodos
    Private frmRangoFechas As FrmRangoDeFechas
    Private frmSeleccionEmpleados As FrmDescansosRotativos_Copiar
    Private frmVerTodosLosEventos As FrmRecalcularEventos_VerTodosLosEventos
    Dim dts As DataSet
    Dim dtHorarios As DataTable
    Dim fechaInicial, fechaFinal As DateTime
    ''' <summary>
    ''' Index 0 is a placeholder, and chosen employee ids start at index 1.
    ''' </summary>
    Dim arrayEmpleados As Integer()

    Public Sub IniciarForma()
        ' EstablecerFechas overwrites the legend, so the designer text is saved here and restored,
        ' keeping the placeholder shown until the user picks a range.
        Dim strTextoLeyendaFecha As String = lblLeyendaFechas.Text
        EstablecerFechas(Now, Now)
        lblLeyendaFechas.Text = strTextoLeyendaFecha
    End Sub

#Region "  Eventos  "

    ' Propiedades de movimiento de la forma.
    Private Sub Me_Activated(sender As Object, e As EventArgs)
        ' Establecemos la posición de la forma.
        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub
    Private Sub Me_FormClosing(sender As Object, e As EventArgs)
        ' Quitamos el recurso visual del mensaje de validación.
        tsbSalir.Visible = False
        ' Limpiamos los accesibles.
        dgvAsistencias.AccessibleDescription = String.Empty
        ' Limpiamos la forma.
        LimpiarForma()
    End Sub
#End Region

#Region "  Metodos  "

    Public Sub RefrescaDataset()
        Try
            Dim strFechaInicial, strFechaFinal As String
            ' Fixed-width "dd MM yyyy HH:mm:ss" text, so the character positions read by Mid below
            ' always hold. Day 5 of month 3 becomes "05 03 " followed by the year and " 00:00:00".
            strFechaInicial = fechaInicial.Day.ToString.PadLeft(2, "0") & " " & fechaInicial.Month.ToString.PadLeft(2, "0") & " " & fechaInicial.Year & " 00:00:00"
            ' Ends at 23:59:59 so every punch and event on the last day of the range is included.
            strFechaFinal = fechaFinal.Day.ToString.PadLeft(2, "0") & " " & fechaFinal.Month.ToString.PadLeft(2, "0") & " " & fechaFinal.Year & " 23:59:59"

            Dim strFechaTemp1, strFechaTemp2 As String
            ' Mid is 1-based: characters 7-10 hold the year, 4-5 the month, 1-2 the day, and
            ' everything from 12 on is the time. This reorders the text to "yyyyMMdd HH:mm:ss",
            ' for example "05 03 yyyy 00:00:00" becomes "yyyy0305 00:00:00".
            strFechaTemp1 = Mid(strFechaInicial, 7, 4) & Mid(strFechaInicial, 4, 2) & Mid(strFechaInicial, 1, 2) & " " & Mid(strFechaInicial, 12)
            strFechaTemp2 = Mid(strFechaFinal, 7, 4) & Mid(strFechaFinal, 4, 2) & Mid(strFechaFinal, 1, 2) & " " & Mid(strFechaFinal, 12)

            dtHorarios = Nothing
            If gl_Ad.PerteneceAContpaq Then
                Dim strCadena_Horarios As String = "" & strFechaTemp1 & "" & strFechaTemp2 & "" & strFechaTemp1 & "" & strFechaTemp2 & "" & strFechaTemp1 & "" & strFechaTemp2 & ""
                dtHorarios = Obtener_dsDeSQL("SELECT", "", strCadena_Horarios, "", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0)
            Else
                Dim strCadena_Horarios As String = "" & strFechaTemp1 & "" & strFechaTemp2 & "" & strFechaTemp1 & "" & strFechaTemp2 & "" & strFechaTemp1 & "" & strFechaTemp2 & ""
                dtHorarios = Obtener_dsDeSQL("SELECT", "", strCadena_Horarios, "", ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0)
            End If

            dts = Nothing

            Dim strCadena_Eventos As String = "'" & strFechaTemp1 & "' AND '" & strFechaTemp2 & "'"
            Dim strCadena_Asistencia As String = "'" & strFechaTemp1 & "' AND '" & strFechaTemp2 & "'"

            Dim strCadena_Empleados As String = String.Empty
            strCadena_Empleados += ""
            ' The order of these statements fixes the table indexes that the rest of the form
            ' relies on: Tables(0) holds attendance, Tables(1) events and Tables(2) employees.
            strCadena_Empleados += SELECT_Extraccion("", "" & gl_Ad.IdEmpresaRegistradaSeleccionada & "" & strCadena_Eventos & "" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)
            strCadena_Empleados += ""
            strCadena_Empleados += SELECT_Extraccion("", "" & gl_Ad.IdEmpresaRegistradaSeleccionada & "" & strCadena_Asistencia & "" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)
            strCadena_Empleados += ""
            strCadena_Empleados += SELECT_Extraccion("", "" & gl_Ad.IdEmpresaRegistradaSeleccionada & "" & strCadena_Eventos & "" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)

            dts = Obtener_dsDeSQL(strCadena_Empleados, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

            tsslNumeroTotalDeAsistencias.Text = dts.Tables(0).Rows.Count
            ' Pads to three digits, so 7 shows as "007"; counts above 999 show all of their
            ' digits.
            tsslNumeroTotalDeEventos.Text = Format(dts.Tables(1).Rows.Count, "000")

            ' Applied after every reload so that an employee selection still held in
            ' arrayEmpleados keeps narrowing the freshly loaded rows.
            FiltrarAsistencias_Segun_EmpleadosSeleccionados()

        Catch ex As Exception
            MsgBox("Se ha presentado la siguiente excepción al refrescar la información del módulo." & vbCrLf & vbCrLf & ex.Message & vbCrLf & ex.StackTrace.Trim)
        End Try
    End Sub

    ''' <summary>
    ''' Esablecemos las fechas obtenidas.
    ''' </summary>
    Public Sub EstablecerFechas(ByVal pFechaDesde As DateTime, ByVal pFechaHasta As DateTime)
        fechaInicial = pFechaDesde
        fechaFinal = pFechaHasta
        lblLeyendaFechas.Text = "Fechas del " & ObtenerLeyenda()
    End Sub

    ''' <summary>
    ''' Obtenemos la leyenda basada en las fechas seleccionadas.
    ''' </summary>
    Public Function ObtenerLeyenda() As String
        ' The "MMM" month abbreviation follows the current culture.
        Return DiaDeNumeroHaciaLetra(fechaInicial) & " " & Format(fechaInicial, "dd MMM yyyy") & " hasta " & DiaDeNumeroHaciaLetra(fechaFinal) & " " & Format(fechaFinal, "dd MMM yyyy")
    End Function

    ''' <summary>
    ''' Binds the attendance rows sorted by Empleado. The select, recalculate and view-all options
    ''' are enabled only when at least one row is shown.
    ''' </summary>
    Public Sub LlenarGrid_Asistencias()
        ' Inicializamos el collback de ruta del query de la grilla.
        dgvAsistencias.AccessibleDescription = "Detalle de eventos del día. TAG: Detalle General"

        ' Ligamos el datagridview al dataset/datatable.
        dgvAsistencias.DataSource = New DataView(dts.Tables(0), "", "Empleado", DataViewRowState.CurrentRows)

        ' Configuración extra para datagridview.
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias, "CatalogosGral")

        ' Recuperamos el número de registros contenidos en el datagridview.
        tsslAsistenciasSegunEmpleadosSel.Text = dgvAsistencias.RowCount

        ' Checamos que haya datos para colorear.
        If dgvAsistencias.RowCount > 0 Then

            tsbSeleccionarEmpleados.Enabled = True

            tsbRecalcularEventos.Enabled = True

            btnVerTodosLosEventos.Enabled = True

            ColorearGRILLA(dgvAsistencias, Color.White, Color.Lavender)

        Else

            tsbSeleccionarEmpleados.Enabled = False

            tsbRecalcularEventos.Enabled = False

            btnVerTodosLosEventos.Enabled = False

        End If

        ' Limpiamos los accesibles.
        dgvAsistencias.AccessibleDescription = String.Empty

        ' Nos paramos en la grilla.
        dgvEventoSegunAsistencia.Focus()
        ' Moving focus to the other grid and back makes dgvAsistencias enter its current cell
        ' again, which refreshes the detail grid through CellEnter.
        dgvAsistencias.Focus()

    End Sub

    ''' <summary>
    ''' Wired to CellEnter despite its name, so keyboard navigation also refreshes the detail grid.
    ''' </summary>
    Private Sub dgvAsistencias_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAsistencias.CellEnter
        ' Refrescamos nuevamente la información de la grilla.
        LlenarGrid_Eventos()
    End Sub

    Public Sub LlenarGrid_Eventos()
        ' Runs only when the grid has rows and AccessibleDescription is empty; a non-empty
        ' description marks the grid as being rebuilt or re-filtered.
        If dgvAsistencias.RowCount > 0 And Len(dgvAsistencias.AccessibleDescription) = 0 Then
            ' Ligamos el datagridview al dataset/datatable.
            dgvEventoSegunAsistencia.DataSource = New DataView(dts.Tables(1), "No_Empleado = " & dgvAsistencias("CodigoEmpleado", dgvAsistencias.CurrentRow.Index).Value & " " &
                                                                                  "AND Fecha = '" & dgvAsistencias("Fecha", dgvAsistencias.CurrentRow.Index).Value & "'", "Suceso", DataViewRowState.CurrentRows)

            ' Configuración extra para datagridview.
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventoSegunAsistencia, "RecalcularEventos")
        End If
    End Sub

    Private Sub tsbRangosFecha_Click(sender As Object, e As EventArgs) Handles tsbRangosFecha.Click
        ' Limpiamos la forma.
        LimpiarForma()

        ' Establecemos el cursor en modo de trabajo.
        Me.Cursor = Cursors.WaitCursor

        ' Checamos si la forma aún es visible.
        If frmRangoFechas Is Nothing OrElse frmRangoFechas.IsDisposed Then
            ' Instanciamos la forma.
            frmRangoFechas = New FrmRangoDeFechas
        Else
            ' La ponemos al frente.
            frmRangoFechas.BringToFront()
        End If

        ' Estadarizamos el cursor.
        Me.Cursor = Cursors.Default

        ' Inicializamos la forma.
        frmRangoFechas.IniciarForma(fechaInicial, fechaFinal)

        ' Mostramos la grilla de turnos.
        frmRangoFechas.ShowDialog(Me)

        ' Checamos que el usuario seleccionado un periodo
        If frmRangoFechas.DialogResult = System.Windows.Forms.DialogResult.OK Then
            ' Establecemos las fechas de la forma.
            EstablecerFechas(frmRangoFechas.dtpDesde.Value, frmRangoFechas.dtpHasta.Value)

            ' Establecemos los empleados a buscar (Detalle).
            ReDim arrayEmpleados(0)

            ' Extraemos los eventos y asistencias de las fechas seleccionadas.
            Extraer_Asistencias_y_Eventos()
        End If

        dgvEventoSegunAsistencia.Focus()
        dgvAsistencias.Focus()

    End Sub

    Private Sub tsbFechasSegunPeriodo_Click(sender As Object, e As EventArgs) Handles tsbFechasSegunPeriodo.Click
        ' Limpiamos la forma.
        LimpiarForma()

        ' Establecemos el cursor en modo de trabajo.
        Me.Cursor = Cursors.WaitCursor

        ' Checamos si la forma aún es visible.
        If frmFiltroDePeriodos Is Nothing OrElse frmFiltroDePeriodos.IsDisposed Then
            ' Instanciamos la forma.
            frmFiltroDePeriodos = New FrmFiltraPeriodos
        Else
            ' La ponemos al frente.
            frmFiltroDePeriodos.BringToFront()
        End If

        ' Inicializamos propiedades de la forma.
        frmFiltroDePeriodos.IniciaForma()

        ' Estadarizamos el cursor.
        Me.Cursor = Cursors.Default
        ' Mostramos el filtro de turnos.
        frmFiltroDePeriodos.ShowDialog(Me)

        ' Checamos que el usuario seleccionado un periodo
        If frmFiltroDePeriodos.DialogResult = System.Windows.Forms.DialogResult.OK Then

            ' An OK result without a period id above zero leaves the form cleared and loads
            ' nothing.
            If frmFiltroDePeriodos.intIdPeriodo > 0 Then

                ' Establecemos las fechas del periodo seleccionado.
                EstablecerFechas(frmFiltroDePeriodos.strDesde, frmFiltroDePeriodos.strHasta)

                ' Establecemos los empleados a buscar (Detalle).
                ReDim arrayEmpleados(0)

                ' Extraemos los eventos y asistencias de las fechas seleccionadas.
                Extraer_Asistencias_y_Eventos()
            End If
        End If

        dgvEventoSegunAsistencia.Focus()
        dgvAsistencias.Focus()

    End Sub

    ''' <summary>
    ''' Limpiemos los objetos de la forma.
    ''' </summary>
    Public Sub LimpiarForma()
        ' Deshabilitamos opciones
        tsbSeleccionarEmpleados.Enabled = False
        tsbRecalcularEventos.Enabled = False
        btnVerTodosLosEventos.Enabled = False

        ' Only the rows are cleared; the tables and their columns stay in place, so the DataViews
        ' bound to them remain usable. Before the first load dts is Nothing and only the buttons
        ' are disabled.
        If Not dts Is Nothing Then

            ' Limpiamos los rows
            dts.Tables(0).Rows.Clear()
            dts.Tables(1).Rows.Clear()

            ' Limpiamos los labels.
            tsslNumeroTotalDeAsistencias.Text = "0"
            tsslEventosSegunAsistencia.Text = "0"
            tsslNumeroTotalDeEventos.Text = "0"

        End If

    End Sub
    Public Sub Extraer_Asistencias_y_Eventos()
        ' Refrescamos nuevamente la información de la grilla.
        RefrescaDataset()

        ' Ligamos nuevamente
        If dts IsNot Nothing Then
            LlenarGrid_Asistencias()
        End If
    End Sub

    Private Sub dgvAsistencias_Click(sender As Object, e As EventArgs)
        ' Refrescamos nuevamente la información de la grilla.
        LlenarGrid_Eventos()
    End Sub

    Private Sub tsbRecalcularEventos_Click(sender As Object, e As EventArgs) Handles tsbRecalcularEventos.Click
        ' Generamos nuevamente los eventos a partir de las asistencias.
        Proceso_Generacion_Exitoso("")
    End Sub

    Public Function Proceso_Generacion_Exitoso(ByVal pGenerarEnBaseA As String) As Boolean
        Dim blnGeneracionExitosa As Boolean = False

        ' Establecemos el cursor en modo de trabajo.
        Me.Cursor = Cursors.WaitCursor
        InhabilitarShowWindow()

        Dim strTipoDeEvento As String = ""
        Dim strEncabezado As String = String.Empty
        Dim dvHorario As New DataView()

        Try
            Dim dtsClave As DataSet
            Dim strConsulta As String = String.Empty
            Dim intContadorLote As Integer = 0
            ' Rows are sent to the database in batches of at most 500 commands.
            Dim intTamanoLote As Integer = 500
            Dim intInicioLote As Integer = 1
            Dim intContador As Integer = 0
            Dim intEmpleadoActual As Integer = 0
            Dim strClave As String = String.Empty

            Dim strFechaInicial, strFechaFinal As String
            strFechaInicial = fechaInicial.Day.ToString.PadLeft(2, "0") & "" & fechaInicial.Month.ToString.PadLeft(2, "0") & "" & fechaInicial.Year & ""
            strFechaFinal = fechaFinal.Day.ToString.PadLeft(2, "0") & "" & fechaFinal.Month.ToString.PadLeft(2, "0") & "" & fechaFinal.Year & ""

            Dim strFechaTemp1, strFechaTemp2 As String
            strFechaTemp1 = Mid(strFechaInicial, 7, 4) & Mid(strFechaInicial, 4, 2) & Mid(strFechaInicial, 1, 2) & "" & Mid(strFechaInicial, 12)
            strFechaTemp2 = Mid(strFechaFinal, 7, 4) & Mid(strFechaFinal, 4, 2) & Mid(strFechaFinal, 1, 2) & ""

            Dim strRangoDeFechas As String = "" & strFechaTemp1 & "" & strFechaTemp2 & ""

            ' Preparamos el encabezado por cada empleado seleccionado.
            strEncabezado = String.Empty
            For Each drEmpleado As DataRow In dts.Tables(2).Select("")
                strEncabezado = strEncabezado & "" & gl_Ad.IdEmpresaRegistradaSeleccionada & "" & strRangoDeFechas
                strEncabezado += "" & drEmpleado("")
                strEncabezado += ""
            Next

            ' Limpiamos los eventos actuales.
            dts.Tables(1).Rows.Clear()
            tsslEventosSegunAsistencia.Text = ""
            tsslNumeroTotalDeEventos.Text = ""

            For Each dgvrAsistencia As DataGridViewRow In dgvAsistencias.Rows
                HabilitarShowWindow("" & dgvrAsistencia.Index + 1 & "" & tsslAsistenciasSegunEmpleadosSel.Text, Color.White, Color.Blue, False, "")
                intContador += 1

                ' Obtenemos el horario del empleado cuando cambia.
                If intEmpleadoActual <> dgvAsistencias("", dgvrAsistencia.Index).Value Then
                    intEmpleadoActual = dgvAsistencias("", dgvrAsistencia.Index).Value
                    dvHorario = New DataView(dtHorarios, "" & dgvAsistencias("", dgvrAsistencia.Index).Value & "" & dgvAsistencias("", dgvrAsistencia.Index).Value, "", DataViewRowState.CurrentRows)
                    ' An employee with no schedule in the range gets a critical message, and all
                    ' of that employee's rows are skipped by the check below.
                    If dvHorario.Count = 0 Then
                        MsgBox("" & dgvAsistencias("", dgvrAsistencia.Index).Value, MsgBoxStyle.Critical, "")
                    End If
                End If

                If dvHorario.Count <> 0 Then
                    dtsClave = Obtener_dsDeSQL("" & dgvAsistencias("", dgvrAsistencia.Index).Value & "", "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    ' Only the value from the last returned row is kept.
                    For Each drClave As DataRow In dtsClave.Tables(0).Rows
                        strClave = drClave("")
                    Next

                    ' Each batch starts from a fresh command text.
                    If intContadorLote = 0 Then
                        strConsulta = String.Empty
                    End If
                    If strEncabezado <> String.Empty Then
                        strConsulta += strEncabezado
                        strEncabezado = String.Empty
                    End If

                    If dgvrAsistencia.Cells("").Value <> "" Then
                        strConsulta += ""
                        strConsulta += "" & dgvAsistencias("", dgvrAsistencia.Index).Value
                        strConsulta += "" & dgvAsistencias("", dgvrAsistencia.Index).Value & ""
                        strConsulta += "" & dvHorario(0)("")
                        strConsulta = strConsulta & "" & strClave.Trim & ""
                        strConsulta += "" & dvHorario(0)("")
                        strConsulta += "" & dvHorario(0)("")
                        strConsulta = strConsulta & "" & gl_Ad.idUsuario
                        strConsulta = strConsulta & "" & strTipoDeEvento & ""
                        strConsulta = strConsulta & "" & pGenerarEnBaseA & ""
                        strConsulta += ""
                    Else
                        strConsulta += ""
                        strConsulta += "" & dgvAsistencias("", dgvrAsistencia.Index).Value
                        strConsulta += "" & dgvAsistencias("", dgvrAsistencia.Index).Value & ""
                        strConsulta += "" & dvHorario(0)("")
                        strConsulta = strConsulta & "" & strClave.Trim & ""
                        strConsulta += "" & dvHorario(0)("")
                        strConsulta += "" & dvHorario(0)("")
                        strConsulta = strConsulta & "" & gl_Ad.idUsuario
                        strConsulta += ""
                        strConsulta += ""
                        strConsulta = strConsulta & "" & pGenerarEnBaseA & ""
                        strConsulta += ""
                    End If

                    intContadorLote += 1

                    ' Ejecutamos el lote al llegar a su tamaño o al último registro.
                    If dgvrAsistencia.Index + 1 = dgvAsistencias.Rows.Count Or intContadorLote = intTamanoLote Then
                        intContadorLote = 0
                        HabilitarShowWindow("" & intInicioLote & "" & intContador, Color.White, Color.Blue, False, "")
                        Ejecutar_AfectacionDevuelveString(strConsulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "")
                        ' intInicioLote holds the first row number of the next batch and is used
                        ' only in the progress text.
                        intInicioLote = intContador + 1
                    End If
                End If

                ' Liberamos recursos
                ClearMemory()
            Next

            If intContadorLote > 0 Then
                Ejecutar_AfectacionDevuelveString(strConsulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "")
            End If

            ' Reloads from the database so the grids and counters show the events just stored
            ' rather than anything left in memory.
            LimpiarForma()
            Extraer_Asistencias_y_Eventos()

            ' Desahbilitamos opción Generar evento.
            tsbRecalcularEventos.Enabled = False

            InhabilitarShowWindow()
            Me.Cursor = Cursors.Default

            ' COUNT counts only rows whose Suceso is not null, across all events in the range.
            Dim NumeroDeeventos As Integer = dts.Tables(1).Compute("COUNT(Suceso)", "")

            Dim StrMensajeEventosSinEmpleados As String = String.Empty
            If CInt(tsslAsistenciasSegunEmpleadosSel.Text.Trim) <> NumeroDeeventos Then
                StrMensajeEventosSinEmpleados = vbCrLf & "De las cuales " & NumeroDeeventos & " tienen eventos."
            End If

            ' Liberamos recursos
            ClearMemory()
            blnGeneracionExitosa = True
            MsgBox("Se han calculado " & NumeroDeeventos & " eventode asistencia." & StrMensajeEventosSinEmpleados, MsgBoxStyle.Information, "Aviso")

        Catch ex As Exception
            InhabilitarShowWindow()
            Me.Cursor = Cursors.Default
            MsgBox("" & ex.Message & "" & ex.StackTrace.Trim)
        End Try

        Return blnGeneracionExitosa
    End Function

    Private Sub tsbSeleccionarEmpleados_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarEmpleados.Click
        ' Checamos que estén los labores precargados en esta forma para su posible selección.
        If dgvAsistencias.RowCount = 0 Then
            MsgBox("No hay colaboradores contenidos en grilla principal.", MsgBoxStyle.Information, "Sin colaboradores")
        Else

            ' DoEvents de procesador.
            My.Application.DoEvents()

            ' Establecemos el cursor en modo de trabajo.
            Me.Cursor = Cursors.WaitCursor

            ' Checamos si la forma aún es visible.
            If frmSeleccionEmpleados Is Nothing OrElse frmSeleccionEmpleados.IsDisposed Then
                ' Instanciamos la forma.
                frmSeleccionEmpleados = New FrmDescansosRotativos_Copiar
            Else
                ' La ponemos al frente.
                frmSeleccionEmpleados.BringToFront()
            End If

            ' Validamos la existencia de un Handle para no abrir dos veces un formulario.
            If frmSeleccionEmpleados.IsHandleCreated = False Then
                ' Revisamos que la forma esté instanciada.
                If Not frmSeleccionEmpleados Is Nothing AndAlso Not frmSeleccionEmpleados.IsDisposed Then

                    ' Cambiamos el titulo al mostrar.
                    frmSeleccionEmpleados.Text = "Tmp Ctrl - Seleccionar empleados a recalcular eventos."

                    ' Cambiamos el texto del botón.
                    frmSeleccionEmpleados.tsbAplicar.Text = "Recalcular eventos."

                    ' Inicializamos el formulario.
                    frmSeleccionEmpleados.IniciarForma(dts.Tables(2))

                    ' Mostramos el formulario de selección de empleados.
                    frmSeleccionEmpleados.ShowDialog()

                    ' Revisamos si se afectaron registros.
                    If frmSeleccionEmpleados.DialogResult = Windows.Forms.DialogResult.OK Then

                        ' Reiniciamos el arreglo de empleados.
                        ReDim arrayEmpleados(0)

                        Me.Cursor = Cursors.WaitCursor

                        ' Establecemos los empleados a buscar (Detalle).
                        For Each dgvrRowEmpleadoSeleccionado As DataGridViewRow In frmSeleccionEmpleados.dgvEmpleados.SelectedRows
                            ' Grows the array by one and writes into the new last slot, so real
                            ' ids start at index 1; for example, length 1 becomes 2 and the id
                            ' goes into index 1.
                            ReDim Preserve arrayEmpleados(arrayEmpleados.GetLength(0))
                            arrayEmpleados(arrayEmpleados.GetLength(0) - 1) = frmSeleccionEmpleados.dgvEmpleados("NoEmpleado", dgvrRowEmpleadoSeleccionado.Index).Value
                        Next

                        Me.Cursor = Cursors.Default

                        ' Filtramos todas las asistencias según los empleados seleccionados.
                        FiltrarAsistencias_Segun_EmpleadosSeleccionados()

                        ' Llenamos el grid con los empleados filtrados
                        LlenarGrid_Asistencias()

                    End If

                    ' Liberamos recursos.
                    frmSeleccionEmpleados.Dispose()

                End If

            End If


        End If

        ' Restablecemos el cursor.
        Me.Cursor = Cursors.Default

    End Sub

    Public Sub FiltrarAsistencias_Segun_EmpleadosSeleccionados()
        ' Estamos forzados a hacer un for y un select de datarows al encontrarnos con Delegados.
        If arrayEmpleados.GetLength(0) - 1 > 0 Then

            ' Establecemos el cursor en modo de trabajo.
            Me.Cursor = Cursors.WaitCursor

            ' Limpiamos la copia en cache de la primera grilla antes de restituir la información.
            dgvAsistencias.AccessibleDescription = "Deshabilitado eventos"

            ' Establecemos primero que ninguna asistencia sea desplegada.
            dts.Tables(0).RejectChanges()
            dts.Tables(2).RejectChanges()

            For Each row As DataRow In dts.Tables(0).Rows
                row.Item("Seleccionado") = "0"
            Next

            For Each row As DataRow In dts.Tables(1).Rows
                row.Item("Seleccionado") = "0"
            Next

            For Each row As DataRow In dts.Tables(2).Rows
                row.Item("Seleccionado") = "0"
            Next

            ' Checamos los empleados preseleccionados.
            For i As Integer = 1 To arrayEmpleados.GetLength(0) - 1
                ' Each table names the employee column differently: Empleado for attendance,
                ' No_Empleado for events and NoEmpleado for employees.
                For Each selectEmpleadosEnTemporal As DataRow In dts.Tables(0).Select("Empleado = " & arrayEmpleados(i))
                    selectEmpleadosEnTemporal.Item("Seleccionado") = "1"
                Next

                ' Checamos los empleados preseleccionados.
                For Each selectEmpleadosEnTemporal As DataRow In dts.Tables(1).Select("No_Empleado = " & arrayEmpleados(i))
                    selectEmpleadosEnTemporal.Item("Seleccionado") = "1"
                Next

                ' Seleccionemos los empleados seleccionados en la 'segunda' grilla.
                For Each selectEmpleadosEnTemporal As DataRow In dts.Tables(2).Select("NoEmpleado = " & arrayEmpleados(i))
                    selectEmpleadosEnTemporal.Item("Seleccionado") = "1"
                Next
            Next

            ' Liberamos el detalle.
            dgvAsistencias.AccessibleDescription = String.Empty

            ' Llenamos el grid con los empleados filtrados
            LlenarGrid_Asistencias()

            ' Restablecemos el cursor.
            Me.Cursor = Cursors.Default

        End If

        ' Filtramos los eventos de la grilla de colaboradores seleccionados.
        tsslEventosSegunAsistencia.Text = dts.Tables(1).Compute("COUNT(Suceso)", "Seleccionado = 1")
        ' Only employees marked with Seleccionado = 1 are counted, while the line below counts
        ' every loaded employee; the view-all window compares the two.
        tsslEmpleadosSeleccionados.Text = dts.Tables(2).Compute("COUNT(NoEmpleado)", "Seleccionado = 1")
        tsslNumeroTotalDeEmpleados.Text = dts.Tables(2).Rows.Count

    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so the alternating colors are applied again.
    ''' </summary>
    Private Sub dgvAsistencias_Sorted(sender As Object, e As EventArgs) Handles dgvAsistencias.Sorted
        ' Configuramos colores del datagridview.
        ColorearGRILLA(dgvAsistencias, Color.White, Color.Lavender)
    End Sub
    Private Sub dgvEventoSegunAsistencia_Sorted(sender As Object, e As EventArgs) Handles dgvEventoSegunAsistencia.Sorted
        ' Configuramos colores del datagridview.
        ColorearGRILLA(dgvEventoSegunAsistencia, Color.White, Color.Lavender)
    End Sub

    Private Sub btnVerTodosLosEventos_Click(sender As Object, e As EventArgs) Handles btnVerTodosLosEventos.Click
        ' Establecemos el cursor en modo de trabajo.
        Me.Cursor = Cursors.WaitCursor

        ' Checamos si la forma aún es visible.
        If frmVerTodosLosEventos Is Nothing OrElse frmVerTodosLosEventos.IsDisposed Then
            ' Instanciamos la forma.
            frmVerTodosLosEventos = New FrmRecalcularEventos_VerTodosLosEventos
        Else
            ' La ponemos al frente.
            frmVerTodosLosEventos.BringToFront()
        End If

        ' Estadarizamos el cursor.
        Me.Cursor = Cursors.Default

        Dim strLeyendaEmpleados As String
        ' Equal counts mean no employee subset has been chosen.
        If CInt(tsslEmpleadosSeleccionados.Text) = CInt(tsslNumeroTotalDeEmpleados.Text) Then
            strLeyendaEmpleados = ""
        Else
            strLeyendaEmpleados = ""
        End If

        ' Inicializamos y mostramos la forma.
        frmVerTodosLosEventos.IniciarForma(dts.Tables(2), dts.Tables(1), strLeyendaEmpleados)
        frmVerTodosLosEventos.Text = "" & ObtenerLeyenda()
        frmVerTodosLosEventos.ShowDialog(Me)

        dgvAsistencias.Focus()
    End Sub

    Private Sub tsbCopiarAlPortapapeles_Click(sender As Object, e As EventArgs) Handles tsbCopiarAlPortapapeles.Click
        ' Llamamos al método estándar que envía el formulario actual y el DGV original.
        EnviarDGV_aMemoria(Me, dgvAsistencias, dgvCopiar, "Evento de Asistencia")
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        ' Mostramos la ayuda del módulo.
        Dim frmRutas As New RutasTempoAyuda
        frmRutas.ruta_tempoayuda("RASTREANDOELARCHIVO", "Recalcular Eventos")
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        ' Cerramos el formulario.
        Me.Close()
    End Sub
#End Region

End Class
End Namespace
