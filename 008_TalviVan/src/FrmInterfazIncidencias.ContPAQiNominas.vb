' This partial form code loads the employee and company data behind the incidence interface and
' opens the dialogs that work on the selected rows. ObtenerTablas_ContPAQiNominas fills _dataSet
' from one of two SQL shapes, chosen by gl_Ad.PerteneceAContpaq. The payroll loaders then take the
' database name from the first row of that table that matches the selected company, and store
' their results in the view fields. The historic TalviVan loader needs no _dataSet and also
' becomes _currentView. Dialog forms are kept in fields and reused while they are not disposed.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form

    Private Sub TsbPanelClick(sender As Object, e As EventArgs) Handles tsbHorario.Click
        ' The Tag of tsbPanel decides which grid gives the schedule type: the first branch reads
        ' only dgvInterfaz, and the ElseIf branch reads the type and two ids from
        ' dgvEventosDelChecador. Both branches use CurrentRow.Index, so the grids they read must
        ' have a current row.
        If tsbPanel.Tag = EncodedTextResourceReader.ReadEncodedText(1195005273, 714971530, 1440139479) Then
            ' The schedule-type cell is trimmed before it is compared, so padded values still
            ' match. Each match launches one editor and returns, so at most one editor opens per
            ' click.
            If dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(534314224, 714971616, 1440139485), dgvInterfaz.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(1615556106, 714971636, 1440139467) Then
                ' From the interface grid there is no event row, so -1 goes in the position where
                ' the events branch passes a value from dgvEventosDelChecador.
                LanzarHorariosNormal(Me, EncodedTextResourceReader.ReadEncodedText(714390711, 714971586, 1440139477), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1336242320, 714970658, 1440139495), dgvInterfaz.CurrentRow.Index).Value), -1, EncodedTextResourceReader.ReadEncodedText(1447686047, 714970674, 1440139479), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(680534661, 714970684, 1440139457), dgvInterfaz.CurrentRow.Index).Value))
                Return
            End If
            If dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(295012670, 714970642, 1440139485), dgvInterfaz.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(1843800105, 714970720, 1440139477) Then
                LanzarHorariosPorHoras(Me, EncodedTextResourceReader.ReadEncodedText(1399398436, 714970750, 1440139477), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(798805876, 714970718, 1440139495), dgvInterfaz.CurrentRow.Index).Value), -1, EncodedTextResourceReader.ReadEncodedText(127980360, 714970798, 1440139479), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(115430783, 714970792, 1440139457), dgvInterfaz.CurrentRow.Index).Value))
                Return
            End If
            If dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(461083041, 714970766, 1440139485), dgvInterfaz.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(586193079, 714970782, 1440139479) Then
                ' The rotating-schedule launcher takes one more integer than the other launchers,
                ' read from a further dgvInterfaz column.
                LanzarHorariosRotativos(Me, EncodedTextResourceReader.ReadEncodedText(1555792239, 714970860, 1440139477), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(491030858, 714970828, 1440139495), dgvInterfaz.CurrentRow.Index).Value), -1, EncodedTextResourceReader.ReadEncodedText(1252732503, 714970844, 1440139479), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1808739256, 714970918, 1440139457), dgvInterfaz.CurrentRow.Index).Value), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1036530248, 714970884, 1440139493), dgvInterfaz.CurrentRow.Index).Value))
                Return
            End If
            If dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1047598067, 714970906, 1440139485), dgvInterfaz.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(146516398, 714970988, 1440139465) Then
                ' The open-schedule form gets only a text and one dgvInterfaz value, and it is
                ' shown modally.
                Dim frm As New FrmHorarioAbierto(EncodedTextResourceReader.ReadEncodedText(1530490015, 714971002, 1440139477), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(497003868, 714970970, 1440139495), dgvInterfaz.CurrentRow.Index).Value))
                frm.ShowDialog()
                Return
            End If
        ElseIf tsbPanel.Tag = EncodedTextResourceReader.ReadEncodedText(738886456, 714971052, 1440139465) Then
            If dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(1724230603, 714971010, 1440139485), dgvEventosDelChecador.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(1018630010, 714971030, 1440139467) Then
                ' In the events branch, the employee-related argument at the end still comes from
                ' dgvInterfaz's current row. So both grids must have a current row for this path.
                LanzarHorariosNormal(Me, EncodedTextResourceReader.ReadEncodedText(1627192441, 714971108, 1440139477), CInt(dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(1911171846, 714971090, 1440139509), dgvEventosDelChecador.CurrentRow.Index).Value), CInt(dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(133589736, 714970112, 1440139509), dgvEventosDelChecador.CurrentRow.Index).Value), EncodedTextResourceReader.ReadEncodedText(555296274, 714970130, 1440139465), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1306739843, 714970140, 1440139457), dgvInterfaz.CurrentRow.Index).Value))
                Return
            End If
            If dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(926580413, 714970226, 1440139485), dgvEventosDelChecador.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(1965968569, 714970176, 1440139477) Then
                LanzarHorariosPorHoras(Me, EncodedTextResourceReader.ReadEncodedText(1300273931, 714970206, 1440139477), CInt(dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(1523478162, 714970252, 1440139509), dgvEventosDelChecador.CurrentRow.Index).Value), CInt(dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(1313649171, 714970362, 1440139509), dgvEventosDelChecador.CurrentRow.Index).Value), EncodedTextResourceReader.ReadEncodedText(1544844681, 714970316, 1440139465), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(407424598, 714970326, 1440139457), dgvInterfaz.CurrentRow.Index).Value))
                Return
            End If
            If dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(1380958668, 714970412, 1440139485), dgvEventosDelChecador.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(1642645728, 714970428, 1440139479) Then
                LanzarHorariosRotativos(Me, EncodedTextResourceReader.ReadEncodedText(1448748629, 714970378, 1440139477), CInt(dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(306451912, 714970488, 1440139509), dgvEventosDelChecador.CurrentRow.Index).Value), CInt(dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(1191121480, 714970550, 1440139509), dgvEventosDelChecador.CurrentRow.Index).Value), EncodedTextResourceReader.ReadEncodedText(2021204348, 714970552, 1440139465), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1835549120, 714970498, 1440139457), dgvInterfaz.CurrentRow.Index).Value), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(349844595, 714970592, 1440139493), dgvInterfaz.CurrentRow.Index).Value))
                Return
            End If
            If dgvEventosDelChecador(EncodedTextResourceReader.ReadEncodedText(944003459, 714970566, 1440139485), dgvEventosDelChecador.CurrentRow.Index).Value.ToString().Trim() = EncodedTextResourceReader.ReadEncodedText(2086553692, 714970568, 1440139465) Then
                ' Even in the events branch, FrmHorarioAbierto is built from dgvInterfaz's current
                ' row, not from the event row.
                Dim frm As New FrmHorarioAbierto(EncodedTextResourceReader.ReadEncodedText(962856461, 714969638, 1440139477), CInt(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(444213744, 714969606, 1440139495), dgvInterfaz.CurrentRow.Index).Value))
                frm.ShowDialog()
            End If
        End If
    End Sub

    Public Sub LanzarObservaciones()
        ' Pending window messages are processed before the wait cursor is set, so the grid shows
        ' its current state before the dialog opens.
        My.Application.DoEvents()
        Cursor = Cursors.WaitCursor
        ' The field keeps a single observation form. A new one is created only when none exists or
        ' the old one was disposed.
        If _incidenceObservationForm Is Nothing OrElse _incidenceObservationForm.IsDisposed Then
            _incidenceObservationForm = New FrmObservacionDeIncidencia
        Else
            _incidenceObservationForm.BringToFront()
        End If

        ' Only a form whose window handle has not been created yet is filled and shown modally. An
        ' instance that already has a handle is just brought to the front.
        If _incidenceObservationForm.IsHandleCreated Then
        Else
            Dim intFila = 0

            ' Without a selected row, the first row (index 0) is read.
            If dgvIncidenciasSegunEventos.SelectedRows.Count > 0 Then intFila = dgvIncidenciasSegunEventos.SelectedRows.Item(0).Index
            ' The observations text comes from the "Incidencia" column of the chosen row. The
            ' description comes from "IncidenciaDescripcion" and the date from "Dia".
            _incidenceObservationForm.strObservaciones = dgvIncidenciasSegunEventos("Incidencia", intFila).Value

            _incidenceObservationForm.strIncidencia = dgvIncidenciasSegunEventos("IncidenciaDescripcion", intFila).Value
            _incidenceObservationForm.strFecha = dgvIncidenciasSegunEventos("Dia", intFila).Value
            ' IniciarForma runs after the three fields are set, so the form can build its display
            ' from them before ShowDialog.
            _incidenceObservationForm.IniciarForma()
            _incidenceObservationForm.ShowDialog()
        End If
        ' The cursor is reset only when the method reaches its end.
        Cursor = Cursors.Default
    End Sub

    Public Sub EnfocarEnPrimerLinea()
        If dgvInterfaz.RowCount > 0 Then
            ' The cell at _firstColumnIndex is made current first, then the Empleado cell of row
            ' 0. The final selection is always Empleado in the first row, and focus moves to the
            ' grid.
            dgvInterfaz.CurrentCell = dgvInterfaz(_firstColumnIndex, 0)
            dgvInterfaz.CurrentCell = dgvInterfaz("Empleado", 0)
            dgvInterfaz.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The later loaders read _dataSet.Tables(0), filtering on EmpresaGaldatix and taking
    ''' BaseDeDatos, so this must run first. If it fails, the exception and the SQL text go to
    ''' LanzarFormaDeExcepciones and _dataSet keeps its previous value.
    ''' </summary>
    Public Sub ObtenerTablas_ContPAQiNominas()
        Dim strSentenciaSQL As String = String.Empty
        'Obtenemos todos los empleados que están activos y están ligados al checador
        Try
            ' With gl_Ad.PerteneceAContpaq set, employees come from the payroll system's tables.
            ' Otherwise they come from the checker system's edu_ tables. In both cases the query
            ' joins employee, department and company data.
            If gl_Ad.PerteneceAContpaq Then
                strSentenciaSQL &= SELECT_Extraccion("E.CIDEMPLEADO, E.CCODIGOEMPLEADO, E.CIDEMPLEADO as IdEmpleado, E.* ", "DATOSEMPLEADOS E ", "INNER JOIN ", ini_Ad.NombreDelSistemaDeNominas)
                strSentenciaSQL &= ", "
                strSentenciaSQL &= SELECT_Extraccion("REN.CIDEMPLEADO, REN.CVALORCLASIFICACION as IdDepartamento_Nominas, REN.* ", "PAR_EMPLEADO09 REN ", "ON ", ini_Ad.NombreDelSistemaDeNominas)

                ' In this branch, the join condition between the employee and parameter tables is
                ' appended as separate text after the two extraction pieces.
                strSentenciaSQL &= EncodedTextResourceReader.ReadEncodedText(1607169468, 714972068, 1440139457)
                strSentenciaSQL &= "LEFT OUTER JOIN "
                ' The selected registered company id is appended right after the company table
                ' text. The result then goes to SELECT_Extraccion.
                strSentenciaSQL &= SELECT_Extraccion("TBEID.CNOMBREEMPRESA, TBEID.* ", "[ADMINPAQ].[dbo].TB_EMPRESAS TBEID " & gl_Ad.IdEmpresaRegistradaSeleccionada, "ON ", ini_Ad.NombreDelSistemaChecador)
            Else

                strSentenciaSQL &= SELECT_Extraccion("E.IdEmpleado, E.Codigo ", "edu_Empleados E ", "INNER JOIN ", ini_Ad.NombreDelSistemaChecador)
                strSentenciaSQL &= ", "
                strSentenciaSQL &= SELECT_Extraccion("REN.IdDepartamento, REN.* ", "edu_DepartamentosPorEmpleado REN ", "ON ", ini_Ad.NombreDelSistemaChecador)

                ' Here the employee-department join is written out directly on IdEmpleado.
                strSentenciaSQL &= "E.IdEmpleado = REN.IdEmpleado "
                strSentenciaSQL &= "LEFT OUTER JOIN "
                strSentenciaSQL &= SELECT_Extraccion("TBEID.RazonSocial, TBEID.* ", ".[dbo].edu_Empresas TBEID " & gl_Ad.IdEmpresaRegistradaSeleccionada, "ON ", ini_Ad.NombreDelSistemaChecador)
            End If

            ' The three text arguments use the same middle and last numbers and differ only in the
            ' first.
            _dataSet = Obtener_dsDeSQL(strSentenciaSQL, EncodedTextResourceReader.ReadEncodedText(722707883, 714971518, 1440139463), EncodedTextResourceReader.ReadEncodedText(398984382, 714971518, 1440139463), EncodedTextResourceReader.ReadEncodedText(573936976, 714971518, 1440139463), ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True)

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, strSentenciaSQL)
        End Try
    End Sub

    Public Sub ActualizarVacaciones_e_Incapacidades()

        Try
            ' The view is cleared first, so an exception, an empty table or no matching company
            ' leaves it as Nothing instead of a stale result.
            _vacationsAndDisabilitiesView = Nothing
            If _dataSet.Tables(0).Rows.Count > 0 Then
                ' Only the first row for the selected company is used, because of Exit For. Its
                ' BaseDeDatos names the payroll database that is queried for the period shown in
                ' LblDesde and LblHasta.
                For Each DR As DataRow In _dataSet.Tables(0).Select("EmpresaGaldatix = " & gl_Ad.IdEmpresaSeleccionada)
                    _vacationsAndDisabilitiesView = ActualizarVacaciones_e_Incapacidades_DesdeNominas(CStr(DR("BaseDeDatos")), LblDesde.Text, LblHasta.Text)
                    Exit For
                Next
            End If


        Catch ex As Exception
            MsgBox("No se pueden obtener las vacaciones" & vbNewLine &
                   "o las incapacidades de este período", vbCritical, "Problema")
        End Try
    End Sub

    Public Sub ObtenerIncidenciasDeTalviVanHistoricos()

        Try
            _talviVanHistoricIncidencesView = Nothing
            ' This query uses the registered company id and the period id label directly, without
            ' _dataSet, so it can run before ObtenerTablas_ContPAQiNominas.
            _talviVanHistoricIncidencesView = ActualizarIncidencias_DesdeTalviVan_Historicos(gl_Ad.IdEmpresaRegistradaSeleccionada, LblIdPeriodo.Text)
            ' Later code that reads _currentView sees this historic result. If the call throws,
            ' _payrollIncidencesView is untouched, the historic view stays Nothing, and
            ' _currentView keeps its earlier value.
            _currentView = _talviVanHistoricIncidencesView
        Catch ex As Exception
            MsgBox("No se pueden obtener los incidentes o faltas", vbCritical, "Problema")
        End Try
    End Sub

    Public Sub ObtenerIncidenciasDeNominasActuales()

        Try
            ' This follows the same first-matching-row pattern as the vacations loader, but for
            ' the period id in LblIdPeriodo. It does not change _currentView.
            _payrollIncidencesView = Nothing
            If _dataSet.Tables(0).Rows.Count > 0 Then

                For Each DR As DataRow In _dataSet.Tables(0).Select("EmpresaGaldatix = " & gl_Ad.IdEmpresaSeleccionada)
                    _payrollIncidencesView = ActualizarIncidencias_DesdeNominas(CStr(DR("BaseDeDatos")), LblIdPeriodo.Text)
                    Exit For
                Next
            End If


        Catch ex As Exception
            MsgBox("No se pueden verificar las incidencias anteriores en nominas" & vbNewLine &
                   "o visualizar este período", vbCritical, "Problema")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes one employee's incidences for one date in the payroll database of the first row that
    ''' matches the selected company. With no matching row nothing is deleted and no message is
    ''' shown.
    ''' </summary>
    Public Sub EliminarIncidenciasDeNominas(empleado As Integer, fecha As Date)

        Try

            If _dataSet.Tables(0).Rows.Count > 0 Then
                For Each DR As DataRow In _dataSet.Tables(0).Select("EmpresaGaldatix = " & gl_Ad.IdEmpresaSeleccionada)
                    ' Any exception from the deletion is reported with the same text as the
                    ' incidence loader.
                    EliminarIncidencias_Nominas(CStr(DR("BaseDeDatos")), LblIdPeriodo.Text, empleado, fecha)
                    Exit For
                Next
            End If


        Catch ex As Exception
            MsgBox("No se pueden verificar las incidencias anteriores en nominas" & vbNewLine &
                   "o visualizar este período", vbCritical, "Problema")
        End Try
    End Sub

    Private Sub ShowInterfazData(sender As Object, e As EventArgs) Handles tsmiBarraEstado_DetallesInterfaz.Click
        ' Both conditions are evaluated. The dialog opens only when the interface grid has rows
        ' and IncidentTable has rows.
        If dgvInterfaz.RowCount > 0 And IncidentTable.Rows.Count > 0 Then
            If _interfaceDataForm Is Nothing OrElse _interfaceDataForm.IsDisposed Then
                _interfaceDataForm = New FrmInterfaz_Datos
            Else
                _interfaceDataForm.BringToFront()
            End If

            ' IniciaForma is called on every open, even for a reused instance, so the dialog
            ' always shows the current IncidentTable.
            _interfaceDataForm.IniciaForma(IncidentTable)
            _interfaceDataForm.ShowDialog()
        Else
            MsgBox("No se encuentra ningun dato para importar a nominas", vbInformation, "Atención")
            Return
        End If
    End Sub

    Private Sub ShowHorasExtras(sender As Object, e As EventArgs) Handles tsmiBarraEstado_OrigenHorasExtras.Click
        ' Overtime details open only when the grid has rows and TimeEntryTable has rows.
        If dgvInterfaz.RowCount > 0 And TimeEntryTable.Rows.Count > 0 Then
            If _horasExtrasForm Is Nothing OrElse _horasExtrasForm.IsDisposed Then
                _horasExtrasForm = New FrmHorasExtras
            Else
                _horasExtrasForm.BringToFront()
            End If

            ' The long period label is passed with the table so the dialog can show which period
            ' the overtime belongs to.
            _horasExtrasForm.IniciaForma(LblPeriodoLargo.Text, TimeEntryTable)
            _horasExtrasForm.ShowDialog()
        Else
            MsgBox("No se han generado horas extras, " & vbNewLine &
                   "para este perído", vbInformation, "Atención")
            Return
        End If
    End Sub

    Private Sub OnEventosKeyDown(sender As Object, e As KeyEventArgs) Handles dgvEventosDelChecador.KeyDown

        ' Any key pressed while Shift, Alt and Control are all held reveals every column of the
        ' events grid.
        If e.Shift And e.Alt And e.Control Then
            VerTodasColumnasDelGrid(dgvEventosDelChecador)
        End If
    End Sub

    Private Sub SearchEmployeeByF3(sender As Object, e As EventArgs) Handles btnBusquedaCodigoF3.Click
        ' ConsultaF3F4F5 searches by the given field, and a return of -999 means no employee was
        ' chosen. Any other value moves the interface grid to that employee.
        Dim intEmpleado = ConsultaF3F4F5(Me, "Empleados.Codigo", True, EncodedTextResourceReader.ReadEncodedText(1693674604, 714972984, 1440139463))

        If intEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(intEmpleado)
        End If
    End Sub

    Private Sub SearchEmployeeByF4(sender As Object, e As EventArgs) Handles btnBusquedaNombreF4.Click
        ' Same flow as the code search, but searching on "NOMBRE".
        Dim intEmpleado = ConsultaF3F4F5(Me, "NOMBRE", True, EncodedTextResourceReader.ReadEncodedText(579293330, 714972988, 1440139463))

        If intEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(intEmpleado)
        End If
    End Sub

    Private Sub SearchEmployeeByF5(sender As Object, e As EventArgs) Handles btnBusquedaPINF5.Click
        ' Same flow, searching on "PIN".
        Dim intEmpleado = ConsultaF3F4F5(Me, "PIN", True, EncodedTextResourceReader.ReadEncodedText(1320582470, 714972976, 1440139463))

        If intEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(intEmpleado)
        End If
    End Sub

End Class
End Namespace
