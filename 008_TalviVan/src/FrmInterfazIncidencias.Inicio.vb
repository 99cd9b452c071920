' Drives the start-up and period-selection flow of the incidence interface form. On start, every
' action that needs a loaded period is disabled and a front legend covers the grid. Permission
' flags and table structures are loaded, and the export menu is built. Choosing a period goes
' through a modal filter dialog. On OK with a positive id, the header labels are filled and
' CrearEstructuraDeInterfaz either rebuilds the grids or shows a "no incidences" legend. The
' legend's text also acts as state: SalidaHabilitada reads it to decide whether Escape or closing
' is allowed.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the starting text of the legend, which begins with one of the two prefixes
    ''' SalidaHabilitada accepts, so the form can still be closed before any period is loaded. The
    ''' permission flags are computed here, before BuildExportMenu runs.
    ''' </summary>
    Public Sub IniciarForma()
        Me.tsbEnviar.Enabled = False
        Me.tsbGrabar.Enabled = False
        Me.tsbExportar.Enabled = False
        Me.tsbCancelar.Enabled = False
        Me.tsbFiltro.Enabled = False
        Me.tsmiBarraEstado_Recalcular.Enabled = False
        Me.tsbPanel.Enabled = False
        dgvInterfaz.Visible = False
        Lbl_Leyenda_Frontal.Dock = DockStyle.Fill
        Lbl_Leyenda_Frontal.Text = "CIERRE FORMA PARA SELECCIONAR UN PERIODO DE INCIDENCIAS"
        Lbl_Leyenda_Frontal.Visible = True
        Me.scEmpleados_EventosIncidencias.Panel2Collapsed = True
        ' This is the configured default offset; CrearEstructuraDeInterfaz may replace it with a
        ' per-period value.
        _dayOffset = gl_Ad.DiasDesfaseDelPeriodoEnInterfaz
        ObtenerTablas_ContPAQiNominas()
        CrearEstructuraDataTables()
        HabilitarEdicionCelda()
        InsertarSuprimirIncidencia()
        tsbEnviar.Visible = gl_Ad.PerteneceAContpaq
        tsbGrabar.Visible = True
        tsbExportar.Visible = True

        ' Only when PerteneceANorrivo equals 1 is the external send button shown and the CONTPAQi
        ' formats menu item hidden.
        If gl_Ad.PerteneceANorrivo = 1 Then
            Dim syncState As New ExternalSyncState()
            Me.tsbEnviarExt.Visible = True
            Me.FormatosCONTPAQiNóminasToolStripMenuItem.Visible = False
            syncState.IncidenceCount = 0
            ' Task.Run with a Func(Of Task) returns a task that finishes when LoadCountAsync
            ' finishes, so Wait blocks the UI thread until the count is loaded. Running the async
            ' method on the thread pool means its awaits do not need the blocked UI context to
            ' resume.
            Task.Run(New Func(Of Task)(AddressOf syncState.LoadCountAsync)).Wait()
        End If

        BuildExportMenu()

    End Sub

    ''' <summary>
    ''' Turns on _cellEditingEnabled if any status-filtered settings row for the current user holds
    ''' the exact phrase. Nothing here sets the flag back to False, so once on it stays on.
    ''' </summary>
    Public Sub HabilitarEdicionCelda()
        Dim strSQL As String = SELECT_Extraccion(mc_strCampoIdTablaPrincipal_IdEmpleado, mc_strFrom_Empleados & gl_Ad.idUsuario, mc_strWhere, ini_Ad.NombreDelSistemaChecador)
        Dim dtsDestino As DataSet = Obtener_dsDeSQL(strSQL, mc_strEMPLEADO, mc_strFroEmpleados, mc_strWhereEmpleados, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Dim dvvEmpleados As New DataView(dtsDestino.Tables(0), mc_strFiltroStatus, mc_strCampoNumeroEmpleado, DataViewRowState.CurrentRows)
        Dim strVersion As String = ""
        If dvvEmpleados.Count > 0 Then
            For f As Integer = 0 To dvvEmpleados.Count - 1
                ' Trim and ToUpper make the match tolerant of case and padding. For example, " no
                ' editar eventos si checa 3 o mas veces al dia " still matches.
                strVersion = dvvEmpleados.Item(f)(mc_strCampoValor).ToString.Trim.ToUpper
                If strVersion = "NO EDITAR EVENTOS SI CHECA 3 O MAS VECES AL DIA" Then
                    _cellEditingEnabled = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Grants insert/delete of incidences when the status-filtered view returns at least one row
    ''' for the user. Like the editing flag, it is only ever set to True here.
    ''' </summary>
    Public Sub InsertarSuprimirIncidencia()
        Dim strSQL As String = mc_strCamposAgregarIncidencia & gl_Ad.idUsuario
        Dim dtsDestino As DataSet = Obtener_dsDeSQL(strSQL, mc_strPInts, mc_strFroEmpleados, mc_strWhereEmpleados, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Dim dvvEmpleados As New DataView(dtsDestino.Tables(0), mc_strFiltroStatus, mc_strCampoNumeroEmpleado, DataViewRowState.CurrentRows)
        If dvvEmpleados.Count > 0 Then _canInsertDeleteIncidences = True

    End Sub

    ''' <summary>
    ''' Centers the form on the primary screen's working area, with both +27 terms shifting it 27
    ''' pixels lower. For example, a working height of 1040 and a form height of 600 give
    ''' (1040+27-600+27)/2 = 247 instead of 220. The Double result of "/" is rounded when assigned
    ''' to Top and Left.
    ''' </summary>
    Private Sub CenterForm(sender As Object, e As EventArgs)

        Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Opens the period dialog right after loading, at the starting level. DoEvents lets pending
    ''' painting finish before the modal dialog appears. Column reordering is locked only when rows
    ''' were loaded.
    ''' </summary>
    Private Sub OnFormLoadCompleted(ByVal sender As Object, ByVal e As System.EventArgs)
        tsbSalir.Visible = False
        Me.tsbEnviar.Enabled = False
        Me.tsbGrabar.Enabled = False
        Me.tsbExportar.Enabled = False
        Me.dgvInterfaz.Enabled = True
        My.Application.DoEvents()

        LblStatusIncidencia.Visible = False
        LanzaFiltraPeriodos(mc_strNInicio)
        Me.dgvIncidenciasSegunEventos.Focus()
        If Me.dgvInterfaz.RowCount > 0 Then
            Me.dgvInterfaz.AllowUserToOrderColumns = False
            EnfocarEnPrimerLinea()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation only while SalidaHabilitada is True; otherwise the key is
    ''' swallowed. F3, F4 and F5 search by number, name or biometric id, but only while the matching
    ''' button is both enabled and visible.
    ''' </summary>
    Private Sub FormKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            If SalidaHabilitada() Then
                Dim strMensaje As String = "¿Está seguro que desea salir?"
                Dim botones As MsgBoxStyle
                botones = MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question
                If MsgBox(strMensaje, botones, mc_strPregunta) = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            Else
                e.Handled = True
            End If
        End If

        '===================================================
        'PERMITE CONTROL DE SELECCION DE EMPLEADO por F3 y F4 y F5
        '===================================================
        If e.KeyCode = Keys.F3 AndAlso (Me.btnBusquedaCodigoF3.Enabled And Me.btnBusquedaCodigoF3.Visible) Then
            Dim intITM As Integer = ConsultaF3F4F5(Me, mc_strCampoNumeroEmpleado, True, mc_strColumnNumeroEmpleado)
            ' A return of -999 is treated as "nothing selected", so the grid focus is left
            ' unchanged.
            If intITM <> -999 Then
                modFunciones.EnfocarEmpleadoEnGrid(dgvInterfaz, intITM)
            End If
        End If

        If e.KeyCode = Keys.F4 AndAlso (Me.btnBusquedaNombreF4.Enabled And Me.btnBusquedaNombreF4.Visible) Then
            Dim intITM As Integer = ConsultaF3F4F5(Me, mc_strCampoNombreEmpleado, True)
            If intITM <> -999 Then
                modFunciones.EnfocarEmpleadoEnGrid(dgvInterfaz, intITM)
            End If
        End If

        If e.KeyCode = Keys.F5 AndAlso (Me.btnBusquedaPINF5.Enabled And Me.btnBusquedaPINF5.Visible) Then
            Dim intITM As Integer = ConsultaF3F4F5(Me, mc_strCampoNumeroBiometrico, True)
            If intITM <> -999 Then
                modFunciones.EnfocarEmpleadoEnGrid(dgvInterfaz, intITM)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Cancels the close while the legend shows any other text, for example "EXTRAYENDO
    ''' INFORMACION". ClearMemory runs even when the close is cancelled.
    ''' </summary>
    Private Sub ValidateFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If SalidaHabilitada() = False Then
            e.Cancel = True
        End If
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Returns True when the legend is hidden, meaning the grid is on screen. It also returns True
    ''' when the legend starts with "NO HAY INCIDENCIAS EN EL PERIODO" (32 characters) or "CIERRE
    ''' FORMA PARA SEL" (21 characters). The empty-period legend built in CrearEstructuraDeInterfaz
    ''' appends the period name after the prefix, so its first 32 characters still match.
    ''' </summary>
    Public Function SalidaHabilitada() As Boolean

        SalidaHabilitada = True
        If Lbl_Leyenda_Frontal.Visible = True Then
            If Mid(Lbl_Leyenda_Frontal.Text, 1, 32) <> "NO HAY INCIDENCIAS EN EL PERIODO" And Mid(Lbl_Leyenda_Frontal.Text, 1, 21) <> "CIERRE FORMA PARA SEL" Then
                SalidaHabilitada = False
            End If

        End If

    End Function

    ''' <summary>
    ''' The toolbar button and each of the three header labels reopen the same dialog, each passing
    ''' a different starting-level constant.
    ''' </summary>
    Private Sub OnFiltrarClick(sender As Object, e As EventArgs) Handles tsbPeriodo.Click
        LanzaFiltraPeriodos(mc_strNInicio)
    End Sub

    Private Sub OnFiltrarEjercicioClick(sender As Object, e As EventArgs) Handles LblTipoPeriodo.Click
        LanzaFiltraPeriodos(mc_strNFiltroPeriodo)
    End Sub

    Private Sub OnFiltrarPeriodoClick(sender As Object, e As EventArgs) Handles LblEjercicio.Click
        LanzaFiltraPeriodos(mc_strNFiltroEjercicio)
    End Sub

    Private Sub OnFiltrarNivelClick(sender As Object, e As EventArgs) Handles LblPeriodoLargo.Click
        LanzaFiltraPeriodos(mc_strNFiltroNumeroPeriodo)
    End Sub

    ''' <summary>
    ''' Keeps a single dialog instance and creates a new one only if none exists or it was disposed.
    ''' The current header labels are passed in as the three level values.
    ''' </summary>
    Public Sub LanzaFiltraPeriodos(ByVal pNombreNivel As String)
        _boolFlag2 = False
        Me.Cursor = Cursors.WaitCursor


        If (_periodFilterForm Is Nothing) OrElse _periodFilterForm.IsDisposed Then
            _periodFilterForm = New FrmFiltraPeriodos
        Else
            _periodFilterForm.BringToFront()
        End If

        Dim strTipoPeriodo As String = LblTipoPeriodo.Text.ToUpper
        Dim strEjercicio As String = LblEjercicio.Text
        ' Takes only the first two characters of the long period label as the period number.
        Dim strNumeroPeriodo As String = Mid(LblPeriodoLargo.Text, 1, 2)


        ' Placeholder label texts shown before any period is loaded are replaced by the "all"
        ' constants.
        If strTipoPeriodo = "SIN PERIODOS" Then strTipoPeriodo = mc_TODOS
        If strEjercicio = "PERIODOS" Then strEjercicio = mc_strTODOS_
        If Mid(LblPeriodoLargo.Text, 1, 3) = "SIN" Then strNumeroPeriodo = mc_strTODOS__


        If strTipoPeriodo = "TODOS..." And strEjercicio = "TODOS..." And strNumeroPeriodo = "TODOS..." Then pNombreNivel = mc_strNInicio

        _periodFilterForm.strNombreNivel = pNombreNivel
        _periodFilterForm.strValorNivel1 = strTipoPeriodo
        _periodFilterForm.strValorNivel2 = strEjercicio
        _periodFilterForm.strValorNivel3 = strNumeroPeriodo

        _periodFilterForm.IniciaForma()
        Me.Cursor = Cursors.Default

        _periodFilterForm.ShowDialog(Me)

        ' Runs whenever the dialog returns a different period than the one last loaded, even if it
        ' was cancelled. _loadedPeriodId only changes on OK with an id above zero.
        If _periodFilterForm.intIdPeriodo <> _loadedPeriodId Then
            LanzarFiltro(mc_strNPeriodos)
        End If

        _boolFlag2 = True


        ' Cancelling, or OK with an id of zero or less, leaves the previously loaded period and
        ' its labels untouched.
        If _periodFilterForm.DialogResult = Windows.Forms.DialogResult.OK Then

            If _periodFilterForm.intIdPeriodo > 0 Then
                Me.Cursor = Cursors.WaitCursor
                _loadedPeriodId = _periodFilterForm.intIdPeriodo
                Me.LblIdPeriodo.Text = _periodFilterForm.intIdPeriodo
                Me.LblTipoPeriodo.Text = _periodFilterForm.strTipoPeriodo.ToUpper
                Me.LblEjercicio.Text = _periodFilterForm.intEjercicio
                Me.LblPeriodoLargo.Text = _periodFilterForm.strPeriodoLargo
                Me.LblNumeroPeriodo.Text = _periodFilterForm.intNumeroPeriodo
                ' Parses the dialog's date strings with CDate and rebuilds them as zero-padded
                ' day/month/year. For example, day 3 and month 7 become "03/07/" followed by the
                ' four-digit year.
                Me.LblDesde.Text = (Format$(CDate(_periodFilterForm.strDesde).Day, "00")).ToString & "/" & (Format$(CDate(_periodFilterForm.strDesde).Month, "00")).ToString & "/" & CDate(_periodFilterForm.strDesde).Year.ToString
                Me.LblHasta.Text = (Format$(CDate(_periodFilterForm.strHasta).Day, "00")).ToString & "/" & (Format$(CDate(_periodFilterForm.strHasta).Month, "00")).ToString & "/" & CDate(_periodFilterForm.strHasta).Year.ToString
                Me.LblPeriodoPasadoVigenteFuturo.Text = _periodFilterForm.strPeriodoPasadoVigenteFuturo
                Me.LblPeriodoPasadoVigenteFuturo.Visible = False
                Me.lblPerfilRotActual.Visible = False
                Me.lblPerfilRotativo.Visible = False

                ' The status text chooses the icon and the warning caption. Any other text leaves
                ' the label hidden and LblEtiquetaPeriodo unchanged.
                If Me.LblPeriodoPasadoVigenteFuturo.Text = "PASADO" Then
                    Me.LblPeriodoPasadoVigenteFuturo.Image = My.Resources.bullet_go_RED
                    Me.LblPeriodoPasadoVigenteFuturo.Visible = True
                    Me.LblEtiquetaPeriodo.Text = "* NO MODIFICAR PERIODO HISTORICO *"
                ElseIf Me.LblPeriodoPasadoVigenteFuturo.Text = "VIGENTE" Then
                    Me.LblPeriodoPasadoVigenteFuturo.Image = My.Resources.bullet_tick
                    Me.LblPeriodoPasadoVigenteFuturo.Visible = True
                    Me.LblEtiquetaPeriodo.Text = "* PERIODO VIGENTE *"
                ElseIf Me.LblPeriodoPasadoVigenteFuturo.Text = "FUTURO" Then
                    Me.LblPeriodoPasadoVigenteFuturo.Image = My.Resources.bullet_go_YELLOW
                    Me.LblPeriodoPasadoVigenteFuturo.Visible = True
                    Me.LblEtiquetaPeriodo.Text = "* CUIDADO ES UN PERIODO FUTURO *"
                End If

                ' The text is cleared after being read, so only the icon remains visible.
                Me.LblPeriodoPasadoVigenteFuturo.Text = String.Empty

                DesplegarLeyenda_ExtrayendoInformacion()
                ActualizarVacaciones_e_Incapacidades()

                ' Historical and current payroll incidences are loaded only for CONTPAQ. If the
                ' payroll view is Nothing, _incidentCount keeps its previous value.
                If gl_Ad.PerteneceAContpaq = True Then
                    ObtenerIncidenciasDeTalviVanHistoricos()
                    _historicIncidenceCount = _talviVanHistoricIncidencesView.Table.Rows.Count
                    ObtenerIncidenciasDeNominasActuales()
                    If _payrollIncidencesView IsNot Nothing Then
                        _incidentCount = _payrollIncidencesView.Table.Rows.Count
                    End If
                End If

                ' Rebuilds in new-incidence mode, so the payroll mismatch warning is skipped for a
                ' freshly loaded period.
                CrearEstructuraDeInterfaz(mc_NuevaIncidencia)
                EnfocarEnPrimerLinea()

            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' DoEvents before and after forces the legend to repaint before the extraction blocks the UI
    ''' thread. While this text is shown, SalidaHabilitada returns False, so the form cannot be
    ''' closed mid-load.
    ''' </summary>
    Public Sub DesplegarLeyenda_ExtrayendoInformacion()
        My.Application.DoEvents()
        Me.scEmpleados_EventosIncidencias.Panel2Collapsed = True
        dgvInterfaz.Visible = False
        Lbl_Leyenda_Frontal.Visible = True
        Lbl_Leyenda_Frontal.Text = "EXTRAYENDO INFORMACION"
        My.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clears all working tables and refreshes the dataset. It then shows the grids when table 1
    ''' has rows or table 0 has rows that pass the filter. Otherwise it shows the empty-period
    ''' legend and enables only period selection and help. Controls stay disabled until the grids
    ''' are built.
    ''' </summary>
    Public Sub CrearEstructuraDeInterfaz(Optional pModo As String = "")
        Try
            HabilitarControles(False)
            _recalculationMode = pModo
            LimpiarBarraDeEstado()
            _checkerEventsTable.Rows.Clear()
            RefrescaDataset()
            IncidentTable.Rows.Clear()
            TimeEntryTable.Rows.Clear()
            SplitRowsTable.Rows.Clear()
            _delaysTable.Rows.Clear()


            If (pModo = mc_NuevaIncidencia) Or _incidenceData.Tables(3).Rows.Count = 0 Then
                _checkerEventsTable.Rows.Clear()
            End If
            Me.lblDiasDeDesfase.Visible = False
            Me.lblPerfilRotActual.Visible = False
            Me.lblPerfilRotativo.Visible = False

            Me.Lbl_Leyenda_Frontal.Cursor = Cursors.WaitCursor
            Me.Lbl_Leyenda_Frontal.UseWaitCursor = True

            'si la tabla de incidencias de checador tiene mas de 0 registros o
            'la tabla de eventos tiene mas de o registros

            Dim dvwReg As New DataView(_incidenceData.Tables(0), mc_strFiltroIncChecadasNoEliminadas, "", DataViewRowState.CurrentRows)
            If (_incidenceData.Tables(1).Rows.Count > 0) Or (dvwReg.Count > 0) Then
                ' The event count is shown with three digits, for example 7 becomes "007",
                ' matching the "000" reset in LimpiarBarraDeEstado.
                Me.tsslNumeroDeEventos.Text = Format$(_incidenceData.Tables(1).Rows.Count, "000")

                If _incidenceData.Tables(3).Rows.Count = 0 Then        'si no hay incidencias en el periodo de TC
                    _dayOffset = gl_Ad.DiasDesfaseDelPeriodoEnInterfaz

                    If _dayOffset <> 0 Then
                        ' Math.Abs drops the sign, so offsets of -2 and 2 both read "día 2".
                        Me.lblDiasDeDesfase.Text = "* Nota: Se utilizará la incidencia del día " & Math.Abs(_dayOffset)
                        Me.lblDiasDeDesfase.Visible = True
                    Else
                        Me.lblDiasDeDesfase.Text = "* Nota: Se utilizará la incidencia del mismo día"
                        Me.lblDiasDeDesfase.Visible = True
                    End If

                Else
                    For Each row As DataRow In _incidenceData.Tables(3).Rows
                        ' Overwrites the offset loaded from configuration in IniciarForma until a
                        ' period without these rows is loaded.
                        _dayOffset = row(mc_strC_DiasDesfase)
                        ' Both branches exit the loop, so only the first row's offset is used.
                        If _dayOffset <> 0 Then
                            Me.lblDiasDeDesfase.Text = "** Id.Bio.: - Se utilizará la incidencia del día " & Math.Abs(_dayOffset)
                            Me.lblDiasDeDesfase.Visible = True
                            Exit For
                        Else

                            Me.lblDiasDeDesfase.Text = "* Nota: Se utilizará la incidencia del mismo día"
                            Me.lblDiasDeDesfase.Visible = True
                            Exit For
                        End If
                    Next


                End If


                AgregarColumnas(pModo)
                HabilitarControles(True)
                dgvInterfaz.Focus()
                dgvInterfaz.Select()
                scEmpleados_EventosIncidencias.Panel2Collapsed = False

                My.Application.DoEvents()

                Me.Lbl_Leyenda_Frontal.Visible = False
                Me.Lbl_Leyenda_Frontal.Text = String.Empty

                Me.lblPerfilRotActual.Visible = True
                Me.lblPerfilRotativo.Visible = True

                ' Outside new-incidence mode, the mismatch warning is shown once and the counters
                ' are reset, so the next rebuild does not repeat it. _focusState is set to 1 here
                ' and to 0 in new-incidence mode.
                If pModo <> mc_NuevaIncidencia Then
                    If _unconfirmedPayrollRows > 0 Then
                        Mensaje_Advertencia_IncidenciasNominas_Detectadas(_incidentCount, _unconfirmedPayrollRows, _calculatedMismatches, _manualMismatches)
                    End If

                    _unconfirmedPayrollRows = 0
                    _calculatedMismatches = 0
                    _manualMismatches = 0
                    _focusState = 1

                Else
                    _focusState = 0

                End If

            Else
                Me.Lbl_Leyenda_Frontal.Cursor = Cursors.Arrow
                Me.Lbl_Leyenda_Frontal.UseWaitCursor = False

                Me.Lbl_Leyenda_Frontal.Text = "NO HAY INCIDENCIAS EN EL PERIODO " & Me.LblPeriodoLargo.Text
                Me.Lbl_Leyenda_Frontal.Visible = True

                ' Detaching the data sources keeps the previous period's rows from remaining
                ' visible behind the empty-period legend.
                Me.dgvInterfaz.DataSource = Nothing
                Me.dgvEventosDelChecador.DataSource = Nothing
                Me.dgvIncidenciasSegunEventos.DataSource = Nothing
                Me.TimeEntryTable.Rows.Clear()

                HabilitarSolo_Periodo_Ayuda()

            End If

            Me.Lbl_Leyenda_Frontal.Cursor = Cursors.Arrow
            Me.Lbl_Leyenda_Frontal.UseWaitCursor = False

        Catch ex As Exception
            ' On any error, the form returns to the closeable starting legend, with only period
            ' selection and help enabled.
            LanzarFormaDeExcepciones(ex, "U00-FrmInterfazIncidencias-CrearEstructuraInterfazINICIADA")
            Me.Lbl_Leyenda_Frontal.Cursor = Cursors.Arrow
            Me.Lbl_Leyenda_Frontal.UseWaitCursor = False
            Me.Lbl_Leyenda_Frontal.Text = "CIERRE FORMA PARA SELECCIONAR UN PERIODO DE INCIDENCIAS"
            HabilitarSolo_Periodo_Ayuda()
        End Try

    End Sub

    ''' <summary>
    ''' Resets the status counters to "000" so stale totals from the previous period are not shown
    ''' while a new one loads.
    ''' </summary>
    Public Sub LimpiarBarraDeEstado()
        Me.tsslNumeroDeEmpleados.Text = "000"
        Me.tsslNumeroDeEventos.Text = "000"
        Me.tsslNumeroDeIncidencias.Text = "000"
        Me.LblStatusIncidencia.Text = String.Empty
        Me.LblStatusIncidencia.Visible = False
    End Sub

End Class

End Namespace
