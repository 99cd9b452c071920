''' <summary>
''' Rules of the program's modules that the jobs rest on: date and time conversions, day names,
''' schedule arithmetic, the event projection of a rotating profile, terminal addresses and
''' mail settings, and the refusal of wrong terminal enabling codes.
''' </summary>
Public Class ModulosTests

    <Xunit.Fact>
    Public Sub LasFechasSeConviertenALasFormasQueUsanLasConsultas()
        Dim dFecha As New Date(2024, 3, 5, 8, 7, 9)

        Xunit.Assert.Equal("20240305", TalviVan.modFunciones.ConvierteHacia_aaaammdd(dFecha))
        ' The period labels hold dd/MM/yyyy text; it is read day first in any culture.
        Xunit.Assert.Equal("20240305", TalviVan.modFunciones.ConvierteHacia_aaaammdd("05/03/2024"))
        Xunit.Assert.Equal("2024-03-05 08:07:09", TalviVan.modFunciones.ConvierteHacia_aaaa_mm_dd_HHmmss(dFecha))
        ' Text that is not a date (an empty observation) comes back as it was.
        Xunit.Assert.Equal("", TalviVan.modFunciones.ConvierteHacia_aaaa_mm_dd_HHmmss(""))
        Xunit.Assert.Equal("20240305 08:07:09", TalviVan.modZK_Funciones.FechaHaciaANSI(dFecha))
    End Sub

    <Xunit.Fact>
    Public Sub LosDiasSeNombranEnEspanolSinImportarLaCultura()
        Dim lNombres As New List(Of String)
        For iDia As Integer = 0 To 6
            ' 2024-03-04 is a Monday.
            lNombres.Add(TalviVan.modFunciones.DiaDeNumeroHaciaLetra(New Date(2024, 3, 4).AddDays(iDia)))
        Next
        Xunit.Assert.Equal({"Lunes", "Martes", "Miércoles", "Jueves", "Viernes", "Sábado", "Domingo"}, lNombres.ToArray)
    End Sub

    <Xunit.Fact>
    Public Sub LasDuracionesDeTurnoSeEscribenYSeLeenEnHorasYMinutos()
        ' 08:00 to 17:00 less a 15-minute break and a one-hour meal.
        Xunit.Assert.Equal("07:45", TalviVan.modFunciones.ConvertirSegundosEnHorasMinutosString(27900))
        ' A weekly total passes 24 hours; seconds below a minute are dropped.
        Xunit.Assert.Equal("48:00", TalviVan.modFunciones.ConvertirSegundosEnHorasMinutosString(172859))
        ' An exit before the entry gives a negative duration.
        Xunit.Assert.Equal("-01:30", TalviVan.modFunciones.ConvertirSegundosEnHorasMinutosString(-5400))

        Xunit.Assert.Equal(27900, TalviVan.modFunciones.CalculoEnSegundos("07:45"))
        Xunit.Assert.Equal(172800, TalviVan.modFunciones.CalculoEnSegundos(TalviVan.modFunciones.ConvertirSegundosEnHorasMinutosString(172800)))
        Xunit.Assert.Equal(0, TalviVan.modFunciones.CalculoEnSegundos(""))
    End Sub

    ''' <summary>
    ''' A rotating profile is projected as one Entrada window over the whole shift, named from the
    ''' event catalogue, in the columns the projection table is built with; the next night, chained
    ''' to it, is not taken for a duplicate.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnPerfilRotativoSeProyectaComoUnaSolaVentanaDeEntrada()
        Dim dtEmpleados As New DataTable
        dtEmpleados.Columns.Add(TalviVan.modProyeccionEventos.gl_key_idEmpleadoRegistrado, GetType(Integer))
        dtEmpleados.Columns.Add(TalviVan.modProyeccionEventos.gl_key_IdDeEmpleado, GetType(String))
        dtEmpleados.Rows.Add(7, "E-007")

        Dim dtTurnos As New DataTable
        For Each sColumna In {TalviVan.modProyeccionEventos.gl_key_idPeriodoHorario, TalviVan.modProyeccionEventos.gl_key_idHorarioMaestro, TalviVan.modProyeccionEventos.gl_key_idHorarioDetalle}
            dtTurnos.Columns.Add(sColumna, GetType(Integer))
        Next
        dtTurnos.Columns.Add(TalviVan.modProyeccionEventos.gl_key_fechaInicio, GetType(Date))
        dtTurnos.Columns.Add(TalviVan.modProyeccionEventos.gl_key_fechaComida, GetType(Date))
        dtTurnos.Columns.Add(TalviVan.modProyeccionEventos.gl_key_fechaTermina, GetType(Date))
        dtTurnos.Columns.Add(TalviVan.modProyeccionEventos.gl_key_byPerfilRotativo, GetType(Boolean))
        dtTurnos.Columns.Add(TalviVan.modProyeccionEventos.gl_key_byComidaRotativa, GetType(Boolean))
        dtTurnos.Rows.Add(3, 11, 21, New Date(2024, 3, 4, 22, 0, 0), New Date(2024, 3, 5, 2, 0, 0), New Date(2024, 3, 5, 6, 0, 0), True, False)

        Dim dtAjustes As New DataTable
        dtAjustes.Columns.Add(TalviVan.modProyeccionEventos.gl_key_idPeriodoHorario, GetType(Integer))
        dtAjustes.Columns.Add(TalviVan.modProyeccionEventos.gl_key_idEmpleadoRegistrado, GetType(Integer))
        dtAjustes.Rows.Add(3, 7)
        dtAjustes.Rows.Add(4, 8)

        Dim dtCatalogo As New DataTable
        dtCatalogo.Columns.Add(TalviVan.modProyeccionEventos.gl_key_Id_Evento, GetType(Integer))
        dtCatalogo.Columns.Add(TalviVan.modProyeccionEventos.gl_key_Evento, GetType(String))
        dtCatalogo.Columns.Add(TalviVan.modProyeccionEventos.gl_key_Descripcion, GetType(String))
        dtCatalogo.Rows.Add(1, "Entrada", "Entrada al turno ")

        Dim dtProyeccion As DataTable = TalviVan.modProyeccionEventos.VerificarProyeccion(Nothing, dtEmpleados, dtTurnos, dtAjustes, dtCatalogo)

        Dim drVentana As DataRow = Xunit.Assert.Single(dtProyeccion.Rows.Cast(Of DataRow))
        Xunit.Assert.Equal(7, drVentana(TalviVan.modProyeccionEventos.gl_key_idEmpleadoRegistrado))
        Xunit.Assert.Equal(11, drVentana(TalviVan.modProyeccionEventos.gl_key_idHorarioMaestro))
        Xunit.Assert.Equal(1, drVentana(TalviVan.modProyeccionEventos.gl_key_Id_Evento))
        Xunit.Assert.Equal("Entrada al turno", drVentana(TalviVan.modProyeccionEventos.gl_key_ConcurrenciaDeEventos))
        Xunit.Assert.Equal(New Date(2024, 3, 4, 22, 0, 0), drVentana(TalviVan.modProyeccionEventos.gl_key_FechaHoraInicia))
        Xunit.Assert.Equal(New Date(2024, 3, 5, 6, 0, 0).AddMilliseconds(999), drVentana(TalviVan.modProyeccionEventos.gl_key_FechaHoraTermina))
        Xunit.Assert.Equal("2024-03-05 06:00:00", drVentana(TalviVan.modProyeccionEventos.gl_key_FechaHoraTermina_str))

        ' The next night follows the first without overlapping: neither window is marked as a
        ' possible duplicate (RDC), whose log would show.
        dtTurnos.Rows.Add(3, 11, 22, New Date(2024, 3, 5, 22, 0, 0), New Date(2024, 3, 6, 2, 0, 0), New Date(2024, 3, 6, 6, 0, 0), True, False)
        Using cierre As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler cierre.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmZKBitacoraEjecucionTerminales).ToList.ForEach(Sub(f) f.Close())
            cierre.Start()
            dtProyeccion = TalviVan.modProyeccionEventos.VerificarProyeccion(Nothing, dtEmpleados, dtTurnos, dtAjustes, dtCatalogo)
        End Using
        Xunit.Assert.Equal({"Entrada al turno", "Entrada al turno"}, dtProyeccion.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(TalviVan.modProyeccionEventos.gl_key_ConcurrenciaDeEventos))).ToArray)
    End Sub

    <Xunit.Fact>
    Public Sub LaDireccionDeUnaTerminalPierdeLosCerosALaIzquierda()
        Xunit.Assert.Equal("192.168.1.10", TalviVan.modZK_Funciones.ObtenerIP(" 192.168.001.010 "))
        Xunit.Assert.Equal("127.0.0.1", TalviVan.modZK_Funciones.ObtenerIP("localhost"))
    End Sub

    <Xunit.Fact>
    Public Sub UnaCuentaSmtpIncompletaNoSeAcepta()
        Dim lCuenta As New TalviVan.ClassSMTPClient With {.SMTP_Server = "127.0.0.1", .SMTP_Port = "2525", .Correo = "nomina@empresa.mx", .Contrasena = "x"}
        Xunit.Assert.True(TalviVan.MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(lCuenta))

        lCuenta.SMTP_Port = "70000"
        Xunit.Assert.False(TalviVan.MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(lCuenta))
        lCuenta.SMTP_Port = "25"
        lCuenta.Correo = "no es un correo"
        Xunit.Assert.False(TalviVan.MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(lCuenta))
        lCuenta.Correo = "nomina@empresa.mx"
        lCuenta.Contrasena = ""
        Xunit.Assert.False(TalviVan.MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(lCuenta))
    End Sub

    ''' <summary>The SMTP sink's certificate, made by stubs/hosts.sh when missing.</summary>
    Private Shared Function CertificadoDelBuzon() As String
        Dim pCertificado As New Diagnostics.ProcessStartInfo("bash", """" & IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ModulosTests).Assembly.Location), "../../../../../../stubs/hosts.sh")) & """ certificado") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Diagnostics.Process = Diagnostics.Process.Start(pCertificado)
            CertificadoDelBuzon = p.StandardOutput.ReadToEnd.Trim
            p.WaitForExit()
        End Using
    End Function

    ''' <summary>
    ''' The account is saved from the mail screen into sistema.ini, as Actualizar saves it, and its test
    ''' mail reaches the address typed in FrmTestMail through the SMTP sink (stubs/Correo, with the
    ''' certificate stubs/hosts.sh makes); with the server left empty the screen asks for one and
    ''' nothing is sent.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElCorreoDePruebaSeEnviaPorLaCuentaGuardadaAlDestinatario()
        Dim sIni As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(VariablesDeIniciacion.nsInicializacion.csInicializacion).Assembly.Location), "sistema.ini")
        Dim sOriginal As String = IO.File.ReadAllText(sIni)
        Dim sBuzon As String = IO.Path.Combine(IO.Path.GetTempPath(), "tvcorreo-" & Guid.NewGuid.ToString("N"))
        Dim sCertificado As String = CertificadoDelBuzon()

        Try
            Using correo As New Hosts.Correo(sBuzon, New Security.Cryptography.X509Certificates.X509Certificate2(sCertificado, String.Empty)),
                  respuestas As New Mensajes, frmCorreo As New TalviVan.FrmAdministradorCorreo_Cliente, reloj As New System.Windows.Forms.Timer With {.Interval = 50}
                correo.Iniciar(Hosts.Correo.Puerto)
                ' FrmTestMail is modal: the address is typed and sent, and it closes once the result is shown.
                AddHandler reloj.Tick, Sub()
                                           For Each frmPrueba As TalviVan.FrmTestMail In System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmTestMail).Where(Function(f) f.Modal).ToList
                                               If frmPrueba.txtDestinatario.Text <> "ana@empresa.mx" Then
                                                   frmPrueba.txtDestinatario.Text = "ana@empresa.mx"
                                                   frmPrueba.tsbEnviar.PerformClick()
                                               ElseIf respuestas.Textos.Count > 1 Then
                                                   frmPrueba.Close()
                                               End If
                                           Next
                                       End Sub
                reloj.Start()
                ' Load shows the server and port of sistema.ini (127.0.0.1:2525).
                frmCorreo.Show()
                frmCorreo.TextBox_Nombre.Text = "Nomina"
                frmCorreo.TextBox_Correo.Text = "nomina@empresa.mx"
                frmCorreo.TextBox_Contrasena.Text = "clave"
                frmCorreo.Button_Actualizar.PerformClick()
                frmCorreo.Button_CorreoPrueba.PerformClick()
                Dim sMensaje As String = IO.File.ReadAllText(IO.Directory.GetFiles(sBuzon).Single)
                Xunit.Assert.StartsWith("X-Sender: nomina@empresa.mx" & vbCrLf & "X-Receiver: ana@empresa.mx" & vbCrLf, sMensaje)

                frmCorreo.TextBox_SMTPServer.Text = ""
                frmCorreo.Button_Actualizar.PerformClick()
                frmCorreo.Button_CorreoPrueba.PerformClick()
                Xunit.Assert.Equal("Debe establecer primero un servidor SMTP válido", respuestas.Textos.Last)
                Xunit.Assert.Single(IO.Directory.GetFiles(sBuzon))
            End Using
        Finally
            IO.File.WriteAllText(sIni, sOriginal)
            IO.Directory.Delete(sBuzon, True)
        End Try
    End Sub

    ''' <summary>
    ''' No enabling code is accepted here: empty values, a code that cannot be decoded, a code
    ''' whose checksum fails and one whose checksum holds but that does not belong to the licence
    ''' serial are all refused.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnCodigoDeHabilitacionEquivocadoSeRechaza()
        Dim sSerieAnterior As String = TalviVan.modVariables.ini_Ad.LicNS_TalviVan
        Try
            TalviVan.modVariables.ini_Ad.LicNS_TalviVan = "TV-1234-5678-9012-3456"
            Const sSerie As String = "ZK0001234567890"

            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", "", "BBBB"))
            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", sSerie, ""))
            ' Too short to hold a code.
            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", sSerie, "BCDEFG"))
            ' Letters outside B..T cannot be decoded.
            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", sSerie, New String("X"c, 40)))
            ' Checksum 999 against model "A" (65).
            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", sSerie, New String("B"c, 36) & "999"))
            ' Checksum 65 holds, but the code does not match the licence serial.
            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", sSerie, New String("B"c, 36) & "65"))

            ' Without a licence serial, no code is accepted.
            TalviVan.modVariables.ini_Ad.LicNS_TalviVan = String.Empty
            Xunit.Assert.False(TalviVan.modFunciones.VerificarCodigoHabilitacion(False, False, "A", sSerie, New String("B"c, 36) & "65"))
        Finally
            TalviVan.modVariables.ini_Ad.LicNS_TalviVan = sSerieAnterior
        End Try
    End Sub

    ''' <summary>
    ''' A port that takes the connection but does not answer the probe counts as open, and the probe
    ''' does not wait for ever.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnPuertoQueAceptaLaConexionSinResponderEstaDisponible()
        Dim oyente As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oyente.Start()
        Try
            Dim iPuerto As Integer = CType(oyente.LocalEndpoint, Net.IPEndPoint).Port
            Dim prueba As Task(Of Boolean) = Task.Run(Function() TalviVan.modNube.Prueba_PuertosComunicacion("https://127.0.0.1", iPuerto))
            Using cliente As Net.Sockets.TcpClient = oyente.AcceptTcpClient()
                Xunit.Assert.True(prueba.Wait(30000))
                Xunit.Assert.True(prueba.Result)
            End Using
        Finally
            oyente.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Two password mails sent one after the other by the same sender, as the mobile access screen
    ''' sends them, both reach the SMTP sink and each result is shown once. The result box opens on
    ''' the thread that completes the send, so it is answered from here on its own thread.
    ''' </summary>
    <Xunit.Fact>
    Public Sub DosCorreosDeContrasenaDelMismoEnvioAvisanUnaVezCadaUno()
        Dim sBuzon As String = IO.Path.Combine(IO.Path.GetTempPath(), "tvcorreo-" & Guid.NewGuid.ToString("N"))
        Dim sCertificado As String = CertificadoDelBuzon()
        Dim avisos As New HashSet(Of System.Windows.Forms.Form)
        Dim responder As Threading.TimerCallback =
            Sub(o)
                SyncLock avisos
                    For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList
                        If frm.GetType.FullName.StartsWith("System.Windows.Forms.MessageBox") AndAlso avisos.Add(frm) Then
                            frm.BeginInvoke(New Action(Sub() frm.DialogResult = System.Windows.Forms.DialogResult.OK))
                        End If
                    Next
                End SyncLock
            End Sub

        Try
            Using correo As New Hosts.Correo(sBuzon, New Security.Cryptography.X509Certificates.X509Certificate2(sCertificado, String.Empty)),
                  reloj As New Threading.Timer(responder, Nothing, 50, 50)
                correo.Iniciar(Hosts.Correo.Puerto)
                Dim envio As New TalviVan.NetMail_SMTP_MailSender With {.smtp_Class = New TalviVan.ClassSMTPClient With {.SMTP_Server = "127.0.0.1", .SMTP_Port = "2525", .Nombre = "Nomina", .Correo = "nomina@empresa.mx", .Contrasena = "clave"}}
                envio.Send_CorreoContrasena(101, "ana@empresa.mx", "abc", False)
                envio.Send_CorreoContrasena(102, "beto@empresa.mx", "def", False)
                Xunit.Assert.True(envio.flag_EnvioTerminado)
                Xunit.Assert.Equal(2, IO.Directory.GetFiles(sBuzon).Length)
                Threading.Thread.Sleep(500)
                Xunit.Assert.Equal(2, avisos.Count)
            End Using
        Finally
            IO.Directory.Delete(sBuzon, True)
        End Try
    End Sub

    ''' <summary>
    ''' With no default database stored under the program's machine registry key, the default is
    ''' taken from the application's value there.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaBaseDeDatosPorDefectoSeTomaDeLaAplicacionEnElRegistro()
        Const sClave As String = "HKEY_LOCAL_MACHINE\SOFTWARE\PELVIBEX SL\TALVIVAN"
        Microsoft.Win32.Registry.SetValue(sClave, "APLICACION", "TalviVanBD")
        Try
            Using visor As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler visor.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmVisorDeErrores).ToList.ForEach(Sub(f) f.Close())
                visor.Start()
                TalviVan.modFunciones.My_REGEDIT()
            End Using
            Xunit.Assert.Equal("TalviVanBD", Microsoft.Win32.Registry.GetValue(sClave, "BBDD_ORIGEN_DEFECTO", Nothing))
        Finally
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\PELVIBEX SL", False)
        End Try
    End Sub

    ''' <summary>
    ''' Each case of the meal counts has a key of its own: the seventh numbered extra meal is not
    ''' the second's.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaSeptimaComidaExtraTieneSuPropiaClave()
        Xunit.Assert.Equal("COMIDA EXTRA 7", TalviVan.modInterfaz.ObtenerClaveComida(2, 1, 1))
    End Sub

End Class
