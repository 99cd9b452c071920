' Opens the main form's dialogs for attendance extraction (cloud and terminals, mobile, USB),
' terminal syncing of employees and date and time, fingerprint extraction, company data, and
' schedule history and swaps, and builds the reports menus from report files found in configured
' folders. Most launchers follow one pattern: create the form, call its IniciarForma so it loads
' data and sets a count, show it modally only when that count is positive, then dispose it.
' ActualizaMenuReportes rebuilds the general reports menu from the Ruta_Reportes folder, appends
' the editor and viewer items, then rebuilds the canteen menu from Ruta_Reportes_Comedor. Both
' populate methods store their folder in the shared ini_Ad.RutaReportes, so after a rebuild it
' holds the canteen folder. Failures while building menus or opening the reporting window go to
' LanzarFormaDeExcepciones.
Option Strict Off
Option Explicit On
Imports TalviVan.modFunciones
Imports TalviVan.modVariables
Imports TalviVan.csInicializacion
Imports TalviVan.modConstantes
Imports REPORTING
Imports VIEWERi
Imports System.ComponentModel
Imports System.Timers
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Design
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Base
Imports Microsoft.Win32
Imports TalviVan.MiniTools
Imports TalviVan.Mod_SolIncidencias


Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its caption serves as the on/off state of the update-check setting; OnToggleUpdateClick
    ''' reads the caption to decide which way to switch.
    ''' </summary>
    Friend WithEvents ActivarToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Root of the general reports menu; PopulateReportsMenu hangs submenus and report items under
    ''' it, and BuildReportsMenuItems adds the admin entries after them.
    ''' </summary>
    Friend WithEvents tsmiCatReportes As ToolStripMenuItem

    'EXTRACCION NUBE y TERMINALES
    Public Sub LanzarExtraccion_TerminalesNubeComedor()

        ' Lets pending window messages run before IniciarForma does its loading and sets
        ' intCantidadEmpleadosRegistrados.
        My.Application.DoEvents()
        Dim Forma As New FrmExtraccionAsistencias
        Forma.IniciarForma(enuTipoExtraccion.NubeTerminales)
        ' IniciarForma leaves a three-way result in intCantidadEmpleadosRegistrados: positive
        ' shows the dialog, 0 means there are no records to pull, and -1 means the retrieval
        ' failed. Any other negative value matches no branch and shows no message.
        If Forma.intCantidadEmpleadosRegistrados > 0 Then
            Forma.ShowDialog()
            Forma.Dispose()

        ElseIf Forma.intCantidadEmpleadosRegistrados = 0 Then
            MsgBox(My.Resources.MsgNoRegAtraerTerminales, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)

        ElseIf Forma.intCantidadEmpleadosRegistrados = -1 Then
            MsgBox(My.Resources.MsgErrGetRegMovil, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)
        End If

    End Sub

    Public Sub LanzarExtraccion_TerminalesMovil()
        My.Application.DoEvents()
        Dim Forma As New FrmMovilExtraccionAsistencias
        Forma.IniciarForma()
        ' Same three-way outcome as the cloud and terminal extraction, but the form loads its
        ' records with no extraction type argument.
        If Forma.intCantidadEmpleadosRegistrados > 0 Then
            Forma.ShowDialog()
            Forma.Dispose()

        ElseIf Forma.intCantidadEmpleadosRegistrados = 0 Then
            MsgBox(My.Resources.MsgNoRegAtraerTerMovil, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)

        ElseIf Forma.intCantidadEmpleadosRegistrados = -1 Then
            ' Uses the same error message as the -1 case of the cloud and terminal extraction.
            MsgBox(My.Resources.MsgErrGetRegMovil, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)
        End If

    End Sub

    Public Sub LanzarVisorEvidencia()
        My.Application.DoEvents()
        ' The evidence viewer has no count check; it always opens modally and is disposed when
        ' closed.
        Dim forVisor As New FrmMovilVisorEvidencias
        forVisor.ShowDialog()
        forVisor.Dispose()
    End Sub

    Private Sub OnMenuPlaceholderOneClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub OnMenuPlaceholderTwoClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    'SE LANZA EXTRACCION DE REGISTROS ZK DESDE EL PENDRIVE
    '2 ....MODO USB EN TERMINAL
    ' 1 ....MODO USB EN PC
    Public Sub LanzarExtraccion_USB(ByVal pTipo As String)
        My.Application.DoEvents()
        Dim Forma As New FrmZKExtraccionDeRegistrosDesdePenDrive
        ' The mode string is passed through unchanged. No validation happens here, and the dialog
        ' always opens whatever IniciarForma finds.
        Forma.IniciarForma(pTipo)
        Forma.ShowDialog()
        Forma.Dispose()
    End Sub

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    '*********************************M E N U   Z K ***************************************
    '*************************************************************************************
    '*************************************************************************************
    '7-OCT-2014 SINCRONIZA EMPLEADOS ZK
    Private Sub OnSyncEmployeesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSincronizarEmpleadosTSMI.Click
        ' The toolbar button and the menu item both call the same method with the same terminal
        ' type, so their behaviour cannot differ.
        SincronizarEmpleados(enuTipoTerminal.zk)
    End Sub

    Private Sub OnSyncEmployeesMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SincronizarEmpleadosTSMI.Click
        SincronizarEmpleados(enuTipoTerminal.zk)
    End Sub

    '7-OCT-2014 SINCRONIZA FECHA Y HORA ZK
    Private Sub OnSyncDateTimeClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSincronizarHoraFechaTSMI.Click
        ' The button and menu handlers for date and time sync share one path, as the employee sync
        ' does.
        SincronizarHoraFecha(enuTipoTerminal.zk)
    End Sub

    Private Sub OnSyncDateTimeMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SincronizarHoraFechaTSMI.Click
        SincronizarHoraFecha(enuTipoTerminal.zk)
    End Sub

    Public Sub SincronizarEmpleados(ByVal pTipoTerminal As String)
        My.Application.DoEvents()
        Dim frmSincronia As New FrmZKSincronizaEmpleadosTerminales
        Dim txtCadena As String
        frmSincronia.IniciarForma(pTipoTerminal)
        ' The employee count is read back from the dialog's status-bar label, so IniciarForma must
        ' have filled that label with an integer. CInt raises an exception for text that is not a
        ' number. A count of 0 or below gives the message instead of the dialog.
        If CInt(frmSincronia.tsslNumeroDeEmpleados.Text) > 0 Then
            frmSincronia.ShowDialog()
            ' Close after ShowDialog returns before Dispose releases the form's resources. The
            ' else branch disposes the unshown form as well.
            frmSincronia.Close()
            frmSincronia.Dispose()
        Else
            txtCadena = "No hay empleados en la empresa."
            MsgBox(txtCadena, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)
            frmSincronia.Dispose()
        End If

    End Sub

    Public Sub SincronizarHoraFecha(ByVal pTipoTerminal As String)
        My.Application.DoEvents()
        Dim frmZK As New FrmZKSincronizaHoraFechaTerminales
        ' Date and time sync has no count gate; the dialog always opens after IniciarForma.
        frmZK.IniciarForma(pTipoTerminal)
        frmZK.ShowDialog()
        frmZK.Close()
        frmZK.Dispose()
    End Sub

    '8-oct-2014 BTN EXTRAER HUELLAS DIGITALES
    Private Sub OnExtractFingerprintsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExtraerHuellasDigitalesTSMI.Click
        ExtraerHuellasDigitalesEmpleados(enuTipoTerminal.ZK)
    End Sub

    Private Sub OnExtractFingerprintsMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraerHuellasDigitalesTSMI.Click
        ExtraerHuellasDigitalesEmpleados(enuTipoTerminal.ZK)
    End Sub

    Public Sub ExtraerHuellasDigitalesEmpleados(ByVal pTipoTerminal As String)
        My.Application.DoEvents()
        Dim frmXtrHuellas As New FrmZKExtraccionHuellasDigitales
        Dim txtCadena As String
        frmXtrHuellas.IniciarForma(pTipoTerminal)
        ' Same label-driven gate as SincronizarEmpleados: the dialog opens only when the label's
        ' integer count is above zero.
        If CInt(frmXtrHuellas.tsslNumeroDeEmpleados.Text) > 0 Then
            frmXtrHuellas.ShowDialog()
            frmXtrHuellas.Close()
            frmXtrHuellas.Dispose()
        Else
            txtCadena = "No hay empleados en la empresa."
            MsgBox(txtCadena, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)
            frmXtrHuellas.Dispose()
        End If

    End Sub
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    '***************************** F  I   N*  Z   K ***************************************
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************

    Private Sub OnCompanyInformationClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformacionDeLaEmpresaTSMI.Click

        ' An id of 0 means no company is selected, so the company dialog would have nothing to
        ' show.
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(My.Resources.MsgNoEmpresaSeleccionada, _
                   MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                   My.Resources.CapMensaje)

        Else
            ' The wait cursor covers IniciarForma's loading. The reset after End If runs on both
            ' branches, so the cursor never stays busy.
            Me.Cursor = Cursors.WaitCursor
            My.Application.DoEvents()
            Dim Forma As New FrmEmpresaSeleccionada
            Forma.IniciarForma()
            Forma.ShowDialog()
            Forma.Dispose()
        End If

        Me.Cursor = Cursors.Default
    End Sub


    Private Sub OnMainMenuMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ppalCatálogosTSMI.MouseEnter, ppalEmpresaTSMI.MouseEnter, ppalSistemaTSMI.MouseEnter, ppalProcesosTSMI.MouseEnter
        ' sender is Object, so .Text is resolved late, which Option Strict Off allows. Both sides
        ' are trimmed and uppercased, so differences in case or padding do not stop a match. If
        ' two menu captions were equal, the first Case would win.
        Select Case sender.Text.ToString.Trim.ToUpper
            Case ppalCatálogosTSMI.Text.ToUpper.Trim
                tsslMensaje.Text = My.Resources.sTalviVan & " - " & ini_Ad.NombreDelSistemaChecador

            Case ppalEmpresaTSMI.Text.ToUpper.Trim
                tsslMensaje.Text = My.Resources.sTalviVan & " - " & gl_Ad.NombreEmpresaSeleccionada

            Case ppalSistemaTSMI.Text.ToUpper.Trim
                tsslMensaje.Text = My.Resources.sTalviVan & " - " & ini_Ad.NombreDelSistemaDeNominas

            Case ppalProcesosTSMI.Text.ToUpper.Trim
                ' The processes menu shows only its resource caption, with no system or company
                ' name appended.
                tsslMensaje.Text = My.Resources.mnuProcesos
        End Select

    End Sub


    Private Sub OnCatalogsMenuMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ppalCatálogosTSMI.MouseLeave
        ' Only the catalogs menu clears the status text on leave; after hovering the other three
        ' menus, their message stays until replaced.
        tsslMensaje.Text = String.Empty
    End Sub

    Private Sub OnShowLicenseExpiryClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The stored ANSI date is converted to Integer before formatting, so a value that is not
        ' numeric raises an exception from CInt.
        MsgBox(My.Resources.tsmiComandosTempo & Convertir_FechaANSI_en_ddMMMMyyyy(CInt(ini_Ad.FechaMaximaSinLicenciaANSI)), MsgBoxStyle.Information, My.Resources.CapMensaje)
    End Sub

    Private Sub OnOpenHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AyudaTSMI.Click
        Dim objayuda As New RutasTempoAyuda
        ' Passes the help file and validator resources to RutasTempoAyuda, which resolves and
        ' opens the help.
        objayuda.ruta_tempoayuda(My.Resources.archivodeayuda_tempo, My.Resources.validadordeayuda_tempo)
    End Sub

    Private Sub OnExitSystemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirSistemaTSMI.Click
        SalirDelSistema()
    End Sub

    Private Sub OnExitSystemMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalirTSMI.Click
        SalirDelSistema()
    End Sub

    Public Sub SalirDelSistema()
        ' Closes the main form first, then Application.Exit ends the message loop for any other
        ' open forms.
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub OnDeleteScheduleHistoryClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarHorariosHistTSMI.Click
        Dim Forma As New FrmEliminarHistoricoHorarios()
        Forma.IniciarForma()
        Forma.ShowDialog()
        Forma.Dispose()
    End Sub

    Private Sub OnToggleUpdateClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActivarToolStripMenuItem.Click
        ' Comparisons ignore case. A caption matching neither resource falls to the Else branch
        ' and is treated like "activate", so the setting and caption always end up consistent.
        If ActivarToolStripMenuItem.Text.ToUpper = My.Resources.strActivar_MnuCheckUpdates.ToUpper Then
            My.Settings.Actualizar = True
            ActivarToolStripMenuItem.Text = My.Resources.strDesactivar_MnuCheckUpdates
        ElseIf ActivarToolStripMenuItem.Text.ToUpper = My.Resources.strDesactivar_MnuCheckUpdates.ToUpper Then
            My.Settings.Actualizar = False
            ActivarToolStripMenuItem.Text = My.Resources.strActivar_MnuCheckUpdates
        Else
            My.Settings.Actualizar = True
            ActivarToolStripMenuItem.Text = My.Resources.strDesactivar_MnuCheckUpdates
        End If
        ' Save persists the new setting so it survives a restart.
        My.Settings.Save()
    End Sub


    Private Sub OnKeyDownTrapError(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Comparison binds tighter than And, so this reads as Control And Shift And (KeyCode =
            ' F10). Ctrl+Shift+F10 throws a test exception so the exception form can be exercised.
            If e.Control And e.Shift And e.KeyCode = Keys.F10 Then
                Throw New Exception("simular error")
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "frmChecador, metodo FrompBiometrico_Account_KeyDown")
        End Try
    End Sub

    Private Sub OnEmptyLoad()

    End Sub

    Private Sub OnRecalculateEventsButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalcularTSMI.Click
        ' All recalculation logic lives in OpenRecalculateEvents; this handler only forwards the
        ' click.
        OpenRecalculateEvents()
    End Sub

    Private Sub OnSwapSchedulesClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PermutaDeHorariosToolStripMenuItem.Click
        ' Same company gate as the company information handler: with no company selected, only the
        ' message is shown.
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(My.Resources.MsgNoEmpresaSeleccionada, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, My.Resources.CapMensaje)
        Else
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            Dim Forma As New FrmPermutarHorarios
            Forma.ShowDialog()
            Forma.Dispose()
        End If
        ' Restores the cursor on both branches, including when the dialog never opened.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OnEmptyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnCheckerClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Forwards to Checador.
        Checador()
    End Sub
    ''' <summary>
    ''' Se crea el menu de reportes, todos los reportes que existan en la ruta 
    ''' configurada en system.ini \[conexion] Ruta_Reportes, 
    ''' se crean en el menu. para crear 
    ''' submenus agregar _ en los nombres del archivo. ejemplo: Inicio_Mostrar Empleados_PDF,
    ''' si un submenu ya existe no se duplicara el menu, solo se agregara al ya existente 
    ''' </summary>
    Private Sub PopulateReportsMenu()
        Try

            ' The folder is read from the connection configuration and kept in the shared
            ' ini_Ad.RutaReportes, which PopulateCanteenReportsMenu later overwrites.
            ini_Ad.RutaReportes = csInicializacion.ObtenerVariableDeConexion("Ruta_Reportes")
            Dim strNombreDeReporte As String
            Dim tsmiMenUbicado As ToolStripMenuItem
            strNombreDeReporte = String.Empty
            If My.Computer.FileSystem.DirectoryExists(ini_Ad.RutaReportes) Then
                For Each FreportTemp As String In My.Computer.FileSystem.GetFiles(ini_Ad.RutaReportes)

                    ' Removing the folder text from the full path leaves the file's name relative
                    ' to that folder. The full path is kept separately in FreportTemp for the item
                    ' Tag.
                    strNombreDeReporte = FreportTemp.Replace(ini_Ad.RutaReportes, String.Empty)

                    ' Temporary files are skipped so they never show up as reports.
                    If Not strNombreDeReporte.Contains(".tmp") Then
                        '1ER NIVEL DEL MENU
                        tsmiMenUbicado = tsmiCatReportes
                        'SEPARAMOS SI EXISTEN LOS _ PARA CONSTRUIR LOS SUBMENUS
                        If strNombreDeReporte.Contains("_") Then
                            ' Each underscore splits off one menu level. Example:
                            ' "Ventas_Mensual_Resumen.pdf" splits into "Ventas", "Mensual" and
                            ' "Resumen.pdf". The first two become nested submenus and the last
                            ' becomes a clickable item captioned "Resumen". A file name with no
                            ' underscore produces no menu item.
                            Dim strArrayDeReportes() As String = strNombreDeReporte.Split(CChar("_"))
                            For Each sNomTemp As String In strArrayDeReportes
                                ' A segment that is exactly ".frx" or ".mrt" (as in "Ventas_.frx")
                                ' is skipped, so that file adds only its submenus and no clickable
                                ' item.
                                If sNomTemp <> ".frx" And sNomTemp <> ".mrt" Then

                                    ' A segment with a dot is taken as the report leaf. Only
                                    ' ".pdf" is stripped from its caption, so a name such as
                                    ' "Resumen.frx" keeps its extension.
                                    If sNomTemp.Contains(".") Then

                                        Dim tsmiMenuTemp As New ToolStripMenuItem(sNomTemp)
                                        tsmiMenuTemp.Text = sNomTemp.Replace(".pdf", "")
                                        ' The Tag holds the full file path for AbreReporte. The
                                        ' viewer item built in BuildReportsMenuItems shares this
                                        ' handler but carries an enum Tag instead.
                                        tsmiMenuTemp.Tag = FreportTemp
                                        AddHandler tsmiMenuTemp.Click, AddressOf AbreReporte
                                        ' Each report item is enabled by the user's Reportes
                                        ' permission; submenus stay enabled.
                                        tsmiMenuTemp.Enabled = PermisosDeUsuario.Reportes
                                        tsmiMenUbicado.DropDownItems.Add(tsmiMenuTemp)

                                    Else
                                        ' ContainsKey matches on Name, which is set only on
                                        ' submenus created here. Files sharing a prefix therefore
                                        ' reuse one submenu instead of creating duplicates.
                                        If tsmiMenUbicado.DropDownItems.ContainsKey(sNomTemp) = False Then
                                            Dim tsmiMenuNew As New ToolStripMenuItem(sNomTemp)
                                            tsmiMenuNew.Name = sNomTemp
                                            tsmiMenUbicado.DropDownItems.Add(tsmiMenuNew)
                                            tsmiMenUbicado = tsmiMenuNew
                                        Else

                                            ' ContainsKey has confirmed a child with this name, so
                                            ' Find returns at least one item, and the first one
                                            ' becomes the current level.
                                            tsmiMenUbicado = CType(tsmiMenUbicado.DropDownItems.Find(sNomTemp, True)(0), ToolStripMenuItem)
                                        End If

                                    End If


                                End If
                            Next

                        End If

                    End If
                Next FreportTemp
            End If
        Catch ex As Exception
            ' Any failure stops the scan where it happened; items added before it stay in the
            ' menu.
            LanzarFormaDeExcepciones(ex, "frmChecador.CrearMenuReportes")
        End Try

    End Sub

    Private Sub BuildReportsMenuItems()
        ' The separator divides the file-driven items from the admin entries, so this method must
        ' run after PopulateReportsMenu.
        Dim tsmiAdminReportes As New ToolStripSeparator
        tsmiCatReportes.DropDownItems.Add(tsmiAdminReportes)

        '*****************************************************************
        '**************SE AGREGA MENU EDITOR DE REPORTES*******************
        '*****************************************************************
        Dim tsmiEditorDeReportes As New ToolStripMenuItem(My.Resources.Resources_FrmPrincipal.tsmiAdminReportes)
        tsmiEditorDeReportes.Image = My.Resources.cog
        tsmiCatReportes.DropDownItems.Add(tsmiEditorDeReportes)
        '*****************************************************************
        '********************SE AGREGA MENU VISOR DE REPORTES*************
        '*****************************************************************

        Dim tsmiMuestraRepo As New ToolStripMenuItem(My.Resources.Resources_FrmPrincipal.tsmiVisorReportes)
        ' The Tag records how the report is displayed: Embebido for the reporting window here,
        ' Ventana for the viewer item below.
        tsmiMuestraRepo.Tag = enuTipoEjecucion.Embebido ' Usamos el Tag para saber como se va a pintar el reporte
        tsmiMuestraRepo.Image = My.Resources.IconoTransparente
        AddHandler tsmiMuestraRepo.Click, AddressOf OpenReportingWindow
        tsmiEditorDeReportes.DropDownItems.Add(tsmiMuestraRepo)

        Dim tsmiAbreVisoResporte As New ToolStripMenuItem(My.Resources.Resources_FrmPrincipal.tsmiAbrirVisor)
        tsmiAbreVisoResporte.Tag = enuTipoEjecucion.Ventana
        tsmiAbreVisoResporte.Image = My.Resources.LogoViewer
        ' Shares AbreReporte with the report items; its Tag is an enum value rather than a file
        ' path.
        AddHandler tsmiAbreVisoResporte.Click, AddressOf AbreReporte
        tsmiEditorDeReportes.DropDownItems.Add(tsmiAbreVisoResporte)

        Dim tsmiSeparador As New ToolStripSeparator
        tsmiEditorDeReportes.DropDownItems.Add(tsmiSeparador)

        Dim tsmiRecargaReportes As New ToolStripMenuItem(My.Resources.Resources_FrmPrincipal.tsmiRefrescaReportes)
        tsmiRecargaReportes.Tag = enuTipoEjecucion.Ventana
        tsmiRecargaReportes.Image = My.Resources.arrow_refresh
        ' The refresh item calls ActualizaMenuReportes, which clears and rebuilds both report
        ' menus, this item included.
        AddHandler tsmiRecargaReportes.Click, AddressOf ActualizaMenuReportes
        tsmiEditorDeReportes.DropDownItems.Add(tsmiRecargaReportes)

        tsmiMuestraRepo.Enabled = PermisosDeUsuario.MenuEditorReportes
        tsmiAbreVisoResporte.Enabled = PermisosDeUsuario.MenuVisorReportes
        tsmiRecargaReportes.Enabled = PermisosDeUsuario.MenuActualizarMenuReportes

        ' The editor parent stays enabled if the user has permission for at least one of its three
        ' children.
        tsmiEditorDeReportes.Enabled = IIf(tsmiAbreVisoResporte.Enabled Or tsmiMuestraRepo.Enabled Or tsmiRecargaReportes.Enabled, True, False)

    End Sub

    Public Sub ActualizaMenuReportes()
        ' Clearing first keeps a refresh from duplicating items. The order matters: file items,
        ' then the separator and admin entries, then the canteen menu.
        tsmiCatReportes.DropDownItems.Clear()
        PopulateReportsMenu()
        BuildReportsMenuItems()
        tlsComedor_Reportes.DropDownItems.Clear()
        PopulateCanteenReportsMenu()
    End Sub

    Private Sub PopulateCanteenReportsMenu()
        Try

            ' Overwrites the shared ini_Ad.RutaReportes with the canteen folder. After a rebuild,
            ' any code reading it sees this path.
            ini_Ad.RutaReportes = csInicializacion.ObtenerVariableDeConexion("Ruta_Reportes_Comedor")
            Dim strNombreDeReporte As String
            Dim tsmiMenUbicado As ToolStripMenuItem
            strNombreDeReporte = String.Empty
            If My.Computer.FileSystem.DirectoryExists(ini_Ad.RutaReportes) Then
                For Each FreportTemp As String In My.Computer.FileSystem.GetFiles(ini_Ad.RutaReportes)

                    strNombreDeReporte = FreportTemp.Replace(ini_Ad.RutaReportes, String.Empty)

                    '1ER NIVEL DEL MENU
                    tsmiMenUbicado = tlsComedor_Reportes
                    'SEPARAMOS SI EXISTEN LOS _ PARA CONSTRUIR LOS SUBMENUS
                    If strNombreDeReporte.Contains(".frx") Then
                        ' Only ".frx" files are listed, and the menu is flat. Example:
                        ' "Consumo_Diario.frx" splits on dots into "Consumo_Diario" and "frx"; the
                        ' first contains an underscore and becomes an item captioned "Consumo
                        ' Diario". A name with no underscore produces no item.
                        Dim strArrayDeReportes() As String = strNombreDeReporte.Split(CChar("."))
                        For Each sNomTemp As String In strArrayDeReportes
                            ' Skips the extension segment and one excluded report name, so that
                            ' file never gets a menu item.
                            If sNomTemp <> "frx" And sNomTemp <> "LabelOficialRLC11P36UC" Then

                                If sNomTemp.Contains("_") Then

                                    Dim tsmiMenuTemp As New ToolStripMenuItem(sNomTemp)
                                    tsmiMenuTemp.Text = sNomTemp.Replace("_", " ")
                                    tsmiMenuTemp.Tag = FreportTemp
                                    AddHandler tsmiMenuTemp.Click, AddressOf AbreReporte
                                    ' Canteen items use the separate ReportesComedor permission,
                                    ' not the general reports permission.
                                    tsmiMenuTemp.Enabled = PermisosDeUsuario.ReportesComedor
                                    tsmiMenUbicado.DropDownItems.Add(tsmiMenuTemp)

                                End If


                            End If
                        Next
                    End If

                Next FreportTemp
            End If

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "frmChecador.CrearMenuReportesComedor")
        End Try

    End Sub

    Private Sub OpenReportingWindow()

        Try

            Me.Cursor = Cursors.WaitCursor
            ' The wait cursor covers only the construction of fMain and is restored before
            ' IniciarEmpresa runs.
            Dim jmActualizaDashBoard As New fMain
            Me.Cursor = Cursors.Default
            ' Hands the selected company name and id, plus the user id converted to Integer, to
            ' the reporting window before it is shown.
            jmActualizaDashBoard.IniciarEmpresa(gl_Ad.NombreEmpresaSeleccionada, gl_Ad.IdEmpresaRegistradaSeleccionada, CInt(gl_Ad.idUsuario))
            ' Show is not modal, so the reporting window stays open alongside the main form and is
            ' not disposed here.
            jmActualizaDashBoard.Show()

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "frmChecador.tsmiVisorDeReportes_Click")
        End Try
    End Sub

End Class
End Namespace
