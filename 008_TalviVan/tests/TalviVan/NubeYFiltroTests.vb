''' <summary>
''' 008's own cloud calls through the routes urlPaths takes from its settings and from LibreriaTC,
''' against the cloud stand-in (stubs/Hosts, Hosts.Nube) on the ports of 008's S1 and S2 settings; and the
''' employee filter of the employee integration screen, with and without a restriction.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class NubeYFiltroTests

    ''' <summary>
    ''' Shared database fixture of the "BaseDeDatos" xUnit collection. Tests in one collection share
    ''' this instance and do not run in parallel. Tables a test creates with it are created on that
    ''' shared database.
    ''' </summary>
    Private ReadOnly _bd As BaseDeDatosDePrueba

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and passes in the collection's
    ''' fixture, so _bd is the only state carried from one test to the next through this class.
    ''' </summary>
    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    <Xunit.Fact>
    Public Sub LasTerminalesSeListanDesdeLaNube()
        ' The seed holds two terminals that belong to different clients, 1 and 2. The test expects
        ' both back, so ObtenerTerminales with this token is expected to return every seeded
        ' terminal with no filter by client.
        Using nube As New Hosts.Nube("{""terminales"": [{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1}, {""Id"": 20, ""SerieTerminal"": ""T20"", ""ClienteId"": 2}]}"),
              respuestas As New Mensajes
            ' The port is taken from the URL that urlPaths.SetUrl_Bases builds from settings. The
            ' host therefore listens wherever the settings point, and it must be started before
            ' the API call below.
            nube.Iniciar(New Uri(New TalviVan.urlPaths().SetUrl_Bases()).Port)
            Dim api As New TalviVan.TCC_FuncionesGenerales_V2
            ' ObtenerTerminales returns a task. Reading Result blocks the test thread until it
            ' completes, then the Boolean success flag is asserted.
            Xunit.Assert.True(api.ObtenerTerminales("token").Result)
            ' The series come back in seed order, so a reordering or a filter in the call would
            ' change this array.
            Xunit.Assert.Equal({"T10", "T20"}, api.l_Terminales.Select(Function(t) t.SerieTerminal).ToArray)
            ' No message may have been recorded while respuestas was alive. A failed call that
            ' showed a message would add its text here.
            Xunit.Assert.Empty(respuestas.Textos)
        End Using
    End Sub

    ''' <summary>
    ''' The cloud terminals screen, as the menus open it, lists the terminals of the session's client,
    ''' which LibreriaTC asks for on port 82 by the series' client token. The menus' terminal type is
    ''' hidden (String.Empty here).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaAdministracionDeTerminalesEnLaNubeListaLasDelCliente()
        ' Client 1 owns series NS-1, the user and terminals T10 and T11. T20 belongs to client 2
        ' and must not appear in the grid.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1"", ""NumeroSerieTc"": ""NS-1""}, {""Id"": 2, ""TokenCliente"": ""tok-2"", ""NumeroSerieTc"": ""NS-2""}]," &
                                    """series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}], ""usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """terminales"": [{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1}, {""Id"": 20, ""SerieTerminal"": ""T20"", ""ClienteId"": 2}, {""Id"": 11, ""SerieTerminal"": ""T11"", ""ClienteId"": 1}]}"),
              frm As New TalviVan.FrmNubeAdmonTerminales
            ' The session must exist before the extra port is opened. IniciarSesionDeSerie starts
            ' the host on the urlBase and url_SadCli ports and fills the shared client and series
            ' models that the screen reads.
            IniciarSesionDeSerie(nube)
            ' The same host instance is started again on one more port. Iniciar can therefore be
            ' called more than once on one instance.
            nube.Iniciar(82)
            Try
                ' The form is initialised before Show, so the grid is filled by the time Show
                ' returns and the assertion runs.
                frm.IniciarForma(String.Empty)
                frm.Show()
            Finally
                ' Api_Resources holds the session models as shared state. Resetting them in
                ' Finally keeps a failing test from leaking this client and series into later
                ' tests.
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' Each row's SerieTerminal cell is read in grid order. For this seed the expected
            ' order is T10 then T11, and T20 is left out.
            Xunit.Assert.Equal({"T10", "T11"}, frm.dgvTerminales.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) r.Cells("SerieTerminal").Value).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The mobile terminal picker, refreshed, lists the client's enrolled mobile terminals (type 2)
    ''' and hides the one already stored locally (Terminales_Checadores, which the schema lacks).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaSeleccionDeTerminalesMovilesListaLasDelClienteSinLasLocales()
        ' There are three enrolled terminals of client 1. T10 and T11 are type 2, and T12 is type
        ' 1, so the type rule drops T12. T11 is then hidden because the local table created below
        ' holds it, which leaves only T10.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1"", ""TokenCliente"": ""tok-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}], ""terminales"": [" &
                                    "{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 2, ""NumeroTerminal"": 1}," &
                                    "{""Id"": 11, ""SerieTerminal"": ""T11"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 2, ""NumeroTerminal"": 2}," &
                                    "{""Id"": 12, ""SerieTerminal"": ""T12"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 1, ""NumeroTerminal"": 3}]}"),
              frm As New TalviVan.FrmMovilSeleccionTerminales, visor As New System.Windows.Forms.Timer With {.Interval = 50}
            ' A failed local query shows the error viewer, which is closed.
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            ' A WinForms timer ticks on the UI thread's message loop. A modal error viewer runs
            ' its own loop, so the tick still fires and closes it, and the blocked call can
            ' return.
            visor.Start()
            ' The local table is created here because the picker compares against its
            ' NumeroSerieID column. Without it the local query fails and nothing is hidden.
            _bd.Ejecutar("CREATE TABLE Terminales_Checadores (NumeroSerieID VARCHAR(50) NULL)")
            ' The stored serial is the one the picker must hide.
            _bd.Ejecutar("INSERT INTO Terminales_Checadores (NumeroSerieID) VALUES ('T11')")
            ' The session is set up after the local table exists and before the form is shown.
            IniciarSesionDeSerie(nube)
            Try
                frm.Show()
                ' The refresh button is clicked so the picker reloads from the cloud and applies
                ' the local filter.
                frm.tsbActualizarLista.PerformClick()
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' Rows that are hidden stay in the grid, so only the rows with Visible set are
            ' collected.
            Xunit.Assert.Equal({"T10"}, frm.DataGridView_Terminales_Inactivas.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) r.Cells("SerieTerminal").Value).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The stand-in on 008's S1 and S2 ports, and the session token taken by hand from the seed
    ''' user (the cloud sign-in's own credentials are hidden), as tries do.
    ''' </summary>
    Private Shared Function IniciarSesion(ByVal pNube As Hosts.Nube) As String
        ' urlPaths supplies both base URLs from settings. Only their ports are used.
        Dim rutas As New TalviVan.urlPaths
        ' Both ports are opened on one host, so sign-in and client calls reach the same seeded
        ' data.
        pNube.Iniciar(New Uri(rutas.urlBase).Port, New Uri(rutas.url_SadCli).Port)
        ' The token is stored in the shared Api_Resources.jwtoken as well as returned, for code
        ' that reads it from there instead of taking a parameter.
        TalviVan.Api_Resources.jwtoken = New TalviVan.TCC_FuncionesGenerales_V1().LogInToken(New TalviVan.C_AppLogin With {.email = "admin@uno.mx", .password = "clave"})
        Return TalviVan.Api_Resources.jwtoken
    End Function

    <Xunit.Fact>
    Public Sub ElAccesoMovilEsElDeLaSerieDelClienteQueSeInicio()
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}, {""Id"": 2, ""TokenCliente"": ""tok-2""}]," &
                                    """series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1"", ""TokenCliente"": ""tok-1""}, {""Id"": 8, ""ClienteId"": 2, ""NumeroSerie"": ""NS-2"", ""TokenCliente"": ""tok-2""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """accMoviles"": [{""Id"": 3, ""IdCliente"": 2, ""SerieId"": 7, ""Total"": 9}, {""Id"": 4, ""IdCliente"": 1, ""SerieId"": 7, ""Total"": 5, ""Asignados"": 2}]}")
            ' The session token is taken without setting the shared client and series models. The
            ' calls below pass ids explicitly.
            Dim token As String = IniciarSesion(nube)
            ' As the cloud sign-in reads the client and its series, and the mobile screens then ask.
            Dim clientes As New TalviVan.TCC_FuncionesGenerales_V2
            ' This call fills model_Cliente_Dto and model_TCSerie_Dto on this instance for series
            ' NS-1, and returns False if the lookup fails.
            Xunit.Assert.True(clientes.ObtenerModelos_GeneralClienteTC(token, "NS-1"))
            ' Series NS-1 carries client 1's token. The series of client 2 (NS-2, tok-2) must not
            ' be the one picked.
            Xunit.Assert.Equal("tok-1", clientes.model_TCSerie_Dto.tokenCliente)
            ' The client id and series id come from the models just loaded. The mobile access is
            ' asked by both values.
            Dim acceso As TalviVan.AccMovilDto = New TalviVan.Funciones_AccMovil().ObtenerAccMovil_TalviVan(token, clientes.model_Cliente_Dto.id, clientes.model_TCSerie_Dto.id)
            ' Both access rows point at series 7. Id 3 belongs to client 2 and id 4 to client 1,
            ' so getting id 4 shows that client and series must both match. Its total of 5 and
            ' assigned count of 2 come through unchanged.
            Xunit.Assert.Equal({4, 5, 2}, {acceso.id, acceso.total, acceso.asignados})
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LasAsistenciasSeTraenYSeBorranPorTerminalYFechas()
        ' Terminal 10 has three punches over two days: ids 1 and 2 on the first day, and id 3 on
        ' the next. Terminal 11 has one punch, id 4, on the second day.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """terminales"": [{""Id"": 10, ""ClienteId"": 1}, {""Id"": 11, ""ClienteId"": 1}]," &
                                    """asistencias"": [{""Id"": 1, ""PIN"": 7, ""FechaRegistro"": ""2024-05-02 08:00:00"", ""IdTerminal"": 10}, {""Id"": 2, ""PIN"": 8, ""FechaRegistro"": ""2024-05-02 18:00:00"", ""IdTerminal"": 10}," &
                                    "{""Id"": 3, ""PIN"": 7, ""FechaRegistro"": ""2024-05-03 08:00:00"", ""IdTerminal"": 10}, {""Id"": 4, ""PIN"": 9, ""FechaRegistro"": ""2024-05-03 09:00:00"", ""IdTerminal"": 11}]}")
            ' Only a token is needed here. These calls take the terminal id directly, so the
            ' shared session models are not set.
            Dim token As String = IniciarSesion(nube)
            Dim asistencias As New TalviVan.Funciones_Asistencias
            ' The helper runs each query through SinMensajes, so a message box shown on failure
            ' fails the test instead of hanging it. It then returns just the punch ids.
            Dim traer = Function(pTerminal As Integer, pDesde As String, pHasta As String)
                            Dim ids As Integer() = Nothing
                            ' ids is assigned inside the closure on a pool thread. It is read only
                            ' after SinMensajes has waited for that work, so the value is
                            ' complete.
                            SinMensajes(Sub() ids = asistencias.ObtenerAsistencias_TalviVan(token, pTerminal, pDesde, pHasta).Select(Function(a) a.id).ToArray)
                            Return ids
                        End Function
            ' With the same date as start and end, both punches of that day are returned, the
            ' morning one and the evening one. The end date therefore covers the whole day, and
            ' the next day's id 3 is left out.
            Xunit.Assert.Equal({1, 2}, traer(10, "2024-05-02", "2024-05-02"))
            ' Over two days only terminal 11's punch comes back, so the query is filtered by
            ' terminal as well as by dates.
            Xunit.Assert.Equal({4}, traer(11, "2024-05-02", "2024-05-03"))
            ' EliminarAsistencia deletes by punch id and reports success as True.
            Xunit.Assert.True(asistencias.EliminarAsistencia(token, 1))
            ' A range wide enough to hold every terminal 10 punch now returns 2 and 3 only, which
            ' shows id 1 is gone from the cloud.
            Xunit.Assert.Equal({2, 3}, traer(10, "2024-05-01", "2024-05-03"))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaPantallaDeAccesoMovilMuestraLosAccesosDisponiblesYElTotalDeSuSerie()
        ' Series 7 of client 1 has 25 accesses, 18 of them assigned, so 7 are available.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}], ""accMoviles"": [{""Id"": 4, ""IdCliente"": 1, ""SerieId"": 7, ""Total"": 25, ""Asignados"": 18}]}"),
              respuestas As New Mensajes, frm As New TalviVan.FrmMovilAccesoMovil
            ' The session as the cloud sign-in leaves it; a missing access shows a message, answered and kept.
            IniciarSesionDeSerie(nube)
            Try
                ' The update method is called directly without showing the form. It reads the
                ' client and series from the shared models set just above.
                frm.Actualizar_AccesosDisponibles_Api()
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' Available (total minus assigned), a hidden separator, then the total.
            Xunit.Assert.Matches("^7.*25$", frm.Label_DisponiblesTotales.Text)
            ' No message may be recorded. A missing access would have shown one.
            Xunit.Assert.Empty(respuestas.Textos)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaPantallaDeAccesoMovilTraeLosEmpleadosConAccesoMovil()
        ' Both employees belong to client 1 and series 7, but only pin 101 has AccesoMovil set.
        ' Only that pin is expected in the integrated table.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}], ""usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """accMoviles"": [{""Id"": 4, ""IdCliente"": 1, ""SerieId"": 7, ""Total"": 25, ""Asignados"": 18}], ""empleados"": [{""Id"": 1, ""IdCliente"": 1, ""SerieId"": 7, ""Pin"": 101, ""AccesoMovil"": true}, {""Id"": 2, ""IdCliente"": 1, ""SerieId"": 7, ""Pin"": 102, ""AccesoMovil"": false}]}"),
              visor As New System.Windows.Forms.Timer With {.Interval = 50}, frm As New TalviVan.FrmMovilAccesoMovil
            ' The screen's own queries are named in no file: its error viewer is closed.
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            ' The timer closes the error viewers opened by the screen's local queries, so the
            ' calls below are not left waiting on a modal window.
            visor.Start()
            IniciarSesionDeSerie(nube)
            Try
                ' The three calls are made in this order: the client data first, then the
                ' available accesses, then the data set refresh that fills the employee tables.
                frm.ObtenerDatosCliente()
                frm.Actualizar_AccesosDisponibles_Api()
                frm.RefrescaDataSet()
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' dt_EmpleadosIntegrados is a private instance field, so NonPublic or Instance are
            ' needed to find it. If the field were renamed, GetField would return Nothing and this
            ' line would throw.
            Dim integrados As DataTable = GetType(TalviVan.FrmMovilAccesoMovil).GetField("dt_EmpleadosIntegrados", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            ' Only the employee with mobile access is expected. Pin 102, whose AccesoMovil is
            ' false, must not be in the table.
            Xunit.Assert.Equal({101}, integrados.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("pin"))).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The session as the cloud sign-in leaves it (token, client and series), taken down by the caller.
    ''' </summary>
    Private Shared Function IniciarSesionDeSerie(ByVal pNube As Hosts.Nube) As String
        ' A V2 functions instance is used only to load the client and series models, which are
        ' then copied to the shared resources.
        Dim sesion As New TalviVan.TCC_FuncionesGenerales_V2
        Dim token As String = IniciarSesion(pNube)
        ' The helper fails the test at once if series NS-1 cannot be loaded. For that reason every
        ' seed used with it includes NS-1.
        Xunit.Assert.True(sesion.ObtenerModelos_GeneralClienteTC(token, "NS-1"))
        ' The models are copied into Api_Resources, which the screens read. Each caller clears
        ' them in its own Finally.
        TalviVan.Api_Resources.model_Cliente_Dto = sesion.model_Cliente_Dto
        TalviVan.Api_Resources.model_TCSerie_Dto = sesion.model_TCSerie_Dto
        ' The token is returned for callers that also make direct API calls.
        Return token
    End Function

    ''' <summary>
    ''' A screen's job off the test's thread: 008 shows a failed cloud call in a message box on a pool
    ''' thread, which is closed, and the test fails.
    ''' </summary>
    Private Shared Sub SinMensajes(ByVal pTrabajo As Action)
        ' The job runs on a pool thread. Wait returns False after ten seconds if it is still
        ' running, which is the case when a message box blocks it. An exception thrown by the job
        ' surfaces from Wait instead.
        If Not Task.Run(pTrabajo).Wait(10000) Then
            ' The open modal forms are copied with ToList because closing them changes OpenForms
            ' while it is being enumerated. BeginInvoke runs Close on the thread that owns each
            ' form.
            For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).Where(Function(f) f.Modal).ToList
                frm.BeginInvoke(Sub() frm.Close())
            Next
            ' The windows are closed before the failure so the blocked worker can finish rather
            ' than stay hung after the test ends.
            Xunit.Assert.Fail("008 showed a message")
        End If
    End Sub

    <Xunit.Fact>
    Public Sub LaZonaMovilPorEmpleadoListaLosEmpleadosEnLaNubeDeLaSerieDelCliente()
        ' Employees 1 and 3 are in series 7 and employee 2 is in series 8. Employee 1 has a mobile
        ' detail with UbiGPS. Zone 1 is the company's, with IdDetAccMovil 0. Zone 2 is employee
        ' 1's and zone 3 is employee 3's.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}, {""Id"": 8, ""ClienteId"": 1, ""NumeroSerie"": ""NS-2""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """empleados"": [{""Id"": 1, ""IdCliente"": 1, ""SerieId"": 7, ""Pin"": 101, ""AccesoMovil"": true}, {""Id"": 2, ""IdCliente"": 1, ""SerieId"": 8, ""Pin"": 102, ""AccesoMovil"": true}, {""Id"": 3, ""IdCliente"": 1, ""SerieId"": 7, ""Pin"": 103, ""AccesoMovil"": true}]," &
                                    """detAccMoviles"": [{""Id"": 5, ""AccMovilId"": 4, ""EmpleadoId"": 1, ""UbiGPS"": true}]," &
                                    """ubicaGPS"": [{""Id"": 1, ""IdDetAccMovil"": 0, ""IdTCSerie"": 7, ""Status"": ""A""}, {""Id"": 2, ""IdDetAccMovil"": 1, ""IdTCSerie"": 7, ""Status"": ""A""}, {""Id"": 3, ""IdDetAccMovil"": 3, ""IdTCSerie"": 7, ""Status"": ""A""}]}"),
              respuestas As New Mensajes
            ' The shared session is set before any form is created, since the forms read it while
            ' loading.
            IniciarSesionDeSerie(nube)
            ' The helper asserts that the grid is bound to a list of UbicaGPSDto and returns the
            ' zone ids in list order.
            Dim zonas = Function(pFrm As TalviVan.FrmMovilZonaEmpleado) Xunit.Assert.IsType(Of List(Of TalviVan.UbicaGPSDto))(pFrm.dgvZonaEmpresarial.DataSource).Select(Function(z) z.Id).ToArray
            Try
                Using frm As New TalviVan.FrmMovilZonaEmpleado
                    ' Load lists the employees, then the zones of the first one, whose mobile detail
                    ' has UbiGPS: the company's and its own (its Id in IdDetAccMovil), not another's.
                    frm.Show()
                    ' Only pins of series 7 are listed, so 102 of series 8 is left out.
                    Xunit.Assert.Equal({101, 103}, Xunit.Assert.IsType(Of DataTable)(frm.dgvEmpleadosNUBE.DataSource).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("pin"))).ToArray)
                    ' The zones of the first employee are the company zone 1 and zone 2, which is
                    ' tied to employee Id 1. Zone 3 is tied to employee 3 and is excluded.
                    Xunit.Assert.Equal({1, 2}, zonas(frm))
                    ' A zone of that employee, in the zone editor as tsbAgregar opens it (Activo, the employee's Id).
                    Using zona As New TalviVan.FrmMovilZona
                        ' The editor gets the status code 1 and the Id of the grid's current
                        ' employee row. For this seed that is employee 1.
                        zona.iniciarFormulario(1, CInt(frm.dgvEmpleadosNUBE.CurrentRow.Cells("Id").Value))
                        zona.tbxNombreUbicacion.Text = "CLIENTE"
                        zona.tbxLatitud.Text = "19.5"
                        zona.tbxLongitud.Text = "-99.2"
                        ' The saved zone is recorded, and its success message becomes the first
                        ' expected text.
                        zona.tsbGuardar.PerformClick()
                    End Using
                End Using
                ' A second form instance reloads everything from the cloud, so the new zone is
                ' read back rather than kept in memory.
                Using frm As New TalviVan.FrmMovilZonaEmpleado, reloj As New System.Windows.Forms.Timer With {.Interval = 50}
                    frm.Show()
                    ' The new zone comes back as Id 4, after the three seeded ones, and is listed
                    ' for the same employee.
                    Xunit.Assert.Equal({1, 2, 4}, zonas(frm))
                    ' That zone renamed through tsbModificar in the modal editor keeps its employee.
                    AddHandler reloj.Tick, Sub()
                                               ' The tick looks for the modal editor that still
                                               ' shows the saved name, so it acts only once the
                                               ' editor opened on that zone. It then renames the
                                               ' zone, saves it and closes the editor. ToList
                                               ' avoids changing OpenForms while iterating it.
                                               For Each zona As TalviVan.FrmMovilZona In System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmMovilZona).Where(Function(f) f.Modal AndAlso f.tbxNombreUbicacion.Text = "CLIENTE").ToList
                                                   zona.tbxNombreUbicacion.Text = "OFICINA"
                                                   zona.tsbGuardar.PerformClick()
                                                   zona.Close()
                                               Next
                                           End Sub
                    ' The timer is started before the click that opens the modal editor, so the
                    ' tick can run while the editor blocks.
                    reloj.Start()
                    ' Row 2 is the third zone, Id 4. The current cell must be a visible one,
                    ' because a DataGridView refuses a hidden cell as CurrentCell.
                    frm.dgvZonaEmpresarial.CurrentCell = frm.dgvZonaEmpresarial.Rows(2).Cells.Cast(Of System.Windows.Forms.DataGridViewCell).First(Function(c) c.Visible)
                    ' PerformClick returns only after the timer has saved and closed the modal
                    ' editor.
                    frm.tsbModificar.PerformClick()
                    ' The ids are unchanged, so the update neither created a zone nor moved it
                    ' away from the employee.
                    Xunit.Assert.Equal({1, 2, 4}, zonas(frm))
                    ' The last item is zone 4, and its name is now the one typed in the editor.
                    Xunit.Assert.Equal("OFICINA", CType(frm.dgvZonaEmpresarial.DataSource, List(Of TalviVan.UbicaGPSDto)).Last.Nombre)
                End Using
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' Exactly one save message and one update message are expected, in that order, both
            ' for the same zone number.
            Xunit.Assert.Equal({"Ubicacion 1 guardada con éxito", "Ubicacion 1 actualizada con éxito"}, respuestas.Textos)
        End Using
    End Sub

    ''' <summary>
    ''' The zone editor saved twice, as the user presses Guardar again on the open form (FrmMovilZona
    ''' mend): the second save updates the zone the first registered.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaZonaGuardadaDosVecesSeRegistraUnaVezYSeActualiza()
        ' The seed has no zones, so the single zone found later can only come from the first save.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]}"),
              respuestas As New Mensajes
            ' The token is kept for the direct query after the editor is closed.
            Dim token As String = IniciarSesionDeSerie(nube)
            Try
                ' The editor is used without iniciarFormulario, unlike the per-employee test, and
                ' its messages name the zone differently.
                Using zona As New TalviVan.FrmMovilZona
                    zona.tbxNombreUbicacion.Text = "PLANTA"
                    zona.tbxLatitud.Text = "19.5"
                    zona.tbxLongitud.Text = "-99.2"
                    ' The first save registers the zone.
                    zona.tsbGuardar.PerformClick()
                    zona.tbxNombreUbicacion.Text = "PLANTA NORTE"
                    ' The second save on the same open form is expected to update that zone, not
                    ' register a second one.
                    zona.tsbGuardar.PerformClick()
                End Using
                ' The zones are asked directly for series 7 with 0 as the second id.
                Dim zonas As List(Of TalviVan.UbicaGPSDto) = New TalviVan.Funciones_UbicaGPS().ObtenerUbicacionGPS(token, 7, 0)
                ' A single zone carrying the second name shows that the second save was an update.
                Xunit.Assert.Equal({"PLANTA NORTE"}, zonas.Select(Function(z) z.Nombre).ToArray)
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' One message for the save and one for the update are expected, in that order.
            Xunit.Assert.Equal({"Ubicacion Autorizada guardada con éxito", "Ubicacion Autorizada actualizada con éxito"}, respuestas.Textos)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaZonaMovilPorEmpresaListaLasZonasActivasDeLaEmpresaYBorraLaSeleccionada()
        ' Zone 2 is inactive and zone 3 is tied to an employee detail. Of the company's zones only
        ' 1 and 4 are active.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """ubicaGPS"": [{""Id"": 1, ""IdDetAccMovil"": 0, ""IdTCSerie"": 7, ""Status"": ""A""}, {""Id"": 2, ""IdDetAccMovil"": 0, ""IdTCSerie"": 7, ""Status"": ""I""}," &
                                    "{""Id"": 3, ""IdDetAccMovil"": 1, ""IdTCSerie"": 7, ""Status"": ""A""}, {""Id"": 4, ""IdDetAccMovil"": 0, ""IdTCSerie"": 7, ""Status"": ""A""}]}"),
              respuestas As New Mensajes
            ' The return value is not needed here, because the form reads the session from the
            ' shared resources.
            IniciarSesionDeSerie(nube)
            Try
                Using frm As New TalviVan.FrmMovilZonaEmpresa
                    ' The lambda reads the bound list each time it is called, so after the delete
                    ' it sees the newly bound list.
                    Dim zonas = Function() Xunit.Assert.IsType(Of List(Of TalviVan.UbicaGPSDto))(frm.dgvZonaEmpresarial.DataSource).Select(Function(z) z.Id).ToArray
                    frm.Show()
                    ' Zone 2 is left out for its inactive status and zone 3 for belonging to an
                    ' employee.
                    Xunit.Assert.Equal({1, 4}, zonas())
                    ' The list is read again from the cloud after the delete.
                    frm.dgvZonaEmpresarial.CurrentCell = frm.dgvZonaEmpresarial.Rows(1).Cells.Cast(Of System.Windows.Forms.DataGridViewCell).First(Function(c) c.Visible)
                    ' The delete is expected to remove zone 4 in the cloud, and then to rebind the
                    ' grid from a fresh read.
                    frm.tsbEliminar.PerformClick()
                    Xunit.Assert.Equal({1}, zonas())
                End Using
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' No message is expected during load or delete.
            Xunit.Assert.Empty(respuestas.Textos)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaExtraccionCancelaLasTerminalesQueNoEstanEnLaNubeYBorraLasAsistenciasDeUnaTerminalEntreFechas()
        ' Terminal 10 has punches id 5 and id 1 on the first day, before and at the start hour. It
        ' has id 2 on the second day and id 3 several days later. Terminal 11 has id 4 on the
        ' first day.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1"", ""TokenCliente"": ""tok-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """terminales"": [{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN""}, {""Id"": 11, ""SerieTerminal"": ""T11"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN""}]," &
                                    """asistencias"": [{""Id"": 1, ""FechaRegistro"": ""2024-05-02 08:00:00"", ""IdTerminal"": 10}, {""Id"": 2, ""FechaRegistro"": ""2024-05-03 18:00:00"", ""IdTerminal"": 10}," &
                                    "{""Id"": 3, ""FechaRegistro"": ""2024-05-06 08:00:00"", ""IdTerminal"": 10}, {""Id"": 5, ""FechaRegistro"": ""2024-05-02 07:00:00"", ""IdTerminal"": 10}, {""Id"": 4, ""FechaRegistro"": ""2024-05-02 09:00:00"", ""IdTerminal"": 11}]}"),
              frm As New TalviVan.FrmExtraccionAsistencias
            ' The screen's own terminals (its query is a hidden text): one enrolled in the cloud, one not.
            Dim locales As New DataSet
            ' The table has the two columns the screen reads, SerieTerminal and Status. Both local
            ' terminals start as AC.
            locales.Tables.Add().Columns.AddRange({New DataColumn("SerieTerminal"), New DataColumn("Status")})
            locales.Tables(0).Rows.Add("T10", "AC")
            locales.Tables(0).Rows.Add("T99", "AC")
            ' The private field is set by reflection so the screen works on this table instead of
            ' its own query.
            GetType(TalviVan.FrmExtraccionAsistencias).GetField("dsUsuariosRegistradosEnLaNube", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, locales)
            ' The session is set after the table is injected, and the token is kept for the checks
            ' that run afterwards.
            Dim token As String = IniciarSesionDeSerie(nube)
            ' The remaining ids are collected on the pool thread inside SinMensajes and are read
            ' only after it has waited for that work.
            Dim quedan As New List(Of Integer)
            Try
                SinMensajes(Sub()
                                ' All the screen's cloud calls run inside SinMensajes, so any
                                ' message box fails the test.
                                frm.obtenerInfoCliente()
                                ' T10 is enrolled in the cloud and stays AC. T99 is not, and its
                                ' status is set to CAN in the injected table.
                                frm.VerificarTerminalesActivasNube()
                                ' The range starts at the confirmed hour of the first day and ends
                                ' on the second day's date. Id 2, in the evening of that end day,
                                ' is still deleted, so the end day counts in full. Id 5, earlier
                                ' than the start hour, is kept.
                                frm.EliminarEntradasNube_Api(#5/2/2024 8:00:00 AM#, #5/3/2024#, "T10")
                                ' Terminals are read in the order 10 then 11, which sets the order
                                ' of the expected ids.
                                For Each terminal As Integer In {10, 11}
                                    quedan.AddRange(New TalviVan.Funciones_Asistencias().ObtenerAsistencias_TalviVan(token, terminal, "2024-05-01", "2024-05-09").Select(Function(a) a.id))
                                Next
                            End Sub)
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' The statuses follow the row order of the injected table: T10 stays AC and T99
            ' becomes CAN.
            Xunit.Assert.Equal({"AC", "CAN"}, locales.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Status"))).ToArray)
            ' Only that terminal's punches from the confirmed hour on are gone: its earlier punch of the first day stays.
            Xunit.Assert.Equal({3, 5, 4}, quedan.ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' The filter dialog is accepted as it opens, with the restrictions of the screen's labels;
    ''' an error shown on the way is kept.
    ''' </summary>
    Private Shared Function Filtrar(ByVal pForma As TalviVan.FrmIntegracionEmpleados) As List(Of String)
        ' The list collects the text of each error viewer seen while the dialog is handled.
        Dim errores As New List(Of String)
        ' The Using block disposes the timer once LanzarFiltro returns, so it cannot act on
        ' dialogs that later tests open.
        Using reloj As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler reloj.Tick, Sub()
                                       For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList
                                           ' Only modal forms are handled, which leaves the screen
                                           ' itself and other open forms alone.
                                           If Not frm.Modal Then Continue For
                                           ' The filter dialog is accepted with whatever the
                                           ' screen's labels put into it.
                                           If TypeOf frm Is TalviVan.FrmFiltraEmpleados Then CType(frm, TalviVan.FrmFiltraEmpleados).tsbAceptar.PerformClick()
                                           If TypeOf frm Is TalviVan.FrmVisorDeErrores Then
                                               ' The error text is kept before the viewer is
                                               ' closed, so a caller can inspect it.
                                               errores.Add(CType(frm, TalviVan.FrmVisorDeErrores).rtbExcepciones.Text)
                                               frm.Close()
                                           End If
                                       Next
                                   End Sub
            reloj.Start()
            ' LanzarFiltro blocks while its modal dialog is open. The timer's tick is what accepts
            ' it and lets the call return.
            pForma.LanzarFiltro("Departamento")
        End Using
        ' The caller below does not check this list.
        Return errores
    End Function

    <Xunit.Fact>
    Public Sub ElFiltroDeLaIntegracionDeEmpleadosMuestraTodosOLosDelCampoElegido()
        ' Three employees go to company 51: two in VENTAS and one in COMPRAS.
        For Each oEmpleado As Object() In {New Object() {5101, "VENTAS"}, New Object() {5102, "COMPRAS"}, New Object() {5103, "VENTAS"}}
            ' The parameters are passed as name and value pairs, and the id is also used as
            ' Codigo.
            _bd.Ejecutar("INSERT INTO Empleados (IdEmpleado, IdEmpresa, Codigo, Departamento, Estado) VALUES (@Id, 51, @Id, @Depto, 'Activo')", "@Id", oEmpleado(0), "@Depto", oEmpleado(1))
        Next
        ' The selected company is shared state that the screen reads, set to the company the rows
        ' were inserted for.
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 51

        Using frm As New TalviVan.FrmIntegracionEmpleados
            ' The view the grid shows: the screen's own query is a hidden text, so the test hands in
            ' the employees.
            Dim vista As New DataView(_bd.Consultar("SELECT * FROM Empleados WHERE IdEmpresa = 51"))
            ' _filteredView is private, so it is set by reflection. The filter acts on this same
            ' DataView, and the assertions read it directly.
            GetType(TalviVan.FrmIntegracionEmpleados).GetField("_filteredView", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, vista)

            ' The labels start at the "all" values other screens use: only the field chosen restricts.
            For Each etiqueta As System.Windows.Forms.Label In {frm.LblTipoPeriodoSeleccionado, frm.LblAreaSeleccionada, frm.LblCentroCostoSeleccionado, frm.LblPuestoSeleccionado,
                                                               frm.LblTipoEmpleadoSeleccionado, frm.LblTiposDeHorarioSeleccionado, frm.LblHorarioSeleccionado, frm.LblEstadoSeleccionado}
                ' The area label takes "*" while the others take "---", so that only the
                ' department restricts the result.
                etiqueta.Text = If(etiqueta Is frm.LblAreaSeleccionada, "*", "---")
            Next
            ' The department chosen for the filter.
            frm.LblDepartamentoSeleccionado.Text = "VENTAS"
            ' The dialog is accepted as it opens, and the returned errors are ignored.
            Filtrar(frm)
            ' Only the two VENTAS employees remain in the view. COMPRAS (5102) is filtered out.
            Xunit.Assert.Equal({5101, 5103}, vista.Cast(Of DataRowView).Select(Function(r) CInt(r("IdEmpleado"))).ToArray)

            ' "Sin filtro" and Aceptar show every employee again. (Rebinding the grid shows an error:
            ' the columns the screen reads from its row are hidden texts.)
            Using reloj As New System.Windows.Forms.Timer With {.Interval = 50}
                ' Each tick clears the filter in any modal filter dialog and accepts it, then
                ' closes the error viewers that the grid rebinding opens.
                AddHandler reloj.Tick, Sub()
                                           For Each filtro As TalviVan.FrmFiltraEmpleados In System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmFiltraEmpleados).Where(Function(f) f.Modal).ToList
                                               filtro.tsbSinFiltro.PerformClick()
                                               filtro.tsbAceptar.PerformClick()
                                           Next
                                           System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
                                       End Sub
                ' The timer is started before LanzarFiltro, which blocks on the modal dialog until
                ' the tick accepts it.
                reloj.Start()
                frm.LanzarFiltro("Departamento")
            End Using
            ' All three employees are back in the same DataView, so the row filter was removed.
            Xunit.Assert.Equal(3, vista.Count)
            Xunit.Assert.Equal(TalviVan.FrmFiltraEmpleados.TODOS, frm.LblDepartamentoSeleccionado.Text)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaIntegracionDeEmpleadosSeCierraSinVistaCargada()
        ' No view was built (its query did not load): closing the screen still works.
        Using frm As New TalviVan.FrmIntegracionEmpleados
            ' The screen is shown without a view ever having been assigned to it.
            frm.Show()
            frm.Close()
            ' A non-modal form that has been shown is disposed by Close. IsDisposed being True
            ' means the close went through to the end without throwing.
            Xunit.Assert.True(frm.IsDisposed)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub CadaDispositivoDeLaIntegracionDeEmpleadosQuedaEnElMenuDeAcciones()
        ' The devices as IniciaForma hands them in (table 9 of the screen's hidden query).
        Dim dispositivos As New DataTable
        ' The columns are the two that the menu builder reads, an integer id and a display name.
        dispositivos.Columns.Add("IdDispositivo", GetType(Integer))
        dispositivos.Columns.Add("Nombre", GetType(String))
        dispositivos.Rows.Add(3, "RELOJ ENTRADA")
        Using frm As New TalviVan.FrmIntegracionEmpleados
            ' CreaMenuDispositivos is private, so it is invoked by reflection with the table as
            ' its only argument.
            GetType(TalviVan.FrmIntegracionEmpleados).GetMethod("CreaMenuDispositivos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {dispositivos})
            ' Single fails if the device is missing or added twice, so each device row must give
            ' exactly one menu item.
            Dim opcion As System.Windows.Forms.ToolStripItem = frm.tsbAcciones.DropDownItems.Cast(Of System.Windows.Forms.ToolStripItem).Single(Function(i) i.Text = "RELOJ ENTRADA")
            ' The device id is carried in the item's Tag.
            Xunit.Assert.Equal(3, opcion.Tag)
        End Using
    End Sub

    ''' <summary>
    ''' Save on the employee capture keeps what was typed: it is not replaced by the grid's row. (The
    ''' stand-in database has no save procedure, so the save reports its error and the capture stays
    ''' open.)
    ''' </summary>
    <Xunit.Fact>
    Public Sub GrabarLaCapturaDeUnEmpleadoConservaLoEscrito()
        ' The timer closes the error viewer the failed save opens, so the click returns.
        Using frm As New TalviVan.FrmIntegracionEmpleados, visor As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            visor.Start()
            ' The form is put into its capture state before the name is typed.
            frm.EstadoFrm(True)
            frm.txtNombre.Text = "JUAN"
            ' The save fails on the database and reports an error, and the capture stays open.
            frm.tsbGrabar.PerformClick()
            ' The typed name survives the save. It was not overwritten from the grid's current
            ' row.
            Xunit.Assert.Equal("JUAN", frm.txtNombre.Text)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub UnEmpleadoRegistradoEnLaNubeQuedaEnLaListaDelClienteYSeModifica()
        ' The seed has no employees, so the single row read later is the one registered here.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]}")
            Dim token As String = IniciarSesionDeSerie(nube)
            Try
                ' The model as the mobile screens fill it before registering (FrmMovilIntegracionMasiva.RegistrarEmpleado).
                Dim empleados As New TalviVan.Funciones_Empleados
                With empleados.modeloEmpleados
                    ' The model is filled with client 1, series 7, pin 205, terminal T10, a name
                    ' and a user.
                    .clienteId = 1 : .serieId = 7 : .pin = 205 : .nsterminal = "T10" : .nombre = "PEREZ LOPEZ JUAN" : .amusuario = "juan@uno.mx"
                End With
                ' RegistroEmpleado returns the new employee's id.
                Dim id As Integer = empleados.RegistroEmpleado(token)
                ' The id is put back into the model, so the modification below refers to the
                ' employee just registered.
                empleados.modeloEmpleados.id = id
                ' The new name has 27 characters. Reading it back shows it stored as its first 24.
                empleados.modeloEmpleados.nombre = "HERNANDEZ LOPEZ JUAN CARLOS"
                ' ModificarEmpleado reports success as True.
                Xunit.Assert.True(empleados.ModificarEmpleado(token))
                ' Read back as the screens list the client's employees; the name keeps its first 24 characters.
                Dim fila As DataRow = empleados.ObtenerEmpleados(token, 1, 0).Rows.Cast(Of DataRow).Single
                ' The row carries the registered id and the original pin, so the modification kept
                ' the same employee.
                Xunit.Assert.Equal({id, 205}, {CInt(fila("id")), CInt(fila("pin"))})
                Xunit.Assert.Equal("HERNANDEZ LOPEZ JUAN CAR", fila("nombre"))
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaIntegracionMovilMasivaTraeLosEmpleadosConAccesoMovilYTodosLosDelCliente()
        ' Both employees are in client 1, series 7, but only pin 101 has mobile access.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1""}], ""usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """empleados"": [{""Id"": 1, ""IdCliente"": 1, ""SerieId"": 7, ""Pin"": 101, ""AccesoMovil"": true}, {""Id"": 2, ""IdCliente"": 1, ""SerieId"": 7, ""Pin"": 102, ""AccesoMovil"": false}]}"),
              visor As New System.Windows.Forms.Timer With {.Interval = 50}, frm As New TalviVan.FrmMovilIntegracionMasiva
            ' The screen's own employee list is a named query in no file: its error viewer is closed.
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            ' The timer closes the error viewer shown by the screen's own employee list query.
            visor.Start()
            Try
                ' The session helper runs inside the argument list, which puts it within Try, so
                ' Finally still clears the shared models if it fails.
                frm.IniciarForma("tok-1", "NS-1", IniciarSesionDeSerie(nube), 1, 7, False, New List(Of TalviVan.Funciones_Terminales.ListaTerminales))
                ' The refresh fills the screen's cloud data set from the session given to
                ' IniciarForma.
                frm.RefrescaDataSet()
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' registros_TCNUBE is a private data set, so it is read by reflection. It holds the
            ' two tables checked below.
            Dim registros As DataSet = GetType(TalviVan.FrmMovilIntegracionMasiva).GetField("registros_TCNUBE", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm)
            ' The helper returns the pins of the named table, in row order.
            Dim pines = Function(pTabla As String) registros.Tables(pTabla).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("pin"))).ToArray
            ' Those with mobile access, whose rows the grid hides, and all of the client's.
            Xunit.Assert.Equal({101}, pines("TablaTCNUBE"))
            ' The second table holds every employee of the client, whether or not it has mobile
            ' access.
            Xunit.Assert.Equal({101, 102}, pines("TablaTCNub"))
        End Using
    End Sub

    ''' <summary>
    ''' The employees chosen in FrmNubeSeleccionEmpleadosTC for a cloud terminal are those of the selected
    ''' rows, looked up by IdEmpleado (FrmNubeSeleccionEmpleadosTC mend).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LosEmpleadosElegidosParaLaTerminalSonLosDeLasFilasSeleccionadas()
        ' The table has the two columns the selection uses, IdEmpleado and an employee number.
        Dim empleados As New DataTable
        empleados.Columns.Add("IdEmpleado", GetType(Integer))
        empleados.Columns.Add("NumEmina", GetType(String))
        empleados.Rows.Add(11, "0007")
        empleados.Rows.Add(12, "0008")
        Using frm As New TalviVan.FrmNubeSeleccionEmpleadosTC
            Dim ds As New DataSet
            ds.Tables.Add(empleados)
            ' dsEmpleados is private and is set by reflection. The chosen rows are looked up in it
            ' by IdEmpleado.
            GetType(TalviVan.FrmNubeSeleccionEmpleadosTC).GetField("dsEmpleados", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, ds)
            frm.Show()
            ' All rows of the table are passed, so the grid lists both employees.
            frm.llenarDGV(empleados.Select())
            ' The selection is cleared first, because the grid may select its first row on its
            ' own.
            frm.DataGridView_Empleados.ClearSelection()
            ' Only the second row, employee 12, is selected.
            frm.DataGridView_Empleados.Rows(1).Selected = True
            frm.tlsb_Procesar.PerformClick()
            ' Only employee 12 is in the result, which shows the lookup used the selected row
            ' rather than the first or the current one.
            Xunit.Assert.Equal({12}, frm.dsSeleccionado.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("IdEmpleado"))).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' Attendance asked from a cloud terminal by FrmOpcionesAvanzadas: the terminal chosen in its
    ''' dialog and a date range queue one GetAttLog command in the stand-in (S4 port), which stays
    ''' pending, so a second request is refused and FrmVisorComandos lists it as pending. A
    ''' terminal dialog then closed without a choice sends no employee list update to T11. The
    ''' dialog's local-terminal query shows the error viewer, which is closed.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LasAsistenciasPedidasAUnaTerminalDeLaNubeQuedanPendientesYNoSePidenDosVeces()
        ' There are two enrolled type-1 terminals of client 1, and the dialog has to pick T11.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1"", ""TokenCliente"": ""tok-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}], ""terminales"": [" &
                                    "{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 1, ""NumeroTerminal"": 1, ""Modelo"": ""MB360"", ""Iplocal"": ""10.0.0.10""}," &
                                    "{""Id"": 11, ""SerieTerminal"": ""T11"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 1, ""NumeroTerminal"": 2, ""Modelo"": ""MB360"", ""Iplocal"": ""10.0.0.11""}]}"),
              respuestas As New Mensajes, frm As New TalviVan.FrmOpcionesAvanzadas, reloj As New System.Windows.Forms.Timer With {.Interval = 50}
            IniciarSesionDeSerie(nube)
            ' The command port is opened as well, on the same host, and the queued command is
            ' stored there.
            nube.Iniciar(Hosts.Nube.PuertoComandos)
            ' The dialogs are modal: T11's row is chosen, then 1 to 3 May 2024; later terminal
            ' dialogs are closed.
            Dim bElegir As Boolean = True
            AddHandler reloj.Tick, Sub()
                                       ' Modal terminal dialogs are handled here. With the flag
                                       ' False they are left through tsbSalir, so nothing is
                                       ' chosen.
                                       For Each terminales As TalviVan.FrmNubeSeleccionTerminales In System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmNubeSeleccionTerminales).Where(Function(f) f.Modal).ToList
                                           If Not bElegir Then
                                               terminales.tsbSalir.PerformClick()
                                               Continue For
                                           End If
                                           ' The T11 row is looked for in the grid. If the grid
                                           ' has not loaded yet, the loop skips this dialog, and
                                           ' the next tick tries again.
                                           Dim fila As System.Windows.Forms.DataGridViewRow = terminales.DataGridView_Terminales_Inactivas.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).FirstOrDefault(Function(r) "T11".Equals(r.Cells("SerieTerminal").Value))
                                           If fila Is Nothing Then Continue For
                                           ' A visible cell of that row is made current, because
                                           ' the select button takes the current row.
                                           terminales.DataGridView_Terminales_Inactivas.CurrentCell = fila.Cells.Cast(Of System.Windows.Forms.DataGridViewCell).First(Function(c) c.Visible)
                                           terminales.ToolStripButton_Seleccionar.PerformClick()
                                       Next
                                       For Each rango As TalviVan.FrmRangoDeFechas In System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmRangoDeFechas).Where(Function(f) f.Modal).ToList
                                           ' The range dialog gets the first and third day of the
                                           ' month, which appear in the command content in
                                           ' day/month/year form.
                                           rango.IniciarForma(#5/1/2024#, #5/3/2024#)
                                           rango.tsbAceptar.PerformClick()
                                       Next
                                       ' Error viewers from the dialog's local-terminal query are
                                       ' closed, so the modal flow continues.
                                       System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
                                   End Sub
            reloj.Start()
            Try
                frm.Show()
                ' The first request queues a command and records the success message.
                frm.btnEnvioAsistencias.PerformClick()
                ' The second request finds the pending command and is refused. Its message is the
                ' second expected text.
                frm.btnEnvioAsistencias.PerformClick()
                ' The flag is turned off before the employee update, so that dialog is closed with
                ' no terminal.
                bElegir = False
                ' Only the message with the "Actualizar Terminales" text is expected from this
                ' click, and no command for T11.
                frm.btnActualizarEmpleados.PerformClick()
                Using visor As New TalviVan.FrmVisorComandos
                    visor.Show()
                    ' The combo's second entry is selected so the grid lists that terminal's
                    ' commands.
                    visor.tscbTerminales.SelectedIndex = 1
                    ' Single fails if the refused request or the employee update had queued
                    ' another command.
                    Dim fila As DataRow = CType(visor.dgvComandos.DataSource, DataTable).Rows.Cast(Of DataRow).Single
                    ' The command name, the date content in day/month/year form and the pending
                    ' state are all checked.
                    Xunit.Assert.Equal({"GetAttLog", "FechaDesde=01/05/2024,FechaHasta=03/05/2024,", "Pendiente"}, {fila("Comando"), fila("Contenido"), fila("Estado")})
                End Using
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' The three messages must appear in this exact order, one per button click.
            Xunit.Assert.Equal({"Comando de asistencias correctamente programado", "Ya existe un comando ejecutándose, por favor vuelve a intentarlo más tarde.", "Actualizar Terminales"}, respuestas.Textos)
        End Using
    End Sub

    ''' <summary>
    ''' The cloud terminal picker opened without a list to update hides the terminals whose number is
    ''' already stored locally (Terminal, which the schema lacks).
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaSeleccionDeTerminalesDeLaNubeOcultaLasGuardadasLocalmente()
        ' There are two enrolled type-1 terminals, with numbers 1 and 2.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1, ""TokenCliente"": ""tok-1""}], ""series"": [{""Id"": 7, ""ClienteId"": 1, ""NumeroSerie"": ""NS-1"", ""TokenCliente"": ""tok-1""}]," &
                                    """usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}], ""terminales"": [" &
                                    "{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 1, ""NumeroTerminal"": 1}," &
                                    "{""Id"": 11, ""SerieTerminal"": ""T11"", ""ClienteId"": 1, ""TokenCliente"": ""tok-1"", ""Status"": ""EN"", ""TipoTerminal"": 1, ""NumeroTerminal"": 2}]}"),
              frm As New TalviVan.FrmNubeSeleccionTerminales, visor As New System.Windows.Forms.Timer With {.Interval = 50}
            ' A failed local query shows the error viewer, which is closed.
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            ' The timer closes the error viewer opened by a failing local query.
            visor.Start()
            ' The local Terminal table is created with the columns the picker's query reads.
            _bd.Ejecutar("CREATE TABLE Terminal (Numero INT NULL, NumeroSerie VARCHAR(50) NULL, Modelo VARCHAR(50) NULL, Tipo_Conexion VARCHAR(20) NULL, Estado_Pantalla VARCHAR(20) NULL," &
                         " [Ip-Host] VARCHAR(50) NULL, Puerto VARCHAR(10) NULL, Descripcion VARCHAR(100) NULL, NumeroModulo INT NULL, Timbre VARCHAR(20) NULL)")
            ' Number 2 matches T11's NumeroTerminal, so T11 is the row hidden.
            _bd.Ejecutar("INSERT INTO Terminal (Numero, NumeroSerie) VALUES (2, 'T11')")
            IniciarSesionDeSerie(nube)
            Try
                ' IniciarForma is called with just the client token and the series, without a list
                ' to update.
                frm.IniciarForma("tok-1", "NS-1")
                frm.Show()
            Finally
                TalviVan.Api_Resources.model_Cliente_Dto = Nothing
                TalviVan.Api_Resources.model_TCSerie_Dto = Nothing
            End Try
            ' Only visible rows are read, since the hidden row stays in the grid.
            Xunit.Assert.Equal({"T10"}, frm.DataGridView_Terminales_Inactivas.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Where(Function(r) r.Visible).Select(Function(r) r.Cells("SerieTerminal").Value).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' A refused request (an expired session) returns no punches, not those of the terminal asked
    ''' before.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LasAsistenciasDeUnaPeticionRechazadaNoSonLasDeLaTerminalAnterior()
        ' Terminal 10 holds one punch and terminal 11 holds none.
        Using nube As New Hosts.Nube("{""clientes"": [{""Id"": 1}], ""usuarios"": [{""Email"": ""admin@uno.mx"", ""Password"": ""clave"", ""IdCliente"": 1}]," &
                                    """terminales"": [{""Id"": 10, ""ClienteId"": 1}, {""Id"": 11, ""ClienteId"": 1}]," &
                                    """asistencias"": [{""Id"": 1, ""PIN"": 7, ""FechaRegistro"": ""2024-05-02 08:00:00"", ""IdTerminal"": 10}]}")
            Dim token As String = IniciarSesion(nube)
            Dim asistencias As New TalviVan.Funciones_Asistencias
            Dim lista As IList(Of TalviVan.CTCRegistrosTerminales) = Nothing
            ' The first request, with a valid token, loads terminal 10's punch into the same
            ' instance that is used for the second request.
            SinMensajes(Sub() lista = asistencias.ObtenerAsistencias_TalviVan(token, 10, "2024-05-02", "2024-05-02"))
            ' Exactly one punch is expected.
            Xunit.Assert.Equal(1, lista.Count)
            ' A token the host refuses is passed, and SinMensajes fails the test if the refusal
            ' shows a message box.
            SinMensajes(Sub() lista = asistencias.ObtenerAsistencias_TalviVan("caducado", 11, "2024-05-02", "2024-05-02"))
            ' The refused request returns Nothing, not the list left over from terminal 10's
            ' earlier result.
            Xunit.Assert.Null(lista)
        End Using
    End Sub

End Class
