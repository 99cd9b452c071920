' Loads attendance, events and employees for a chosen date range into one DataSet, shows the
' selected employees' attendance in one grid and the matching events in a second, and writes
' recalculated event values back to the database in batches. The date buttons call
' EstablecerFechas and then Extraer_Asistencias_y_Eventos, which runs RefrescaDataset and then
' LlenarGrid_Asistencias; entering a cell of the attendance grid refreshes the event grid. The
' handlers share state through the form's fields: the date pair, the DataSet, the per-employee ID
' table and the array of selected employee IDs. The Seleccionado column in each table decides
' which rows every view and total uses.
Imports System.Text.RegularExpressions
Imports TalviVan.modFunciones

Namespace TalviVan
Public Class FrmRecalcularEventosComedor

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Each helper dialog is created once with the form; every handler that uses one builds a new
    ''' instance only if the old one was disposed.
    ''' </summary>
    Private frmPeriodos As New FrmFiltraPeriodos
    Private frmRangoFechas As New FrmRangoDeFechas
    Private frmSeleccionEmpleados As New FrmDescansosRotativos_Copiar
    Private frmVerEventos As New FrmRecalcularEventos_VerTodosLosEventos

    ''' <summary>
    ''' Holds the three result tables described in RefrescaDataset. It is set to Nothing before each
    ''' query, so after a failed load it stays Nothing and Extraer_Asistencias_y_Eventos skips
    ''' filling the grid.
    ''' </summary>
    Private dsAsistenciasYEventos As DataSet
    ''' <summary>
    ''' One row per employee ID found in the date range. The recalculation reads its first matching
    ''' row for each employee to copy ChangeEvent, ChangeTime, SysAdditional and Additional.
    ''' </summary>
    Private dtIdsEncontrados As DataTable


    ''' <summary>
    ''' Only the calendar day of each bound is used: queries widen the start to 00:00:00.000 and the
    ''' end to the last milliseconds of its day.
    ''' </summary>
    Private dFechaDesde As Date      'Almacena(dtp1)
    Private dFechaHasta As Date      'Almacena(dtp2) (dtpFinal)


    ''' <summary>
    ''' EstablecerFechas rewrites the date label, so the designer's label text is saved first and
    ''' put back afterwards; both dates start as today.
    ''' </summary>
    Public Sub IniciarForma()
        Dim strLeyendaLabelFechas As String = lblLeyendaFechas.Text
        EstablecerFechas(Now, Now)
        lblLeyendaFechas.Text = strLeyendaLabelFechas
    End Sub

    Private Sub FrmRecalcularEventosComedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Adding 28 twice and halving puts the form 28 pixels below true vertical centre. For a
        ' working area 1000 high and a form 600 high: (1000+28-600+28)/2 = 228, not 200.
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
    End Sub

    Private Sub FrmRecalcularEventosComedor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' An empty AccessibleDescription lets LlenarGrid_Eventos run; LimpiarForma then disables
        ' the buttons until data is loaded.
        tsbSalir.Visible = False
        dgvAsistencias.AccessibleDescription = String.Empty
        LimpiarForma()
    End Sub

    Sub RefrescaDataset()

        Try

            ' Day and month are padded to two digits so later Mid calls can cut fixed positions:
            ' day is at 1-2, month at 4-5, year at 7-10 and the time from 12 on.
            Dim strFechaDesde As String = dFechaDesde.Day.ToString.PadLeft(2, "0") + "/" + dFechaDesde.Month.ToString.PadLeft(2, "0") + "/" & dFechaDesde.Year & " 00:00:00.000"
            ' 23:59:59.997 is the last value SQL Server's datetime type can hold for a day, so the
            ' end bound takes in the whole final day.
            Dim strFechaHasta As String = dFechaHasta.Day.ToString.PadLeft(2, "0") + "/" + dFechaHasta.Month.ToString.PadLeft(2, "0") + "/" & dFechaHasta.Year & " 23:59:59.997"

            ' por aquí se puede recuperar la fecha en formato yyyyMMdd, donde se combinan las fechas y se cambia el formato
            ' esto se hace para poder usar el formato correspondiente en la base de datos
            Dim strFecha As String = Mid(strFechaDesde, 7, 4) & Mid(strFechaDesde, 4, 2) & Mid(strFechaDesde, 1, 2) & " " & Mid(strFechaDesde, 12)
            ' Rearranges the fixed positions into yyyyMMdd plus time, the form the database
            ' filters below compare against.
            Dim strFecha2 As String = Mid(strFechaHasta, 7, 4) & Mid(strFechaHasta, 4, 2) & Mid(strFechaHasta, 1, 2) & " " & Mid(strFechaHasta, 12)

            'ENTRADAS--------------------------------------------------------------------------
            dtIdsEncontrados = Nothing
            Dim strReconstruyeDT_Evento_ENT_1 As String
            Dim strReconstruyeDT_Evento_ENT_2 As String
            Dim strSent_DSFuente As String
            ' Contpaq data keeps employee and date in id_empleado and fecha; otherwise they are
            ' ChangeBy and ChangeDate, read through the checking system's connection. Grouping by
            ' the ID with Max of the same ID yields one UltimoID row per distinct employee.
            If gl_Ad.PerteneceAContpaq Then
                Dim strSent_DSencIDs As String = "SELECT Max(id_empleado) as UltimoID " & _
                    "FROM " & " " & _
                    "WHERE fecha>='" & strFecha & "' and fecha<='" & strFecha2 & "" & strFecha & "" & strFecha2 & "" & strFecha & "" & strFecha2 & "'" & " " & _
                    "GROUP BY id_empleado"
                dtIdsEncontrados = Obtener_dsDeSQL("dsEncontrarIDs", "dtEncontrarIDs", strSent_DSencIDs, "DSEncIDs", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0)
            Else
                Dim strSent_DSencIDs As String = "SELECT Max(ChangeBy) as UltimoID " & _
                                "FROM " & " " & _
                                "WHERE ChangeDate>='" & strFecha & "' and ChangeDate<='" & strFecha2 & "" & strFecha & "" & strFecha2 & "" & strFecha & "" & strFecha2 & "'" & " " & _
                                "GROUP BY ChangeBy"
                dtIdsEncontrados = Obtener_dsDeSQL("dsEncontrarIDs", "dtEncontrarIDs", strSent_DSencIDs, "DSEncIDs", ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0)
            End If

            'BLOQUE barra 2/2
            dsAsistenciasYEventos = Nothing

            ' Alias E carries the date in ChangeDate for the first and third extractions and in
            ' fecha for the second, so two BETWEEN predicates are prepared.
            strReconstruyeDT_Evento_ENT_1 = "(E.ChangeDate BETWEEN '" & strFecha & "' AND '" & strFecha2 & "')"
            strReconstruyeDT_Evento_ENT_2 = "(E.fecha BETWEEN '" & strFecha & "' AND '" & strFecha2 & "')"

            strSent_DSFuente = String.Empty
            strSent_DSFuente &= ""
            ' The three statements come back as three tables: Tables(0) holds attendance,
            ' Tables(1) events and Tables(2) employees, and all three carry CveDeEmp and
            ' Seleccionado.
            strSent_DSFuente &= modLMDs.SELECT_Extraccion("A", " WHERE (E.IdEmpresa=" & gl_Ad.IdEmpresaRegistradaSeleccionada & ") and (" & strReconstruyeDT_Evento_ENT_1 & ")" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)
            strSent_DSFuente &= ";"
            strSent_DSFuente &= modLMDs.SELECT_Extraccion("B", " WHERE (E.IdEmpresa=" & gl_Ad.IdEmpresaRegistradaSeleccionada & ") and (" & strReconstruyeDT_Evento_ENT_2 & ")" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)
            strSent_DSFuente &= ";"
            strSent_DSFuente &= modLMDs.SELECT_Extraccion("B", " WHERE (E.IdEmpresa=" & gl_Ad.IdEmpresaRegistradaSeleccionada & ") and (" & strReconstruyeDT_Evento_ENT_1 & ")" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)

            ' Unlike the ID query, this one runs against the TalviVan instance database rather
            ' than the selected database.
            dsAsistenciasYEventos = Obtener_dsDeSQL(strSent_DSFuente, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

            ' The attendance total is written as a plain count; the event total is formatted with
            ' thousands separators.
            tsslNumeroTotalDeAsistencias.Text = dsAsistenciasYEventos.Tables(0).Rows.Count
            tsslNumeroTotalDeEventos.Text = Format(dsAsistenciasYEventos.Tables(1).Rows.Count, "#,##0")

            'FILTRAR TABLAS SEGÚN SELECCION DE EMPLEADOS 
            FiltrarAsistencias_Segun_EmpleadosSeleccionados()


        Catch ex As Exception
            ' On any error only a message appears; the dataset may stay Nothing, which the caller
            ' checks before filling the grid.
            MsgBox("Se produjo el error: " & ex.Message & " cuyo origen es " & ex.StackTrace.Trim)
        End Try
    End Sub

    ''' <summary>
    ''' Only stores the dates and updates the label; callers must call Extraer_Asistencias_y_Eventos
    ''' themselves to reload data.
    ''' </summary>
    Public Sub EstablecerFechas(ByVal pFechaDesde As Date, ByVal pFechaHasta As Date)
        dFechaDesde = pFechaDesde
        dFechaHasta = pFechaHasta
        lblLeyendaFechas.Text = "Fechas de la Asistencia: " & ObtenerLeyenda()
    End Sub

    ''' <summary>
    ''' Each bound is shown as its weekday name from DiaDeNumeroHaciaLetra followed by dd/MM/yyyy.
    ''' </summary>
    Public Function ObtenerLeyenda() As String
        Return DiaDeNumeroHaciaLetra(dFechaDesde) & " " & Format(dFechaDesde, "dd/MM/yyyy") & " al " & DiaDeNumeroHaciaLetra(dFechaHasta) & " " & Format(dFechaHasta, "dd/MM/yyyy")
    End Function

    ''' <summary>
    ''' Binds only attendance rows whose Seleccionado is 'True', so the grid's row count becomes the
    ''' attendance total for the current employee selection.
    ''' </summary>
    Sub LlenarGrid_Asistencias()

        dgvAsistencias.AccessibleDescription = gl_vacio

        dgvAsistencias.DataSource = New DataView(dsAsistenciasYEventos.Tables(0), "Seleccionado='True'", "", DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias, "")

        tsslAsistenciasSegunEmpleadosSel.Text = dgvAsistencias.RowCount
        ' Selecting employees, recalculating and viewing all events need rows to act on, so all
        ' three are enabled or disabled together.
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
        dgvAsistencias.AccessibleDescription = String.Empty
        ' Moving focus to the event grid and back makes the attendance grid enter its current cell
        ' again, which runs the CellEnter handler and refills the event grid.
        dgvEventoSegunAsistencia.Focus()
        dgvAsistencias.Focus()
    End Sub

    Private Sub dgvAsistencias_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAsistencias.CellEnter
        LlenarGrid_Eventos()
    End Sub

    Sub LlenarGrid_Eventos()
        ' Skips the refresh when the grid is empty or while AccessibleDescription holds a flag, as
        ' FiltrarAsistencias_Segun_EmpleadosSeleccionados sets during its bulk edits.
        If dgvAsistencias.RowCount > 0 And Len(dgvAsistencias.AccessibleDescription) = 0 Then
            ' The event filter is built from cell values of the current attendance row, so the
            ' event grid follows the row under the cursor.
            dgvEventoSegunAsistencia.DataSource = New DataView(dsAsistenciasYEventos.Tables(1), "" & dgvAsistencias("", dgvAsistencias.CurrentRow.Index).Value & "" & dgvAsistencias("", dgvAsistencias.CurrentRow.Index).Value & "", "", DataViewRowState.CurrentRows)
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventoSegunAsistencia, "")
        End If
    End Sub

    ''' <summary>
    ''' The grids are cleared first, so cancelling the dialog leaves the form empty until a range is
    ''' confirmed.
    ''' </summary>
    Private Sub tsbRangosFecha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRangosFecha.Click
        LimpiarForma()

        Cursor = Cursors.WaitCursor
        If frmRangoFechas Is Nothing OrElse frmRangoFechas.IsDisposed Then
            frmRangoFechas = New FrmRangoDeFechas
        Else
            frmRangoFechas.BringToFront()
        End If

        Cursor = Cursors.Default
        ' The dialog is seeded with the current range, so reopening it shows the last confirmed
        ' dates.
        frmRangoFechas.IniciarForma(dFechaDesde, dFechaHasta)

        frmRangoFechas.ShowDialog(Me)

        If frmRangoFechas.DialogResult = Windows.Forms.DialogResult.OK Then
            EstablecerFechas(frmRangoFechas.dtpDesde.Value, frmRangoFechas.dtpHasta.Value)
            ' Shrinking the array back to its unused slot 0 clears any earlier employee selection,
            ' so the filter step keeps the Seleccionado values as loaded.
            ReDim arrIdsEmpleadosSeleccionados(0)
            Extraer_Asistencias_y_Eventos()
        End If

        dgvEventoSegunAsistencia.Focus()
        dgvAsistencias.Focus()

    End Sub
    ''' <summary>
    ''' Works like the date-range button, but the range comes from a pay period; a period ID of zero
    ''' or less is treated as no choice even when the dialog returns OK.
    ''' </summary>
    Private Sub tsbFechasSegunPeriodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFechasSegunPeriodo.Click
        LimpiarForma()

        Cursor = Cursors.WaitCursor
        If frmPeriodos Is Nothing OrElse frmPeriodos.IsDisposed Then
            frmPeriodos = New FrmFiltraPeriodos
        Else
            frmPeriodos.BringToFront()
        End If

        frmPeriodos.IniciaForma()
        Cursor = Cursors.Default
        frmPeriodos.ShowDialog(Me)

        If frmPeriodos.DialogResult = Windows.Forms.DialogResult.OK Then
            If frmPeriodos.intIdPeriodo > 0 Then
                EstablecerFechas(frmPeriodos.strDesde, frmPeriodos.strHasta)
                ReDim arrIdsEmpleadosSeleccionados(0)
                Extraer_Asistencias_y_Eventos()
            End If
        End If

        dgvEventoSegunAsistencia.Focus()
        dgvAsistencias.Focus()

    End Sub

    ''' <summary>
    ''' Clears the attendance and event tables in place, which empties the grids bound to them; the
    ''' employee table and the dataset object are kept.
    ''' </summary>
    Sub LimpiarForma()

        tsbSeleccionarEmpleados.Enabled = False
        tsbRecalcularEventos.Enabled = False
        btnVerTodosLosEventos.Enabled = False

        If dsAsistenciasYEventos IsNot Nothing Then
            dsAsistenciasYEventos.Tables(0).Rows.Clear()
            dsAsistenciasYEventos.Tables(1).Rows.Clear()
            tsslNumeroTotalDeAsistencias.Text = gl_vacio
            tsslEventosSegunAsistencia.Text = gl_vacio
            tsslNumeroTotalDeEventos.Text = gl_vacio
        End If

    End Sub


    'DESPLIEGUE 1: ASISTENCIAS COMO DETALLE DEL DIA
    Sub Extraer_Asistencias_y_Eventos()

        ' The grid is filled only when the query produced a dataset.
        RefrescaDataset()
        If dsAsistenciasYEventos IsNot Nothing Then LlenarGrid_Asistencias()
    End Sub
    Private Sub RefrescarEventos(ByVal sender As Object, ByVal e As System.EventArgs)
        LlenarGrid_Eventos()
    End Sub

    Private Sub tsbRecalcularEventos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbRecalcularEventos.Click

        ' An empty text is passed as the source, so it is what gets written into ModificadoDesde.
        Proceso_Generacion_Exitoso("")

    End Sub

    ''' <summary>
    ''' Builds an update text for every attendance row whose employee has an entry in
    ''' dtIdsEncontrados, runs it in batches of up to 500 rows, then reloads and reports the event
    ''' total. It returns True only when every step succeeds; any exception is shown and False is
    ''' returned.
    ''' </summary>
    Function Proceso_Generacion_Exitoso(ByVal pGenerarEnBaseA As String) As Boolean

        Dim blnProyeccionCorrecta As Boolean = False

        Cursor = Cursors.WaitCursor
        InhabilitarShowWindow()

        'Tabla Temporal
        Dim strTablaTemporal As String = String.Empty
        Dim strTablaDestino As String = ""
        Dim strFiltroEventos_y_Campos_a_Modificar As String = String.Empty
        Dim dvFiltrarEventos As New DataView

        Try

            Dim strValores_a_Insertar As String = String.Empty
            Dim intRegsProcesados_Parciales As Integer = 0
            ' Batch size: text is sent to the database every 500 written rows and again at the
            ' end.
            Dim intRegistrosPorGrupos = 500
            ' First row number of the current batch, used only in the progress text.
            Dim intIntervalo As Integer = 1
            Dim intRegsProcesados_General As Integer = 0
            ' Last employee ID looked up; starting at 0 makes the first row trigger a lookup
            ' unless its ID is 0.
            Dim intIdEmpleado As Integer = 0

            Dim strFecha_Desde As String = dFechaDesde.Day.ToString.PadLeft(2, "0") + "/" + dFechaDesde.Month.ToString.PadLeft(2, "0") + "/" & dFechaDesde.Year & " 00:00:00.000"
            Dim strFecha_Hasta As String = dFechaHasta.Day.ToString.PadLeft(2, "0") + "/" + dFechaHasta.Month.ToString.PadLeft(2, "0") + "/" & dFechaHasta.Year & " 23:59:59.998"
            Dim strTextoFechaDesdeAMD As String = Mid(strFecha_Desde, 4, 2) & "/" & Mid(strFecha_Desde, 1, 2) & "/" & Mid(strFecha_Desde, 7, 4) & " " & Mid(strFecha_Desde, 12)
            Dim strTextoFechaHastaAMD As String = Mid(strFecha_Hasta, 4, 2) & "/" & Mid(strFecha_Hasta, 1, 2) & "/" & Mid(strFecha_Hasta, 7, 4) & " " & Mid(strFecha_Hasta, 12)
            Dim strFecha1 As String = Mid(strFecha_Desde, 7, 4) & Mid(strFecha_Desde, 4, 2) & Mid(strFecha_Desde, 1, 2) & " " & Mid(strFecha_Desde, 12)
            Dim strFecha2 As String = Mid(strFecha_Hasta, 7, 4) & Mid(strFecha_Hasta, 4, 2) & Mid(strFecha_Hasta, 1, 2) & " 23:59:59.998"
            ' Restricts the update to indatetime values within the whole chosen days.
            Dim strFiltroDeFechas As String = "WHERE (indatetime>='" & strFecha1 & "' AND indatetime<='" & strFecha2 & "')"

            'Proyección de Asistencia Calculada en Eventos de Entrada 
            strFiltroEventos_y_Campos_a_Modificar = String.Empty
            ' Adds, for each employee marked Seleccionado in the employee table, the company, date
            ' filter and employee key to one text that heads the first batch.
            For Each drEmpleado As DataRow In dsAsistenciasYEventos.Tables(2).Select("Seleccionado='True'")
                strFiltroEventos_y_Campos_a_Modificar = strFiltroEventos_y_Campos_a_Modificar & "" & gl_Ad.IdEmpresaRegistradaSeleccionada & "" & strFiltroDeFechas
                strFiltroEventos_y_Campos_a_Modificar += "" & drEmpleado("CveDeEmp")
                strFiltroEventos_y_Campos_a_Modificar &= ""
            Next

            ' Events are emptied before writing because they are reloaded from the database once
            ' the batches are done.
            dsAsistenciasYEventos.Tables(1).Rows.Clear()
            tsslEventosSegunAsistencia.Text = gl_vacio
            tsslNumeroTotalDeEventos.Text = gl_vacio

            ' Walks the grid, not the table, so only attendance rows of selected employees are
            ' written, in the grid's current sort order.
            For Each r As System.Windows.Forms.DataGridViewRow In dgvAsistencias.Rows

                HabilitarShowWindow("(" & r.Index + 1 & "/" & tsslAsistenciasSegunEmpleadosSel.Text, Color.White, Color.Blue, False, "")
                intRegsProcesados_General = intRegsProcesados_General + 1

                'VERIFICAR SI EL ID_EMPLEADO CAMBIO PARA CONSULTAR EL DV CONTPAQ
                If intIdEmpleado <> dgvAsistencias.Item("CveDeEmp", r.Index).Value Then
                    intIdEmpleado = dgvAsistencias.Item("CveDeEmp", r.Index).Value
                    dvFiltrarEventos = New DataView(dtIdsEncontrados, "" & dgvAsistencias.Item("CveDeEmp", r.Index).Value & "='" & dgvAsistencias.Item("CveDeEmp", r.Index).Value, "", DataViewRowState.CurrentRows)

                    ' An employee with no entry is only reported; the Count check below then skips
                    ' writing that row.
                    If dvFiltrarEventos.Count = 0 Then
                        MsgBox("Verificar el evento con ID =" & dgvAsistencias.Item("CveDeEmp", r.Index).Value, MsgBoxStyle.Critical, "Verificación")
                    End If
                End If

                If dvFiltrarEventos.Count <> 0 Then

                    ' A new batch starts with empty text.
                    If intRegsProcesados_Parciales = 0 Then strValores_a_Insertar = String.Empty

                    ' The filter text built before the loop goes only once, before the first
                    ' row that is written.
                    If strFiltroEventos_y_Campos_a_Modificar <> String.Empty Then
                        strValores_a_Insertar = strValores_a_Insertar & strFiltroEventos_y_Campos_a_Modificar
                        strFiltroEventos_y_Campos_a_Modificar = String.Empty
                    End If

                    ' Both branches copy the values from the first matching ID row; only the
                    ' branch taken for a non-empty key also sets ucopiado.
                    If dgvAsistencias.Item("CveDeEmp", r.Index).Value <> "" Then
                        strValores_a_Insertar = strValores_a_Insertar & " , "
                        strValores_a_Insertar += " changeby=" & dgvAsistencias("CveDeEmp", r.Index).Value
                        strValores_a_Insertar += "" & dgvAsistencias("CveDeEmp", r.Index).Value & ""
                        strValores_a_Insertar += ", changeevent='" & TextoLiteralSql(dvFiltrarEventos.Item(0)("ChangeEvent"))
                        strValores_a_Insertar += "', changetime='" & TextoLiteralSql(dvFiltrarEventos.Item(0)("ChangeTime")) & "'"
                        strValores_a_Insertar += "" & TextoLiteralSql(dvFiltrarEventos.Item(0)("SysAdditional"))
                        strValores_a_Insertar += ", extra='" & TextoLiteralSql(dvFiltrarEventos.Item(0)("Additional"))
                        strValores_a_Insertar = strValores_a_Insertar & "', userid=" & gl_Ad.idUsuario
                        strValores_a_Insertar = strValores_a_Insertar & ", ucopiado='" & strTablaDestino & "'"
                        strValores_a_Insertar = strValores_a_Insertar & ", ModificadoDesde='" & pGenerarEnBaseA & "'"
                        strValores_a_Insertar &= ""
                    Else
                        strValores_a_Insertar = strValores_a_Insertar & " , "
                        strValores_a_Insertar += " changeby=" & dgvAsistencias("CveDeEmp", r.Index).Value
                        strValores_a_Insertar += "" & dgvAsistencias("CveDeEmp", r.Index).Value & ""
                        strValores_a_Insertar += ", changeevent='" & TextoLiteralSql(dvFiltrarEventos.Item(0)("ChangeEvent"))
                        strValores_a_Insertar += "', changetime='" & TextoLiteralSql(dvFiltrarEventos.Item(0)("ChangeTime")) & "'"
                        strValores_a_Insertar += "" & TextoLiteralSql(dvFiltrarEventos.Item(0)("SysAdditional"))
                        strValores_a_Insertar += ", extra='" & TextoLiteralSql(dvFiltrarEventos.Item(0)("Additional"))
                        strValores_a_Insertar = strValores_a_Insertar & "', userid=" & gl_Ad.idUsuario
                        strValores_a_Insertar &= ""
                        strValores_a_Insertar = strValores_a_Insertar & ", ModificadoDesde='" & pGenerarEnBaseA & "'"
                        strValores_a_Insertar &= ""
                    End If

                    ' Counts rows in the current batch so it can be sent at 500.
                    intRegsProcesados_Parciales = intRegsProcesados_Parciales + 1


                    ' Sends the batch on the grid's last row or at 500 rows. For 1200 rows, text
                    ' is sent after rows 500, 1000 and 1200, the last time with 200 rows.
                    If r.Index + 1 = dgvAsistencias.Rows.Count Or intRegsProcesados_Parciales = intRegistrosPorGrupos Then

                        intRegsProcesados_Parciales = 0
                        HabilitarShowWindow("[" & intIntervalo & "/" & intRegsProcesados_General, Color.White, Color.Blue, False, "Grabando Cambios")
                        Ejecutar_AfectacionDevuelveString(strValores_a_Insertar, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "frmRecalcular1")
                        ' The next batch starts one past the rows processed; after the first 500
                        ' it shows 501.
                        intIntervalo = intRegsProcesados_General + 1

                    End If
                End If

                ClearMemory()
            Next

            ' Sends rows left over when the grid's last row was skipped for having no ID entry; a
            ' batch already sent at the last row reset the counter, so nothing is sent twice.
            If intRegsProcesados_Parciales > 0 Then
                HabilitarShowWindow("[" & intIntervalo & "/" & intRegsProcesados_General, Color.White, Color.Blue, False, "Grabando Cambios")
                Ejecutar_AfectacionDevuelveString(strValores_a_Insertar, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "frmRecalcular1")
            End If

            ' Reloading from the database makes the grids and totals show the values just written.
            LimpiarForma()
            Extraer_Asistencias_y_Eventos()
            ' Reloading re-enables the recalculate button when rows exist, so it is turned off
            ' again after a run; choosing new dates turns it back on.
            tsbRecalcularEventos.Enabled = False

            InhabilitarShowWindow()
            Cursor = Cursors.Default

            ' Sums NumReg_Eventos over every reloaded event row, not only selected ones. With no
            ' rows Compute gives DBNull, the Integer conversion throws and the function ends in
            ' the error path, returning False.
            Dim numEventos As Integer = dsAsistenciasYEventos.Tables(1).Compute("SUM(NumReg_Eventos)", "")

            Dim strExplicacionDelNumeroDeReg = String.Empty

            ' When the attendance count shown differs from the event sum, the message explains
            ' that the events came from the selected employees.
            If CInt(tsslAsistenciasSegunEmpleadosSel.Text.Trim()) <> numEventos Then
                strExplicacionDelNumeroDeReg = "; " & vbCrLf & "Este número de eventos proviene de filtrar " & tsslAsistenciasSegunEmpleadosSel.Text.Trim() & " empleados, que he seleccionado."
            End If

            ClearMemory()
            blnProyeccionCorrecta = True
            MsgBox("Los Eventos ya han sido recalculados." & vbCrLf & _
                   "Se ha obtenido un total de " & numEventos & strExplicacionDelNumeroDeReg, MsgBoxStyle.Information, "Fin del Proceso de Recalculo")


        Catch ex As Exception

            ' The progress window and cursor are restored before the error message, so the form
            ' stays usable.
            InhabilitarShowWindow()
            Cursor = Cursors.Default
            MsgBox("Se produjo el error: " & ex.Message & " cuyo origen es " & ex.StackTrace.Trim)

        End Try

        ' The flag is True only when the recalculation reached its closing message.
        Return blnProyeccionCorrecta

    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal: a'b becomes
    ''' a''b.
    ''' </summary>
    Private Shared Function TextoLiteralSql(ByVal valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Slot 0 is never given an ID; IDs start at index 1, so a length of 1 means no employee
    ''' selection is active.
    ''' </summary>
    Dim arrIdsEmpleadosSeleccionados(0) As Integer
    Private Sub tsbSeleccionarEmpleados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSeleccionarEmpleados.Click

        If dgvAsistencias.RowCount = 0 Then
            MsgBox("No hay Empleados a quienes seleccionar.", MsgBoxStyle.Information, "Sin Empleados")
        Else

            ' Lets pending window messages run before the wait cursor appears and the dialog is
            ' built.
            My.Application.DoEvents()

            Cursor = Cursors.WaitCursor

            If frmSeleccionEmpleados Is Nothing OrElse frmSeleccionEmpleados.IsDisposed Then
                frmSeleccionEmpleados = New FrmDescansosRotativos_Copiar
            Else
                frmSeleccionEmpleados.BringToFront()
            End If

            ' Proceeds only with an instance that was never shown; the dialog is disposed after
            ' each use, so every click works with a fresh one.
            If Not frmSeleccionEmpleados.IsHandleCreated AndAlso Not frmSeleccionEmpleados Is Nothing AndAlso Not frmSeleccionEmpleados.IsDisposed Then

                frmSeleccionEmpleados.Text = "Selección de Empleados (Visualizar Eventos)"
                frmSeleccionEmpleados.tsbAplicar.Text = "A partir de esta lista, Adicionar nuevos Empleados y remover a otros."
                ' Hands the employee table to the dialog.
                frmSeleccionEmpleados.IniciarForma(dsAsistenciasYEventos.Tables(2))
                frmSeleccionEmpleados.ShowDialog()

                If frmSeleccionEmpleados.DialogResult = DialogResult.OK Then
                    ReDim arrIdsEmpleadosSeleccionados(0)
                    Cursor = Cursors.WaitCursor
                    ' Grows the array by one slot per selected row and writes the ID into the new
                    ' last slot. With three selected rows it grows from 1 to 4 slots, filling
                    ' indices 1 to 3.
                    For Each r As System.Windows.Forms.DataGridViewRow In frmSeleccionEmpleados.dgvEmpleados.SelectedRows
                        ReDim Preserve arrIdsEmpleadosSeleccionados(arrIdsEmpleadosSeleccionados.GetLength(0))
                        arrIdsEmpleadosSeleccionados(arrIdsEmpleadosSeleccionados.GetLength(0) - 1) = frmSeleccionEmpleados.dgvEmpleados.Item("IdEmpleadoConCalculo_TEMPO", r.Index).Value
                    Next
                    Cursor = Cursors.Default

                    ' Marks the chosen employees in all three tables, then rebinds the attendance
                    ' grid to the new selection.
                    FiltrarAsistencias_Segun_EmpleadosSeleccionados()
                    LlenarGrid_Asistencias()
                End If

                ' Disposing forces a new dialog on the next click, which the handle check above
                ' requires.
                frmSeleccionEmpleados.Dispose()

            End If
        End If

        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Marks rows of the chosen employees with Seleccionado = 'True' and all others 'False' in all
    ''' three tables, then refreshes the totals. With no selection (array length 1) the marking is
    ''' skipped and only the totals are recomputed.
    ''' </summary>
    Sub FiltrarAsistencias_Segun_EmpleadosSeleccionados()
        'Mostrar Empleados Seleccionados
        If arrIdsEmpleadosSeleccionados.GetLength(0) - 1 > 0 Then
            Cursor = Cursors.WaitCursor

            ' Any non-empty value stops LlenarGrid_Eventos from running while the bound rows
            ' change.
            dgvAsistencias.AccessibleDescription = "NoVer"

            Dim r As System.Data.DataRow
            ' Discards pending edits to attendance and employees, including earlier Seleccionado
            ' marks, before marking again; the event table is not rolled back.
            dsAsistenciasYEventos.Tables(0).RejectChanges()
            dsAsistenciasYEventos.Tables(2).RejectChanges() 'Empleados (Asistencias)

            For Each r In dsAsistenciasYEventos.Tables(0).Rows
                r("Seleccionado") = "False"
            Next

            For Each r In dsAsistenciasYEventos.Tables(1).Rows
                r("Seleccionado") = "False"
            Next

            For Each r In dsAsistenciasYEventos.Tables(2).Rows
                r("Seleccionado") = "False"
            Next

            ' Starts at 1 because slot 0 of the array holds no ID.
            For p As Integer = 1 To arrIdsEmpleadosSeleccionados.GetLength(0) - 1

                Dim dr() As DataRow = dsAsistenciasYEventos.Tables(0).Select("CveDeEmp=" & arrIdsEmpleadosSeleccionados(p))
                For Each r In dr
                    r("Seleccionado") = "True"
                Next

                dr = dsAsistenciasYEventos.Tables(1).Select("CveDeEmp=" & arrIdsEmpleadosSeleccionados(p))
                For Each r In dr
                    r("Seleccionado") = "True"
                Next

                dr = dsAsistenciasYEventos.Tables(2).Select("CveDeEmp=" & arrIdsEmpleadosSeleccionados(p))
                For Each r In dr
                    r("Seleccionado") = "True"
                Next

            Next

            dgvAsistencias.AccessibleDescription = String.Empty

            LlenarGrid_Asistencias()
            Cursor = Cursors.Default
        End If

        ' The event total counts only selected rows, the employee count only selected employees,
        ' and the last label shows all employees loaded.
        tsslEventosSegunAsistencia.Text = dsAsistenciasYEventos.Tables(1).Compute("SUM(NumReg_Eventos)", "Seleccionado='True'")
        tsslEmpleadosSeleccionados.Text = dsAsistenciasYEventos.Tables(2).Compute("COUNT(CveDeEmp)", "Seleccionado='True'")
        tsslNumeroTotalDeEmpleados.Text = dsAsistenciasYEventos.Tables(2).Rows.Count
    End Sub
    ''' <summary>
    ''' Opens the events summary for all loaded events and employees, labelled by whether every
    ''' employee is selected.
    ''' </summary>
    Private Sub btnVerTodosLosEventos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerTodosLosEventos.Click

        Cursor = Cursors.WaitCursor

        If frmVerEventos Is Nothing OrElse frmVerEventos.IsDisposed Then
            frmVerEventos = New FrmRecalcularEventos_VerTodosLosEventos
        Else
            frmVerEventos.BringToFront()
        End If

        Cursor = Cursors.Default

        Dim strTodos_los_empleados As String
        ' Compares the selected and total employee counts written by the filter step; equal counts
        ' mean every employee is included.
        If CInt(tsslEmpleadosSeleccionados.Text) = CInt(tsslNumeroTotalDeEmpleados.Text) Then
            strTodos_los_empleados = " (todos los empleados)"
        Else
            strTodos_los_empleados = " (algunos empleados)"
        End If

        frmVerEventos.IniciarForma(dsAsistenciasYEventos.Tables(2), dsAsistenciasYEventos.Tables(1), strTodos_los_empleados)

        ' The title is followed by the weekday-and-date range of the current data.
        frmVerEventos.Text = "Análisis General de Eventos" & ObtenerLeyenda()
        frmVerEventos.ShowDialog(Me)

        dgvAsistencias.Focus()

    End Sub
    ''' <summary>
    ''' Sorting reorders rows, so the white and lavender row colouring is applied again.
    ''' </summary>
    Private Sub dgvAsistencias_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvAsistencias.Sorted
        ColorearGRILLA(dgvAsistencias, Color.White, Color.Lavender)
    End Sub
    Private Sub dgvEventoSegunAsistencia_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEventoSegunAsistencia.Sorted
        ColorearGRILLA(dgvEventoSegunAsistencia, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbCopiarAlPortapapeles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCopiarAlPortapapeles.Click
        ' Sends the attendance grid's contents to the clipboard through the helper grid dgvCopiar,
        ' under the given report name.
        EnviarDGV_aMemoria(Me, dgvAsistencias, dgvCopiar, "Reporte_de_Registro_Recalculado")
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim r As New RutasTempoAyuda
        ' Opens the help entry for event recalculation.
        r.ruta_tempoayuda("Recalculo_de_Eventos", "tsbRecalcularEventos")
    End Sub

    ''' <summary>
    ''' The exit button shows an open door while the pointer is over it and a closed one once it
    ''' leaves.
    ''' </summary>
    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub
    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
