' Routes the main window's menu and toolbar clicks to the child windows that do the work: query
' viewers, employee fingerprint integration, master schedules, incidence interface, backup and
' restore, licensing, users, holidays, notifications, event recalculation, web pages, an external
' program, and terminal administration and extraction. Most handlers follow one path: refuse when
' gl_Ad.IdEmpresaRegistradaSeleccionada is 0, show a wait cursor, build the form, call its
' initializer, show it modally, dispose it and restore the cursor. Shared state is read from gl_Ad
' and ini_Ad, and the two query viewer fields keep one reusable, non-modal viewer each. Forms must
' be initialized before they are shown, and some only decide whether to open from values their
' initializer fills in.
Imports System.Security.Permissions
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Linq
Imports Newtonsoft.Json
Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Variables Locales"
#End Region

#Region "Eventos de los controles de la forma"

    ''' <summary>
    ''' Opens a non-modal query viewer whose type depends on gl_Ad.PerteneceANorrivo:
    ''' FrmVisordeConsultaExt when it is EnumSiNo.Si, FrmVisorDeConsultas otherwise. Any exception
    ''' in the block goes to LanzarFormaDeExcepciones with a decoded context string.
    ''' </summary>
    Private Sub OpenAccumulatedTypesMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TiposDeAcumuladoTSMI.Click
        Try
            ' A value of 0 means no company is selected, so only a message is shown and no viewer
            ' is opened.
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(1859228604, 655937627, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(196368666, 655937611, 166392996))
            Else
                ' DoEvents lets pending window messages be handled before the wait cursor is set
                ' and the viewer is built.
                My.Application.DoEvents() : Cursor = Cursors.WaitCursor
                If gl_Ad.PerteneceANorrivo = EnumSiNo.Si Then
                    ' The viewer lives in a field, so repeated clicks reuse one window; a new
                    ' instance is made only when none exists yet or the previous one was closed
                    ' and disposed.
                    If _visorConsultasExt Is Nothing OrElse _visorConsultasExt.IsDisposed Then
                        'La forma no esta iniciada
                        _visorConsultasExt = New FrmVisordeConsultaExt
                    Else
                        'La forma ya esta iniciada
                        _visorConsultasExt.BringToFront()
                    End If
                    ' The query name, extraction type, empty filter and sort, and the IniciaForma
                    ' load are applied only while the window has no handle yet, so a viewer that
                    ' has already been shown is brought forward with the rows it already holds
                    ' instead of running the query again.
                    If Not _visorConsultasExt.IsHandleCreated Then
                        _visorConsultasExt.ShowIcon = True
                        _visorConsultasExt.ShowInTaskbar = True
                        _visorConsultasExt.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1283022676, 655938041, 166393062)
                        _visorConsultasExt.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(374345228, 655938005, 166392984)
                        _visorConsultasExt.strFiltroSELECT = String.Empty
                        _visorConsultasExt.strSortSELECT = String.Empty
                        _visorConsultasExt.IniciaForma(ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(179038388, 655938005, 166393012))
                        ' ConfiguraDgv runs only when the load returned at least one row; with
                        ' zero rows an information message is shown instead.
                        If _visorConsultasExt.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultasExt.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(588046402, 655937953, 166392984))
                        Else
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(76456394, 655937869, 166393064), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1074185134, 655937853, 166392996))
                        End If
                    End If
                    ' Maximizing and showing run whether or not the handle check above loaded
                    ' anything, so a viewer that is already open is restored to full size and
                    ' brought up again.
                    _visorConsultasExt.WindowState = FormWindowState.Maximized
                    Cursor = Cursors.Default : _visorConsultasExt.Show()
                Else
                    ' This branch uses the _visorConsultas field, which OpenVacationControlMenu
                    ' also uses, so a viewer created by either handler is reused by the other.
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        'La forma no esta iniciada
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        'La forma ya esta iniciada
                        _visorConsultas.BringToFront()
                    End If
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1166105873, 655939311, 166393082)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1957558346, 655939267, 166392976)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1857624809, 655939267, 166393012))
                        ' Rows.Count is read right after IniciaForma, so it reflects the query
                        ' just loaded into dgvConsulta.
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(798684098, 655939239, 166392976))
                        Else
                            ' When the query returns no rows, the message is shown, the cursor is
                            ' restored here because the method exits early, and the viewer is not
                            ' shown.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(581246005, 655939143, 166393044), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(903439085, 655939127, 166392996))
                            Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Cursor = Cursors.Default : _visorConsultas.Show()
                End If
            End If
            Cursor = Cursors.Default
        Catch ex As Exception : LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(316430901, 655939127, 166393012)) : End Try
    End Sub

    ''' <summary>
    ''' When gl_Ad.PerteneceAContpaq is true the vacation data is shown in the shared query viewer;
    ''' otherwise the modal FrmVacacionesIncapacidades form is opened.
    ''' </summary>
    Private Sub OpenVacationControlMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlDeVacacionesTSMI.Click
        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(686672687, 655938501, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1309803327, 655938485, 166392996))
            Else
                My.Application.DoEvents() : Cursor = Cursors.WaitCursor
                If gl_Ad.PerteneceAContpaq Then
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        'La forma no esta iniciada
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        'La forma ya esta iniciada
                        _visorConsultas.BringToFront()
                    End If
                    ' Because _visorConsultas is shared with OpenAccumulatedTypesMenu, the query
                    ' here is set and loaded only if that window has no handle yet; if the other
                    ' handler already showed it, this click only maximizes and shows that existing
                    ' window.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1179177222, 655938393, 166393056)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(193993397, 655938359, 166392990)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(337372167, 655938359, 166393012))
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(1241975641, 655938317, 166392990))
                        Else
                            ' Zero rows: message, cursor restored, early exit, and the viewer is
                            ' not shown.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1099433084, 655937725, 166393060), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1879636054, 655937709, 166392996))
                            Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Cursor = Cursors.Default : _visorConsultas.Show()
                Else
                    ' This modal form is created and disposed within the click and keeps no state
                    ' in this class.
                    Dim FormaMTO As New FrmVacacionesIncapacidades
                    FormaMTO.ShowDialog() : FormaMTO.Dispose()
                End If
            End If
            Cursor = Cursors.Default
        Catch ex As Exception : LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1441324832, 655937709, 166393012)) : End Try
    End Sub

    ''' <summary>
    ''' The toolbar button and the HuellasTSMI menu item both go through Huella, so its checks apply
    ''' to both.
    ''' </summary>
    Private Sub HandleFingerprint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHuellaTSMI.Click
        Huella()
    End Sub

    ''' <summary>
    ''' Opens FrmIntegracionEmpleados modally once a company is selected, but only if its
    ''' initialization reports success.
    ''' </summary>
    Public Sub Huella()
        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(462439266, 655938079, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(459511242, 655938063, 166392996))
            Else
                Cursor = Cursors.WaitCursor : My.Application.DoEvents()
                Dim FormaMTO As New FrmIntegracionEmpleados
                ' The flag is set to True before IniciaForma and read after it, so only
                ' IniciaForma can stop the dialog from opening, by clearing the flag.
                FormaMTO.blnInicioCorrectoDeLaForma = True
                FormaMTO.IniciaForma()
                If FormaMTO.blnInicioCorrectoDeLaForma Then
                    FormaMTO.ShowDialog()
                End If
                ' The form is disposed on both paths, whether or not the dialog was shown.
                FormaMTO.Dispose()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception : LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1484636156, 655938063, 166393012)) : End Try
    End Sub

    Private Sub OpenCompanies(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmpresaTSMI.Click
        AbrirEmpresas()
    End Sub

    Private Sub OpenMasterSchedules(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHorarioTSMI.Click
        HorariosMaestro()
    End Sub

    ''' <summary>
    ''' Opens FrmHorariosMaestro modally for the selected company; IniciarForma is called with 1
    ''' before the form is shown.
    ''' </summary>
    Public Sub HorariosMaestro()
        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(1598524468, 655938161, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1757118225, 655938145, 166392996))
            Else
                Cursor = Cursors.WaitCursor : My.Application.DoEvents()
                Dim FormaMTO As New FrmHorariosMaestro
                FormaMTO.IniciarForma(1)
                FormaMTO.ShowDialog() : FormaMTO.Dispose()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception : LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1685976418, 655938145, 166393012)) : End Try
    End Sub

    ''' <summary>
    ''' InterfazTSMI and btnInterfazTSMI lead to the same Interfaz method, so both entries share its
    ''' company check and error handling.
    ''' </summary>
    Private Sub OpenInterfaceFromMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterfazTSMI.Click
        Interfaz()
    End Sub

    Private Sub OpenIncidentInterface(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInterfazTSMI.Click
        Interfaz()
    End Sub

    ''' <summary>
    ''' Opens FrmInterfazIncidencias modally after IniciarForma, refusing when no company is
    ''' selected.
    ''' </summary>
    Public Sub Interfaz()
        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(2112917540, 655938251, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1034729862, 655938235, 166392996))
            Else
                Cursor = Cursors.WaitCursor : My.Application.DoEvents()
                Dim FormaMTO As New FrmInterfazIncidencias
                FormaMTO.IniciarForma()
                FormaMTO.ShowDialog() : FormaMTO.Dispose()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception : LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(976171070, 655938235, 166393012)) : End Try
    End Sub

    Private Sub BackupCompany(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RespaldarEmpresaTSMI.Click
        Me.RespaldarEmpresa()
    End Sub

    ''' <summary>
    ''' Backup and restore share EjecutaRespaldarRestaurar, passing this form and a decoded mode
    ''' string; the string is the only difference between the two calls.
    ''' </summary>
    Public Sub RespaldarEmpresa()
        EjecutaRespaldarRestaurar(Me, ToolTipTextReader2.DecodeToolTipText(810395263, 655940893, 166392998))
    End Sub

    Private Sub RestoreCompany(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecuperarRespaldoEmpresaTSMI.Click
        Me.RestaurarEmpresa()
    End Sub

    ''' <summary>
    ''' Same call as RespaldarEmpresa with a different decoded mode string.
    ''' </summary>
    Public Sub RestaurarEmpresa()
        EjecutaRespaldarRestaurar(Me, ToolTipTextReader2.DecodeToolTipText(164815809, 655940911, 166392998))
    End Sub

    Private Sub OpenTimeClock(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Checador()
    End Sub

    Public Sub Checador()
        Cursor = Cursors.WaitCursor
        My.Application.DoEvents()
        Cursor = Cursors.Default
    End Sub

    Private Sub OpenCompanyList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeleccionarEmpresaTSMI.Click
        AbrirEmpresas()
    End Sub

    Private Sub TransferCompany(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferirEmpresaTSMI.Click
        TransferirEmpresa()
    End Sub

    Private Sub OpenFingerprint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HuellasTSMI.Click
        Huella()
    End Sub

    Private Sub OpenMasterSchedulesMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HorariosTSMI.Click
        Me.HorariosMaestro()
    End Sub

    Private Sub OpenTimeClockMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelojTSMI.Click
        Checador()
    End Sub

    Private Sub ShowAbout(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcercaDeTSMI.Click
        My.Application.DoEvents() : Cursor = Cursors.WaitCursor
        ' The About form receives the current user name as shown in the status strip label
        ' tsslNombreUsuario.
        Dim FormaMT As New FrmAcercaDe With {.strUsuario = tsslNombreUsuario.Text}
        FormaMT.ShowDialog(Me) : FormaMT.Dispose() : Cursor = Cursors.Default
    End Sub

    Private Sub OpenLicenseRegistration(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrarTSMI.Click
        ' The menu opens registration through Registrar with a fixed decoded mode, so other
        ' callers can open FrmLicencia in a different mode.
        Registrar(ToolTipTextReader2.DecodeToolTipText(1047911953, 655940921, 166393016))
    End Sub

    ''' <summary>
    ''' Passes pModo to FrmLicencia.IniciarForma before showing it modally, owned by this form.
    ''' </summary>
    Public Sub Registrar(ByVal pModo As String)
        Cursor = Cursors.WaitCursor
        My.Application.DoEvents()
        Dim FormaMT As New FrmLicencia
        FormaMT.IniciarForma(pModo)
        FormaMT.ShowDialog(Me) : FormaMT.Dispose() : Cursor = Cursors.Default
    End Sub

    Private Sub OpenUsers(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlDeUsuariosTSMI.Click
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(2056531128, 655940957, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1643012876, 655940941, 166392996))
        Else
            Cursor = Cursors.WaitCursor : My.Application.DoEvents()
            ' The users form is opened modally, and the menus are rebuilt only after it closes.
            Dim FormaMTO As New FrmUsuarios
            FormaMTO.IniciarForma()
            FormaMTO.ShowDialog() : FormaMTO.Dispose()
            ' Running ConfigurarTodosLosMenus after the users form closes makes the menus match
            ' the state that form leaves behind.
            ConfigurarTodosLosMenus(ToolTipTextReader2.DecodeToolTipText(165519913, 655940941, 166393012))
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub LoginAndConfigureMenus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambioDeUsuarioTSMI.Click
        ' Menus are reconfigured only when InicioSesion returns True; if it returns False, the
        ' current menu setup stays as it is.
        If InicioSesion(ToolTipTextReader2.DecodeToolTipText(1928157501, 655941061, 166393016), ToolTipTextReader2.DecodeToolTipText(1895569411, 655941035, 166392998)) Then
            ConfigurarTodosLosMenus(ToolTipTextReader2.DecodeToolTipText(613477742, 655941031, 166393016))
        End If
    End Sub

    Private Sub OpenHolidays(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DíasInhábilesTSMI.Click
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(779834336, 655941081, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1013524374, 655941065, 166392996))
        Else
            My.Application.DoEvents() : Cursor = Cursors.WaitCursor
            ' Build, initialize, show with this form as owner, and dispose, all on one line; the
            ' cursor is restored after the If block on both paths.
            Dim FormaMT As New FrmDiasInhabiles : FormaMT.IniciarForma() : FormaMT.ShowDialog(Me) : FormaMT.Dispose()
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub OpenNotifications(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotificacionesTSMI.Click
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(348461821, 655940659, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1137211939, 655940643, 166392996))
        Else
            My.Application.DoEvents() : Cursor = Cursors.WaitCursor
            ' Same sequence as the holidays form, using FrmNotificacionesMaestro.
            Dim FormaMT As New FrmNotificacionesMaestro : FormaMT.IniciarForma() : FormaMT.ShowDialog(Me) : FormaMT.Dispose()
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub OpenRotatingRests(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescansosRotativosTSMI.Click
        ' Passes this form to Lanzar_DescansosRotativos, which does all the work; no company check
        ' is made here.
        Lanzar_DescansosRotativos(Me)
    End Sub

    Private Sub OnRecalculateEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalcularEventosTSMI.Click
        OpenRecalculateEvents()
    End Sub

    ''' <summary>
    ''' Opens FrmRecalcularEventos modally after IniciarForma, refusing when no company is selected.
    ''' </summary>
    Private Sub OpenRecalculateEvents()
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1883159612, 655940757, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(79583955, 655940741, 166392996))
        Else
            My.Application.DoEvents() : Cursor = Cursors.WaitCursor
            Dim FormaMT As New FrmRecalcularEventos : FormaMT.IniciarForma() : FormaMT.ShowDialog(Me) : FormaMT.Dispose()
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One handler serves both the menu item and the toolbar button; the page address comes from
    ''' gl_Ad.Pagina_TalviVan.
    ''' </summary>
    Private Sub OpenTalviVanWeb(ByVal sender As Object, ByVal e As System.EventArgs) Handles PáginaWebTSMI.Click, btnPaginaWebTSMI.Click
        PaginaWeb(ToolTipTextReader2.DecodeToolTipText(787831174, 655940831, 166392986), gl_Ad.Pagina_TalviVan)
    End Sub

    Private Sub OpenMonitor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitoreadorTSMI.Click
        ' Starts an external program whose path is a decoded string, using default StartInfo
        ' settings; the process object is not waited on, so the click returns at once.
        Dim Proceso As New Process
        Dim Archivo As String = ToolTipTextReader2.DecodeToolTipText(294133762, 655941389, 166392962)
        Proceso.StartInfo.FileName = Archivo
        Proceso.Start()
    End Sub

    Private Sub ShowWhatsNew(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NovedadesTSMI.Click
        ' Builds a browser at run time instead of using a designer form; new Uri throws
        ' UriFormatException if gl_Ad.Pagina_Novedades is empty or not an absolute address.
        Dim Navegador As New WebBrowser
        Navegador.Url = New Uri(gl_Ad.Pagina_Novedades)
        Navegador.AllowNavigation = True
        ' Suppressing script errors stops the browser control from raising its own dialogs for
        ' script errors on the page.
        Navegador.ScriptErrorsSuppressed = True
        Dim FormaNav As New Form With {.WindowState = FormWindowState.Maximized}
        ' Docking with Fill makes the browser cover the whole maximized host form.
        Navegador.Dock = DockStyle.Fill : FormaNav.Controls.Add(Navegador)
        ' Disposing the host form also disposes the browser, because it was added to the form's
        ' Controls collection.
        FormaNav.ShowDialog(Me) : FormaNav.Dispose()
    End Sub

    Private Sub OpenTerminalAdmin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminalesAdministracionTSMI.Click
        LanzarABC_Terminales()
    End Sub

    Private Sub OpenTerminalAdminMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerminalesAdministracionTSMI.Click
        LanzarABC_Terminales()
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item both open FrmZKAdmonTerminales through this method:
    ''' initialize, show modally, then close and dispose.
    ''' </summary>
    Public Sub LanzarABC_Terminales()
        My.Application.DoEvents()
        Dim Forma As New FrmZKAdmonTerminales
        Forma.IniciarForma() : Forma.ShowDialog() : Forma.Close() : Forma.Dispose()
    End Sub
    ''' <summary>
    ''' The cloud terminal admin and the dining-room variant below use the same
    ''' FrmNubeAdmonTerminales form and differ only in the decoded string passed to IniciarForma.
    ''' </summary>
    Public Sub LanzarABC_Terminales_Nube()
        My.Application.DoEvents()
        Dim Forma As New FrmNubeAdmonTerminales
        Forma.IniciarForma(ToolTipTextReader2.DecodeToolTipText(133416079, 655941435, 166393012)) : Forma.ShowDialog() : Forma.Close() : Forma.Dispose()
    End Sub
    Public Sub LanzarABC_Terminales_Nube_Comedor()
        My.Application.DoEvents()
        Dim Forma As New FrmNubeAdmonTerminales
        Forma.IniciarForma(ToolTipTextReader2.DecodeToolTipText(1547502143, 655941435, 166393018)) : Forma.ShowDialog() : Forma.Close() : Forma.Dispose()
    End Sub
    ''' <summary>
    ''' Opens FrmVirtualAdmonTerminales after IniciarForma, with the same show, close and dispose
    ''' sequence.
    ''' </summary>
    Public Sub LanzarABC_Terminales_Movil()
        My.Application.DoEvents()
        Dim Forma As New FrmVirtualAdmonTerminales
        Forma.IniciarForma() : Forma.ShowDialog() : Forma.Close() : Forma.Dispose()
    End Sub
    ''' <summary>
    ''' The mobile access form is shown without an initializer call, so it sets itself up when it is
    ''' created or shown.
    ''' </summary>
    Public Sub LanzarABC_Terminales_AccesoMovil()
        My.Application.DoEvents()
        Dim Forma As New FrmMovilAccesoMovil
        Forma.ShowDialog() : Forma.Close() : Forma.Dispose()
    End Sub
    ''' <summary>
    ''' Like the mobile access form, the evidence viewer is shown without an initializer call.
    ''' </summary>
    Public Sub LanzarABC_VisorEvidencias()
        My.Application.DoEvents()
        Dim Forma As New FrmMovilVisorEvidencias
        Forma.ShowDialog() : Forma.Close() : Forma.Dispose()
    End Sub

    ''' <summary>
    ''' The toolbar and menu entries each pass their own decoded terminal type to
    ''' LanzarExtraccion_Terminales.
    ''' </summary>
    Private Sub ExtractTerminalRecords(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesdeTerminalesTSMI.Click
        LanzarExtraccion_Terminales(ToolTipTextReader2.DecodeToolTipText(1308288811, 655941449, 166392994))
    End Sub

    Private Sub ExtractTerminalRecordsMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesdeTerminalesTSMI.Click
        LanzarExtraccion_Terminales(ToolTipTextReader2.DecodeToolTipText(150436959, 655941479, 166392994))
    End Sub
    ''' <summary>
    ''' Opens FrmZKExtraccionDeRegistrosDesdeTerminales for the given terminal type and decides from
    ''' intCantidadEmpleadosRegistrados, filled in during initialization, whether to show it or only
    ''' report why not.
    ''' </summary>
    Public Sub LanzarExtraccion_Terminales(ByVal pTipoTerminal As String)
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1001542733, 655941249, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(884778424, 655941233, 166392996))
            ' Exits before any form is created when no company is selected.
            Exit Sub
        End If
        My.Application.DoEvents()
        Dim Forma As New FrmZKExtraccionDeRegistrosDesdeTerminales
        Forma.IniciarForma(pTipoTerminal)
        ' Only when pTipoTerminal equals one specific decoded value is IniciarForma_Nube also
        ' called, after IniciarForma, so the extra initialization builds on the base one.
        If pTipoTerminal = ToolTipTextReader2.DecodeToolTipText(881202024, 655941225, 166393020) Then
            Forma.IniciarForma_Nube()
        End If
        ' Example: a count of 12 shows the dialog, 0 gives the first message and -1 the second;
        ' any other negative value shows nothing, and the form is only disposed.
        If Forma.intCantidadEmpleadosRegistrados > 0 Then
            Forma.ShowDialog() : Forma.Dispose()
        ElseIf Forma.intCantidadEmpleadosRegistrados = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1532915808, 655941135, 166393046), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(70008392, 655941631, 166392996))
        ElseIf Forma.intCantidadEmpleadosRegistrados = -1 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1844095369, 655941517, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1616917722, 655941501, 166392996))
        End If
        ' Reached on every branch, so the form is disposed even when it was never shown.
        Forma.Dispose()
    End Sub

    ''' <summary>
    ''' Opens FrmExtraccionAsistencias with a fixed decoded argument and uses the same count rules
    ''' as LanzarExtraccion_Terminales: show the dialog when positive, one message for 0, another
    ''' for -1.
    ''' </summary>
    Public Sub LanzarExtraccion_TerminalesNube()
        My.Application.DoEvents()
        Dim Forma As New FrmExtraccionAsistencias
        Forma.IniciarForma(ToolTipTextReader2.DecodeToolTipText(778309515, 655940039, 166393012))
        If Forma.intCantidadEmpleadosRegistrados > 0 Then
            Forma.ShowDialog() : Forma.Dispose()
        ElseIf Forma.intCantidadEmpleadosRegistrados = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1179029678, 655939941, 166393046), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(111277112, 655939925, 166392996))
        ElseIf Forma.intCantidadEmpleadosRegistrados = -1 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(920953650, 655941339, 166393030), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1051363080, 655941323, 166392996))
        End If
        ' Runs on every branch, so the form is released whether it was shown or only reported
        ' through a message.
        Forma.Dispose()
    End Sub
#End Region

End Class
End Namespace
