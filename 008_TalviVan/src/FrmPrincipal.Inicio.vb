' Runs the main form's startup sequence once the form is shown. It loads connection and
' initialization settings into ini_Ad and labels the UI. It may run database maintenance, either
' through a maintenance dialog when the user count is empty or when the assembly version is newer
' than the database version. It then signs the user in, checks license type, expiry, activation
' and site codes against the system configuration table, and tests internet and port connectivity.
' A failing check usually shows a message, may record it through Registrar, closes the form and
' leaves with Exit Try, so later steps run only after earlier ones pass. Without internet, and
' before the no-license deadline, a GoTo jumps straight to menu setup, skipping the port tests,
' virtual login and API client start.
Imports TalviVan.ToolTipTextReader2
Imports TalviVan.modNube

Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handled on Shown, so every control already exists when the labels and menus are set. Early
    ''' exits use Exit Try, which lands after End Try, so the cursor reset at the end still runs.
    ''' </summary>
    Private Sub HandleStartup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
Tag_inicio:
        Try
            ' The demo indicators start hidden and are shown again only after sign-in, when the
            ' license type matches neither of the two values tested further down.
            tsslMensajeDemo.Visible = False
            tsslDemo.Visible = False
            ' The same development flag later decides whether the development server and port
            ' settings are used for the connectivity tests.
            If My.Settings.Desarrollo Then
                TsslModoDesarrollo.Visible = True
            Else
                TsslModoDesarrollo.Visible = False
            End If

            'Config cultura
            My.Application.ChangeCulture(ToolTipTextReader2.DecodeToolTipText(1717811730, 655891209, 166393022))

            'Extraer variables
            Call modFunciones.ExtraerVariables_Conexion()

            ' ExtraerVariables_Conexion has just filled ini_Ad. An empty server name means no
            ' connection is configured, so the user is warned and the form closes before any
            ' database call is attempted.
            If ini_Ad.Servidor.ToString.Length = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(1083008716, 655890469, 166392920), MsgBoxStyle.Critical, ToolTipTextReader2.DecodeToolTipText(2029500477, 655890453, 166392996))
                Close()
                Exit Try
            End If

            'Inicializa Variables
            Call modFunciones.ClearMemory()
            ' Window title, menu texts and tooltip title are built by appending fixed suffixes to
            ' NombreDelSistemaChecador, so they follow whatever system name the connection
            ' settings hold.
            Text = ini_Ad.NombreDelSistemaChecador & ToolTipTextReader2.DecodeToolTipText(753555031, 655890933, 166392980)
            RelojTSMI.Text = ini_Ad.NombreDelSistemaChecador & ToolTipTextReader2.DecodeToolTipText(26179107, 655890911, 166392994)
            RelojTSMI.ToolTipText = ToolTipTextReader2.DecodeToolTipText(1526752252, 655890847, 166393076)
            ttPrincipal.ToolTipTitle = ini_Ad.NombreDelSistemaChecador & ToolTipTextReader2.DecodeToolTipText(38892838, 655890829, 166392998)
            MonitoreadorTSMI.Text = ini_Ad.NombreDelSistemaChecador & ToolTipTextReader2.DecodeToolTipText(1382282566, 655890801, 166392992)
            MonitoreadorTSMI.ToolTipText = ToolTipTextReader2.DecodeToolTipText(260756085, 655890739, 166392970)
            '-------------------------------------------------
            If My.Settings.Actualizar = False Then
                ' The menu caption follows the Actualizar setting, using one text for False and
                ' another for True.
                ActivarToolStripMenuItem.Text = ToolTipTextReader2.DecodeToolTipText(1692345161, 655890733, 166393018)
            ElseIf My.Settings.Actualizar = True Then
                ActivarToolStripMenuItem.Text = ToolTipTextReader2.DecodeToolTipText(1132892520, 655890705, 166392992)
            Else
                ActivarToolStripMenuItem.Text = ToolTipTextReader2.DecodeToolTipText(1694699465, 655890693, 166392992)
            End If
            '---------------------------------------------------
            Dim versionEnsamblado As Integer = CInt(Replace(ini_Ad.VersionDelEnsamblado, ToolTipTextReader2.DecodeToolTipText(1269889663, 655892219, 166393014), ToolTipTextReader2.DecodeToolTipText(109942355, 655892219, 166393012)))
            Call modFunciones.ClearMemory()
            'Extraer variables
            Call modFunciones.ExtraerVariables_Iniciacion()

            '-----------------------------------
            'carga por primera vez las variables
            '-----------------------------------
            If VariablesDeIniciacion.modVariables.INICIA.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(2133878519, 655892195, 166393004) Or ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1895834196, 655892171, 166393004) Then
                ' The license label is set when either the INICIA copy or the ini_Ad copy of the
                ' license type matches, so one matching source is enough.
                licTipo.Text = ToolTipTextReader2.DecodeToolTipText(1535806353, 655892037, 166392890)
            End If

            ' An empty user count is treated as a system that is not yet set up. The maintenance
            ' form is shown modally over this form, with AccessibleName set before showing it.
            If ini_Ad.LicNoUsuarios.ToString.Length = 0 Then
                Dim frm As New TempoMantenimiento.FrmMantenimiento
                frm.AccessibleName = ToolTipTextReader2.DecodeToolTipText(1384370323, 655892437, 166393028)
                frm.ShowDialog(Me)

                Call modFunciones.ClearMemory()
                ' On OK, maintenance runs with six fixed arguments. A connection variable is then
                ' written with one of two values, depending on whether the disk serial from
                ' ObtenerNSDD matches the licensed disk serial. Connection variables are reloaded
                ' before ActualizarConfiguracionesSistema, so it receives the refreshed ini_Ad.
                If frm.DialogResult = DialogResult.OK Then
                    Cursor = Cursors.WaitCursor
                    TempoMantenimiento.modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan(ToolTipTextReader2.DecodeToolTipText(1672886805, 655892413, 166393004), ToolTipTextReader2.DecodeToolTipText(1506618788, 655892413, 166393012), ToolTipTextReader2.DecodeToolTipText(963620325, 655892413, 166393012), ToolTipTextReader2.DecodeToolTipText(1447759770, 655892413, 166393012), ToolTipTextReader2.DecodeToolTipText(818970589, 655892413, 166393012), ToolTipTextReader2.DecodeToolTipText(2042755505, 655892413, 166393012))

                    'agrega el nombre del servidor a ini.xml 
                    If modFunciones.ObtenerNSDD(ini_Ad.RutaAplicacion) = modVariables.ini_Ad.LicNS_DiscoDuro Then
                        csInicializacion.EstablecerVariableDeConexion(ToolTipTextReader2.DecodeToolTipText(434074504, 655892395, 166393022), ToolTipTextReader2.DecodeToolTipText(803098990, 655892399, 166393008))
                    Else
                        csInicializacion.EstablecerVariableDeConexion(ToolTipTextReader2.DecodeToolTipText(983922529, 655892389, 166393022), ToolTipTextReader2.DecodeToolTipText(1020202392, 655892377, 166393008))
                    End If

                    'Extraer variables
                    Call modFunciones.ExtraerVariables_Conexion()
                    Cursor = Cursors.Default
                    'Actualizar DLL Inicializacion
                    csInicializacion.ActualizarConfiguracionesSistema(ToolTipTextReader2.DecodeToolTipText(1374728300, 655892349, 166392976), ini_Ad)

                ElseIf frm.DialogResult = DialogResult.Abort Or frm.DialogResult = DialogResult.Cancel Then
                    Close()
                    Exit Try
                End If

                'Extraer variables
                Call modFunciones.ClearMemory()
                ' Settings are re-read after the dialog, because maintenance can change them.
                ' Server and user count are re-checked, and either one still being empty closes
                ' the form.
                Call modFunciones.ExtraerVariables_Conexion()

                If ini_Ad.Servidor.ToString.Length = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(816772909, 655891593, 166392920), MsgBoxStyle.Critical, ToolTipTextReader2.DecodeToolTipText(1270775141, 655891577, 166392996))
                    Close()
                    Exit Try
                End If

                'Extraer variables
                Call modFunciones.ExtraerVariables_Iniciacion()

                If ini_Ad.LicNoUsuarios.ToString.Length = 0 Then
                    Close()
                    Exit Try
                End If

            End If

            Call modFunciones.ClearMemory()
            ' An unset or non-numeric database version is replaced with a fixed default before the
            ' CInt conversion and the Version parse below use it.
            If ini_Ad.VersionDeLaBD = Nothing Then
                ini_Ad.VersionDeLaBD = ToolTipTextReader2.DecodeToolTipText(1362982844, 655891563, 166393018)
            Else
                If IsNumeric(Replace(ini_Ad.VersionDeLaBD, ToolTipTextReader2.DecodeToolTipText(189462395, 655891561, 166393014), ToolTipTextReader2.DecodeToolTipText(10079491, 655891561, 166393012))) = False Then
                    ini_Ad.VersionDeLaBD = ToolTipTextReader2.DecodeToolTipText(101750293, 655891547, 166393018)
                End If
            End If
            ' Same separator-stripping conversion as the assembly version; a value that cannot
            ' convert sends control to the Catch.
            Dim versionBaseDatos As Integer = CInt(Replace(ini_Ad.VersionDeLaBD, ToolTipTextReader2.DecodeToolTipText(2017559769, 655891545, 166393014), ToolTipTextReader2.DecodeToolTipText(1312779524, 655891545, 166393012)))
            ' The language is set before InicioSesion runs. A False result from sign-in closes the
            ' form.
            gl_Ad.Idioma = ToolTipTextReader2.DecodeToolTipText(83063007, 655891549, 166393008)
            If InicioSesion(ToolTipTextReader2.DecodeToolTipText(1374168678, 655891529, 166393016), ToolTipTextReader2.DecodeToolTipText(2001493134, 655891525, 166393016)) = False Then
                Close()
                Exit Try
            End If

            Call modFunciones.ClearMemory()
            ' Two license types hide the demo indicators; every other type shows them.
            If ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1260152348, 655891509, 166392996) Or ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(894842386, 655891485, 166393004) Then
                tsslMensajeDemo.Visible = False
                tsslDemo.Visible = False
            Else
                tsslMensajeDemo.Visible = True
                tsslDemo.Visible = True
            End If

            '-------------------------------------------------
            'Cambios al sistema, en ini y db respaldar.mdb
            Cursor = Cursors.WaitCursor

            Dim v As New Version(ini_Ad.VersionDelEnsamblado)
            Dim s As New Version(ini_Ad.VersionDeLaBD)
            If v > s Then
                ' The backup offer is optional. Maintenance and the configuration update below run
                ' whether the user answers Yes or No, as long as the assembly version is newer.
                If MsgBox(ToolTipTextReader2.DecodeToolTipText(1984016175, 655891859, 166392886), MsgBoxStyle.YesNo + MsgBoxStyle.Question, ToolTipTextReader2.DecodeToolTipText(932459708, 655891843, 166392996)) = MsgBoxResult.Yes Then
                    Call modFunciones.EjecutaRespaldarRestaurar(Me, ToolTipTextReader2.DecodeToolTipText(474078349, 655891825, 166392998))
                End If

                ' Same maintenance, connection-variable and configuration-update sequence as the
                ' first-run path, then initialization variables are reloaded so later checks see
                ' the upgraded values.
                Cursor = Cursors.WaitCursor
                TempoMantenimiento.modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan(ToolTipTextReader2.DecodeToolTipText(1817762236, 655891801, 166393004), ToolTipTextReader2.DecodeToolTipText(1757838420, 655891801, 166393012), ToolTipTextReader2.DecodeToolTipText(1607956040, 655891801, 166393012), ToolTipTextReader2.DecodeToolTipText(1779119268, 655891801, 166393012), ToolTipTextReader2.DecodeToolTipText(1188141973, 655891801, 166393012), ToolTipTextReader2.DecodeToolTipText(138756951, 655891801, 166393012))

                'agrega el nombre del servidor a ini.xml 
                If modFunciones.ObtenerNSDD(ini_Ad.RutaAplicacion) = modVariables.ini_Ad.LicNS_DiscoDuro Then
                    csInicializacion.EstablecerVariableDeConexion(ToolTipTextReader2.DecodeToolTipText(1374813425, 655891799, 166393022), ToolTipTextReader2.DecodeToolTipText(161078770, 655891787, 166393008))
                Else
                    csInicializacion.EstablecerVariableDeConexion(ToolTipTextReader2.DecodeToolTipText(938787402, 655891777, 166393022), ToolTipTextReader2.DecodeToolTipText(1222017572, 655891781, 166393008))
                End If

                'Extraer variables
                Call modFunciones.ExtraerVariables_Conexion()

                Cursor = Cursors.Default
                'Actualizar DLL Inicializacion
                csInicializacion.ActualizarConfiguracionesSistema(ToolTipTextReader2.DecodeToolTipText(1327329666, 655891737, 166392976), ini_Ad)
                'Extraer variables
                Call modFunciones.ExtraerVariables_Iniciacion()
            End If

            Call modFunciones.ClearMemory()

            ' A JSON value is fetched from the help site. An empty result only writes a console
            ' line. Otherwise the new-version picture is shown only when the web version is
            ' greater than the assembly version v. A web value that is not a version string throws
            ' into the Catch.
            Dim urlTexto As String = My.Settings.urlTempoAyuda & ToolTipTextReader2.DecodeToolTipText(443927043, 655889097, 166393060)
            Dim clave As String = ToolTipTextReader2.DecodeToolTipText(1770899167, 655889059, 166392978)
            Dim versionWeb As String = modFunciones.ObtenerValorJson_WEB(urlTexto, clave)
            If String.IsNullOrEmpty(versionWeb) Then
                Console.WriteLine(ToolTipTextReader2.DecodeToolTipText(306505609, 655888985, 166393086))
            ElseIf New Version(versionWeb) > v Then
                PictureBox_WebNuevaVersion.Visible = True
            Else
                PictureBox_WebNuevaVersion.Visible = False
            End If
            '-------------------------------------------------

            Dim FilePUBLI As New FrmPublicidad
            ' The advertising form is always created, but it is shown modally only when the
            ' Publicidad setting is on.
            If My.Settings.Publicidad Then
                FilePUBLI.ShowDialog()
            End If

            ' The license block runs only when the signed-in user name differs from both fixed
            ' values. For those two names, every check down to the percentage validation is
            ' skipped.
            If tsslNombreUsuario.Text <> ToolTipTextReader2.DecodeToolTipText(807304495, 655888967, 166393006) And tsslNombreUsuario.Text <> ToolTipTextReader2.DecodeToolTipText(1912053728, 655888937, 166392994) Then
                Dim rutaCliente As String = String.Empty
                ' When no application path is configured, one is derived from the executable's
                ' folder with a fixed text replacement.
                If ini_Ad.RutaAplicacion.Length = 0 Then
                    rutaCliente = My.Application.Info.DirectoryPath.Replace(ToolTipTextReader2.DecodeToolTipText(752139480, 655888941, 166393008), ToolTipTextReader2.DecodeToolTipText(642829566, 655888931, 166393014))
                Else
                    rutaCliente = ini_Ad.RutaAplicacion
                End If
                ' respuesta is True only when Ejecutar_Afectacion returns 2. It is checked later,
                ' for two license types, before activation is validated.
                Dim respuesta As Boolean = IIf(modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(662020670, 655889407, 166392984) & rutaCliente & ToolTipTextReader2.DecodeToolTipText(2110404448, 655889405, 166393014), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(23170707, 655889393, 166393008), True) = 2, True, False)
                Call modFunciones.ExtraerVariables_Iniciacion()
                ' Only row 0 of the configuration table is read. A table with no rows makes the
                ' row index throw, which goes to the Catch. b64, vlb and fcb are trimmed copies of
                ' three of its columns.
                Dim dtVariables As DataTable = csInicializacion.Obtener_ConfiguracionesSistema_Tempo
                Dim b64 As String = dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(818219235, 655889389, 166393016)).ToString.Trim
                Dim vlb As String = dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(353376041, 655889371, 166393022)).ToString.Trim
                Dim fcb As String = dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(133836033, 655889361, 166393022)).ToString.Trim
                ' All four conditions must hold: license type, vlb value, an empty tax ID, and a
                ' non-empty b64 column. Only then are the extra database fields added.
                If ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(144865841, 655889349, 166392992) And
                   vlb = ToolTipTextReader2.DecodeToolTipText(427334983, 655889333, 166392996) And
                   ini_Ad.LicRFC.Length = 0 And
                   b64.Length > 0 Then

                    'agrega campos adicionales
                    actualizarBDsistema(dtVariables)

                    ' After the fields are added, startup continues only when _isInitialized is
                    ' True and one of the three type or vlb values matches. Otherwise the user is
                    ' told, the event is recorded and the form closes.
                    If Not (_isInitialized And (ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(90779202, 655889317, 166392996) Or vlb = ToolTipTextReader2.DecodeToolTipText(1159392494, 655889301, 166392996) Or ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1252603746, 655889277, 166393004))) Then
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(777572500, 655888631, 166392882), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(551489703, 655888615, 166392996))
                        Registrar(ToolTipTextReader2.DecodeToolTipText(1154457730, 655888593, 166393018))
                        Close()
                        Exit Try
                    End If

                    'Extraer variables
                    dtVariables = csInicializacion.Obtener_ConfiguracionesSistema_Tempo

                End If

                ' AndAlso skips the date conversion when fcb is empty. For the matching license
                ' type, a converted date earlier than today closes the form, and the message
                ' includes that formatted date.
                If fcb.Length > 0 AndAlso (ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1840212347, 655888581, 166392992) And Convertir_FechaANSI_en_ddMMMMyyyy(fcb) < Today) Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(16031722, 655888441, 166392880) & Convertir_FechaANSI_en_ddMMMMyyyy(fcb), MsgBoxStyle.Critical, VariablesDeIniciacion.modVariables.INICIA.NombreDelSistemaChecador & ToolTipTextReader2.DecodeToolTipText(1253915324, 655888431, 166392998))
                    Registrar(ToolTipTextReader2.DecodeToolTipText(22540080, 655888409, 166393018))
                    Close()
                    Exit Try
                End If

                ' FechaCaducada decides expiry from ini_Ad; True records the event and closes.
                If csFechaCaducada.FechaCaducada(ini_Ad) Then
                    Registrar(ToolTipTextReader2.DecodeToolTipText(1295136748, 655888395, 166393018))
                    Close()
                    Exit Try
                End If

                ' For two license types, four checks run in order, and the first failure closes
                ' the form. They are: the respuesta result, Verificar_ssk, an activation count
                ' other than -1, and the first ten characters of LicNS_Sitio matching the site
                ' code generated from the licensed disk serial.
                If ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(171633119, 655888891, 166392996) Or ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1454005697, 655888867, 166393004) Then
                    If Not respuesta Then
                        My.Application.DoEvents()
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(918387398, 655888643, 166392916), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1726174563, 655890163, 166392996))
                        Registrar(ToolTipTextReader2.DecodeToolTipText(822355381, 655890159, 166393016))
                        Close()
                        Exit Try
                    End If
                    If Verificar_ssk() = False Then
                        My.Application.DoEvents()
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(447291585, 655890045, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1997735383, 655890029, 166392996))
                        Registrar(ToolTipTextReader2.DecodeToolTipText(1869997233, 655889977, 166392984))
                        Close()
                        Exit Try
                    End If
                    Dim sitioEncriptado As String = String.Empty
                    If csFuncionesGenerales.ObtenerNU_Activacion10(ini_Ad.LicNS_Activacion, ini_Ad, sitioEncriptado) = -1 Then
                        My.Application.DoEvents()
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(596303476, 655890383, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(101788641, 655890367, 166392996))
                        Registrar(ToolTipTextReader2.DecodeToolTipText(1757642628, 655890315, 166392984))
                        Close()
                        Exit Try
                    End If
                    ' Mid with start 1 and length 10 returns the whole string when LicNS_Sitio is
                    ' shorter, so a short stored site code is compared as it stands.
                    If Mid(ini_Ad.LicNS_Sitio, 1, 10) <> csFuncionesGenerales.GenerarCodSitio_V10(ini_Ad, ini_Ad.LicNS_DiscoDuro) Then
                        My.Application.DoEvents()
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(1953362922, 655890201, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1620882582, 655890185, 166392996))
                        Registrar(ToolTipTextReader2.DecodeToolTipText(1490949647, 655889637, 166392984))
                        Close()
                        Exit Try
                    End If
                End If

                Call modFunciones.ClearMemory()

                If ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(881616476, 655889613, 166393004) Then

                    ' For this license type, a user count or serial that differs from the table
                    ' row triggers two Yes/No prompts. Either Yes copies the table's user count
                    ' into ini_Ad and persists it; answering No to both calls Application.Exit.
                    If ini_Ad.LicNoUsuarios <> dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(498478935, 655889595, 166393022)).ToString.Trim Or dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(1121615506, 655889585, 166393022)).ToString.Trim <> ini_Ad.LicNS_TalviVan Then

                        If MsgBox(ToolTipTextReader2.DecodeToolTipText(2145360658, 655911679, 166393102), MsgBoxStyle.YesNo + MsgBoxStyle.Question, ToolTipTextReader2.DecodeToolTipText(410989526, 655911661, 166392998)) = MsgBoxResult.Yes Then
                            'Actualizar no. de Usuarios
                            ini_Ad.LicNoUsuarios = dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(1219955939, 655911643, 166393022)).ToString.Trim
                            csInicializacion.ActualizarConfiguracionesSistema(ToolTipTextReader2.DecodeToolTipText(1247825618, 655911605, 166392986), ini_Ad)
                        ElseIf MsgBox(ToolTipTextReader2.DecodeToolTipText(1470954782, 655911775, 166393314), MsgBoxStyle.YesNo + MsgBoxStyle.Question, ToolTipTextReader2.DecodeToolTipText(2128943344, 655911757, 166392998)) = MsgBoxResult.Yes Then
                            ini_Ad.LicNoUsuarios = dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(1637457584, 655911739, 166393022)).ToString.Trim
                            csInicializacion.ActualizarConfiguracionesSistema(ToolTipTextReader2.DecodeToolTipText(427455230, 655911701, 166392986), ini_Ad)
                        Else
                            Application.Exit()
                        End If
                    End If
                Else
                    ' For this other type, a change in serial, user count or activation key
                    ' against the table triggers the serial and site-code checks below.
                    If ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(403120642, 655911685, 166392996) And
                    (dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(1929692086, 655911155, 166393022)).ToString.Trim <> ini_Ad.LicNS_TalviVan Or
                     ini_Ad.LicNoUsuarios <> dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(1631643793, 655911145, 166393022)).ToString.Trim Or
                     ini_Ad.LicNS_Activacion <> dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(501757401, 655911143, 166393022)).ToString.Trim) Then
                        ' Characters 2, 4, 7, 9, 13, 17 and 18 of the serial are joined. For
                        ' example, ABCDEFGHIJKLMNOPQR gives BDGIMQR. Mid returns empty text past
                        ' the end, so a short serial yields a shorter result.
                        Dim numSerieCliente As String = Mid(ini_Ad.LicNS_TalviVan, 2, 1) & Mid(ini_Ad.LicNS_TalviVan, 4, 1) & Mid(ini_Ad.LicNS_TalviVan, 7, 1) & Mid(ini_Ad.LicNS_TalviVan, 9, 1) & Mid(ini_Ad.LicNS_TalviVan, 13, 1) & Mid(ini_Ad.LicNS_TalviVan, 17, 1) & Mid(ini_Ad.LicNS_TalviVan, 18, 1)
                        ' A mismatch clears activation, site and serial, persists the cleared
                        ' values, records the event and closes, so the next start finds no license
                        ' data.
                        If numSerieCliente <> ToolTipTextReader2.DecodeToolTipText(479840530, 655911121, 166393018) Then
                            My.Application.DoEvents()
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1359335771, 655911015, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1570834088, 655910999, 166392996))
                            ini_Ad.LicNS_Activacion = ToolTipTextReader2.DecodeToolTipText(1206194620, 655910999, 166393012)
                            ini_Ad.LicNS_Sitio = ToolTipTextReader2.DecodeToolTipText(871199516, 655910999, 166393012)
                            ini_Ad.LicNS_TalviVan = ToolTipTextReader2.DecodeToolTipText(638448205, 655910999, 166393012)
                            csInicializacion.ActualizarConfiguracionesSistema(ToolTipTextReader2.DecodeToolTipText(1011225521, 655910983, 166392996), ini_Ad)
                            Registrar(ToolTipTextReader2.DecodeToolTipText(1669509864, 655910931, 166392984))
                            Close()
                            Exit Try
                        ElseIf vlb = ToolTipTextReader2.DecodeToolTipText(1628395160, 655910915, 166392996) And ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1604733192, 655911411, 166392996) AndAlso Mid(dtVariables.Rows(0).Item(ToolTipTextReader2.DecodeToolTipText(1809521500, 655911401, 166393022)).ToString.Trim, 1, 10) <> csFuncionesGenerales.GenerarCodSitio_V10(ini_Ad, ini_Ad.LicNS_DiscoDuro) Then
                            My.Application.DoEvents()
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1059996854, 655911295, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(818240377, 655911279, 166392996))
                            ini_Ad.LicNS_Activacion = ToolTipTextReader2.DecodeToolTipText(31987893, 655911279, 166393012)
                            ini_Ad.LicNS_Sitio = ToolTipTextReader2.DecodeToolTipText(918869725, 655911279, 166393012)
                            ini_Ad.LicNS_TalviVan = ToolTipTextReader2.DecodeToolTipText(1147792793, 655911279, 166393012)
                            csInicializacion.ActualizarConfiguracionesSistema(ToolTipTextReader2.DecodeToolTipText(1040072258, 655911263, 166392996), ini_Ad)
                            Registrar(ToolTipTextReader2.DecodeToolTipText(72825354, 655911211, 166392984))
                            Close()
                            Exit Try
                        End If
                    End If
                    '-------------------------------------------------
                    'Validar % licencia de sistema
                    '-------------------------------------------------
                    Dim ds As DataSet = modLMDs.Obtener_dsDeSQL(ToolTipTextReader2.DecodeToolTipText(1086780321, 655911211, 166393012), ToolTipTextReader2.DecodeToolTipText(1619450067, 655912695, 166392968), ToolTipTextReader2.DecodeToolTipText(56538561, 655912695, 166393012), ToolTipTextReader2.DecodeToolTipText(732828659, 655912695, 166393012), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False)
                    Dim dv As New DataView(ds.Tables(0), ToolTipTextReader2.DecodeToolTipText(814977451, 655912695, 166393012), ToolTipTextReader2.DecodeToolTipText(1237672130, 655912695, 166393012), DataViewRowState.CurrentRows)

                    If CInt(ini_Ad.LicNoUsuarios) < CInt(dv(0)(0).ToString.Trim) Then
                        My.Application.DoEvents()
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(668082250, 655912527, 166392860), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1602636391, 655912511, 166392996))
                        Dim f As New FrmErrorA04
                        f.ShowDialog()
                        Exit Try
                    End If

                End If
                '-------------------------------------------------
                Call modFunciones.ExtraerVariables_Iniciacion()

            End If

            Call modFunciones.ClearMemory()

            '---------------------------------------
            'Prueba de comunicación a internet
            '---------------------------------------
            If Prueba_ComunicacionInternet() Then
                If My.Settings.Desarrollo Then 'Si es desarrollo

                    ' The three server/port tests are skipped when the first server address
                    ' contains a fixed text. Otherwise each pair is tested in order, and the first
                    ' failure closes the form.
                    If My.Settings.S1D.ToString.Contains(ToolTipTextReader2.DecodeToolTipText(329366663, 655912495, 166392996)) = False Then

                        Dim url As String = IIf(My.Settings.Desarrollo, My.Settings.S1D, My.Settings.S1)
                        ' PuertoSeleccion picks the development or production port for each server
                        ' according to the Desarrollo flag.
                        Dim condicion As Integer = PuertoSeleccion(My.Settings.Desarrollo, My.Settings.SDPort1, My.Settings.SPort1)
                        If Prueba_PuertosComunicacion(url, condicion) = False Then
                            Close()
                            Exit Try
                        End If

                        url = IIf(My.Settings.Desarrollo, My.Settings.S2D, My.Settings.S2)
                        condicion = PuertoSeleccion(My.Settings.Desarrollo, My.Settings.SDPort2, My.Settings.SPort2)
                        If Prueba_PuertosComunicacion(url, condicion) = False Then
                            Close()
                            Exit Try
                        End If

                        url = IIf(My.Settings.Desarrollo, My.Settings.S3D, My.Settings.S3)
                        condicion = PuertoSeleccion(My.Settings.Desarrollo, My.Settings.SDPort3, My.Settings.SPort3)
                        If Prueba_PuertosComunicacion(url, condicion) = False Then
                            Close()
                            Exit Try
                        End If

                    End If
                Else
                    ' Production counterpart of the block above: same skip test on S1, same three
                    ' ordered port tests.
                    If My.Settings.S1.ToString.Contains(ToolTipTextReader2.DecodeToolTipText(898338844, 655912479, 166392996)) = False Then

                        Dim url As String = IIf(My.Settings.Desarrollo, My.Settings.S1D, My.Settings.S1)
                        Dim condicion As Integer = PuertoSeleccion(My.Settings.Desarrollo, My.Settings.SDPort1, My.Settings.SPort1)
                        If Prueba_PuertosComunicacion(url, condicion) = False Then
                            Close()
                            Exit Try
                        End If

                        url = IIf(My.Settings.Desarrollo, My.Settings.S2D, My.Settings.S2)
                        condicion = PuertoSeleccion(My.Settings.Desarrollo, My.Settings.SDPort2, My.Settings.SPort2)
                        If Prueba_PuertosComunicacion(url, condicion) = False Then
                            Close()
                            Exit Try
                        End If

                        url = IIf(My.Settings.Desarrollo, My.Settings.S3D, My.Settings.S3)
                        condicion = PuertoSeleccion(My.Settings.Desarrollo, My.Settings.SDPort3, My.Settings.SPort3)
                        If Prueba_PuertosComunicacion(url, condicion) = False Then
                            Close()
                            Exit Try
                        End If

                    End If

                End If

            Else
                ' Offline start is allowed until FechaMaximaSinLicenciaANSI. A date already past
                ' shows the settings form and closes. Otherwise Conexión is set and the GoTo skips
                ' the virtual login, license and API steps. ParseExact throws on text that does
                ' not fit the format, which goes to the Catch.
                MsgBox(ToolTipTextReader2.DecodeToolTipText(2074528853, 655912143, 166393316), MsgBoxStyle.Critical, ToolTipTextReader2.DecodeToolTipText(646564705, 655912115, 166392992))

                If CDate(Date.ParseExact(ini_Ad.FechaMaximaSinLicenciaANSI, ToolTipTextReader2.DecodeToolTipText(776293979, 655912099, 166392996), Nothing)) < Today Then
                    Dim frm As New FrmSetting
                    frm.ShowDialog()
                    Close()
                Else
                    Conexión = ToolTipTextReader2.DecodeToolTipText(669719739, 655912075, 166393004)
                    GoTo ConfigurarMenus
                End If
            End If

            ' Virtual login applies to two license types. A successful LogIn closes its form; a
            ' failed one records the event and closes this form.
            Dim f1 As New FrmVirtualLogIn

            'Activa las licencias virtuales
            If ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(1440262624, 655912059, 166392996) Or ini_Ad.LicTipoLicencia = ToolTipTextReader2.DecodeToolTipText(2127585429, 655912035, 166393004) Then
                If f1.LogIn Then
                    f1.Close()
                Else
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(35395460, 655912427, 166393036), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(511648089, 655912411, 166392996))
                    Registrar(ToolTipTextReader2.DecodeToolTipText(265424059, 655912407, 166393016))
                    Close()
                End If
                ' Validar licencia
                Dim lc As New Funciones_Licencia
                lc.claveActivacion = ini_Ad.LicNS_Activacion
                If lc.LicenciaTC_Nube() Then
                    Dim diaRest As Integer = lc.DiasRestantesLicenciaNube()
                    ShowLicenseDaysAlert(diaRest)
                Else
                    Registrar(ToolTipTextReader2.DecodeToolTipText(1354945235, 655912385, 166393018))
                    Close()
                End If
            End If

            ' External API settings are loaded from the database. The API client starts only when
            ' Client_ID differs from a fixed value, and any value the start call returns is
            ' discarded.
            _norrivoFunctions.CargarDesdeBD()
            If VariablesDeIniciacion.modVariables.iniMANTExt.Client_ID <> ToolTipTextReader2.DecodeToolTipText(1179291143, 655912385, 166393012) Then
                _norrivoFunctions.IniciaClienteAPIAsync()
            End If
' Reached both by normal flow and by the offline GoTo. Menu privileges depend on the Conexión
' value at that moment.
ConfigurarMenus:
            'Activa los privilegios
            ConfigurarTodosLosMenus(Conexión)

            'Envía el nombre de usuario de la sesión
            EstableceNombreUsuarioAdministrador(tsslNombreUsuario.Text)

            My.Application.DoEvents()

            ' AbrirEmpresas returning False disables the main menus and the toolbar buttons that
            ' need an existing company.
            If AbrirEmpresas() = False Then
                'Si no hay por lo menos una empresa dada de alta, desactiva algunas pciones

                ppalSistemaTSMI.Enabled = False
                ppalEmpresaTSMI.Enabled = False
                ppalCatálogosTSMI.Enabled = False
                ppalProcesosTSMI.Enabled = False
                tsmiCatReportes.Enabled = False
                btnEmpresaTSMI.Enabled = False
                btnHuellaTSMI.Enabled = False
                btnHorarioTSMI.Enabled = False
                btnInterfazTSMI.Enabled = False
                btnTerminalesTSMI.Enabled = False

            End If

            'Extraer variables
            Call modFunciones.ObtenerVariablesDe_Configuracion()

            ' And binds tighter than Or, so the phone test counts as missing only when both phones
            ' are empty. Any other empty field also triggers the prompt. With phone1 empty, phone2
            ' filled and the rest filled, no prompt appears.
            If ini_Ad.LicNombreFiscal.Length = 0 Or ini_Ad.LicNombreComercial.Length = 0 Or ini_Ad.LicCiudad.Length = 0 Or ini_Ad.LicEstado.Length = 0 Or ini_Ad.LicTelefono1.Length = 0 And ini_Ad.LicTelefono2.Length = 0 Or ini_Ad.LicCorreoElectronico.Length = 0 Then
                If MsgBox(ToolTipTextReader2.DecodeToolTipText(2050894154, 655909557, 166393248), MsgBoxStyle.YesNo + MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1990991754, 655909541, 166392996)) = MsgBoxResult.Yes Then
                    Dim f As New FrmLicencia
                    f = New FrmLicencia
                    ' The license form is put in a fixed mode before being shown modally, and only
                    ' if the user answered Yes.
                    f.IniciarForma(ToolTipTextReader2.DecodeToolTipText(2121237939, 655909521, 166393016))
                    f.ShowDialog()
                End If
            End If

        Catch ex As Exception
            ' Any exception in the sequence is shown through LanzarFormaDeExcepciones, and the
            ' form closes.
            Call modFunciones.LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1340322280, 655909521, 166393012))
            Close()
        End Try

        ' Runs after the Try, including after every Exit Try, so a wait cursor set by any earlier
        ' step is cleared.
        Cursor = Cursors.Default


    End Sub

End Class
End Namespace
