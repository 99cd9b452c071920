' Handles the main window's menu, status-strip and picture-box events for local, cloud, mobile and
' dining attendance terminals, attendance and absence queries, Excel imports and the cloud-license
' alert. Most screens open the same way: if gl_Ad.IdEmpresaRegistradaSeleccionada is zero, only an
' information message box is shown. Otherwise the cursor switches to wait, a new form is created,
' shown modally and disposed, and the cursor is reset. Excel imports are a two-step sequence: a
' format dialog must return OK before the import dialog opens, and both dialogs get the same
' importacionTipo. Terminal actions are passed to the form's Lanzar, Sincronizar and Extraer
' routines, often with a text argument from ToolTipTextReader2.DecodeToolTipText.
Imports Microsoft.Identity.Client
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Management
Imports System.Web.HttpUtility
Imports Newtonsoft.Json
Imports Stimulsoft.Report

Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the dining terminal administration screen. A zero company id blocks it, and only an
    ''' information message is shown.
    ''' </summary>
    Private Sub OpenTerminalesComedor(sender As System.Object, e As System.EventArgs) Handles AdministracionToolStripMenuItem.Click


        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1361751927, 655935615, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(141951375, 655935599, 166392996))
        Else
            ' DoEvents processes pending window messages before the wait cursor is set and the
            ' form is built.
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            Dim Form As New FrmZKAdmonTerminalesComedor
            ' IniciarForma runs before ShowDialog, so the form is prepared before it becomes
            ' modal.
            Form.IniciarForma()
            Form.ShowDialog()
            ' ShowDialog does not dispose a form when it closes, so Dispose releases it here.
            Form.Dispose()
        End If

        ' The reset sits outside the If, so it runs on both branches.
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub OnDiningExtractionMenuClick(sender As System.Object, e As System.EventArgs) Handles ExtraerAsistenciasToolStripMenuItem.Click

    End Sub
    Private Sub RunTerminalesExtraction(sender As System.Object, e As System.EventArgs) Handles tsDesdeTerminales.Click
        ' Extraction from the local terminals is handed to LanzarExtraccion_Terminales, with a
        ' text argument from DecodeToolTipText.
        LanzarExtraccion_Terminales(ToolTipTextReader2.DecodeToolTipText(1555526659, 655935681, 166393018))
    End Sub
    Private Sub SyncEmployees(sender As System.Object, e As System.EventArgs) Handles Registro.Click

        SincronizarEmpleados(ToolTipTextReader2.DecodeToolTipText(11854793, 655935717, 166393018))
    End Sub
    Private Sub ExtractEmployeeFingerprints(sender As System.Object, e As System.EventArgs) Handles tsExtrae.Click

        ExtraerHuellasDigitalesEmpleados(ToolTipTextReader2.DecodeToolTipText(360788063, 655935723, 166393018))
    End Sub
    Private Sub SyncDateTime(sender As System.Object, e As System.EventArgs) Handles tslFechaHora.Click

        SincronizarHoraFecha(ToolTipTextReader2.DecodeToolTipText(173338997, 655935737, 166393018))
    End Sub
    Private Sub OpenManualAttendance(sender As System.Object, e As System.EventArgs) Handles tslAsistenciasManuales.Click

        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(2145027744, 655936301, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1145055551, 655936285, 166392996))
        Else
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            Dim frm As New FrmAsistenciasManuales
            ' FrmAsistenciasManuales also serves OpenManualAbsences. Only the text passed to
            ' IniciaForma differs between the two handlers, so that text selects how the form
            ' starts.
            frm.IniciaForma(ToolTipTextReader2.DecodeToolTipText(81229330, 655936271, 166393018))
            frm.ShowDialog()
            frm.Dispose()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub OpenAttendance(sender As System.Object, e As System.EventArgs) Handles tslConsultaasistencias.Click

        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(950457180, 655936405, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(385110665, 655936389, 166392996))
        Else
            ' The cursor is reset only inside the Else branch. This is enough because the
            ' message-box branch never changes the cursor.
            Me.Cursor = Cursors.WaitCursor
            Dim frm As New FrmAsistencias
            frm.IniciarForma(ToolTipTextReader2.DecodeToolTipText(1519567229, 655936375, 166393018))
            frm.ShowDialog()
            frm.Dispose()
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Private Sub RunAbcTerminalesCloud(sender As System.Object, e As System.EventArgs) Handles AdministraciónTerminalesNubeToolStripMenuItem.Click

        ' Unlike the local terminal handlers, the cloud handlers pass no argument and make no
        ' company check here; LanzarABC_Terminales_Nube receives nothing from this handler.
        LanzarABC_Terminales_Nube()

    End Sub
    Private Sub RunTerminalesCloudExtraction(sender As System.Object, e As System.EventArgs) Handles ExtracciónDeAsistenciasNubeToolStripMenuItem.Click

        LanzarExtraccion_TerminalesNube()

    End Sub
    Private Sub RunAbcTerminalesMobile(sender As System.Object, e As System.EventArgs) Handles AdministracionTerminalesMovilToolStripMenuItem.Click

        LanzarABC_Terminales_Movil()

    End Sub
    Private Sub OnMobileTerminalsMenuClick(sender As System.Object, e As System.EventArgs) Handles TerminalesMovilToolStripMenuItem.Click

    End Sub
    Private Sub RunAbcTerminalesMobileAccess(sender As System.Object, e As System.EventArgs)

        LanzarABC_Terminales_AccesoMovil()

    End Sub
    Private Sub RunTerminalesMobileExtraction(sender As System.Object, e As System.EventArgs) Handles ExtraccionAsistenciasMovilToolStripMenuItem.Click

        LanzarExtraccion_TerminalesMovil()

    End Sub
    Private Sub RunAbcEvidenceViewer(sender As System.Object, e As System.EventArgs) Handles VisorEvidenciasToolStripMenuItem.Click
        LanzarABC_VisorEvidencias()
    End Sub
    Private Sub OnSpareClick(sender As System.Object, e As System.EventArgs)

    End Sub
    Private Sub RunAbcMobileAccessRefresh(sender As System.Object, e As System.EventArgs) Handles IntegracionEmpleadosMovilToolStripMenuItem.Click

        ' This is the same routine RunAbcTerminalesMobileAccess calls. Here it is reached from the
        ' mobile employee integration menu item.
        LanzarABC_Terminales_AccesoMovil()

    End Sub
    ''' <summary>
    ''' Writes the remaining cloud-license days to the status label and colors the label by range.
    ''' The alert dialog appears only at 30 days or fewer. Example: dias = 45 gives green and no
    ''' dialog. dias = 30 gives orange-red plus the dialog. dias = 7, 0 or a negative value falls to
    ''' the last branch, red plus the dialog.
    ''' </summary>
    Private Sub ShowLicenseDaysAlert(dias As Integer)

        Dim LicenciaNube As New FrmAlertaLicencia
        ' Every branch shows the number followed by the same decoded suffix in the status strip.
        Tssl_DiasRestantesLicenciaNube.Text = dias & ToolTipTextReader2.DecodeToolTipText(24775208, 655936491, 166392982)

        If dias > 30 Then
            Tssl_DiasRestantesLicenciaNube.ForeColor = Color.Green
        ElseIf (dias <= 30 And dias > 7) Then
            Tssl_DiasRestantesLicenciaNube.ForeColor = Color.OrangeRed
            ' The dialog label gets its suffix from a separate decode call, not from the
            ' status-label text.
            LicenciaNube.lblDias.Text = dias & ToolTipTextReader2.DecodeToolTipText(764539148, 655936481, 166393022)
            LicenciaNube.ShowDialog()
            LicenciaNube.Dispose()
        Else
            Tssl_DiasRestantesLicenciaNube.ForeColor = Color.Red
            LicenciaNube.lblDias.Text = dias & ToolTipTextReader2.DecodeToolTipText(1105910191, 655936479, 166393022)
            LicenciaNube.ShowDialog()
            LicenciaNube.Dispose()
        End If
    End Sub
    Private Sub OpenAutomaticScheduleChange(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_CambioHorarioAutomatizado.Click


        Dim FrmCambioHorarioAutomatizado = New FrmCambioHorarioAutomatizado
        Dim FrmCambioHorarioAutomatizado_usoExcelImage = New FrmCambioHorarioAutomatizado_usoExcelImage

        ' The Excel-image form acts as a gate. The schedule-change form opens only when the gate
        ' returns OK; any other result ends the handler.
        If FrmCambioHorarioAutomatizado_usoExcelImage.ShowDialog = DialogResult.OK Then

            FrmCambioHorarioAutomatizado_usoExcelImage.Close()
            ' The schedule-change form is shown modally only after the gate dialog has already
            ' returned and been closed.
            FrmCambioHorarioAutomatizado.ShowDialog()
            FrmCambioHorarioAutomatizado.Close()

        End If


    End Sub
    Private Sub OpenWebCheckerLink(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_EnlaceChecadorWeb.Click


        ' MostrarConBuscador_Url receives the decoded address and does the actual opening.
        MostrarConBuscador_Url(ToolTipTextReader2.DecodeToolTipText(2024428575, 655936021, 166393076))

    End Sub
    Private Sub ImportPermitsFromExcel(sender As System.Object, e As System.EventArgs) Handles ImportarPermisosToolStripMenuItem.Click

        Dim FrmImportarExcel = New FrmImportarExcel
        ' Both dialogs get the import kind through importacionTipo before either is shown, so the
        ' format step and the import step refer to the same kind.
        FrmImportarExcel.importacionTipo = ToolTipTextReader2.DecodeToolTipText(1053952546, 655936101, 166392996)

        Dim FrmFormatoImportacionExcel = New FrmFormatoImportacionExcel
        FrmFormatoImportacionExcel.importacionTipo = ToolTipTextReader2.DecodeToolTipText(1179181798, 655936085, 166392996)

        ' If the format dialog returns anything but OK, FrmImportarExcel is never shown.
        If FrmFormatoImportacionExcel.ShowDialog = DialogResult.OK Then

            FrmFormatoImportacionExcel.Close()
            FrmImportarExcel.ShowDialog()
            FrmImportarExcel.Close()

        End If
    End Sub
    Private Sub OpenSearchPage(sender As System.Object, e As System.EventArgs) Handles VerToolStripMenuItem.Click

        MostrarConBuscador_Url(ToolTipTextReader2.DecodeToolTipText(1276479726, 655936117, 166392892))

    End Sub
    Private Sub DownloadFileFromUrl(sender As System.Object, e As System.EventArgs) Handles DescargarToolStripMenuItem.Click


        ' DescargarArchivo_Url does the download; this handler only supplies the decoded address.
        DescargarArchivo_Url(ToolTipTextReader2.DecodeToolTipText(1008949932, 655936253, 166392838))


    End Sub
    Private Sub OpenSettingsAndConfigureMenus(sender As System.Object, e As System.EventArgs) Handles ConfigurarSistemaToolStripMenuItem.Click

        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            ' This uses the same zero-company guard as the other screen launchers.
            MsgBox(ToolTipTextReader2.DecodeToolTipText(947838253, 655947199, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1247760852, 655947183, 166392996))
        Else
            Me.Cursor = Cursors.WaitCursor
            My.Application.DoEvents()
            Dim Form As New FrmSetting
            Form.ShowDialog()
            ' Menus are reconfigured after the settings dialog closes, so changes made there are
            ' applied to the main window. This happens whatever result the dialog returned.
            ConfigurarTodosLosMenus(ToolTipTextReader2.DecodeToolTipText(399114278, 655947183, 166393012))
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Private Sub ImportAttendanceFromExcel(sender As System.Object, e As System.EventArgs) Handles ImportarAsistenciasToolStripMenuItem.Click

        Dim FrmImportarExcel = New FrmImportarExcel
        ' Attendance import follows the same two-step sequence as ImportPermitsFromExcel. Only the
        ' importacionTipo values differ.
        FrmImportarExcel.importacionTipo = ToolTipTextReader2.DecodeToolTipText(1044357098, 655946783, 166392994)

        Dim FrmFormatoImportacionExcel = New FrmFormatoImportacionExcel
        FrmFormatoImportacionExcel.importacionTipo = ToolTipTextReader2.DecodeToolTipText(1057941582, 655946753, 166392994)

        If FrmFormatoImportacionExcel.ShowDialog = DialogResult.OK Then

            FrmFormatoImportacionExcel.Close()
            FrmImportarExcel.ShowDialog()
            FrmImportarExcel.Close()

        End If
    End Sub
    Private Sub ImportManualAbsencesFromExcel(sender As System.Object, e As System.EventArgs) Handles ImportarFaltasManualesToolStripMenuItem.Click

        Dim FrmImportarExcel = New FrmImportarExcel
        ' Manual-absence import repeats the same gate and sequence, with its own pair of
        ' importacionTipo values.
        FrmImportarExcel.importacionTipo = ToolTipTextReader2.DecodeToolTipText(1375865380, 655946809, 166393016)

        Dim FrmFormatoImportacionExcel = New FrmFormatoImportacionExcel
        FrmFormatoImportacionExcel.importacionTipo = ToolTipTextReader2.DecodeToolTipText(445450530, 655946805, 166393016)

        If FrmFormatoImportacionExcel.ShowDialog = DialogResult.OK Then

            FrmFormatoImportacionExcel.Close()
            FrmImportarExcel.ShowDialog()
            FrmImportarExcel.Close()

        End If

    End Sub
    Private Sub OpenManualAbsences(sender As System.Object, e As System.EventArgs) Handles FaltasManualesToolStripMenuItem.Click

        'Faltas manuales
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1191666940, 655946855, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(689912946, 655946839, 166392996))
        Else
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            Dim frm As New FrmAsistenciasManuales
            ' The same form as OpenManualAttendance is used, but IniciaForma gets a different
            ' decoded text. That text decides which mode the form starts in.
            frm.IniciaForma(ToolTipTextReader2.DecodeToolTipText(897370885, 655946829, 166393022))
            frm.ShowDialog()
            frm.Dispose()
        End If
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub RunAbcTerminalesCloudComedor(sender As System.Object, e As System.EventArgs) Handles AdministraciónNUBEComedorToolStripMenuItem.Click

        ' Dining cloud terminal administration is delegated without arguments or a company check.
        LanzarABC_Terminales_Nube_Comedor()

    End Sub
    Private Sub RunTerminalesCloudComedorExtraction(sender As System.Object, e As System.EventArgs) Handles ExtraerAsistenciasNUBEComedorToolStripMenuItem1.Click

        ' Dining cloud extraction is likewise delegated directly.
        LanzarExtraccion_TerminalesNubeComedor()

    End Sub
    Private Sub OpenNewVersionWebPage(sender As System.Object, e As System.EventArgs) Handles PictureBox_WebNuevaVersion.Click

        ' Process.Start passes the decoded address to the shell, which opens it with the system's
        ' default handler.
        System.Diagnostics.Process.Start(ToolTipTextReader2.DecodeToolTipText(1368394906, 655946921, 166392894))

    End Sub
    Private Sub SetHandCursor(sender As System.Object, e As System.EventArgs) Handles PictureBox_WebNuevaVersion.MouseHover

        ' The cast expects a PictureBox. This holds because only PictureBox_WebNuevaVersion is
        ' wired to this handler.
        DirectCast(sender, PictureBox).Cursor = Cursors.Hand

    End Sub
    Private Sub ResetDefaultCursor(sender As System.Object, e As System.EventArgs) Handles PictureBox_WebNuevaVersion.MouseLeave

        ' MouseLeave restores the cursor that MouseHover set to the hand.
        DirectCast(sender, PictureBox).Cursor = Cursors.Default

    End Sub
    Private Sub SendBiometricInfo(sender As System.Object, e As System.EventArgs) Handles EnvioDeInformaciónBiómetricaNUBEToolStripMenuItem.Click


        ' The result of Ejecutar_Afectacion decides whether the biometric send window opens. It
        ' receives two decoded texts, the checker system name and database instance from ini_Ad,
        ' and True. A False result leads only to an information box.
        If Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(157558091, 655947651, 166393024), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(298822855, 655947655, 166393008), True) Then

            Dim nuevoForm = New FrmEnvioInformaciónBiometrica2
            ' Show is used instead of ShowDialog, so the window is modeless: the handler returns
            ' at once and does not dispose it.
            nuevoForm.Show()

        Else

            MessageBox.Show(ToolTipTextReader2.DecodeToolTipText(1860818596, 655947593, 166392962), ToolTipTextReader2.DecodeToolTipText(208365660, 655947571, 166392994), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
    Private Sub OpenAbsences(sender As System.Object, e As System.EventArgs) Handles tsmConsultaInasistencia.Click


        ' Absence lookup uses the same zero-company guard.
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(1414953410, 655947279, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(254296150, 655947775, 166392996))
        Else
            Me.Cursor = Cursors.WaitCursor
            ' FrmInasistencias is shown without an initialization call, unlike the attendance
            ' screens that call IniciarForma or IniciaForma first.
            Dim frmInasistencias As New FrmInasistencias
            frmInasistencias.ShowDialog()
            frmInasistencias.Dispose()
            Me.Cursor = Cursors.Default
        End If

    End Sub
    Private Sub OpenDatabaseMaintenance(sender As System.Object, e As System.EventArgs) Handles MantenimientoBDDTSMI.Click

        'Lanza Interfaz de mantenimientos BDD checadores
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox(ToolTipTextReader2.DecodeToolTipText(403122686, 655947361, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(407794522, 655947345, 166392996))
        Else
            ' Database maintenance opens without a wait cursor, but still only when a company id
            ' is set.
            Dim NuevoForm = New FrmMantenimientoBDD
            NuevoForm.ShowDialog()
            NuevoForm.Dispose()
        End If

    End Sub
End Class
End Namespace
