' Handles the main form's report, catalog, attendance and dining menu items. Most handlers follow
' one pattern: they require a selected company (a non-zero gl_Ad.IdEmpresaRegistradaSeleccionada),
' show the wait cursor, open a child form modally, dispose it and restore the cursor. Report items
' open a non-modal viewer with the company and user taken from gl_Ad. The incapacities item reuses
' a single non-modal query viewer kept in _visorConsultas. actualizarBDsistema copies license data
' from a configuration table into the shared ini_Ad and INICIA settings, and sets _isInitialized
' according to whether that license matches this machine and database version.
Imports System.Data.SqlClient
Imports System.IO.File
Imports VariablesDeIniciacion.modVariables
Imports TempoMantenimiento.modFunciones
Imports TempoMantenimiento.modVariablesConexion
Imports TalviVan.modNomina
Imports Tempo_API_Contpaq
Imports System.Web.HttpUtility
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Dictionary
Imports REPORTING
Imports VIEWERi

Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Menu Reportes"

    ''' <summary>
    ''' Has an event-handler signature but no Handles clause, so it runs only for items whose Click
    ''' is attached to it at run time. Company name, company id, Tag and user id are passed to the
    ''' viewer together.
    ''' </summary>
    Public Sub AbreReporte(sender As Object, e As EventArgs)

        Try
            Cursor = Cursors.WaitCursor

            ' sender is late-bound, so it must expose Name and Tag. Tag holds the report's file
            ' path (the "abrir visor" item holds its enuTipoEjecucion there and opens an empty
            ' viewer), and a sender with no name always opens the viewer. Because Or evaluates
            ' both sides, FileExists runs in every case.
            If My.Computer.FileSystem.FileExists(CStr(sender.Tag)) Or sender.Name = "" Then
                Dim frm As New FrmViewer(gl_Ad.NombreEmpresaSeleccionada,
                                     gl_Ad.IdEmpresaRegistradaSeleccionada,
                                     CStr(sender.Tag),
                                     gl_Ad.idUsuario)
                ' Show is non-modal and returns at once, so the cursor is reset first; the viewer
                ' stays open independently of this method.
                Cursor = Cursors.Default
                frm.Show()
            Else
                MsgBox("El reporte no esta disponible.", MsgBoxStyle.Exclamation, "TalviVan")
            End If

        Catch ex As Exception
            ' Any exception, including one from late binding when sender lacks Name or Tag, goes
            ' to the shared exception handler together with this form's name.
            LanzarFormaDeExcepciones(ex, Name)
        End Try

    End Sub

#End Region

#Region "Menu Catalogos - Organigrama"

    ''' <summary>
    ''' Opens the areas catalog only when a company is selected; otherwise it only shows a prompt.
    ''' </summary>
    Private Sub OpenAreasForm(sender As Object, e As EventArgs) Handles AreasTSMI.Click

        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Else
                ' Processes pending window messages so the menu closes and repaints before the
                ' form is built.
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim frmN As New FrmAreas
                ' ShowDialog blocks until the form closes, and a modal form is not disposed on
                ' close, so the explicit Dispose releases it.
                frmN.ShowDialog()
                frmN.Dispose()
            End If

            ' Runs on both branches, so the cursor is restored after the prompt and after the
            ' dialog alike.
            Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Name)
        End Try

    End Sub
    ''' <summary>
    ''' Same company check and modal pattern as the areas catalog, applied to cost centers.
    ''' </summary>
    Private Sub OpenCostCentersForm(sender As Object, e As EventArgs) Handles CentroDeCostosTSMI.Click

        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Else
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim frmN As New FrmCentroCostos
                frmN.ShowDialog()
                frmN.Dispose()
            End If
            Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Name)
        End Try
    End Sub

#End Region


#Region "Menu Configuraciones - Empleados"

    ''' <summary>
    ''' The While True block always ends at Exit While, so its body runs exactly once.
    ''' </summary>
    Private Sub OpenImportsForm(sender As Object, e As EventArgs) Handles ImportacionTSMI.Click

        While True

            Try
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
                Else
                    My.Application.DoEvents()
                    Cursor = Cursors.WaitCursor

                    Dim frmN As New FrmImportaciones
                    frmN.ShowDialog()
                    frmN.Dispose()
                End If

                Cursor = Cursors.Default

            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, Name)
            End Try

            Exit While
        End While

    End Sub
    ''' <summary>
    ''' Unlike its neighbours it needs no selected company and has no Try, so an exception from the
    ''' form reaches the caller and the wait cursor is left in place.
    ''' </summary>
    Private Sub OpenIncidenceExportConfigForm(sender As Object, e As EventArgs) Handles ConfigurarEstructuraTSMI.Click

        While True


            Cursor = Cursors.WaitCursor

            Dim frm As New FrmConfiguraExportacionIncidencias
            frm.ShowDialog()
            frm.Dispose()

            Cursor = Cursors.Default

            Exit While
        End While

    End Sub

#End Region

#Region "Menu Transacciones"


    ''' <summary>
    ''' Returns early when no company is selected, so the cursor is only changed once a form will
    ''' actually open.
    ''' </summary>
    Private Sub OpenAttendanceForm(sender As Object, e As EventArgs) Handles AsistenciasToolStripMenuItem.Click
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        Dim frm As New FrmAsistencias

        ' The form is initialised with write permission before it is shown.
        frm.IniciarForma(GnPermisos.Escritura)

        frm.ShowDialog()
        frm.Dispose()
        Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same single-pass loop as the other handlers; the cursor is restored after the loop, so both
    ''' branches reset it.
    ''' </summary>
    Private Sub OpenManualAttendanceForm(sender As Object, e As EventArgs) Handles AsistenciasManualesToolStripMenuItem.Click
        While True
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Else
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim frm As New FrmAsistenciasManuales

                frm.IniciaForma(GnPermisos.Escritura)
                frm.ShowDialog()
                frm.Dispose()
            End If
            Exit While
        End While
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Opens the hour-permit query modally once a company is selected, with no Try around it.
    ''' </summary>
    Private Sub OpenHourPermitsQueryForm(sender As Object, e As EventArgs) Handles ConsultaToolStripMenuItem.Click
        While True
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Else
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim frm As New FrmPermisosHoraConsulta()
                frm.ShowDialog()
                frm.Dispose()
            End If
            Exit While
        End While
        Cursor = Cursors.Default
    End Sub

    Public Sub LanzarTimbradoNomina()
    End Sub

    ''' <summary>
    ''' Opens the records query modally; unlike the menu handlers it does not require a selected
    ''' company.
    ''' </summary>
    Public Sub LanzarConsultaRegistros()

        While True

            Try
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim frmN As New FrmConsultaRegistros
                frmN.IniciaForma(-1)
                frmN.ShowDialog()
                frmN.Dispose()
                Cursor = Cursors.Default
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, Name)
            End Try

            Exit While
        End While

    End Sub

    Private Sub OnPayrollStampingClick(sender As Object, e As EventArgs) Handles ppalTimbradoTSMI.Click
        While True
            LanzarTimbradoNomina()
            Exit While
        End While
    End Sub
    ''' <summary>
    ''' Delegates so the records query can also be started through the public
    ''' LanzarConsultaRegistros.
    ''' </summary>
    Private Sub OnRecordQueryClick(sender As Object, e As EventArgs) Handles RegistrosToolStripMenuItem.Click
        LanzarConsultaRegistros()
    End Sub
    Private Sub OnPlaceholderOneClick(sender As Object, e As EventArgs)
    End Sub
    Private Sub OpenIncapacitiesMenu(sender As Object, e As EventArgs) Handles IncapacidadesNominas.Click
        While True
            Try
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
                Else

                    My.Application.DoEvents()
                    Cursor = Cursors.WaitCursor


                    ' When PerteneceANorrivo is 1, the dedicated modal form is used instead of the
                    ' shared query viewer.
                    If gl_Ad.PerteneceANorrivo = 1 Then
                        Dim frm As New FrmVacacionesIncapacidades
                        frm.ShowDialog()
                        frm.Dispose()
                    Else

                        ' A viewer that was shown and then closed is disposed, so a fresh one is
                        ' created; a live one is only brought forward.
                        If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                            _visorConsultas = New FrmVisorDeConsultas

                        Else
                            _visorConsultas.BringToFront()
                        End If
                        ' A handle exists only once the viewer has been shown, so the query is
                        ' configured and loaded just once per instance; an open viewer keeps its
                        ' earlier results.
                        If Not _visorConsultas.IsHandleCreated Then
                            _visorConsultas.ShowIcon = True
                            _visorConsultas.ShowInTaskbar = True

                            _visorConsultas.strNombreDeLaConsulta = "Incapacidades en vacacoines"
                            ' The same code is passed to IniciaForma as its extraction type.
                            _visorConsultas.strTipoExtraccionSELECT = "kg"
                            _visorConsultas.strFiltroSELECT = String.Empty
                            _visorConsultas.strSortSELECT = String.Empty
                            _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, "kg")

                            ' IniciaForma fills dgvConsulta; the grid layout is applied only when
                            ' at least one row came back.
                            If _visorConsultas.dgvConsulta.Rows.Count > 0 Then

                                modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, "kfm")

                            Else
                                MsgBox("Sin movimientos", MsgBoxStyle.Information, "TalviVan")
                                Cursor = Cursors.Default
                                ' Exit Try skips Show, leaving an unshown viewer in
                                ' _visorConsultas. It is neither disposed nor handle-created, so
                                ' the next click reuses it and runs the query again.
                                Exit Try
                            End If

                        End If
                        _visorConsultas.WindowState = FormWindowState.Maximized
                        Cursor = Cursors.Default
                        ' Shown non-modally, so the main form stays usable while the viewer is
                        ' open.
                        _visorConsultas.Show()

                    End If
                End If

                Cursor = Cursors.Default
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, Name)
            End Try
            Exit While
        End While
    End Sub
#End Region

#Region " Metodos "

    ''' <summary>
    ''' Expects pTablaConf to have at least one row holding every column read below, since all
    ''' values come from Rows(0); an empty table throws.
    ''' </summary>
    Public Sub actualizarBDsistema(pTablaConf As Data.DataTable)

        Dim ds As New DataSet
        Dim nuevoSSK As String = String.Empty
        Dim nuevoCod As String = String.Empty
        ' Loads the EMPRESAS ssk data from the TalviVan instance database; its first table feeds
        ' Obtener_ssk in both site-code computations below.
        ds = modLMDs.Obtener_dsDeSQL("" & modLMDs.SELECT_Extraccion("EMPRESAS", "ssk", "", ini_Ad.NombreDelSistemaChecador),
                                 "EMPRESAS", "CONF_PRIVADA", "",
                                 ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Mid is 1-based, so this keeps characters 11 onward: a 14-character licDF gives its last
        ' 4 characters, and one shorter than 11 gives an empty string.
        nuevoSSK = Mid(pTablaConf.Rows(0).Item("licDF").ToString.Trim, 11)
        ' The local site code plus ssk is cut the same way, so only the tails after the first 10
        ' characters are compared.
        nuevoCod = Mid(modVariables.csFuncionesGenerales.GenerarCodSitio_V10(modVariables.ini_Ad, modVariables.ini_Ad.LicNS_DiscoDuro) & modFunciones.Obtener_ssk(ds.Tables(0)), 11)

        ' The identity fields up to LicNS_TalviVan are copied whether or not the license check
        ' below passes.
        modVariables.ini_Ad.LicNombreFiscal = pTablaConf.Rows(0).Item("LicNombreFiscal").ToString.Trim
        modVariables.ini_Ad.LicNombreComercial = pTablaConf.Rows(0).Item("LicNombreComercial").ToString.Trim
        modVariables.ini_Ad.LicRFC = pTablaConf.Rows(0).Item("LicRFC").ToString.Trim
        modVariables.ini_Ad.LicHomoClave = pTablaConf.Rows(0).Item("LicHomoClave").ToString.Trim
        modVariables.ini_Ad.LicDireccion = pTablaConf.Rows(0).Item("LicDireccion").ToString.Trim
        modVariables.ini_Ad.LicColonia = pTablaConf.Rows(0).Item("LicColonia").ToString.Trim
        modVariables.ini_Ad.LicCodigoPostal = pTablaConf.Rows(0).Item("LicCodigoPostal").ToString.Trim
        modVariables.ini_Ad.LicCiudad = pTablaConf.Rows(0).Item("LicCiudad").ToString.Trim
        modVariables.ini_Ad.LicEstado = pTablaConf.Rows(0).Item("LicEstado").ToString.Trim
        modVariables.ini_Ad.LicTelefono1 = pTablaConf.Rows(0).Item("LicTelefono1").ToString.Trim
        modVariables.ini_Ad.LicTelefono2 = pTablaConf.Rows(0).Item("LicTelefono2").ToString.Trim
        modVariables.ini_Ad.LicRepresentante = pTablaConf.Rows(0).Item("LicRepresentante").ToString.Trim
        modVariables.ini_Ad.LicCorreoElectronico = pTablaConf.Rows(0).Item("LicCorreoElectronico").ToString.Trim
        modVariables.ini_Ad.LicPaginaWeb = pTablaConf.Rows(0).Item("LicPaginaWeb").ToString.Trim
        modVariables.ini_Ad.LicTipoLicencia = pTablaConf.Rows(0).Item("LicTipoLicencia").ToString.Trim
        modVariables.ini_Ad.LicNS_TalviVan = pTablaConf.Rows(0).Item("LicNS_TalviVan").ToString.Trim

        ' All four conditions must hold: licDF equals this disk's serial, the tails match, the
        ' database version equals LicNS_SC, and that version starts with "4". And evaluates every
        ' operand, so an empty VersionDeLaBD throws in Substring instead of just failing.
        If pTablaConf.Rows(0).Item("licDF").ToString.Trim = modVariables.ini_Ad.LicNS_DiscoDuro _
            And nuevoSSK = nuevoCod _
               And VariablesDeIniciacion.modVariables.INICIA.VersionDeLaBD = pTablaConf.Rows(0).Item("LicNS_SC").ToString.Trim _
                    And VariablesDeIniciacion.modVariables.INICIA.VersionDeLaBD.Substring(0, 1) = "4" Then

            'actualizar el número de usuarios
            modVariables.ini_Ad.LicNoUsuarios = pTablaConf.Rows(0).Item("LicNoUsuarios").ToString.Trim

            ' The three revocation values are written to both ini_Ad and INICIA, so both settings
            ' objects agree afterwards.
            modVariables.ini_Ad.LicNS_EnLaCaja = pTablaConf.Rows(0).Item("LicNS_EnLaCaja").ToString.Trim
            modVariables.ini_Ad.LicNS_Revocacion = pTablaConf.Rows(0).Item("LicNS_Revocacion").ToString.Trim
            modVariables.ini_Ad.LicNS_RevocacionDos = pTablaConf.Rows(0).Item("LicNS_RevocacionDos").ToString.Trim
            modVariables.ini_Ad.LicNS_RevocacionTres = pTablaConf.Rows(0).Item("LicNS_RevocacionTres").ToString.Trim

            VariablesDeIniciacion.modVariables.INICIA.LicNS_Revocacion = pTablaConf.Rows(0).Item("LicNS_Revocacion").ToString.Trim
            VariablesDeIniciacion.modVariables.INICIA.LicNS_RevocacionDos = pTablaConf.Rows(0).Item("LicNS_RevocacionDos").ToString.Trim
            VariablesDeIniciacion.modVariables.INICIA.LicNS_RevocacionTres = pTablaConf.Rows(0).Item("LicNS_RevocacionTres").ToString.Trim

            ' Here the full site code is stored, not the tail used in the comparison.
            modVariables.ini_Ad.LicNS_Sitio = modVariables.csFuncionesGenerales.GenerarCodSitio_V10(modVariables.ini_Ad, modVariables.ini_Ad.LicNS_DiscoDuro) & modFunciones.Obtener_ssk(ds.Tables(0))

            Dim refClaveIns As String = String.Empty
            ' The activation key is derived from the user count just copied; CInt throws if
            ' LicNoUsuarios is not numeric.
            modVariables.ini_Ad.LicNS_Activacion = modVariables.csFuncionesGenerales.ObtenerClaveActivacionVersion10(CInt(modVariables.ini_Ad.LicNoUsuarios), modVariables.ini_Ad, refClaveIns)
            ' Persists the updated ini_Ad under "Configuraciones" only on the success path; failed
            ' checks change settings in memory only.
            modVariables.csInicializacion.ActualizarConfiguracionesSistema("Configuraciones", modVariables.ini_Ad)

            ' _isInitialized records the outcome of the license check for the rest of the form.
            _isInitialized = True

        Else
            _isInitialized = False
        End If

    End Sub

#End Region

#Region "Menu Consultas SQL"

#End Region

    ''' <summary>
    ''' Opens the dining schedules modally once a company is selected.
    ''' </summary>
    Private Sub OpenDiningRoomForm(sender As Object, e As EventArgs) Handles HorariosComedorToolStripMenuItem.Click
        While True
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Else
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor
                Dim frm As New FrmComedor

                frm.ShowDialog()
                frm.Dispose()
            End If
            Exit While
        End While
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Dining adjustments call IniciarForma before ShowDialog and use no single-pass loop; the
    ''' cursor reset runs on both branches.
    ''' </summary>
    Private Sub OpenDiningAdjustmentsForm(sender As Object, e As EventArgs) Handles IntegraciónComedorToolStripMenuItem.Click
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
        Else
            My.Application.DoEvents()
            Cursor = Cursors.WaitCursor
            Dim frm As New FrmAjustesComedor
            frm.IniciarForma()
            frm.ShowDialog()
            frm.Dispose()
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub OnDiningTerminalsMenuClick(sender As Object, e As EventArgs) Handles TerminalesComedorToolStripMenuItem.Click
    End Sub
    ''' <summary>
    ''' The menu click delegates so recalculation logic lives in a single method.
    ''' </summary>
    Private Sub OnRecalculateDiningEventsClick(sender As Object, e As EventArgs) Handles RecalculoDeEventosComedorToolStripMenuItem.Click
        While True
            RecalculateDiningEvents()
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Requires a selected company, then initialises the recalculation form and shows it modally.
    ''' </summary>
    Private Sub RecalculateDiningEvents()
        While True
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Seleccione la empresa en la cual desea trabajar", MsgBoxStyle.Information, "TalviVan")
            Else

                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor

                Dim frm As New FrmRecalcularEventosComedor
                frm.IniciarForma()

                ' Passing Me makes the main form the owner, so the dialog stays above it and is
                ' centred relative to it.
                frm.ShowDialog(Me)
                frm.Dispose()
            End If
            Exit While
        End While
        Cursor = Cursors.Default
    End Sub
    Private Sub OnPlaceholderThreeClick(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' Runs the USB extraction against the currently selected company's database.
    ''' </summary>
    Private Sub OnUsbExtractionClick(sender As Object, e As EventArgs) Handles AsistenciasToolStripMenuItem1.Click
        Me.LanzarExtraccion_USB(gl_Ad.BaseDeDatosSeleccionada)

    End Sub
    ''' <summary>
    ''' Only shows a fixed notice, captioned with the form's Name rather than "TalviVan".
    ''' </summary>
    Private Sub ShowUsbUnavailableNotice(sender As Object, e As EventArgs) Handles ComedorToolStripMenuItem1.Click
        While True
            MsgBox("""Attendance"" Reporte de fabrica", MsgBoxStyle.Information, Me.Name)
            Exit While
        End While
    End Sub

    Private Sub OnUsbExtractionAltClick(sender As Object, e As EventArgs) Handles AsistenciasToolStripMenuItem2.Click
        ' This extracts into the TalviVan instance database instead of the selected company's
        ' database.
        Me.LanzarExtraccion_USB(ini_Ad.BaseDatosInstanciaTalviVan)
    End Sub

    ''' <summary>
    ''' Shows the same fixed notice as the first dining item.
    ''' </summary>
    Private Sub ShowSecondaryUnavailableNotice(sender As Object, e As EventArgs) Handles ComedorToolStripMenuItem2.Click
        While True
            MsgBox("""Attendance"" Reporte de fabrica", MsgBoxStyle.Information, Me.Name)
            Exit While
        End While
    End Sub
End Class

End Namespace
