''' <summary>
''' One test per job of the forms written for the second wave: the wait window, the request of a
''' terminal's enabling code, the commands viewer, the fingerprint extraction, the overtime detail,
''' the bulk integration of payroll employees, the canteen schedule settings and the saved event
''' projection. The notification detail, the canteen integration query and the test mail need the
''' database or a mail server and are not tested here.
''' </summary>
Public Class FormulariosNuevosTests

    <Xunit.Fact>
    Public Sub LaVentanaDeEsperaMuestraElMensajeYSeCierra()
        ' The third argument sets the label's fore colour, False keeps the message in regular
        ' weight and the last argument becomes the window caption; the window itself is kept in
        ' modFunciones.MyFormShowWindow, which the next line reads back.
        TalviVan.modFunciones.HabilitarShowWindow("Probando conexión", Drawing.Color.White, Drawing.Color.Blue, False, "Espere un momento")
        Dim frmEspera As TalviVan.FrmShowWindow = TalviVan.modFunciones.MyFormShowWindow
        Try
            Xunit.Assert.True(frmEspera.Visible)
            Xunit.Assert.Equal("Espere un momento", frmEspera.Text)
            Xunit.Assert.Equal("Probando conexión", frmEspera.lblMensaje.Text)
            Xunit.Assert.Equal(Drawing.Color.Blue, frmEspera.lblMensaje.ForeColor)
            Xunit.Assert.False(frmEspera.lblMensaje.Font.Bold)

            ' A second message reuses the open window.
            TalviVan.modFunciones.HabilitarShowWindow("Extrayendo", Drawing.Color.White, Drawing.Color.Blue, True)
            ' Assert.Same shows the second call writes into the window already open instead of
            ' creating a new one, and its True argument turns the label bold.
            Xunit.Assert.Same(frmEspera, TalviVan.modFunciones.MyFormShowWindow)
            Xunit.Assert.Equal("Extrayendo", frmEspera.lblMensaje.Text)
            Xunit.Assert.True(frmEspera.lblMensaje.Font.Bold)
        Finally
            ' Closing in Finally means a failed assertion cannot leave the shared window open for
            ' the tests that follow; after this call the form must report itself disposed.
            TalviVan.modFunciones.InhabilitarShowWindow()
        End Try
        Xunit.Assert.True(frmEspera.IsDisposed)
    End Sub

    <Xunit.Fact>
    Public Sub LaSolicitudDelCodigoLlevaLosDatosDeLaTerminal()
        Using frmSolicitud As New TalviVan.FrmSolicitud
            ' The serial number is passed with spaces around it, yet the expected request line
            ' shows it without them, so the form trims it.
            frmSolicitud.DatosTerminal(" 0123456789AB ", "192.168.1.20", "ZK - 5SMA/D", "1")
            frmSolicitud.IniciarForma("ZKTempoHelpDesk")

            ' Assert.Contains compares whole array elements, so each label and its value must
            ' match one request line exactly.
            Dim arDatos() As String = frmSolicitud.DatosDeLaSolicitud
            Xunit.Assert.Contains("Número de serie de la terminal: 0123456789AB", arDatos)
            Xunit.Assert.Contains("IP: 192.168.1.20", arDatos)
            Xunit.Assert.Contains("Modelo: ZK - 5SMA/D", arDatos)
            Xunit.Assert.Contains("Número de dispositivo: 1", arDatos)
            ' The terminal the code is asked for cannot be changed in the request.
            Xunit.Assert.True(frmSolicitud.txtNumeroSerie.ReadOnly AndAlso frmSolicitud.txtModelo.ReadOnly)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub UnComandoSinRespuestaDeLaTerminalQuedaPendiente()
        ' Command 1 sets a commit time but no cmdReturn, and command 2 sets cmdReturn to 0. The
        ' expected states show a command without a return value listed as Pendiente and one with a
        ' value as Ejecutado, in the order given.
        Dim lComandos As New List(Of TalviVan.CTCTerminalesCMD) From {
            New TalviVan.CTCTerminalesCMD With {.id = 1, .comando = "GetAttLog", .cmdCommitTimes = New Date(2024, 3, 5, 8, 0, 0)},
            New TalviVan.CTCTerminalesCMD With {.id = 2, .comando = "SetUserInfo", .cmdReturn = 0}}

        Dim dtComandos As DataTable = TalviVan.FrmVisorComandos.TablaDeComandos(lComandos)
        Xunit.Assert.Equal({"Pendiente", "Ejecutado"}, dtComandos.Rows.Cast(Of DataRow).Select(Function(r) r("Estado").ToString).ToArray)
        ' A pending command's Resultado is DBNull rather than a number, and Registrado carries its
        ' cmdCommitTimes unchanged.
        Xunit.Assert.True(IsDBNull(dtComandos.Rows(0)("Resultado")))
        Xunit.Assert.Equal(New Date(2024, 3, 5, 8, 0, 0), dtComandos.Rows(0)("Registrado"))

        ' A failed service call lists nothing.
        Xunit.Assert.Equal(0, TalviVan.FrmVisorComandos.TablaDeComandos(Nothing).Rows.Count)
    End Sub

    <Xunit.Fact>
    Public Sub CadaDedoExtraidoSeGuardaEnSuColumnaDeBioData()
        ' The order FrmZKSincronizaEmpleadosTerminales reads them back in: biofinger1..9, then 0.
        Xunit.Assert.Equal("biofinger1", TalviVan.FrmZKExtraccionHuellasDigitales.ColumnaDeHuella(0))
        ' Indexes 0 to 8 name biofinger(index + 1), so 8 gives biofinger9.
        Xunit.Assert.Equal("biofinger9", TalviVan.FrmZKExtraccionHuellasDigitales.ColumnaDeHuella(8))
        ' Index 9 wraps round to biofinger0, the last column in read order.
        Xunit.Assert.Equal("biofinger0", TalviVan.FrmZKExtraccionHuellasDigitales.ColumnaDeHuella(9))
        ' An index past the ten fingers raises instead of naming a column.
        Xunit.Assert.Throws(Of ArgumentOutOfRangeException)(Function() TalviVan.FrmZKExtraccionHuellasDigitales.ColumnaDeHuella(10))

        ' The clock is read through the object of its model.
        Xunit.Assert.Same(TalviVan.modZK_Funciones.ZK_TFT, TalviVan.FrmZKExtraccionHuellasDigitales.ObjetoZK("ZK - F702/F20"))
        ' The model text picks one of the two shared objects in modZK_Funciones; Assert.Same
        ' requires that very instance, not a copy.
        Xunit.Assert.Same(TalviVan.modZK_Funciones.ZK_BYN, TalviVan.FrmZKExtraccionHuellasDigitales.ObjetoZK("ZK - 5SMA/D"))
    End Sub

    <Xunit.Fact>
    Public Sub LasHorasExtrasDelPeriodoSeMuestranTodas()
        Dim dtHorasExtras As New DataTable
        dtHorasExtras.Columns.Add("IdEmpleado", GetType(Integer))
        dtHorasExtras.Columns.Add("Horas", GetType(Double))
        dtHorasExtras.Rows.Add(7, 1.5)
        dtHorasExtras.Rows.Add(9, 2.0)

        Using frmHorasExtras As New TalviVan.FrmHorasExtras
            ' The form is shown before IniciaForma, so the grid's rows and the counter are read
            ' from a live window.
            frmHorasExtras.Show()
            frmHorasExtras.IniciaForma("Periodo 5 del 04/03/2024 al 10/03/2024", dtHorasExtras)
            Xunit.Assert.Equal("Periodo 5 del 04/03/2024 al 10/03/2024", frmHorasExtras.lblPeriodo.Text)
            Xunit.Assert.Equal(2, frmHorasExtras.dgvHorasExtras.Rows.Count)
            ' Two bound rows give the status text "2", with no padding.
            Xunit.Assert.Equal("2", frmHorasExtras.tsslNumeroDeRegistros.Text)
            frmHorasExtras.Close()
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub SoloSeIntegranLosEmpleadosQueLaEmpresaNoTieneEnTalviVan()
        Dim dtNominas As New DataTable
        dtNominas.Columns.Add("ClaveEmp", GetType(String))
        dtNominas.Columns.Add("Nombre", GetType(String))
        dtNominas.Rows.Add("A01", "Ana")
        dtNominas.Rows.Add("B02", "Beto")
        dtNominas.Rows.Add("C03", "Carla")

        Dim dtTempo As New DataTable
        dtTempo.Columns.Add("ClaveEmp", GetType(String))
        dtTempo.Columns.Add("IdEmpresaRegistrada", GetType(Integer))
        ' The trailing space after B02 still matches the payroll key "B02", so keys are compared
        ' without surrounding spaces.
        dtTempo.Rows.Add("B02 ", 5)
        ' The same key in another company does not count.
        dtTempo.Rows.Add("C03", 7)

        ' For company 5, A01 has no TalviVan row, B02 has one and C03 has one only under company
        ' 7. That leaves A01 and C03, in payroll order.
        Dim dtPorIntegrar As DataTable = TalviVan.FrmIntegracionMasivaDeEmpleados.EmpleadosPorIntegrar(dtNominas, dtTempo, 5)
        Xunit.Assert.Equal({"A01", "C03"}, dtPorIntegrar.Rows.Cast(Of DataRow).Select(Function(r) r("ClaveEmp").ToString).ToArray)
    End Sub

    <Xunit.Fact>
    Public Sub ElAjusteDelHorarioDeComedorParteDelValorGuardado()
        Using frmAjustes As New TalviVan.FrmAjustesHorarioComedor()
            ' The checkbox follows the flag on every call, so a second call with False clears what
            ' the first one set.
            frmAjustes.IniciarForma(True, 12)
            Xunit.Assert.True(frmAjustes.chkIncidenciaPorRegistro.Checked)
            frmAjustes.IniciarForma(False, 12)
            Xunit.Assert.False(frmAjustes.chkIncidenciaPorRegistro.Checked)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaProyeccionGuardadaSeMuestraPorEmpleadoYMarcaLosEventosEncimados()
        ' NombreEmpleado is added on top of the stored structure because the employee list reads
        ' its names from that column.
        Dim dtProyeccion As DataTable = TalviVan.modProyeccionEventos.CrearEstructura_tbProyeccionDeEventos
        dtProyeccion.Columns.Add("NombreEmpleado", GetType(String))
        AgregarEvento(dtProyeccion, 7, "Entrada", "Entrada", 2, "Ana")
        ' The rows whose ConcurrenciaDeEventos equals their Evento expect "No" in cCancelado,
        ' while this RDC row expects "Si".
        AgregarEvento(dtProyeccion, 7, "Salida", "RDC", 2, "Ana")
        ' Beto's profile is Nothing and is stored as DBNull, which the viewer reports as profile
        ' 1.
        AgregarEvento(dtProyeccion, 9, "Entrada", "Entrada", Nothing, "Beto")

        Dim dtVisor As DataTable = TalviVan.FrmProyeccionDeEventos.TablaParaVisor(dtProyeccion)
        Xunit.Assert.Equal({7, 7, 9}, dtVisor.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("cFolioEmpleadoEnClase"))).ToArray)
        ' Without a rotation profile the event belongs to profile 1.
        Xunit.Assert.Equal({2, 2, 1}, dtVisor.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("cPerfil"))).ToArray)
        Xunit.Assert.Equal({"No", "Si", "No"}, dtVisor.Rows.Cast(Of DataRow).Select(Function(r) r("cCancelado").ToString).ToArray)

        ' Ana's two rows yield one entry for id 7, so employees come out once each, in order of
        ' first appearance.
        Dim dtEmpleados As DataTable = TalviVan.FrmProyeccionDeEventos.EmpleadosDeLaProyeccion(dtProyeccion)
        Xunit.Assert.Equal({7, 9}, dtEmpleados.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("00_IdEmpleadoRegistrado"))).ToArray)
        Xunit.Assert.Equal({"Ana", "Beto"}, dtEmpleados.Rows.Cast(Of DataRow).Select(Function(r) r("Nombre").ToString).ToArray)
    End Sub

    ''' <summary>
    ''' Fills only the columns the viewer assertions read. With two operands, If returns
    ''' DBNull.Value when the profile is Nothing.
    ''' </summary>
    Private Shared Sub AgregarEvento(ByVal pProyeccion As DataTable, ByVal pIdEmpleado As Integer, ByVal pEvento As String, ByVal pConcurrencia As String, ByVal pPerfil As Object, ByVal pNombre As String)
        Dim drEvento As DataRow = pProyeccion.NewRow
        drEvento("idEmpleadoRegistrado") = pIdEmpleado
        drEvento("Evento") = pEvento
        drEvento("ConcurrenciaDeEventos") = pConcurrencia
        drEvento("PerfilRotativo_idHorarioMaestro") = If(pPerfil, DBNull.Value)
        drEvento("NombreEmpleado") = pNombre
        pProyeccion.Rows.Add(drEvento)
    End Sub

    ''' <summary>
    ''' A finger of the right hand chosen for capture after one of the left stays the only one marked.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElDedoElegidoParaCapturarQuedaMarcado()
        Using frmBiometria As New TalviVan.FrmZKRegistrarInformacionBiometrica
            frmBiometria.Show()
            frmBiometria.chkManoIzqCaptuar.SelectedIndex = 2
            ' Only SelectedIndex is set, never a check state, so the check on the right and the
            ' cleared left list both come from the form's own selection handling.
            frmBiometria.chkManoDerCaptuar.SelectedIndex = 1
            Xunit.Assert.Equal({1}, frmBiometria.chkManoDerCaptuar.CheckedIndices.Cast(Of Integer).ToArray)
            Xunit.Assert.Empty(frmBiometria.chkManoIzqCaptuar.CheckedIndices)
        End Using
    End Sub

    ''' <summary>
    ''' The punches a terminal holds for the chosen days, all of the last day included, are extracted;
    ''' those of the day after are not. The address is a plain key, since each punch's TIPO (the
    ''' address) is looked up as a number among the terminals.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LasChecadasDeLosDiasElegidosSeExtraenDeLaTerminal()
        ' IP "5" is also the key the terminal grid row carries. The three punches fall on the
        ' 14th, 15th and 16th, and the range set below covers only the first two days.
        Dim reloj As New ZKTerminales.Terminal With {.IP = "5", .Numero = 1}
        For Each dChecada As Date In {New Date(2024, 3, 14, 8, 0, 0), New Date(2024, 3, 15, 17, 30, 0), New Date(2024, 3, 16, 8, 0, 0)}
            ' Ids run 1, 2 and 3 because each is taken from the count before that punch is added.
            reloj.Registros.Add(New ZKTerminales.Registro With {.Id = reloj.Registros.Count + 1, .IdUsuario = "15", .Fecha = dChecada})
        Next
        ' The terminal list is shared by the whole process, so the terminal added here is removed
        ' again in Finally.
        ZKTerminales.Terminales.Archivo = Nothing
        ZKTerminales.Terminales.Lista.Add(reloj)
        ' The licence type is a shared setting; it is saved here and put back in Finally after the
        ' test sets it to "11".
        Dim sLicencia As String = TalviVan.modVariables.ini_Ad.LicTipoLicencia
        Dim terminales As New DataTable
        For Each sColumna As String In {"ColKeyModeloTerminal", "ColLabelNombrePc", "ColKeyIpp", "ColValueNumTerminal", "ColVersion"}
            terminales.Columns.Add(sColumna)
        Next
        ' A single row whose key 5 and device number 1 match reloj.
        terminales.Rows.Add("K40", "CASETA", "5", "1", "")
        Dim claves As New DataTable
        claves.Columns.Add("KEY_MODELO_TERMINAL", GetType(Integer))
        claves.Columns.Add("PK_TERMINAL", GetType(Integer))
        claves.Columns.Add("LABEL_NOMBRE_PC")
        Try
            TalviVan.modVariables.ini_Ad.LicTipoLicencia = "11"
            Using frmExtraccion As New TalviVan.FrmZKExtraccionDeRegistrosDesdeTerminales,
                  cierre As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                Dim campos As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                With GetType(TalviVan.FrmZKExtraccionDeRegistrosDesdeTerminales)
                    ' The date range is kept in private fields, so it is set through reflection.
                    ' The end date is the 15th at midnight, yet the 17:30 punch of that day is
                    ' expected.
                    .GetField("_fechaInicial", campos).SetValue(frmExtraccion, New Date(2024, 3, 14))
                    .GetField("_endDate", campos).SetValue(frmExtraccion, New Date(2024, 3, 15))
                    .GetField("_excludedKeys", campos).SetValue(frmExtraccion, ", 5, ")
                    ' An empty view with these three columns stands in for the keys already held.
                    .GetField("_registrosView", campos).SetValue(frmExtraccion, New DataView(claves))
                End With
                frmExtraccion.Show()
                frmExtraccion.dgvTerminales.DataSource = terminales
                ' The selected grid row is the terminal the extraction reads.
                frmExtraccion.dgvTerminales.Rows(0).Selected = True
                ' The extraction's log window is closed as it opens.
                AddHandler cierre.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmZKBitacoraEjecucionTerminales).ToList.ForEach(Sub(f) f.Close())
                frmExtraccion.ExtraerRegistrosDesdeTerminales()
                ' The 08:00 punch of the 16th falls after the last day and is left out. The rest
                ' come back in the order they were taken from the terminal.
                Xunit.Assert.Equal({New Date(2024, 3, 14, 8, 0, 0), New Date(2024, 3, 15, 17, 30, 0)},
                                   frmExtraccion.dgvRegistros.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) CDate(r.Cells("DateTime").Value)).ToArray)
            End Using
        Finally
            ' Removing the terminal and restoring the licence type leaves the shared state as it
            ' was before the test.
            ZKTerminales.Terminales.Lista.Remove(reloj)
            TalviVan.modVariables.ini_Ad.LicTipoLicencia = sLicencia
        End Try
    End Sub

End Class
