Imports Newtonsoft.Json
Imports System.Threading.Tasks

''' <summary>
''' The areas catalogue over the SQL Server stand-in, and a payroll API call (the payroll
''' stand-in, stubs/Nomina, with its seed) to the payroll company picked in FrmEmpresasExtP.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class AreasYNominaTests

    ''' <summary>
    ''' xUnit hands the same fixture to every class in the "BaseDeDatos" collection, so rows one
    ''' test inserts can still be there for another; the tests keep apart by using different company
    ''' ids or by deleting what they read.
    ''' </summary>
    Private ReadOnly _bd As BaseDeDatosDePrueba

    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    ''' <summary>
    ''' Returns the NombreArea cells in the grid's display order, so an assertion on the array
    ''' checks the sort order as well as the contents. Cast is needed because DataGridView.Rows is a
    ''' non-generic collection.
    ''' </summary>
    Private Shared Function Areas(ByVal pForma As TalviVan.FrmAreas) As String()
        Return pForma.dgvCentroCostos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells("NombreArea").Value)).ToArray
    End Function

    ''' <summary>
    ''' The catalogue lists the selected company's areas and adds one whose number another
    ''' company already uses.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElCatalogoDeAreasAgregaYListaLasAreasDeLaEmpresa()
        _bd.Ejecutar("INSERT INTO Areas (IdEmpresaRegistrada, CodigoArea, NombreArea) VALUES (13, 1, 'PRODUCCION')")
        ' Company 14 already holds area number 2, so saving number 2 for company 13 below shows
        ' that area numbers only clash within one company.
        _bd.Ejecutar("INSERT INTO Areas (IdEmpresaRegistrada, CodigoArea, NombreArea) VALUES (14, 2, 'VENTAS')")
        ' The forms read the selected company from this shared global, so it must be set before
        ' the form is created and shown.
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 13

        ' Mensajes records the text of each message box shown while it lives, so the test can read
        ' the save confirmation from respuestas.Textos.
        Using respuestas As New Mensajes, frmAreas As New TalviVan.FrmAreas
            frmAreas.Show()
            ' Only company 13's area is listed; company 14's VENTAS is left out.
            Xunit.Assert.Equal({"PRODUCCION"}, Areas(frmAreas))

            frmAreas.tsbNuevo.PerformClick()
            frmAreas.txtNumeroCentroCostos.Text = "2"
            frmAreas.txtCentroCostos.Text = "ALMACEN"
            frmAreas.tsbgrabar.PerformClick()
            ' Exactly one message, the save confirmation, is expected. A warning about a repeated
            ' number would add a second entry.
            Xunit.Assert.Equal({"Registro Guardado correctamente"}, respuestas.Textos.ToArray)
            ' After the save the grid is reloaded and sorted by name, so ALMACEN comes before
            ' PRODUCCION.
            Xunit.Assert.Equal({"ALMACEN", "PRODUCCION"}, Areas(frmAreas))
        End Using
        ' Read after the form is disposed, this checks that the stored row, and not just the grid,
        ' holds number 2.
        Xunit.Assert.Equal(2, CInt(_bd.Consultar("SELECT CodigoArea FROM Areas WHERE IdEmpresaRegistrada = 13 AND NombreArea = 'ALMACEN'").Rows(0)(0)))
    End Sub

    ''' <summary>A timer that closes the error viewer, so a failing query ends the test.</summary>
    Private Shared Function CierraVisor() As System.Windows.Forms.Timer
        ' A Windows Forms timer ticks only while a message loop runs, such as the one a shown form
        ' or a modal dialog pumps. Disposing it at the end of the caller's Using block stops it.
        Dim visor As New System.Windows.Forms.Timer With {.Interval = 50}
        ' ToList copies the open-form list before any form is closed, because closing a form
        ' changes Application.OpenForms while it is being walked.
        AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
        visor.Start()
        Return visor
    End Function

    ''' <summary>The cost centre catalogue lists on open the selected company's cost centres.</summary>
    <Xunit.Fact>
    Public Sub ElCatalogoDeCentrosDeCostosListaLosDeLaEmpresa()
        _bd.Ejecutar("INSERT INTO CATALOGO_CENTRO_COSTOS (IdEmpresa, NumeroCentroCostos, Nombre) VALUES (23, 1, 'PLANTA')")
        _bd.Ejecutar("INSERT INTO CATALOGO_CENTRO_COSTOS (IdEmpresa, NumeroCentroCostos, Nombre) VALUES (24, 2, 'OFICINA')")
        ' The expected order ALMACEN, PLANTA is by name, not by number (3 before 1), and company
        ' 24's OFICINA is left out.
        _bd.Ejecutar("INSERT INTO CATALOGO_CENTRO_COSTOS (IdEmpresa, NumeroCentroCostos, Nombre) VALUES (23, 3, 'ALMACEN')")
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 23

        Using visor As System.Windows.Forms.Timer = CierraVisor(), frmCentros As New TalviVan.FrmCentroCostos
            frmCentros.Show()
            Xunit.Assert.Equal({"ALMACEN", "PLANTA"}, frmCentros.dgvCentroCostos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CStr(r.Cells("CentroCostos").Value)).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The holidays screen lists the calendar days (NombreIntervalo with "Calendario") as the menu
    ''' opens it (IniciarForma before it is shown): each day with what it commemorates.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LosDiasInhabilesDelCalendarioSeListan()
        ' Christmas is inserted first, but the expected listing starts with 1 January, so the
        ' screen sorts by day. The date text also goes into CodigoDelDiaInhabil and Descripcion.
        For Each oDia As String() In {New String() {"20241225", "NAVIDAD"}, New String() {"20240101", "AÑO NUEVO"}}
            _bd.Ejecutar("INSERT INTO DiasInhabiles (idEmpresa, CodigoDelDiaInhabil, NombreIntervalo, DiaInhabil, FechaAJG, Descripcion) VALUES (25, @Dia, 'FechasCalendario', @Dia, @Nombre, @Dia)",
                         "@Dia", oDia(0), "@Nombre", oDia(1))
        Next
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 25

        Using visor As System.Windows.Forms.Timer = CierraVisor(), frmDias As New TalviVan.FrmDiasInhabiles
            ' IniciarForma loads the grid without Show, as the menu calls it.
            frmDias.IniciarForma()
            Xunit.Assert.Equal({"20240101 AÑO NUEVO", "20241225 NAVIDAD"}, frmDias.dgvDiasInhabiles.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) r.Cells("DiaInhabil").Value & " " & r.Cells("FechaAJG").Value).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The save batch of the holidays screen stores the listed days, each with what it
    ''' commemorates and its UUID, and keeps them once the batch ends (mend of FrmDiasInhabiles.vb).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LosDiasInhabilesDelCalendarioSeGuardan()
        ' Removes calendar rows left by earlier tests, such as company 25's, so the row inserted
        ' next is the only calendar row when the form loads.
        _bd.Ejecutar("DELETE FROM DiasInhabiles WHERE NombreIntervalo LIKE '%Calendario%'")
        _bd.Ejecutar("INSERT INTO DiasInhabiles (idEmpresa, CodigoDelDiaInhabil, NombreIntervalo, DiaInhabil, FechaAJG, Descripcion, ClaveAuditoria, UUID) VALUES (26, '20240501', 'FechasCalendario', '20240501', 'DIA DEL TRABAJO', '20240501', '20240501', 'SI')")
        ' The batch's rows get a higher Indice than this maximum, so "Indice > @Ultimo" below
        ' selects only rows the batch wrote.
        Dim iUltimo As Integer = CInt(_bd.Consultar("SELECT MAX(Indice) FROM DiasInhabiles").Rows(0)(0))
        Try
            Using visor As System.Windows.Forms.Timer = CierraVisor(), frmDias As New TalviVan.FrmDiasInhabiles
                frmDias.IniciarForma()
                ' AFECTAR_DiasInhabiles returns SQL text, and the test runs it against the
                ' database itself.
                _bd.Ejecutar(frmDias.AFECTAR_DiasInhabiles())
            End Using
            ' Exactly one new row is expected, and it carries the commemoration and the UUID value
            ' "SI" from the original row.
            Xunit.Assert.Equal({"DIA DEL TRABAJO SI"}, _bd.Consultar("SELECT FechaAJG, UUID FROM DiasInhabiles WHERE Indice > @Ultimo", "@Ultimo", iUltimo).Rows.Cast(Of DataRow).Select(Function(r) r("FechaAJG") & " " & r("UUID")).ToArray)
        Finally
            ' Runs even when the assertion fails, so no calendar rows are left for later tests.
            _bd.Ejecutar("DELETE FROM DiasInhabiles WHERE NombreIntervalo LIKE '%Calendario%'")
        End Try
    End Sub

    ''' <summary>The PIN window lists the active employees, by code.</summary>
    <Xunit.Fact>
    Public Sub ElCambioDePINListaLosEmpleadosActivos()
        ' P3 is inactive ("N"). The expected result, P1 then P2, drops it and sorts by code even
        ' though P2 was inserted first.
        For Each oEmpleado As String() In {New String() {"P2", "S"}, New String() {"P3", "N"}, New String() {"P1", "S"}}
            _bd.Ejecutar("INSERT INTO Empleados (IdEmpresa, Codigo, Activo) VALUES (23, @Codigo, @Activo)", "@Codigo", oEmpleado(0), "@Activo", oEmpleado(1))
        Next

        Using visor As System.Windows.Forms.Timer = CierraVisor(), frmPIN As New TalviVan.FrmCambiarPINEmpleados
            frmPIN.Show()
            ' The grid's blank row for adding entries is skipped. Its Codigo cell is empty and
            ' would add an item to the array.
            Xunit.Assert.Equal({"P1", "P2"}, frmPIN.dgvEmpleadosTodos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("Codigo").Value)).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The response's detail field is itself JSON text holding a list of incidences. Single throws
    ''' unless that list has exactly one entry.
    ''' </summary>
    Private Shared Function Mensaje(ByVal pRespuesta As String) As String
        Dim respuesta As TalviVan.Model_Response_V1 = JsonConvert.DeserializeObject(Of TalviVan.Model_Response_V1)(pRespuesta)
        Return JsonConvert.DeserializeObject(Of List(Of TalviVan.Model_Response_Incidence))(respuesta.detail).Single.Message
    End Function

    ''' <summary>
    ''' Accepting a listed payroll company picks that company (mend of FrmEmpresasExtP.vb).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaEmpresaDeNominaListadaSeEligeAlAceptar()
        Dim empresas As New DataTable
        ' idEmpresa is typed Integer, so the DataView sort on it is numeric.
        empresas.Columns.Add("idEmpresa", GetType(Integer))
        For Each columna As String In {"InstanceID", "Name", "Aliass", "RFC", "StreetAddress", "Municipality", "ZipCode", "FederalEntity", "Suburb", "idBaseDatosTalviVan"}
            empresas.Columns.Add(columna)
        Next
        empresas.Rows.Add(3, "emp-3", "EMPRESA TRES", "TRES", "ETR240101AB1", "AV. 3", "CENTRO", "01000", "CDMX", "CENTRO", "13")
        empresas.Rows.Add(5, "emp-5", "EMPRESA CINCO", "CINCO", "ECI240101AB1", "AV. 5", "CENTRO", "01000", "CDMX", "CENTRO", "14")
        Dim dsEmpresas As New DataSet
        dsEmpresas.Tables.Add(empresas)
        ' Saved so the Finally can restore this shared setting to whatever it held before
        ' accepting the company.
        Dim sInstancia As String = VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID
        Try
            Using frmEmpresas As New TalviVan.FrmEmpresasExtP
                ' The list the form reads from the database, bound as MostrarDatosDeBaseDatos binds it.
                GetType(TalviVan.FrmEmpresasExtP).GetField("ds", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frmEmpresas, dsEmpresas)
                ' Keeps rows with idEmpresa above zero, sorted by idEmpresa, so row 0 is company
                ' 3.
                frmEmpresas.dgvEmpresas.DataSource = New DataView(empresas, "idEmpresa > 0", "idEmpresa", DataViewRowState.CurrentRows)
                frmEmpresas.Show()
                ' The current cell is in the third column of the first row. Accepting reads the
                ' company from the current row.
                frmEmpresas.dgvEmpresas.CurrentCell = frmEmpresas.dgvEmpresas.Rows(0).Cells(2)
                frmEmpresas.ToolStripButton2.PerformClick()
                Xunit.Assert.True(frmEmpresas.SeSelecciono)
                ' Company 3 is the first row of the sorted view.
                Xunit.Assert.Equal(3, frmEmpresas.EmpresaAIntegrar.idEmpresa)
            End Using
        Finally
            VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID = sInstancia
        End Try
    End Sub

    ''' <summary>
    ''' An incidence is created and then deleted, sent as FrmInterfazIncidencias sends it (its
    ''' date as "date" on create, as "datee" on delete), in the company picked in FrmEmpresasExtP.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaIncidenciaSeCreaYSeEliminaEnLaEmpresaDeNominaElegida()
        ' Port 0 lets the system pick a free port. The listener is stopped at once so the payroll
        ' host can bind that port.
        Dim escucha As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        escucha.Start()
        Dim puerto As Integer = CType(escucha.LocalEndpoint, Net.IPEndPoint).Port
        escucha.Stop()
        ' The seed file is found by walking up from the folder that holds the test assembly.
        Dim semilla As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(AreasYNominaTests).Assembly.Location), "../../../../../../stubs/Nomina/semilla.json")

        Dim api = VariablesDeIniciacion.modVariables.iniMANTExt
        Using nomina As New Hosts.Nomina(IO.File.ReadAllText(semilla))
            nomina.Iniciar(puerto)
            api.tokenAut = "token-local"
            api.Primary_key = "suscripcion-local"
            api.Base_address = "http://127.0.0.1:" & puerto & "/"
            ' Cleared so that any value it holds afterwards comes from the company picked below.
            api.InstanceID = Nothing

            Dim empresas As New DataTable
            For Each columna As String In {"idEmpresa", "InstanceID", "Name", "Aliass", "RFC", "StreetAddress", "Municipality", "ZipCode", "FederalEntity", "Suburb", "idBaseDatosTalviVan"}
                empresas.Columns.Add(columna)
            Next
            empresas.Rows.Add("1", "emp-1", "EMPRESA DEMO SA DE CV", "DEMO", "EDE240101AB1", "AV. CENTRAL 1", "CENTRO", "01000", "CDMX", "CENTRO", "13")
            Using frmEmpresas As New TalviVan.FrmEmpresasExtP
                frmEmpresas.dgvEmpresas.DataSource = empresas
                frmEmpresas.Show()
                ' ObtenerEmpresaAIntegrar is called directly on the only row, without the accept
                ' button.
                frmEmpresas.ObtenerEmpresaAIntegrar()
                Xunit.Assert.True(frmEmpresas.SeSelecciono)
            End Using

            ' The negative tempId marks an incidence that is only known locally.
            Dim incidencias As New List(Of TalviVan.Model_POST_Incidencia) From {
                New TalviVan.Model_POST_Incidencia With {.employeeID = "e-2", .incidentTypeID = "it-1", .datee = "2024-05-07 00:00:00.000", .value = "1", .tempId = "-7777"}}
            ' Off the forms' thread, as the program calls them (Task.Run and Wait).
            Dim sAlta As String = Task.Run(Function() TalviVan.FunNorrivo_IncidenciasAPI.CrearIncidenciaAsync(JsonConvert.SerializeObject(incidencias).Replace("datee", "date"),
                                                                                                            api.tokenAut, api.InstanceID, api.Base_address, api.Primary_key, "13")).Result
            ' The create call must answer with a single "Incidence-added" incidence.
            Xunit.Assert.Equal("Incidence-added", Mensaje(sAlta))
            Dim sBaja As String = Task.Run(Function() TalviVan.FunNorrivo_IncidenciasAPI.EliminarIncidencias(JsonConvert.SerializeObject(incidencias),
                                                                                                          api.tokenAut, api.InstanceID, api.Base_address, api.Primary_key, "13")).Result
            ' Delete sends the list unchanged, so its date goes out under the name "datee".
            Xunit.Assert.Equal("Incidence-deleted", Mensaje(sBaja))
        End Using
    End Sub

    ''' <summary>
    ''' Copying an employee's rest days opens the copy window with the other employees to copy
    ''' them to (mend of FrmDescansosRotativos.vb).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaCopiaDeDescansosOfreceLosDemasEmpleados()
        Dim ds As New DataSet
        ' Table 0 holds the rest days to copy: employee 1 on 5 March 2024.
        ds.Tables.Add().Columns.AddRange({New DataColumn("cds_IdEmpleado", GetType(Integer)), New DataColumn("cds_Fecha", GetType(Date))})
        ds.Tables(0).Rows.Add(1, New Date(2024, 3, 5))
        ' Table 1 lists employees 1 to 3, all in the GENERAL group.
        ds.Tables.Add().Columns.AddRange({New DataColumn("NombreGrupoEmpleado"), New DataColumn("ID", GetType(Integer)), New DataColumn("Nombre"), New DataColumn("AP"), New DataColumn("AM")})
        For iEmpleado As Integer = 1 To 3
            ds.Tables(1).Rows.Add("GENERAL", iEmpleado, "EMPLEADO " & iEmpleado, "", "")
        Next
        ' The array starts empty, so the assertion fails if the copy window never opens.
        Dim listados As Integer() = {}
        Using visor As System.Windows.Forms.Timer = CierraVisor(), reloj As New System.Windows.Forms.Timer With {.Interval = 50}, frmDescansos As New TalviVan.FrmDescansosRotativos
            ' Each tick records the ids listed in any open copy window and then closes that
            ' window.
            AddHandler reloj.Tick, Sub()
                                       For Each frmCopia As TalviVan.FrmDescansosRotativos_Copiar In System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmDescansosRotativos_Copiar).ToList
                                           listados = frmCopia.dgvEmpleados.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CInt(r.Cells("ID").Value)).ToArray
                                           frmCopia.Close()
                                       Next
                                   End Sub
            reloj.Start()
            ' The data set IniciarForma reads (its users and access dates are not in the schema).
            GetType(TalviVan.FrmDescansosRotativos).GetField("ds_cliente", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frmDescansos, ds)
            ' The employee grid is filled from ds_cliente before Show, so employee 1 is the
            ' current row when Copiar is clicked.
            frmDescansos.LlenarElGridDeEmpleados()
            frmDescansos.Show()
            frmDescansos.tsbCopiar.PerformClick()
        End Using
        ' Employee 1, whose rest days are being copied, is left out of the targets.
        Xunit.Assert.Equal({2, 3}, listados)
    End Sub

End Class
