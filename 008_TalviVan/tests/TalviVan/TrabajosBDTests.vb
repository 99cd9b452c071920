Imports System.Data.SqlClient

''' <summary>
''' The program's database for the job tests: the SQL Server stand-in (stubs/SqlServer) that is
''' already listening, or one started here with iniciar.sh on a temporary data folder and stopped
''' afterwards. The connection values come from the program's conexion.ini through
''' ExtraerVariables_Conexion, with a database of its own, which TempoMantenimiento creates with
''' the program's schema as at first start.
''' </summary>
Public NotInheritable Class BaseDeDatosDePrueba
    Implements IDisposable

    ''' <summary>
    ''' Process id of the database server that iniciar.sh starts, read from the script's output. It
    ''' stays 0 when a server was already listening, and Dispose uses that 0 to skip the kill and
    ''' the removal of the data folder.
    ''' </summary>
    Private ReadOnly _pid As Integer
    ''' <summary>
    ''' Data folder given to iniciar.sh; it is set only when the server is started here and is
    ''' deleted together with the process in Dispose.
    ''' </summary>
    Private ReadOnly _datos As String
    ''' <summary>
    ''' A fresh temporary folder for each fixture, named with a Guid in "N" format (32 hex digits,
    ''' no hyphens), so two runs on one machine never share it.
    ''' </summary>
    Private ReadOnly _carpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "tvtrabajos-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' The port comes from SQLSRV_PORT and falls back to 14330 when the variable is unset; a
        ' value that is not a number makes CInt throw before anything starts.
        Dim sPuerto As String = If(Environment.GetEnvironmentVariable("SQLSRV_PORT"), "14330")
        If Not PuertoAbierto(CInt(sPuerto)) Then
            ' The script path climbs six folders up from the test assembly's folder; GetFullPath
            ' folds the ".." parts into an absolute path for bash.
            Dim sScript As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(BaseDeDatosDePrueba).Assembly.Location), "../../../../../../stubs/SqlServer/iniciar.sh"))
            _datos = _carpeta & "-datos"
            ' Both arguments are wrapped in quotes so paths with spaces reach the script whole;
            ' output redirection needs UseShellExecute off.
            Dim pInicio As New Diagnostics.ProcessStartInfo("bash", """" & sScript & """ """ & _datos & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Using p As Diagnostics.Process = Diagnostics.Process.Start(pInicio)
                ' Output is read to the end before WaitForExit, so a full pipe cannot block the
                ' script while this thread waits for it; Trim drops the trailing newline around
                ' the pid.
                Dim sSalida As String = p.StandardOutput.ReadToEnd.Trim
                p.WaitForExit()
                ' A failing start aborts the fixture's constructor, so every test of the
                ' "BaseDeDatos" collection fails instead of running without a server.
                If p.ExitCode <> 0 Then Throw New InvalidOperationException("iniciar.sh did not start the SQL Server stand-in")
                ' The script's whole output must be the pid alone; any other text makes CInt
                ' throw.
                _pid = CInt(sSalida)
            End Using
        End If

        ' The folder exists before TempoMantenimiento is pointed at it.
        IO.Directory.CreateDirectory(_carpeta)
        TempoMantenimiento.modVariablesConexion.Carpeta = _carpeta
        ' Fills ini_Ad with the server, instance and credentials; the With block below reads those
        ' values, so this call must come first.
        TalviVan.modFunciones.ExtraerVariables_Conexion()
        With TalviVan.modVariables.ini_Ad
            ' The database name read from the ini is replaced by "TVT" plus 12 uppercase hex
            ' digits of a new Guid (15 characters), so each fixture works on its own database;
            ' Consultar connects to this same name.
            .BaseDatosInstanciaTalviVan = "TVT" & Guid.NewGuid.ToString("N").Substring(0, 12).ToUpper
            ' Creates that database and its schema before any test runs; every insert in the tests
            ' relies on these tables.
            TempoMantenimiento.modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan(.NombreDelSistemaChecador, .Servidor, .InstanciaTalviVan,
                                                                                  .UserNameInstanciaTalviVan, .PasswordInstanciaTalviVan, .BaseDatosInstanciaTalviVan)
        End With
    End Sub

    ''' <summary>
    ''' Probes by opening a TCP connection to loopback: success means a server is listening, and a
    ''' SocketException such as a refused connection means none is. Other exception types are not
    ''' caught.
    ''' </summary>
    Private Shared Function PuertoAbierto(ByVal pPuerto As Integer) As Boolean
        Try
            Using New Net.Sockets.TcpClient("127.0.0.1", pPuerto)
                Return True
            End Using
        Catch ex As Net.Sockets.SocketException
            Return False
        End Try
    End Function

    ''' <summary>Runs a statement with its parameters (name, value, name, value...).</summary>
    Public Sub Ejecutar(ByVal pSql As String, ParamArray pParametros() As Object)
        ' The table Consultar returns is dropped; for an INSERT or UPDATE it holds no rows anyway.
        Consultar(pSql, pParametros)
    End Sub

    ''' <summary>
    ''' Opens a new connection per call, built by CadenaDeConexion for the system's server and the
    ''' fixture's database, and returns the first result set as a disconnected table.
    ''' </summary>
    Public Function Consultar(ByVal pSql As String, ParamArray pParametros() As Object) As DataTable
        With TalviVan.modVariables.ini_Ad
            Using cnn As New SqlConnection(TalviVan.modLMDs.CadenaDeConexion(.NombreDelSistemaChecador, .BaseDatosInstanciaTalviVan)),
                  cmd As New SqlCommand(pSql, cnn)
                ' Walks the arguments as name/value pairs: with 4 items i takes 0 and 2; with none
                ' the loop runs 0 To -2 and adds nothing; a lone trailing name without a value is
                ' skipped.
                For i As Integer = 0 To pParametros.Length - 2 Step 2
                    ' AddWithValue infers the SQL type from the value, so an Integer becomes int
                    ' and a Byte() becomes varbinary, as the logo test needs.
                    cmd.Parameters.AddWithValue(CStr(pParametros(i)), pParametros(i + 1))
                Next
                Dim dt As New DataTable
                cnn.Open()
                ' ExecuteReader serves both queries and plain statements, so Ejecutar and
                ' Consultar share one path.
                Using lector As SqlDataReader = cmd.ExecuteReader
                    dt.Load(lector)
                End Using
                ' The table is returned after the reader has filled it, and it remains usable once
                ' the connection is disposed.
                Return dt
            End Using
        End With
    End Function

    ''' <summary>
    ''' Stops only what this fixture started; a server that was already listening is left running.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If _pid <> 0 Then
            Try
                ' GetProcessById throws ArgumentException when the process is already gone; that
                ' case is ignored.
                Using p As Diagnostics.Process = Diagnostics.Process.GetProcessById(_pid)
                    p.Kill()
                    ' Waits at most five seconds so the server releases its files before its data
                    ' folder is deleted.
                    p.WaitForExit(5000)
                End Using
            Catch ex As ArgumentException
            End Try
            Try
                ' An IOException, for example from files still held open, leaves the folder behind
                ' instead of failing the test run.
                IO.Directory.Delete(_datos, True)
            Catch ex As IO.IOException
            End Try
        End If
        Try
            ' The connection folder is removed whether or not the server was started here.
            IO.Directory.Delete(_carpeta, True)
        Catch ex As IO.IOException
        End Try
    End Sub
End Class

''' <summary>
''' Every class marked Collection("BaseDeDatos") shares a single BaseDeDatosDePrueba, built before
''' the first of its tests and disposed after the last; xUnit runs the tests of one collection one
''' at a time.
''' </summary>
<Xunit.CollectionDefinition("BaseDeDatos")>
Public Class ColeccionBaseDeDatos
    Implements Xunit.ICollectionFixture(Of BaseDeDatosDePrueba)
End Class

''' <summary>
''' Answers the message boxes a job shows while it runs (they are modal), keeping their texts,
''' and names pArchivo in the file dialogs it opens.
''' </summary>
Friend NotInheritable Class Mensajes
    Implements IDisposable

    ''' <summary>
    ''' Texts of the message boxes answered so far, in the order they appeared; the tests compare
    ''' them as an exact sequence.
    ''' </summary>
    Public ReadOnly Textos As New List(Of String)
    Private ReadOnly _archivo As String
    ''' <summary>
    ''' A Windows Forms timer ticks on the thread that created it through its message loop, and a
    ''' modal dialog keeps that loop running, so the handler can answer the very dialog that blocks
    ''' the test.
    ''' </summary>
    Private WithEvents _reloj As New System.Windows.Forms.Timer With {.Interval = 50}

    ''' <summary>
    ''' The empty default suits tests that open no file dialog.
    ''' </summary>
    Public Sub New(Optional ByVal pArchivo As String = "")
        _archivo = pArchivo
        ' Answering starts as soon as the object exists, so it must be created before the code
        ' that shows the dialogs runs.
        _reloj.Start()
    End Sub

    Private Sub Responder(sender As Object, e As EventArgs) Handles _reloj.Tick
        ' OpenForms is copied to a list because closing forms inside the loop would change the
        ' collection being walked.
        For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList
            ' Only the dialogs of this test's thread: other tests run beside it.
            If Not frm.Modal OrElse frm.InvokeRequired Then Continue For
            If frm.GetType.FullName.StartsWith("System.Windows.Forms.MessageBox") Then
                ' The message text is taken from the dialog's private msgbox_text field; when no
                ' such field exists, the window title is stored instead.
                Dim campo As Reflection.FieldInfo = frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Textos.Add(If(campo Is Nothing, frm.Text, CStr(campo.GetValue(frm))))
                ' Setting DialogResult on a modal form closes it and hands OK back to the code
                ' that showed it.
                frm.DialogResult = System.Windows.Forms.DialogResult.OK
            ElseIf frm.GetType.FullName.StartsWith("System.Windows.Forms.CommonDialog") Then
                Dim controles As New List(Of System.Windows.Forms.Control)
                ' Every nested control of the dialog is collected depth-first through an explicit
                ' stack, since the file name box may sit inside panels.
                Dim pendientes As New Stack(Of System.Windows.Forms.Control)({frm})
                While pendientes.Count > 0
                    Dim control As System.Windows.Forms.Control = pendientes.Pop
                    controles.Add(control)
                    For Each hijo As System.Windows.Forms.Control In control.Controls
                        pendientes.Push(hijo)
                    Next
                End While
                ' The first ComboBox found gets the file name; First throws if the dialog has
                ' none.
                controles.First(Function(c) c.GetType Is GetType(System.Windows.Forms.ComboBox)).Text = _archivo
                ' The confirming button is found by its "Save" or "Open" caption and clicked,
                ' which closes the dialog with that file.
                controles.OfType(Of System.Windows.Forms.Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer stops all answering, so dialogs shown afterwards stay open.
        _reloj.Dispose()
    End Sub
End Class

''' <summary>
''' One test per job of 008 that works on the program's database, through the screens and
''' modules the program joins it with, against the SQL Server stand-in and the schema
''' TempoMantenimiento creates: the table extraction the screens read through, company pick,
''' employee filter, worker notifications, canteen integration and schedule settings,
''' fingerprint extraction set-up, incidence recording, menu privileges, mobile e-mail, company
''' transfer, attendance import and the sending of an employee to the clocks.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class TrabajosBDTests

    Private ReadOnly _bd As BaseDeDatosDePrueba

    ''' <summary>
    ''' xUnit passes the fixture shared by the collection into each new instance.
    ''' </summary>
    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    ''' <summary>
    ''' Sets the global selected company that the screens and modules filter by; each test uses its
    ''' own company ids so rows left by other tests on the shared database don't match.
    ''' </summary>
    Private Shared Sub Empresa(ByVal pIdEmpresaRegistrada As Integer)
        TalviVan.modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = pIdEmpresaRegistrada
    End Sub

    ''' <summary>
    ''' Inserts an active employee with an explicit IdEmpleado, so tests can refer to it by id.
    ''' </summary>
    Private Sub Empleado(ByVal pIdEmpresa As Integer, ByVal pIdEmpleado As Integer, ByVal pCodigo As String, ByVal pNombre As String, Optional ByVal pDepartamento As String = "VENTAS")
        _bd.Ejecutar("INSERT INTO Empleados (IdEmpleado, IdEmpresa, Codigo, NombreLargo, Departamento, Estado) VALUES (@Id, @Empresa, @Codigo, @Nombre, @Depto, 'Activo')",
                     "@Id", pIdEmpleado, "@Empresa", pIdEmpresa, "@Codigo", pCodigo, "@Nombre", pNombre, "@Depto", pDepartamento)
    End Sub

    <Xunit.Fact>
    Public Sub UnaExtraccionLeeLaTablaConSuFiltroYSuOrden()
        ' Two rows for company 95 and one for 96; the filter keeps the first two and the sort by
        ' Descripcion puts "Año nuevo" before "Navidad".
        For Each oDia As Object() In {New Object() {95, "Navidad"}, New Object() {95, "Año nuevo"}, New Object() {96, "Día del trabajo"}}
            _bd.Ejecutar("INSERT INTO DiasInhabiles (idEmpresa, Descripcion) VALUES (@Empresa, @Descripcion)", "@Empresa", oDia(0), "@Descripcion", oDia(1))
        Next

        ' Any message box shown during the read is answered and recorded, so an error would fail
        ' the Empty check rather than block the test.
        Using respuestas As New Mensajes
            With TalviVan.modVariables.ini_Ad
                Dim ds As DataSet = TalviVan.modLMDs.Obtener_dsDeSQL("", "DiasInhabiles", "idEmpresa = 95", "Descripcion", .NombreDelSistemaChecador, .BaseDatosInstanciaTalviVan)
                Xunit.Assert.Equal({"Año nuevo", "Navidad"}, ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Descripcion"))).ToArray)
            End With
            Xunit.Assert.Empty(respuestas.Textos)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaEmpresaSeEligeEntreLasRegistradasConSuBaseYSuNomina()
        _bd.Ejecutar("INSERT INTO Empresas (Nombre, BaseDeDatos, PerteneceAContpaq, PerteneceNorrivo) VALUES ('ACME', 'ctACME', 1, 0)")
        ' MAX(IdEmpresa) is the row just inserted, which holds because tests of the collection run
        ' one at a time.
        Dim iIdEmpresa As Integer = CInt(_bd.Consultar("SELECT MAX(IdEmpresa) FROM Empresas").Rows(0)(0))
        ' The registered name carries a trailing space, while the selection below still expects
        ' "ACME".
        _bd.Ejecutar("INSERT INTO EmpresasRegistradasXInstancia (IdEmpresa, NombreDeLaEmpresa) VALUES (@Id, 'ACME ')", "@Id", iIdEmpresa)

        Using frmEmpresas As New TalviVan.FrmEmpresas
            frmEmpresas.IniciaForma()
            Dim tabla As DataTable = CType(frmEmpresas.dgvEmpresas.DataSource, DataTable)
            ' Single fails the test when the company appears zero times or more than once in the
            ' grid.
            Dim fila As DataRow = tabla.Select("IdEmpresa = " & iIdEmpresa).Single
            Xunit.Assert.True(frmEmpresas.tsbSeleccionar.Enabled)

            frmEmpresas.SeleccionarEmpresa(fila)
            ' Slot 1 of the array holds the selection; the Norrivo flag is compared as the text
            ' "0" and the Contpaq flag as a Boolean.
            With frmEmpresas.arDatosEmpresaSeleccionada(1)
                Xunit.Assert.Equal("ACME", .NombreEmpresaSeleccionada)
                Xunit.Assert.Equal("ctACME", .BaseDeDatosSeleccionada)
                Xunit.Assert.True(.PerteneceAContpaq)
                Xunit.Assert.Equal("0", .PerteneceANorrivo)
            End With
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub ElFiltroDeEmpleadosOfreceLosValoresDeLaEmpresaElegida()
        Empleado(31, 3101, "A1", "ANA", "VENTAS")
        Empleado(31, 3102, "A2", "BETO", "COMPRAS")
        Empleado(32, 3201, "B1", "CARLA", "ALMACEN")
        Empresa(31)

        Using filtro As New TalviVan.FrmFiltraEmpleados
            filtro.strCampoDelFoco = "Departamento"
            ' strCampoDelFoco must be set before IniciarForma so the values of that column are
            ' listed.
            filtro.IniciarForma()
            Xunit.Assert.Equal({"Todos", "COMPRAS", "VENTAS"}, filtro.lstValores.Items.Cast(Of String).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' A notification is saved with the employees it goes to and opens again as saved; without
    ''' an employee nothing is saved.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaNotificacionSeGuardaConSusEmpleadosYSeVuelveAAbrir()
        Empleado(41, 4101, "N1", "ANA")
        Empleado(41, 4102, "N2", "BETO")
        Empleado(41, 4103, "N3", "CARLA")
        Empresa(41)

        Dim iId As Integer
        Using respuestas As New Mensajes, frmDetalle As New TalviVan.FrmNotificacionesDetalle With {.strModo = "Nuevo"}
            frmDetalle.Show()
            frmDetalle.IniciarForma()
            ' The counter shows company 41's three employees.
            Xunit.Assert.Equal("3", frmDetalle.tsslNumRegsEmpleadosSegunFiltro.Text)
            frmDetalle.txtNombre.Text = "Junta general"

            ' The first save has no employee ticked, so it must store nothing and show the
            ' warning.
            frmDetalle.tsbGrabar.PerformClick()
            ' Counts the whole table, which is right only while no other test stores
            ' notifications.
            Xunit.Assert.Equal(0, _bd.Consultar("SELECT * FROM NotificacionesMaestro").Rows.Count)

            For Each fila As System.Windows.Forms.DataGridViewRow In frmDetalle.dgvEmpleados.Rows
                ' Ticks every employee except 4102.
                fila.Cells("colSeleccionar").Value = CInt(fila.Cells("colIdEmpleado").Value) <> 4102
            Next
            frmDetalle.tsbGrabar.PerformClick()
            iId = frmDetalle.intIdNotificacionesMaestro
            ' Exactly two messages, in this order: the refusal and then the confirmation.
            Xunit.Assert.Equal({"Seleccione al menos un empleado a notificar.", "Notificación guardada."}, respuestas.Textos.ToArray)
        End Using

        ' Only the two ticked employees are stored as detail rows of the saved notification.
        Xunit.Assert.Equal({4101, 4103}, _bd.Consultar("SELECT IdEmpleado FROM NotificacionesDetalle WHERE IdNotificacionesMaestro = @Id ORDER BY IdEmpleado", "@Id", iId).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray)
        ' Reopens by the id that the save left on the form.
        Using frmDetalle As New TalviVan.FrmNotificacionesDetalle With {.strModo = "Modificar", .intIdNotificacionesMaestro = iId}
            frmDetalle.IniciarForma()
            Xunit.Assert.Equal("Junta general", frmDetalle.txtNombre.Text)
            Xunit.Assert.True(frmDetalle.chkActivo.Checked)
            Xunit.Assert.Equal("2", frmDetalle.tsslNumeroDeSeleccionados.Text)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaIntegracionDeComedorListaLosHorariosDeCadaEmpleadoDeLaEmpresa()
        Empleado(51, 5101, "C1", "ANA")
        ' Only the times matter; they are stored on the date 1900-01-01.
        _bd.Ejecutar("INSERT INTO ModuloDeHorariosMaestros (IDEMPRESA, Descripcion, HoraInicial, HoraFinal) VALUES (51, 'COMIDA', '1900-01-01 13:00:00', '1900-01-01 14:00:00')")
        Dim iHorario As Integer = CInt(_bd.Consultar("SELECT MAX(idHorarioMaestro) FROM ModuloDeHorariosMaestros").Rows(0)(0))
        ' The same registration is written for companies 51 and 52, yet only company 51's row may
        ' appear.
        For Each iEmpresa As Integer In {51, 52}
            _bd.Ejecutar("INSERT INTO tempoRegistrosComedor (IdEmpresaRegistrada, CodigoEmpleado, idHorarioMaestro, idUsuario, Fecha) VALUES (@Empresa, 'C1', @Horario, 'ADMIN', '2024-03-05')",
                         "@Empresa", iEmpresa, "@Horario", iHorario)
        Next
        Empresa(51)

        Using frmConsulta As New TalviVan.FrmConsultaIntegracionComedor
            frmConsulta.RefrescaDataset()
            Dim fila As DataRow = CType(frmConsulta.dgvIntegracionComedor.DataSource, DataTable).Rows.Cast(Of DataRow).Single
            Xunit.Assert.Equal("ANA", fila("Nombre"))
            Xunit.Assert.Equal("COMIDA", fila("Horario"))
            ' The status bar counts the listed rows.
            Xunit.Assert.Equal("1", frmConsulta.tsslNumeroDeRegistros.Text)
        End Using
    End Sub

    ''' <summary>
    ''' The canteen schedule setting is saved on the schedule of the selected company only.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElAjusteDeUnHorarioDeComedorSoloSeGuardaEnLaEmpresaElegida()
        _bd.Ejecutar("INSERT INTO HORARIO_COMEDOR (ID_EMPRESA, Descripcion, HoraInicial, HoraFinal, Incidencia_Por_Registro) VALUES (53, 'DESAYUNO', '1900-01-01 08:00:00', '1900-01-01 09:30:00', 0)")
        Dim iHorario As Integer = CInt(_bd.Consultar("SELECT MAX(Id_Horario_Comedor) FROM HORARIO_COMEDOR").Rows(0)(0))
        ' Re-reads the saved flag each time it is called, so the value can be checked after each
        ' save.
        Dim leer = Function() CInt(_bd.Consultar("SELECT Incidencia_Por_Registro FROM HORARIO_COMEDOR WHERE Id_Horario_Comedor = @Id", "@Id", iHorario).Rows(0)(0))

        Using respuestas As New Mensajes
            ' Company 54 does not own the schedule: the save is refused and the flag stays 0.
            Empresa(54)
            Using frmAjustes As New TalviVan.FrmAjustesHorarioComedor
                frmAjustes.IniciarForma(True, iHorario)
                frmAjustes.Show()
                ' Label format: description, two spaces, then the start and end times in HH:mm
                ' inside parentheses.
                Xunit.Assert.Equal("DESAYUNO  (08:00 - 09:30)", frmAjustes.lblHorario.Text)
                frmAjustes.tsbGrabar.PerformClick()
            End Using
            Xunit.Assert.Equal(0, leer())

            ' With the owning company selected, the same save sets the flag to 1.
            Empresa(53)
            Using frmAjustes As New TalviVan.FrmAjustesHorarioComedor
                frmAjustes.IniciarForma(True, iHorario)
                frmAjustes.Show()
                frmAjustes.tsbGrabar.PerformClick()
            End Using
            Xunit.Assert.Equal(1, leer())
            ' One refusal from the first save, then one confirmation from the second.
            Xunit.Assert.Equal({"No se encontró el horario de comedor en la empresa seleccionada.", "Ajustes del horario guardados."}, respuestas.Textos.ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' An open schedule loaded for editing whose save fails keeps its id, so saving it again
    ''' updates that schedule instead of adding a new one.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnHorarioAbiertoQueNoSeGuardaConservaSuId()
        Dim campos As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' The id lives in a private field, so it is read and written through reflection.
        Dim idHorario As Reflection.FieldInfo = GetType(TalviVan.FrmHorarioAbierto).GetField("_currentId", campos)
        Using respuestas As New Mensajes, visor As New System.Windows.Forms.Timer With {.Interval = 50},
              frmAbierto As New TalviVan.FrmHorarioAbierto("Modificacion", -1)
            ' The procedure is not in the test database, so the save fails; the error viewer is
            ' closed so the test ends.
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            visor.Start()
            ' Schedule 7 as its edit window holds it once loaded.
            idHorario.SetValue(frmAbierto, 7)
            frmAbierto.txtNombre.Text = "GUARDIAS"
            ' SaveSchedule is private and takes the sender and EventArgs of an event handler.
            GetType(TalviVan.FrmHorarioAbierto).GetMethod("SaveSchedule", campos).Invoke(frmAbierto, {frmAbierto, EventArgs.Empty})
            ' Exactly one message, the one raised by the failed save.
            Xunit.Assert.Equal(1, respuestas.Textos.Count)
            Xunit.Assert.Equal(7, CInt(idHorario.GetValue(frmAbierto)))
        End Using
    End Sub

    ''' <summary>
    ''' The fingerprint extraction lists the administered clocks and the company's employees that
    ''' have a PIN; a clock without a valid enabling code is not enabled for it.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaExtraccionDeHuellasNoHabilitaUnaTerminalSinCodigoValido()
        ' A clock row whose enabling code is expected to be rejected.
        _bd.Ejecutar("INSERT INTO ZK_TerminalesAdmon (Terminal, Modelo, NumeroSerie, IP_Local, Puerto, Numero_Dispositivo, Codigo_de_Habilitacion) VALUES ('ENTRADA', 'ZK - 5SMA/D', 'ZK0001234567890', '127.0.0.1', '4370', 1, 'BBBBBBBBBB')")
        Empleado(61, 6101, "H1", "ANA")
        ' H1 has a PIN; the employee row's IdEmpleado is then set to the registered id so the two
        ' rows match.
        _bd.Ejecutar("INSERT INTO tbEmpleados_Registrados (IdEmpresa, CodigoEmpleadoRegistrado, pin) VALUES (61, 'H1', '6101')")
        Dim iRegistrado As Integer = CInt(_bd.Consultar("SELECT MAX(idEmpleadoRegistrado) FROM tbEmpleados_Registrados").Rows(0)(0))
        _bd.Ejecutar("UPDATE Empleados SET IdEmpleado = @Id WHERE Codigo = 'H1'", "@Id", iRegistrado)
        ' H2 has an empty PIN and H3 belongs to company 62; neither may be listed.
        _bd.Ejecutar("INSERT INTO tbEmpleados_Registrados (IdEmpresa, CodigoEmpleadoRegistrado, pin) VALUES (61, 'H2', '')")
        _bd.Ejecutar("INSERT INTO tbEmpleados_Registrados (IdEmpresa, CodigoEmpleadoRegistrado, pin) VALUES (62, 'H3', '6201')")
        Empresa(61)

        Using frmExtraccion As New TalviVan.FrmZKExtraccionHuellasDigitales
            frmExtraccion.IniciarForma("")
            Dim terminal As DataRow = CType(frmExtraccion.dgvTerminales.DataSource, DataTable).Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Terminal")) = "ENTRADA")
            Xunit.Assert.Equal("TERMINAL NO HABILITADA", terminal("Estado"))
            Dim empleado As DataRow = CType(frmExtraccion.dgvEmpleados.DataSource, DataTable).Rows.Cast(Of DataRow).Single
            Xunit.Assert.Equal("6101", empleado("pin"))
            Xunit.Assert.Equal("ANA", empleado("NombreLargo"))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaIncidenciaGeneradaSeGuardaEnSuDiaConLaHoraDelServidor()
        ' The date text "05/03/2024" is read day first, giving 5 March 2024, as the assertion
        ' below shows; the call returns 1.
        Xunit.Assert.Equal(1, TalviVan.modFunciones.InsertarIncidenciaGenerada(7001, 12, "05/03/2024", 1, "FALTA", "Falta injustificada", "SISTEMA", "Sin registros", 0))

        Dim fila As DataRow = _bd.Consultar("SELECT * FROM IncidenciasGeneradas WHERE IdEmpleado = 7001").Rows.Cast(Of DataRow).Single
        Xunit.Assert.Equal(New Date(2024, 3, 5), CDate(fila("Fecha")))
        Xunit.Assert.Equal("FALTA", fila("Incidencia"))
        Xunit.Assert.Equal(0, CInt(fila("RegistroFijo")))
        ' The registration time is expected to carry today's date.
        Xunit.Assert.Equal(Today, CDate(fila("FechaRegistro")).Date)
    End Sub

    <Xunit.Fact>
    Public Sub UnMenuSoloSeHabilitaConElPrivilegioDelUsuario()
        _bd.Ejecutar("INSERT INTO PrivilegiosUsuarios (IdUsuario, Forma, Menu) VALUES ('SUPERVISOR', 'Integracion de Empleados', 'tsmiHorarios')")
        ' The global user is saved and restored in Finally, so the tests that run afterwards see
        ' the original user.
        Dim sUsuario As String = TalviVan.modVariables.gl_Ad.idUsuario
        Try
            TalviVan.modVariables.gl_Ad.idUsuario = "SUPERVISOR"
            Xunit.Assert.True(TalviVan.modPrivilegios.RevisarMenuUsuario("Integracion de Empleados", "tsmiHorarios"))
            ' The same user without a row for this menu is refused.
            Xunit.Assert.False(TalviVan.modPrivilegios.RevisarMenuUsuario("Integracion de Empleados", "tsmiGafete"))
            TalviVan.modVariables.gl_Ad.idUsuario = "CAPTURISTA"
            ' Another user is refused the menu that SUPERVISOR holds.
            Xunit.Assert.False(TalviVan.modPrivilegios.RevisarMenuUsuario("Integracion de Empleados", "tsmiHorarios"))
        Finally
            TalviVan.modVariables.gl_Ad.idUsuario = sUsuario
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub ElCorreoMovilSeGuardaSoloEnElEmpleadoDeLaEmpresaElegida()
        ' The same PIN exists in companies 71 and 72.
        For Each iEmpresa As Integer In {71, 72}
            _bd.Ejecutar("INSERT INTO tbEmpleados_Registrados (IdEmpresa, CodigoEmpleadoRegistrado, pin, CorreoMovil) VALUES (@Empresa, 'M1', '7100', 'viejo@empresa.mx')", "@Empresa", iEmpresa)
        Next
        Empresa(71)

        ' The new address is stored without its surrounding spaces, and only in company 71;
        ' ordering by IdEmpresa lists 71 first.
        TalviVan.MailTC_FuncionesGenerales.ActualizarCorreoMovil_TC(True, 7100, "viejo@empresa.mx", " ana@empresa.mx ", "")
        Xunit.Assert.Equal({"ana@empresa.mx", "viejo@empresa.mx"},
                           _bd.Consultar("SELECT CorreoMovil FROM tbEmpleados_Registrados WHERE pin = '7100' ORDER BY IdEmpresa").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)
    End Sub

    <Xunit.Fact>
    Public Sub LaTransferenciaCuentaLosRegistrosDeLaEmpresaEnCadaTabla()
        Empleado(81, 8101, "T1", "ANA")
        Empleado(81, 8102, "T2", "BETO")
        Empleado(82, 8201, "T3", "CARLA")
        _bd.Ejecutar("INSERT INTO DiasInhabiles (idEmpresa, DiaInhabil, Descripcion) VALUES (81, '20240101', 'Año nuevo')")
        Empresa(81)

        Using frmTransferir As New TalviVan.FrmTransferirEmpresa
            frmTransferir.IniciarForma()
            ' Keys are lowercase table names; ToDictionary throws if a name appears twice.
            Dim tablas = frmTransferir.dgvTablas.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).ToDictionary(Function(r) CStr(r.Cells("colTabla").Value).ToLower, Function(r) CInt(r.Cells("colRegistros").Value))
            Xunit.Assert.Equal(2, tablas("empleados"))
            Xunit.Assert.Equal(1, tablas("diasinhabiles"))
            ' Only the tables that have rows of company 81 are listed, and the total 3 is 2
            ' employees plus 1 holiday.
            Xunit.Assert.Equal(2, tablas.Count)
            Xunit.Assert.Equal("3", frmTransferir.tsslNumeroDeRegistros.Text)
        End Using
    End Sub

    ''' <summary>The badge shows the logo saved for the selected company.</summary>
    <Xunit.Fact>
    Public Sub ElGafeteMuestraElLogoDeLaEmpresaElegida()
        Dim arLogo As Byte()
        ' A 4×3 PNG is built in memory, so its size proves that the saved logo was loaded.
        Using bmp As New Drawing.Bitmap(4, 3), ms As New IO.MemoryStream
            bmp.Save(ms, Drawing.Imaging.ImageFormat.Png)
            arLogo = ms.ToArray
        End Using
        _bd.Ejecutar("INSERT INTO Sistema_Empresas (IdEmpresaOriginal, Logo) VALUES (92, @Logo)", "@Logo", arLogo)
        Empresa(92)

        Using visor As New System.Windows.Forms.Timer With {.Interval = 50}, frmGafete As New TalviVan.FrmGafete
            ' A failing query opens the error viewer, which is closed so the test ends.
            AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
            visor.Start()
            frmGafete.RefrescaDataset()
            Xunit.Assert.Equal(New Drawing.Size(4, 3), frmGafete.pbEmpresa.Image.Size)
        End Using
    End Sub

    ''' <summary>
    ''' The punches of the attendance sheet go into the punch table of the selected company; a
    ''' row without PIN or with a date that cannot be read is rejected.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LasChecadasDeLaHojaSeImportanYLasIncompletasSeRechazan()
        Dim hoja As New DataTable
        For Each columna As String In {"PIN", "CodigoEmpleado", "Fecha", "Hora"}
            hoja.Columns.Add(columna, GetType(Object))
        Next
        ' One complete row, one with an empty PIN and one whose date cannot be read.
        hoja.Rows.Add("9101", "A1", New Date(2024, 3, 5), "08:05")
        hoja.Rows.Add("", "A2", New Date(2024, 3, 5), "08:10")
        hoja.Rows.Add("9103", "A3", "no es fecha", "08:15")
        Dim importacion As New TalviVan.ImportacionAsistencias
        importacion.dsImportacion.Tables.Add(hoja)
        Empresa(91)

        Dim sBitacora As String = importacion.ImportarAsistencias()
        Xunit.Assert.Contains("Registros leídos: 3", sBitacora)
        Xunit.Assert.Contains("Registros importados: 1", sBitacora)
        Dim fila As DataRow = _bd.Consultar("SELECT * FROM RegistrosTalviVan WHERE IdEmpresaRegistrada = 91").Rows.Cast(Of DataRow).Single
        Xunit.Assert.Equal("9101", fila("PIN"))
        ' The stored punch joins the sheet's date with the 08:05 time.
        Xunit.Assert.Equal(New Date(2024, 3, 5, 8, 5, 0), CDate(fila("FechaHora")))
    End Sub

    ''' <summary>
    ''' An employee is registered by PIN on every administered clock; a clock that does not answer
    ''' is reported and the others still get the employee.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElEmpleadoSeRegistraPorSuPinEnLasTerminalesQueResponden()
        ' The list holds one terminal with the IP, port and number of the COMEDOR row below;
        ' BODEGA's number 4 has no matching entry and is expected to be reported as unreachable.
        Dim reloj As New ZKTerminales.Terminal With {.IP = "127.0.0.1", .Puerto = 4370, .Numero = 3, .Modelo = "ZK - 5SMA/D", .RespuestaConexion = "OK"}
        ZKTerminales.Terminales.Archivo = Nothing
        ZKTerminales.Terminales.Lista.Add(reloj)
        _bd.Ejecutar("INSERT INTO ZK_TerminalesAdmon (Terminal, Modelo, IP_Local, Puerto, Numero_Dispositivo) VALUES ('COMEDOR', 'ZK - 5SMA/D', '127.0.0.1', '4370', 3)")
        _bd.Ejecutar("INSERT INTO ZK_TerminalesAdmon (Terminal, Modelo, IP_Local, Puerto, Numero_Dispositivo) VALUES ('BODEGA', 'ZK - 5SMA/D', '127.0.0.1', '4370', 4)")
        _bd.Ejecutar("INSERT INTO tbEmpleados_Registrados (IdEmpresa, CodigoEmpleadoRegistrado, pin) VALUES (93, 'Z1', '9301')")
        Dim iRegistrado As Integer = CInt(_bd.Consultar("SELECT MAX(idEmpleadoRegistrado) FROM tbEmpleados_Registrados").Rows(0)(0))

        Try
            Dim sResultado As String
            Using respuestas As New Mensajes
                sResultado = TalviVan.modZK_Funciones.TransferirEmpleadoHaciaDispositivoBiometrico(0, iRegistrado, True)
                Xunit.Assert.Empty(respuestas.Textos)
            End Using
            Xunit.Assert.Contains("Terminal [COMEDOR] empleado 9301 registrado.", sResultado)
            Xunit.Assert.Contains("Terminal [BODEGA] no se pudo conectar.", sResultado)
            ' The terminal object itself received user 9301.
            Xunit.Assert.Contains(reloj.Usuarios, Function(u) u.Id = "9301")
        Finally
            ' The terminal list is shared, so the test's entry is removed even when an assertion
            ' fails.
            ZKTerminales.Terminales.Lista.Remove(reloj)
        End Try
    End Sub

    ''' <summary>
    ''' A table with nothing to save gives "no records" while another table of its data set has
    ''' changes.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaTablaSinCambiosNoSeGrabaAunqueOtraTablaDelConjuntoLosTenga()
        Dim ds As New DataSet
        ds.Tables.Add("DiasInhabiles").Columns.Add("Descripcion")
        ds.Tables(0).Rows.Add("Navidad")
        ' AcceptChanges leaves the first table with no pending changes, while the second table
        ' still holds an added row.
        ds.Tables(0).AcceptChanges()
        ds.Tables.Add("Otra").Columns.Add("Valor")
        ds.Tables(1).Rows.Add("x")
        With TalviVan.modVariables.ini_Ad
            Xunit.Assert.Equal(-1, TalviVan.modLMDs.Ejecutar_AfectacionAutomatica(ds.Tables(0), "SELECT * FROM DiasInhabiles", .NombreDelSistemaChecador, .BaseDatosInstanciaTalviVan))
        End With
    End Sub

    ''' <summary>
    ''' A new employee on the employee sheet is neither left unresolved nor refused as an existing key.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnEmpleadoNuevoDeLaHojaNoQuedaSinResolver()
        Dim hoja As New DataTable
        For Each columna As String In {"APaterno", "AMaterno", "Nombre", "Nombre2", "ClaveEmpleado", "PerteneceAlHorario", "AfectaComerEnSitio", "HoraDeLlegada", "FaltasPermitidasEnElAnio", "TipoTrabajador", "Observaciones"}
            hoja.Columns.Add(columna, GetType(Object))
        Next
        ' One new employee with its key E-101, saved for company 94.
        hoja.Rows.Add("PEREZ", "GARCIA", "JUAN", "", "E-101", "Oficinas", "", "08:00", "3", "", "")
        Empresa(94)
        Dim importacion As New TalviVan.ImportacionEmpleados
        importacion.dsImportacion.Tables.Add(hoja)

        Using respuestas As New Mensajes
            Dim sBitacora As String = importacion.ImportarEmpleados()
            Xunit.Assert.DoesNotContain("ya se encuentra", sBitacora)
            ' The log must end with zero employees left unresolved out of the one read.
            Xunit.Assert.EndsWith("Total empleados sin resolver: 0 De 1", sBitacora)
        End Using
    End Sub

End Class
