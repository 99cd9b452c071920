' Lets the user browse mobile attendance records by employee and open the location and photo
' stored as evidence for a chosen record. On load it builds a two-table DataSet of employees from
' a local query plus a cloud employee list, loads the attendance records for the date pickers into
' dsTCC, fills the employee grid and drops employees with no cloud counterpart. Entering an
' employee cell filters dsTCC into the records grid. Double-clicking a record or pressing Select
' reads its evidence locally; when the local row lacks it, the evidence is fetched from the cloud
' web API and written into RegistrosTalviVan before being shown in a modal form. A separate
' toolbar action downloads and stores cloud evidence for every mapped record in a chosen date
' range.
Namespace TalviVan
Public Class FrmMovilVisorEvidencias
    Dim Funciones_TCC_V1 As TCC_FuncionesGenerales_V1
    Dim Funciones_TCC_V2 As TCC_FuncionesGenerales_V2
    Dim Funciones_EmpleadosNube As New Funciones_Empleados
    Dim Funciones_EvidenciasTCNube As Funciones_Evidencias
    Dim Consulta_sqlString As String
    Dim Tokencliente As String
    Dim IdCliente As Integer
    Dim dsEmpleados As DataSet
    ''' <summary>
    ''' Position of the local employee table inside dsEmpleados; DatagridviewEmpleadosConsulta sets
    ''' it to 0 and Poblar_DatagridViewEmpleados uses it as the grid source.
    ''' </summary>
    Dim IdxTablaEmpleados As Integer
    ''' <summary>
    ''' Position of the cloud employee copy inside dsEmpleados (1); ComparacionEmpleados_NubeTC
    ''' looks up IdEmpleado_TC in this table.
    ''' </summary>
    Dim IdxTablaRelacion As Integer
    ''' <summary>
    ''' Attendance records for the date range, filled by ConsultaTCMovilSQL;
    ''' RefrescarGridAsistencias filters its first table by employee ID and does nothing while it is
    ''' Nothing.
    ''' </summary>
    Dim dsTCC As DataSet
    Dim Consulta_SQLStringLMDs As String
    Dim Dt_Empresas As System.Data.DataTable
    Dim IdRegistro As Integer
    ''' <summary>
    ''' Latitud, Longitud and Fotografia hold the evidence of the last looked-up record; the lookup
    ''' methods fill them and LanzarEvidencia hands them to the viewer form.
    ''' </summary>
    Dim Latitud As Double
    Dim Longitud As Double
    Dim Fotografia() As Byte
    Dim dtEmpleados As DataTable
    Dim Dt_Systems As System.Data.DataTable
    Dim IdxTablaSystems As Integer
    Dim IdSystem As Integer
    ''' <summary>
    ''' True shows every local employee, False keeps only those found in the cloud list; it starts
    ''' False, so the first load is filtered, and tsbVerTodo toggles it.
    ''' </summary>
    Dim IsRowFull_Movil_Nube As Boolean
    ''' <summary>
    ''' Local RegistrosTalviVan row for IdRegistro, shared between the lookup methods and
    ''' igualarVariables_Evidencia, which reads its first row.
    ''' </summary>
    Dim dsEvidencia_DB As DataSet
    Dim Bol_termino As Boolean
    Dim Bol_sqlString As Boolean
    Dim Bol_redondeo As Boolean
    Dim Int_modo As Integer
    Dim Bol_pase_lista As Boolean
    Dim Bol_selec As Boolean
    ''' <summary>
    ''' Range picked in FechaDescargaTMovil and read by ConsultaTMobilNubeATCE, so the two must run
    ''' in that order.
    ''' </summary>
    Dim dtDescargaDesde As DateTime
    Dim dtDescargaHasta As DateTime
    Private Sub FrmMovilVisorEvidencias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IdCliente = Api_Resources.model_Cliente_Dto.id
        Tokencliente = Api_Resources.model_TCSerie_Dto.tokenCliente
        ' Without a client token the form cannot reach the cloud services, so it warns and closes
        ' before any query runs.
        If Tokencliente.Length > 0 Then
        Else
            MsgBox("Aplicación no asignada al equipo.", vbCritical, "TalviVan")
            Close()
            Return
        End If

        ' Both pickers start at today, so the first records query covers only the current day.
        dtpDesde.Value = Now
        dtpHasta.Value = Now
        ' Employees and the cloud list must be in dsEmpleados before the grid is bound, and the
        ' grid must be bound before the comparison removes rows from it; the records query only
        ' feeds later per-employee filtering.
        DatagridviewEmpleadosConsulta()
        ConsultaTCMovilSQL()
        Poblar_DatagridViewEmpleados()
        ComparacionEmpleados_NubeTC(IsRowFull_Movil_Nube)
    End Sub

    Private Sub DatagridviewEmpleadosConsulta()
        Dim j As Integer = 0
        Try
            ' The employee query text comes from the shared builder; the appended clause keeps
            ' rows with Selec=1 sorted by name.
            Consulta_SQLStringLMDs = SELECT_Extraccion("2", "VisorEvidencias" & gl_Ad.QueryEmpleados, "60",
ini_Ad.NombreDelSistemaChecador)
            Consulta_SQLStringLMDs += " AND Selec=1 ORDER BY NombreC "

            ' j hands out consecutive table positions, 0 for the local query result and 1 for the
            ' cloud copy, matching the order in which the tables are named below.
            IdxTablaEmpleados = j : j += 1
            ' The cloud list is fetched first so dtEmpleados is ready to append once dsEmpleados
            ' exists.
            CargarEmpleados_Nube()

            IdxTablaRelacion = j : j += 1
            dsEmpleados = Obtener_dsDeSQL(Consulta_SQLStringLMDs, "Empleados",
                                          "Registros", "EmpleadosCredenciales",
                                          ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

            dsEmpleados.Tables(0).TableName = "table-Empleados"
            ' A copy is added because a DataTable can belong to only one DataSet; dtEmpleados
            ' itself stays outside it and is reloaded on each call.
            dsEmpleados.Tables.Add(dtEmpleados.Copy())
            dsEmpleados.Tables(1).TableName = "table-Relacion"


        Catch ex As Exception
            ' Any failure in the cloud load or the query ends here, with the query text handed to
            ' the shared exception handler.
            LanzarFormaDeExcepciones(ex, Consulta_SQLStringLMDs)
        End Try

    End Sub


    Private Sub ConsultaTCMovilSQL()
        ' The stored query is chosen by name and run with parameters; most flag parameters are
        ' sent as the text of Boolean fields, "True" or "False".
        Consulta_SQLStringLMDs = SeleccionaQuery("SELECT_VisorDeEvidenciasMovil_TCM")
        Dim list = New List(Of SqlClient.SqlParameter)
        list.Add(New SqlClient.SqlParameter("@IdEmpresa", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@NombreEmpresa", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@NombreCliente", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@Servidor", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@BaseDeDatos", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@Selec", Bol_selec.ToString))
        list.Add(New SqlClient.SqlParameter("@Bol_pase_lista", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@IdUsuario", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@Login", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@NombreDeUsuario", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@Empleadotempo", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@Password", Bol_pase_lista.ToString))
        list.Add(New SqlClient.SqlParameter("@PersonalAuditoria", Bol_pase_lista.ToString))

        ' Formatting to yyyy-MM-dd and converting back drops the time, so a picker showing 15:42
        ' is sent as midnight of the same day.
        list.Add(New SqlClient.SqlParameter("@FechaDesde", Convert.ToDateTime(Format(dtpDesde.Value, "yyyy-MM-dd"))))
        list.Add(New SqlClient.SqlParameter("@FechaHasta", Convert.ToDateTime(Format(dtpHasta.Value, "yyyy-MM-dd"))))

        list.Add(New SqlClient.SqlParameter("@bolTermino", Bol_termino.ToString))
        list.Add(New SqlClient.SqlParameter("@BolDesbloqueo", Bol_sqlString.ToString))
        list.Add(New SqlClient.SqlParameter("@BolEnviarNube", Bol_redondeo.ToString))

        dsTCC = EjecutaConsulta(Consulta_SQLStringLMDs, list, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

    End Sub

    Public Sub RefrescarGridAsistencias()
        Dim dv As DataView

        If Not IsNothing(dsTCC) Then
            Dim ds As DataSet = New DataSet
            Dim dt As DataTable = New DataTable
            Dim dt2 As DataTable = New DataTable
            ' Several selected employees are merged into one table, while a single selection gets
            ' a sorted view; with none selected the grid keeps its previous source.
            If DataGridView_Empleados.SelectedRows.Count > 1 Then

                For Each dr As DataGridViewRow In DataGridView_Empleados.SelectedRows
                    ' Column 0 of the employee grid holds the ID used to filter dsTCC.
                    Dim idEmp As Integer = dr.Cells(0).Value
                    dt = dsTCC.Tables(0)
                    dt.DefaultView.RowFilter = "ID=" & idEmp
                    ' ToTable copies only rows passing the filter, so dt2 collects each employee's
                    ' rows in the order SelectedRows yields them, without the Fecha sort; for IDs
                    ' 5 and 8 it holds all rows of one employee followed by all rows of the other.
                    dt = dt.DefaultView.ToTable

                    dt2.Merge(dt)
                    dt2.AcceptChanges()
                Next

                ds.Tables.Add(dt2)

                dv = New DataView(ds.Tables(0))
                DataGridView_RegistrosAsistencias.DataSource = dv

                ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, DataGridView_RegistrosAsistencias, "VisorEvidencias")

            ElseIf DataGridView_Empleados.SelectedRows.Count = 1 Then
                ' The view keeps only rows of the current employee, sorted by Fecha, and hides
                ' deleted rows.
                dv = New DataView(dsTCC.Tables(0), "ID=" & DataGridView_Empleados.CurrentRow.Cells(0).Value, "Fecha", DataViewRowState.CurrentRows)
                DataGridView_RegistrosAsistencias.DataSource = dv
                ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, DataGridView_RegistrosAsistencias, "VisorEvidencias")
            End If
        End If
        ' Clearing the selection makes the evidence lookups return False until the user picks a
        ' record.
        If DataGridView_RegistrosAsistencias.RowCount > 0 Then
            DataGridView_RegistrosAsistencias.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Fetches the client's cloud employees with the session JWT into dtEmpleados, which
    ''' DatagridviewEmpleadosConsulta then copies into dsEmpleados.
    ''' </summary>
    Public Sub CargarEmpleados_Nube()

        dtEmpleados = Funciones_EmpleadosNube.
            ObtenerEmpleados(Api_Resources.jwtoken,
                             IdCliente,
                             Int_modo)
    End Sub

    Public Sub Poblar_DatagridViewEmpleados()
        ' Clearing the source first makes the grid rebind and rebuild its columns from the fresh
        ' table.
        DataGridView_Empleados.DataSource = Nothing
        DataGridView_Empleados.DataSource = dsEmpleados.Tables(IdxTablaEmpleados)

        If DataGridView_Empleados.Rows.Count > 0 Then
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, DataGridView_Empleados,
                         "VisorEvidenciasEmpleados")

        Else
            ' With no employees the form reports it and closes.
            MsgBox("No hay registros en el rango de fechas indicado.", vbCritical, "TalviVan")
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Reads the current record's location and photo straight from RegistrosTalviVan without the
    ''' cloud fallback; it expects the record row to exist.
    ''' </summary>
    Public Function ObtenerEvidencia() As Boolean
        If DataGridView_RegistrosAsistencias.SelectedRows.Count = 0 Then
            Return False
        End If

        IdRegistro = DataGridView_RegistrosAsistencias.Item("IdRegistro", DataGridView_RegistrosAsistencias.CurrentRow.Index).Value

        Dim dt = Obtener_dsDeSQL("SELECT * FROM RegistrosTalviVan WHERE IdRegistro = " & IdRegistro & ";",
                            "RegistrosTalviVan", "Registros", "EmpleadosCredenciales", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        Latitud = dt.Tables(0).Rows(0)("Latitud")
        Longitud = dt.Tables(0).Rows(0)("Longitud")
        Fotografia = dt.Tables(0).Rows(0)("Fotografia")

        Return True
    End Function

    ''' <summary>
    ''' Used by double-click and Select: returns True only once Latitud, Longitud and Fotografia are
    ''' filled for the current record, from the local row or through ExtraerEvidencia_Nube.
    ''' </summary>
    Public Function ObtenerEvidencia_RelacionTCNube() As Boolean
        If DataGridView_RegistrosAsistencias.SelectedRows.Count = 0 Then
            Return False
        End If

        IdRegistro = DataGridView_RegistrosAsistencias.Item("IdRegistro",
                              DataGridView_RegistrosAsistencias.CurrentRow.Index).Value

        dsEvidencia_DB = Nothing
        dsEvidencia_DB = ObtenerEvidencia_TalviVan()

        ' A matching local row with its location and photo filled counts as evidence present. The
        ' cloud is asked otherwise.
        If dsEvidencia_DB.Tables(0).Rows.Count > 0 AndAlso
            Not IsDBNull(dsEvidencia_DB.Tables(0).Rows(0)("Latitud")) AndAlso
            Not IsDBNull(dsEvidencia_DB.Tables(0).Rows(0)("Longitud")) AndAlso
            Not IsDBNull(dsEvidencia_DB.Tables(0).Rows(0)("Fotografia")) Then
            igualarVariables_Evidencia()
        Else
            If ExtraerEvidencia_Nube() = False Then
                Return False
            End If
        End If

        Return True

    End Function


    ''' <summary>
    ''' The function name doubles as the result variable: it starts True and any failed step sets it
    ''' False, so the cursor reset and the message below run on every path.
    ''' </summary>
    Public Function ExtraerEvidencia_Nube() As Boolean
        ExtraerEvidencia_Nube = True
        Me.Cursor = Cursors.WaitCursor
        Dim IdRelacionTCNube As Integer
        Dim TCM_Evidencia As C_TCMEvidencia

        'Solicitud WebApi
        Dim dsIdRelTCube As DataSet =
                    Obtener_dsDeSQL("SELECT TOP 1 * FROM MovilRegistrosEvidencia WHERE IdReg_TC = " + IdRegistro.ToString() + ";",
                              "MovilRegistrosEvidencia",
                                "Registros", "EmpleadosCredenciales",
                     ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' MovilRegistrosEvidencia maps the local record (IdReg_TC) to its cloud record
        ' (IdReg_TCM); without a mapping row there is nothing to ask the cloud for.
        If dsIdRelTCube.Tables(0).Rows.Count > 0 Then
            IdRelacionTCNube = dsIdRelTCube.Tables(0).Rows(0)("IdReg_TCM")
            '==========
            '01 Solicitud peticion WebApi y espera de datos
            '==========

            TCM_Evidencia = Funciones_EvidenciasTCNube.
                        ObtenerEvidencia(Api_Resources.jwtoken,
                        IdRelacionTCNube)
            ' A Nothing reply from the web API means the cloud returned no evidence for this ID.
            If TCM_Evidencia Is Nothing Then
                ExtraerEvidencia_Nube = False
            Else

                '==========
                '02 Escritura de infortmación en la DB LMDs
                '==========
                RegistrarEvidencia_TalviVan(TCM_Evidencia.Longitud,
                                            TCM_Evidencia.Latitud,
                                            IdRegistro,
                                            TCM_Evidencia.Fotografia,
                                                TCM_Evidencia.IdUbicacion,
                                                TCM_Evidencia.NombreUbicacion)

                '=== vuelve a consultar la evidencia y la iguala con el registro en modo Pendiente
                dsEvidencia_DB = Nothing
                ' Rereading the row after the write makes the shown values come from the database
                ' rather than straight from the API object.
                dsEvidencia_DB = ObtenerEvidencia_TalviVan()

                If dsEvidencia_DB.Tables(0).Rows.Count > 0 Then
                    igualarVariables_Evidencia()
                Else
                    ExtraerEvidencia_Nube = False
                End If
            End If


        Else
            ExtraerEvidencia_Nube = False
        End If
        Me.Cursor = Cursors.Default
        If Not ExtraerEvidencia_Nube Then
            ' When no mapping row exists, IdRelacionTCNube is still 0, so the message shows 0.
            MsgBox("Evidencia no encontrada (IdReg_TCM:" & IdRelacionTCNube, vbCritical, "TalviVan")
        End If
        Return ExtraerEvidencia_Nube
    End Function


    ''' <summary>
    ''' Copies the first row of dsEvidencia_DB into the shared evidence fields; callers check the
    ''' row count before calling.
    ''' </summary>
    Public Sub igualarVariables_Evidencia()

        Latitud = dsEvidencia_DB.Tables(0).Rows(0)("Latitud")
        Longitud = dsEvidencia_DB.Tables(0).Rows(0)("Longitud")
        Fotografia = dsEvidencia_DB.Tables(0).Rows(0)("Fotografia")

    End Sub

    ''' <summary>
    ''' Fetches the full RegistrosTalviVan row for the current IdRegistro; the first table of the
    ''' returned DataSet holds it.
    ''' </summary>
    Public Function ObtenerEvidencia_TalviVan() As DataSet

        Return Obtener_dsDeSQL(
            "SELECT * FROM RegistrosTalviVan WHERE IdRegistro = " +
            IdRegistro.ToString() + ";", "RegistrosTalviVan",
            "Registros", "EmpleadosCredenciales",
            ini_Ad.NombreDelSistemaChecador,
            ini_Ad.BaseDatosInstanciaTalviVan, True)

    End Function

    Public Sub RegistrarEvidencia_TalviVan(ByVal longitud_s As Decimal,
              ByVal latitud_s As Decimal, ByVal idRegistro_s As Integer, ByVal fotografia_s() As Byte,
    Optional ByVal idUbicacion As Integer = 0, Optional nombreUbicacion As String = "")

        ' The batch commits, opens a transaction, declares the coordinates and record ID as T-SQL
        ' variables and updates only that record, resetting SincronizarImagenUp to 0.
        Consulta_SQLStringLMDs = "  "
        Consulta_SQLStringLMDs += " COMMIT TRANSACTION; "
        Consulta_SQLStringLMDs += " BEGIN TRANSACTION; "
        Consulta_SQLStringLMDs += " DECLARE @Longitud DECIMAL(18, 10) = " & longitud_s
        Consulta_SQLStringLMDs += ", @Latitud DECIMAL(18, 10) = " & latitud_s
        Consulta_SQLStringLMDs += ", @IdRegistro INT = " & idRegistro_s
        Consulta_SQLStringLMDs += "; UPDATE RegistrosTalviVan SET Longitud = @Longitud, Latitud = @Latitud, SincronizarImagenUp = 0"
        Consulta_SQLStringLMDs += ", IdUbicacion = " & idUbicacion
        ' Doubling single quotes keeps the name one literal, so Bodega 'A' is written as 'Bodega
        ' ''A'''.
        Consulta_SQLStringLMDs += ", NombreUbicacion = '" & Replace(nombreUbicacion, "'", "''") & "'"
        Consulta_SQLStringLMDs += " WHERE IdRegistro = @IdRegistro; "


        Ejecutar_AfectacionDevuelveString_Evidencias(Consulta_SQLStringLMDs,
                fotografia_s, ini_Ad.NombreDelSistemaChecador,
                    ini_Ad.BaseDatosInstanciaTalviVan, "@imagen")

    End Sub

    Public Sub LanzarEvidencia()
        ' DoEvents lets pending paint messages run before the modal viewer blocks this form.
        My.Application.DoEvents()
        Dim EvidenciaEmergente = New FrmMovilEvidenciaSeleccionada

        EvidenciaEmergente.lat = Latitud
        EvidenciaEmergente.lng = Longitud
        EvidenciaEmergente.imgByte = Fotografia
        EvidenciaEmergente.imgByte = Fotografia

        EvidenciaEmergente.ShowDialog()
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
        EvidenciaEmergente.Dispose()
    End Sub


    ''' <summary>
    ''' Removes from the employee grid every row whose IdEmpleado is absent from IdEmpleado_TC in
    ''' the cloud table, unless mostrarTodo is True.
    ''' </summary>
    Public Sub ComparacionEmpleados_NubeTC(ByRef mostrarTodo As Boolean)
        Dim idEmpleadoTCC As Integer
        Dim idEmpleadoNube As Integer
        Dim banderaEmpleadoEncontrado As Boolean
        Dim indiceEncontrado As Integer = 0

        ' Removing a row mid-enumeration would break the For Each, so each removal ends the pass
        ' and the While starts another; it stops when one pass counts every row as kept. With
        ' three rows where only the second lacks a cloud match, pass one counts 1 and removes it,
        ' 1 differs from 2 so pass two runs and counts 2. With mostrarTodo True it ends after one
        ' pass, and with no rows it never runs.
        While (indiceEncontrado <> DataGridView_Empleados.Rows.Count)

            indiceEncontrado = 0
            For Each r As DataGridViewRow In DataGridView_Empleados.Rows
                banderaEmpleadoEncontrado = False
                idEmpleadoTCC = r.Cells("IdEmpleado").Value

                For Each rNube As DataRow In dsEmpleados.Tables(IdxTablaRelacion).Rows
                    idEmpleadoNube = rNube("IdEmpleado_TC")
                    If idEmpleadoTCC = idEmpleadoNube Then
                        banderaEmpleadoEncontrado = True
                        Exit For
                    End If
                Next

                If banderaEmpleadoEncontrado = False And mostrarTodo = False Then
                    DataGridView_Empleados.Rows.Remove(r)
                    Exit For
                Else
                    indiceEncontrado += 1
                End If
            Next
        End While

    End Sub



    ''' <summary>
    ''' Entering any cell of an employee row refreshes the records grid for the current selection.
    ''' </summary>
    Private Sub DataGridView_Empleados_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_Empleados.CellEnter
        RefrescarGridAsistencias()
    End Sub


    Private Sub DataGridView_RegistrosAsistencias_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_RegistrosAsistencias.CellDoubleClick
        If ObtenerEvidencia_RelacionTCNube = True Then
            LanzarEvidencia()
        End If
    End Sub


    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()

    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        ' Se crea un objeto ruta para obtener el link del manual y los videos
        Dim tempoAyuda As New RutasTempoAyuda
        tempoAyuda.ruta_tempoayuda("VisorEvidencias", "TalviVanMovilTA")

    End Sub

    Private Sub Button_buscar_Click(sender As Object, e As EventArgs) Handles Button_buscar.Click
        ' Reversed dates are reset to today and queried anyway, so the grid shows today's records
        ' rather than stale ones.
        If Convert.ToDateTime(dtpDesde.Text) > Convert.ToDateTime(dtpHasta.Text) Then
            MsgBox("No has sido correcta la selección de la fecha.", vbCritical, "TalviVan")
            dtpDesde.Value = Now
            dtpHasta.Value = Now
            ConsultaTCMovilSQL()
        Else
            ConsultaTCMovilSQL()
        End If

        RefrescarGridAsistencias()
    End Sub

    Private Sub ToolStripButton_Seleccionar_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Seleccionar.Click
        If (ObtenerEvidencia_RelacionTCNube() = True) Then
            LanzarEvidencia()
        End If
    End Sub

    ''' <summary>
    ''' Toggles between all employees and only those with a cloud match. Both branches reload
    ''' dsEmpleados and rebind the grid because an earlier filter removed rows from it; the flag is
    ''' set before the comparison, and the button text names the mode now shown.
    ''' </summary>
    Private Sub tsbVerTodo_Click(sender As Object, e As EventArgs) Handles tsbVerTodo.Click
        Dim todoSeleccSt As String = "Todo seleccionado"
        Dim empleadoSeleccSt As String = "Empleados con registros"
        Dim tsbString As String

        If IsRowFull_Movil_Nube = False Then
            tsbString = todoSeleccSt
            DatagridviewEmpleadosConsulta()
            Poblar_DatagridViewEmpleados()
            IsRowFull_Movil_Nube = True
            ComparacionEmpleados_NubeTC(IsRowFull_Movil_Nube)
            DataGridView_Empleados.Update()
            DataGridView_Empleados.Refresh()
            tsbVerTodo.Text = tsbString
        Else
            tsbString = empleadoSeleccSt
            DatagridviewEmpleadosConsulta()
            Poblar_DatagridViewEmpleados()
            IsRowFull_Movil_Nube = False
            ComparacionEmpleados_NubeTC(IsRowFull_Movil_Nube)
            DataGridView_Empleados.Update()
            DataGridView_Empleados.Refresh()
            tsbVerTodo.Text = tsbString
        End If

    End Sub

    ''' <summary>
    ''' A cancelled date dialog does nothing; otherwise one message reports whether
    ''' ConsultaTMobilNubeATCE stored any evidence, and each branch leaves the method.
    ''' </summary>
    Private Sub tsbDescargarEvidencias_Click(sender As Object, e As EventArgs) Handles tsbDescargarEvidencias.Click
        If FechaDescargaTMovil() Then
            If ConsultaTMobilNubeATCE() Then
                MessageBox.Show("Registros descargados", "TalviVan", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                MessageBox.Show("No se encontrarón registros", "TalviVan", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        MessageBox.Show("Fallo conexión", "TalviVan", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Exit Sub
    End Sub

    ''' <summary>
    ''' The range picker opens with both ends at now; only OK stores the range in dtDescargaDesde
    ''' and dtDescargaHasta.
    ''' </summary>
    Private Function FechaDescargaTMovil() As Boolean
        Dim frmfecha As New FrmRangoDeFechas
        frmfecha.IniciarForma(Now, Now)

        frmfecha.ShowDialog()

        If frmfecha.DialogResult = DialogResult.OK Then
            dtDescargaDesde = frmfecha.dtpDesde.Value
            dtDescargaHasta = frmfecha.dtpHasta.Value
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Selects mapping rows whose GPS time falls in the chosen range for the selected company,
    ''' fetches each record's evidence from the cloud and writes it into the local record named by
    ''' IdReg_TC.
    ''' </summary>
    Private Function ConsultaTMobilNubeATCE() As Boolean
        Dim ds As DataSet

        ds = Obtener_dsDeSQL("SELECT * FROM MovilRegistrosEvidencia" +
                                  " WHERE FechaYHoraGPS >= '" + ConvierteHacia_aaaa_mm_dd_HHmmss(dtDescargaDesde.ToString) + "' AND " +
                                            " FechaYHoraGPS <= '" + ConvierteHacia_aaaa_mm_dd_HHmmss(dtDescargaHasta.ToString) + "' AND " +
                                            " IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada,
                         "MovilRegistrosEvidencia",
                     "Registros", "EmpleadosCredenciales",
                     ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr In ds.Tables(0).Rows
                Dim IdMovil As Integer = dr("IdReg_TCM")
                '==========
                '01 Solicitud peticion WebApi y espera de datos
                '==========

                Dim TCM_Evidencia = Funciones_EvidenciasTCNube.
                        ObtenerEvidencia(Api_Resources.jwtoken,
                        IdMovil)
                ' The first missing cloud reply stops the loop with False; rows handled before it
                ' stay written, so the caller's not-found message also covers this case.
                If TCM_Evidencia Is Nothing Then
                    Return False
                End If
                '==========
                '02 Escritura de infortmación en la DB LMDs
                '==========
                RegistrarEvidencia_TalviVan(TCM_Evidencia.Longitud,
                                        TCM_Evidencia.Latitud,
                                        CInt(dr("IdReg_TC")),
                                        TCM_Evidencia.Fotografia,
                                            TCM_Evidencia.IdUbicacion,
                                            TCM_Evidencia.NombreUbicacion)

            Next

        Else
            ' No mapping rows in the range also returns False.
            Return False
        End If

        Return True
    End Function

End Class
End Namespace
