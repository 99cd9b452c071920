' Drives the incidence-saving screen: selected incidence rows are switched active or inactive, and
' the send button filters a copy of the incidence table, asks for confirmation and then writes the
' incidences and payroll data. GrabarEnControl is the core writer. It sends table 3 of
' _incidenceData to the time-clock database and, when called from the send button, also sends the
' filtered _workingDataSet copy to the payroll database. It then marks the period as imported and
' refreshes the grids. The remaining handlers keep the toolbar in step with grid focus, restyle
' the incidence grid after sorting and open reports or projections.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    'Sección 1: Funciones que pertenecen a un tool relacionado con una tabla (en nuestro caso siempre la principal)
    Public Sub ActivarInactivarIncidencias(ByVal pAccion As String)
        ' Each selected row is activated for "A" or inactivated for "I". Any other code changes no
        ' rows, but the interface is still refreshed below.
        For Each vRen In dgvIncidenciasSegunEventos.SelectedRows
            If pAccion = "A" Then  'Activar
                ActivarIncidencia(dgvIncidenciasSegunEventos, vRen.Index)
            ElseIf pAccion = "I" Then  'Inactivar
                InactivarIncidencia(dgvIncidenciasSegunEventos, vRen.Index)
            End If
        Next
        ReflejarIncidenciasActivasEnLaInterfaz(dgvInterfaz, dgvIncidenciasSegunEventos)
        ' Moving focus to the events grid and then back raises that grid's GotFocus and LostFocus
        ' handlers. This leaves tsbPanel showing "del Periodo" and disabled.
        dgvEventosDelChecador.Focus()
        dgvIncidenciasSegunEventos.Focus()
    End Sub

    Private Sub ConfirmSaveIncidents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEnviar.Click
        ' The send is blocked only when all three conditions hold. Because _focusState is set to 3
        ' at the end of every run of this handler, any later click reaches this branch whenever
        ' the other two conditions are true.
        If gl_Ad.PerteneceAContpaq = True And _focusState > 0 And _incidentCount > 0 Then
            MsgBox("Esta opción está desactivada para el Periodo Seleccionado." & vbCrLf & vbCrLf & _
                   "Labora para EMPRESA O" & vbCrLf & _
                   "Verifique en su base de datos del sistema de Incidencias" & vbCrLf & _
                   vbCrLf & _
                    "el Catálogo de Empresas y la empresa relacionada.", MsgBoxStyle.Information, _
                    "Trabaja para la EMPRESA")
        Else
            Dim strMensaje As String = String.Empty
            Dim intBoton As MsgBoxStyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question
            Dim ini As Integer = 0
            ' Filtering works on a copy, so _incidenceData keeps every row for the first write.
            ' The filtered copy is what GrabarEnControl later sends to payroll.
            _workingDataSet = _incidenceData.Copy()
            ' A row is dropped when any one of the six code columns matches its listed value. The
            ' loop runs once per original row count.
            For C = 0 To _workingDataSet.Tables(3).Rows.Count - 1
                If _workingDataSet.Tables(3).Rows(ini).Item("C085").ToString.Trim = "C1" Or _
                    _workingDataSet.Tables(3).Rows(ini).Item("C148").ToString.Trim = "C5" Or _
                    _workingDataSet.Tables(3).Rows(ini).Item("C110").ToString.Trim = "CO" Or _
                    _workingDataSet.Tables(3).Rows(ini).Item("C122").ToString.Trim = "HE" Or _
                    _workingDataSet.Tables(3).Rows(ini).Item("C123").ToString.Trim = "CO" Or _
                    _workingDataSet.Tables(3).Rows(ini).Item("C124").ToString.Trim = "HE" Then
                    _workingDataSet.Tables(3).Rows(ini).Delete()
                    ' AcceptChanges removes the deleted row at once, so later rows shift down one
                    ' index. Decrementing ini re-checks the same position. For example, with rows
                    ' X, C1-row and Y: ini=0 keeps X and moves to 1; the C1-row is deleted and ini
                    ' returns to 0 then to 1, which now holds Y.
                    _workingDataSet.AcceptChanges()
                    ini -= 1
                End If
                ini += 1
            Next
            ' The prompt is gated on the unfiltered row count, so a period whose rows were all
            ' filtered out still asks for confirmation.
            Dim vr As Integer = _incidenceData.Tables(3).Rows.Count
            ' The period number comes from the first three characters of the long period label.
            Dim vPeriodo As Integer = Mid(LblPeriodoLargo.Text, 1, 3).Trim

            ' Weekly periods are shown with three digits and the others with two, so period 7
            ' reads "007" or "07". If the label matches none of the three types, the message stays
            ' empty but is still shown.
            If Me.LblEtiquetaPeriodo.Text.Trim.ToUpper = "SEMANAL" Then
                If tsslIncidenciasGenCal.Text.Trim = "ConI" Then
                    strMensaje = "Se van a generar las incidencias en " & ini_Ad.NombreDelSistemaDeNominas & "Nóminas para el Periodo Semanal" & Format(vPeriodo, "000") & vbLf & _
                                 vbLf & _
                                 "                 ¿Está Usted seguro?"
                    ' When incidences are to be generated in payroll, the default answer is No, so
                    ' a stray Enter does not start that write. The states-only path defaults to
                    ' Yes.
                    intBoton += MsgBoxStyle.DefaultButton2
                Else
                    strMensaje = "Se van a afectar los Estados para el Periodo Semanal" & Format(vPeriodo, "000") & vbLf & _
                               vbLf & _
                              "                 ¿Está Usted seguro?"
                    intBoton += MsgBoxStyle.DefaultButton1
                End If
            ElseIf Me.LblEtiquetaPeriodo.Text.Trim.ToUpper = "QUINCENAL" Then
                If tsslIncidenciasGenCal.Text.Trim = "ConI" Then
                    strMensaje = "Se van a generar las incidencias en " & ini_Ad.NombreDelSistemaDeNominas & "Nóminas para el Periodo Quincenal" & Format(vPeriodo, "00") & vbLf & _
                                 vbLf & _
                                 "                 ¿Está Usted seguro?"
                    intBoton += MsgBoxStyle.DefaultButton2
                Else
                    strMensaje = "Se van a afectar los Estados para el Periodo Quincenal" & Format(vPeriodo, "00") & vbLf & _
                           vbLf & _
                          "                 ¿Está Usted seguro?"
                    intBoton += MsgBoxStyle.DefaultButton1
                End If
            ElseIf Me.LblEtiquetaPeriodo.Text.Trim.ToUpper = "MENSUAL" Then
                If tsslIncidenciasGenCal.Text.Trim = "ConI" Then
                    strMensaje = "Se van a generar las incidencias en " & ini_Ad.NombreDelSistemaDeNominas & "Nóminas para el Periodo Mensual" & Format(vPeriodo, "00") & vbLf & _
                                 vbLf & _
                                 "                 ¿Está Usted seguro?"
                    intBoton += MsgBoxStyle.DefaultButton2
                Else
                    strMensaje = "Se van a afectar los Estados para el Periodo Mensual" & Format(vPeriodo, "00") & vbLf & _
                               vbLf & _
                              "                 ¿Está Usted seguro?"
                    intBoton += MsgBoxStyle.DefaultButton1
                End If
            End If
            If vr > 0 Then
                If MsgBox(strMensaje, intBoton, "Grabando Incidencias") = MsgBoxResult.Yes Then
                    ' The saved-flag field is updated before the write starts.
                    ModificarElCampo_Grabado(_incidenceData.Tables(3), dgvInterfaz)
                    Me.Cursor = Cursors.WaitCursor
                    ' The payroll period timestamp and the payroll table reload happen only when
                    ' GrabarEnControl reports full success.
                    If GrabarEnControl("tsbEnviarClick") Then
                        GrabarEnNomDatesDeContPAQiNominas()
                        ObtenerTablas_ContPAQiNominas()
                    End If
                    Me.Cursor = Cursors.Default
                    ' The status is set to "Enviado" even when the write failed, as long as the
                    ' user answered Yes.
                    _focusState = 3
                    tsslIncidenciasGenCal.Text = "Enviado"
                    dgvEventosDelChecador.Focus()
                    dgvInterfaz.Focus()
                End If
            End If
        End If
        _focusState = 3
    End Sub

    ''' <summary>
    ''' Returns True only when the time-clock write returned a positive count and the second step
    ''' also returned a positive count. A call with any pAccion other than "tsbEnviarClick" skips
    ''' the payroll step and counts as success.
    ''' </summary>
    Public Function GrabarEnControl(ByVal pAccion As String) As Boolean
        Cursor = Cursors.WaitCursor

        Dim blnGrabadoExitoso As Boolean = False
        'Primero hay que ubicar todos los números de empleados incidentados
        Dim vDs_Empleados As DataSet = Obtener_dsDeSQL("Select Distinct " & _employeeFilter.Replace("Emp.", "") & " from " & _
                                       gl_Ad.QueryEmpleados, _
                                       "", "", "", _
                                       ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, _
                                       True)
        ' The view keeps the query's row order. The first value is read without a separator and
        ' each later value is prefixed with a comma, so employees 12 and 15 give "12,15)".
        Dim dv As New DataView(vDs_Empleados.Tables(0), "", _
                                "", DataViewRowState.CurrentRows)
        Dim str_NumerosEmpleadosIncidentados As String = String.Empty
        str_NumerosEmpleadosIncidentados &= dv.Item(0)(0).ToString
        For i = 1 To dv.Count - 1
            str_NumerosEmpleadosIncidentados &= "," & dv(i)(0).ToString
        Next
        ' The closing parenthesis becomes part of the select text built for the payroll write
        ' below.
        str_NumerosEmpleadosIncidentados &= ")"
        ' Selects the incidence view rows for the current period, limited to the same employees
        ' returned by the employee query above.
        Dim str_sqlNomDates As String = SELECT_Extraccion("VistaInc", _
                                                          "Where " & LblIdPeriodo.Text & _
                                                          " = dtDates.IdPeriodo and IdEmpleado In(Select Distinct " & _employeeFilter.Replace("Emp.", "") & _
                                                          " from " & gl_Ad.QueryEmpleados & ")", _
                                                          "", _
                                                          ini_Ad.NombreDelSistemaChecador)

        If gl_Ad.PerteneceANorrivo = 1 Then
            For Each vr As DataRow In _incidenceData.Tables(3).Rows
                If vr.Item("C085") = "18" Then
                End If
            Next
        End If

        Dim v_intReturn As Integer = 0
        v_intReturn = Ejecutar_AfectacionAutomatica(_incidenceData.Tables(3), str_sqlNomDates, _
                                        ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        ' An empty table gives -1 ("no records"). A positive returned value, or -1 for a table
        ' with no pending changes, is replaced by the number of incidences; error codes are kept.
        If _incidenceData.Tables(3).Rows.Count = 0 Then
            v_intReturn = -1
        ElseIf _incidenceData.Tables(3).Rows.Count > 0 And (v_intReturn > 0 Or v_intReturn = -1) Then
            v_intReturn = _incidenceData.Tables(3).Rows.Count
        End If

        Dim vStrMensaje As String = String.Empty
        ' The returned codes map to messages: -999 means an interrupted transfer, -888 means
        ' employees without unique keys, -1 means nothing to save and 0 means an unexpected error.
        ' Only a positive value continues to the payroll step and the refresh.
        If v_intReturn = -999 Then
            vStrMensaje = "La transferencia del paquete de datos fué interrumpida." & vbLf & _
                          vbLf & _
                          "¡El Paquete de Datos está incompleto!" & vbLf & _
                          vbLf & _
                          "Toda la operación fué cancelada."
        ElseIf v_intReturn = -888 Then
            vStrMensaje = "En la Base de Datos no líder no existen únicas llaves, que identifican a cada empleado." & vbLf & _
                          vbLf & _
                          "¡No se puede grabar data! Primero debe asegurarse que todos los empleados poseen" & vbLf & _
                          "llaves únicas que los identifican en la Base de Datos No Líder." & vbLf & _
                          vbLf & _
                          "Toda la operación fué cancelada."
        ElseIf v_intReturn = -1 Then
            vStrMensaje = "No hay registros para ser grabados."
        ElseIf v_intReturn = 0 Then
            vStrMensaje = "Ocurrió un error inesperado y la información no pudo ser grabada." & vbLf & _
                          vbLf & _
                          "Intente una nueva vez. Si el problema persiste, consulte con el Administrador."
        ElseIf v_intReturn > 0 Then
            Dim jv_intReturn As Integer = 0
            If pAccion = "tsbEnviarClick" Then
                ' The payroll write receives the filtered copy built in ConfirmSaveIncidents, not
                ' _incidenceData.
                jv_intReturn = Ejecutar_AfectacionIncidenciasNOM10010(_workingDataSet.Tables(3), "Select " & LblIdPeriodo.Text & _
                                                       " as IdPeriodo, IdEmpleado," & _
                                                       str_NumerosEmpleadosIncidentados, _
                                                       ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada)
            Else
                jv_intReturn = 1
            End If

            ' The period is marked as imported whenever the first write succeeded, whatever the
            ' payroll step returns.
            Ejecutar_Afectacion("Update Checador.Periodos Set Importado=1 Where IdPeriodo=" & LblIdPeriodo.Text, _
                                ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, _
                                "ActivaTrigger", True)
            If jv_intReturn = -1 Then
                vStrMensaje = "ERROR grabando en la tabla de incidencias de Nóminas."
            ElseIf jv_intReturn = 0 Then
                vStrMensaje = "Interrumpido el proceso de inclusión; ¡No hay incidencias en el Periodo seleccionado!"
            ElseIf jv_intReturn > 0 Then
                If v_intReturn = 1 Then  'Para el caso singular aparecerá en singular. Por ejemplo: "1 Incidencia recibida..."
                    ' Counts are right-aligned in four characters, so 25 appears as "  25". The
                    ' singular wording is used for exactly one.
                    vStrMensaje &= Microsoft.VisualBasic.Right(Space(4) & Format(v_intReturn, "#,##0").ToString, 4) & " Incidencia recibida en Norrivo"
                ElseIf v_intReturn > 1 Then
                    vStrMensaje &= Microsoft.VisualBasic.Right(Space(4) & Format(v_intReturn, "#,##0").ToString, 4) & " Incidencias recibidas en Norrivo"
                End If
                If jv_intReturn = 1 And pAccion = "tsbEnviarClick" Then
                    vStrMensaje &= Microsoft.VisualBasic.Right(Space(4) & Format(jv_intReturn, "#,##0").ToString, 4) & " Empleado grabado en Contpaq Nominas"
                ElseIf jv_intReturn > 1 And pAccion = "tsbEnviarClick" Then
                    vStrMensaje &= Microsoft.VisualBasic.Right(Space(4) & Format(jv_intReturn, "#,##0").ToString, 4) & " Empleados grabados en Contpaq Nominas"
                End If
                blnGrabadoExitoso = True
            End If
            ' The reload and restyle run after any successful first write, even when the payroll
            ' step reported an error.
            RefrescaDataset()
            _incidenceData.AcceptChanges()
            dgvIncidenciasSegunEventos.DataSource = _incidenceData.Tables(3)
            AplicarEstiloEnLosEventos(dgvEventosDelChecador)
            AplicarEstiloEnLasIncidencias(dgvIncidenciasSegunEventos)
        End If
        ' The cursor goes back to default only when a message is shown. Otherwise the caller
        ' resets it.
        If vStrMensaje.Length > 0 Then
            Cursor = Cursors.Default
            MsgBox(vStrMensaje, MsgBoxStyle.Information, "Datos Grabados...")
        End If
        Return blnGrabadoExitoso
    End Function

    Public Sub GrabarEnNomDatesDeContPAQiNominas()
        ' The es-MX culture fixes the "/" date separator in the custom format below. The change
        ' stays in effect for the application afterwards.
        My.Application.ChangeCulture("es-MX")
        Ejecutar_Afectacion("Update Periodos Set PrdImpTiem='" & Now.ToString("dd/MM/yyyy HH:mm") & "' Where IdPeriodo=" & LblIdPeriodo.Text, ini_Ad.NombreDelSistemaDeNominas, _
                            gl_Ad.BaseDeDatosSeleccionada, "ActivaTrigger", True)
    End Sub

    ''' <summary>
    ''' Re-applies the active incidences and the grid styles. It does not undo activations or
    ''' inactivations made in the grids.
    ''' </summary>
    Private Sub RefreshIncidentsView(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        ReflejarIncidenciasActivasEnLaInterfaz(dgvInterfaz, dgvIncidenciasSegunEventos)
        AplicarEstiloEnLosEventos(dgvEventosDelChecador)
        AplicarEstiloEnLasIncidencias(dgvIncidenciasSegunEventos)
    End Sub

    Private Sub FocusEventsGrid(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dgvEventosDelChecador.Focus()
    End Sub

    Private Sub FocusIncidentsGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        dgvIncidenciasSegunEventos.Focus()
    End Sub

    Private Sub IgnoreEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEnviar.MouseLeave
    End Sub

    Private Sub IgnoreMouseEvent(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbEnviar.MouseMove
    End Sub

    ''' <summary>
    ''' Styling is reapplied after every sort of the incidence grid.
    ''' </summary>
    Private Sub ApplyIncidentStyle(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIncidenciasSegunEventos.Sorted
        AplicarEstiloEnLasIncidencias(dgvIncidenciasSegunEventos)
    End Sub

    Private Sub OpenReport(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The sender is accessed late-bound, so it must expose a Tag property. The Tag is cleared
        ' before the main form opens the report.
        sender.Tag = ""
        My.Forms.FrmPrincipal.AbreReporte(sender, e)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ShowDayNameStatus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEventosDelChecador.CellEnter
        ' The row-count check keeps CurrentRow from being read on an empty grid. The Dia cell
        ' value is turned into a day name for the status bar.
        If dgvEventosDelChecador.Enabled = True And dgvEventosDelChecador.RowCount > 0 Then
            dgvEventosDelChecador.Focus()
            tsslMensaje.Text = "Eventos de: " + ObtenerDiaAlfabetico(dgvEventosDelChecador.Item("Dia", dgvEventosDelChecador.CurrentRow.Index).Value)
        End If
    End Sub

    Private Sub HandleNoop(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEventosDelChecador.DoubleClick
    End Sub

    ''' <summary>
    ''' Only the last assignments take effect: the panel ends enabled with Tag "E" and the text "del
    ''' Empleado", and the schedule button is shown. LaunchProjections checks this "E" tag.
    ''' </summary>
    Private Sub ConfigureScheduleMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEventosDelChecador.GotFocus
        If dgvEventosDelChecador.RowCount > 0 Then
            tsbPanel.Enabled = False
            tsbPanel.Tag = "P"
            tsbPanel.Enabled = True
            tsbPanel.Text = "del Empleado"
            tsbPanel.Tag = "E"
            tsbProyecciones.Visible = False
            tsbProyecciones.Enabled = False
            sepProyecciones.Visible = False
            tsbHorario.Visible = True
            tsbHorario.Enabled = True
            tsbHorario.Text = "Horarios"
            tsbHorario.ToolTipText = "Calendario de Horarios"
        End If
    End Sub

    ''' <summary>
    ''' The Tag is left at "E", so it stays set after the grid loses focus.
    ''' </summary>
    Private Sub DisablePanelMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEventosDelChecador.LostFocus
        tsbPanel.Text = "del Periodo"
        tsbPanel.Enabled = False
    End Sub

    Private Sub LaunchProjections(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbProyecciones.Click
        ' The employee, period and IdConInc values come from the current row of dgvInterfaz, not
        ' from the events grid. The fourth argument is passed as -1.
        If tsbPanel.Tag = "E" Then
            LanzarProyecciones(Me, dgvInterfaz.Item("IdEmpleado", dgvInterfaz.CurrentRow.Index).Value, _
                               dgvInterfaz.Item("IdPeriodo", dgvInterfaz.CurrentRow.Index).Value, -1, _
                               dgvInterfaz.Item("IdConInc", dgvInterfaz.CurrentRow.Index).Value)
        End If
    End Sub

End Class
End Namespace
