Namespace TalviVan
Partial Public Class FrmInterfazIncidencias

    ' Title of the access notices.
    Private Const Titulo As String = "TalviVan"
    Private Const mc_strPregunta As String = "Pregunta"

    ' Levels of the period tree FrmFiltraPeriodos focuses ("" opens it at the root) and the focus
    ' field handed to the employee filter after the period changes.
    Private Const mc_strNInicio As String = ""
    Private Const mc_strNFiltroPeriodo As String = "anos"
    Private Const mc_strNFiltroEjercicio As String = "tipos_periodo"
    Private Const mc_strNFiltroNumeroPeriodo As String = "periodos"
    Private Const mc_strNPeriodos As String = "periodos"
    ' Value LanzaFiltraPeriodos compares all three levels with to start at the root.
    Private Const mc_TODOS As String = "TODOS..."
    Private Const mc_strTODOS_ As String = "TODOS..."
    Private Const mc_strTODOS__ As String = "TODOS..."

    ' Mode of CrearEstructuraDeInterfaz for a period just chosen (other callers pass "" and
    ' "TraerInformacion"). AgregarColumnas compares its modes with hidden strings, which this
    ' value cannot be checked against.
    Private Const mc_NuevaIncidencia As String = "NuevaIncidencia"

    ' Queries of the user's settings (HabilitarEdicionCelda) and of the incidence-capture
    ' privilege (InsertarSuprimirIncidencia); both results are filtered on Status and sorted by
    ' employee number, and the settings are read from Valor.
    Private Const mc_strCampoIdTablaPrincipal_IdEmpleado As String = "IdEmpleado"
    Private Const mc_strFrom_Empleados As String = " FROM ConfiguracionUsuario WHERE IdUsuario = "
    Private Const mc_strWhere As String = ""
    Private Const mc_strCamposAgregarIncidencia As String = "SELECT IdUsuario, Status, NumeroEmpleado FROM UsuariosAgregarIncidencia WHERE IdUsuario = "
    Private Const mc_strEMPLEADO As String = "EMPLEADO"
    Private Const mc_strPInts As String = "PInts"
    Private Const mc_strFroEmpleados As String = "Empleados"
    Private Const mc_strWhereEmpleados As String = "Empleados"
    Private Const mc_strFiltroStatus As String = "Status = 1"
    Private Const mc_strCampoNumeroEmpleado As String = "NumeroEmpleado"
    Private Const mc_strCampoValor As String = "Valor"

    ' Searches F3 / F4 / F5 of the employee lookup.
    Private Const mc_strColumnNumeroEmpleado As String = "NumeroEmpleado"
    Private Const mc_strCampoNombreEmpleado As String = "NombreEmpleado"
    Private Const mc_strCampoNumeroBiometrico As String = "NumeroBiometrico"

    ' Checker incidences that were not deleted, and the day offset of the period incidences.
    Private Const mc_strFiltroIncChecadasNoEliminadas As String = "Borrado = 0"
    Private Const mc_strC_DiasDesfase As String = "DiasDesfase"

    ''' <summary>
    ''' Name of the user of the session, written into the note of every incidence captured by hand.
    ''' The main form sets it when the session starts (FrmPrincipal.EstableceNombreUsuarioAdministrador).
    ''' </summary>
    Public Shared strNombreUsuarioAdministrador As String = String.Empty

    ''' <summary>
    ''' Appends to pObservacion the note of one worked interval: the time counted (pDesde to pHasta)
    ''' with its minutes against the scheduled minutes of the shift pTurnoEntrada to pTurnoSalida,
    ''' e.g. "08:10-16:00 470/480 min (turno 08:00-16:00)". Notes are separated by "; ". An
    ''' interval with no positive minutes adds nothing, as it adds nothing to the worked time.
    ''' </summary>
    Public Shared Sub AgregaObservacion(ByRef pObservacion As String, ByVal pMinutos As Double, ByVal pMinutosTurno As Double,
                                        ByVal pTurnoEntrada As String, ByVal pTurnoSalida As String,
                                        ByVal pDesde As String, ByVal pHasta As String)
        If pMinutos <= 0 Then Exit Sub
        Dim nota As String = HoraDeTexto(pDesde) & "-" & HoraDeTexto(pHasta) & " " &
                             Format(pMinutos, "0") & "/" & Format(pMinutosTurno, "0") & " min (turno " &
                             HoraDeTexto(pTurnoEntrada) & "-" & HoraDeTexto(pTurnoSalida) & ")"
        If pObservacion Is Nothing OrElse pObservacion.Length = 0 Then
            pObservacion = nota
        Else
            pObservacion &= "; " & nota
        End If
    End Sub

    ' HH:mm of a date text; any other text is kept as it is.
    Private Shared Function HoraDeTexto(ByVal pTexto As String) As String
        If IsDate(pTexto) Then Return Format(CDate(pTexto), "HH:mm")
        Return pTexto
    End Function

    ''' <summary>
    ''' Selects (InSeleccion "S") the incidence in row pFila of pGrid. Returns False when there is
    ''' no such row.
    ''' </summary>
    Public Function ActivarIncidencia(ByVal pGrid As DataGridView, ByVal pFila As Integer) As Boolean
        If pFila < 0 OrElse pFila >= pGrid.RowCount Then Return False
        pGrid("InSeleccion", pFila).Value = "S"
        Return True
    End Function

    ''' <summary>
    ''' Deselects (InSeleccion "N") the incidence in row pFila of pGrid.
    ''' </summary>
    Public Sub InactivarIncidencia(ByVal pGrid As DataGridView, ByVal pFila As Integer)
        If pFila < 0 OrElse pFila >= pGrid.RowCount Then Exit Sub
        pGrid("InSeleccion", pFila).Value = "N"
    End Sub

    ''' <summary>
    ''' A period with no incidences: only choosing another period and the help stay available.
    ''' </summary>
    Public Sub HabilitarSolo_Periodo_Ayuda()
        tsbEnviar.Enabled = False
        tsbEnviarExt.Enabled = False
        tsbGrabar.Enabled = False
        tsbExportar.Enabled = False
        tsbCancelar.Enabled = False
        tsbFiltro.Enabled = False
        tsbPanel.Enabled = False
        tsmiBarraEstado_Recalcular.Enabled = False
        tsbPeriodo.Enabled = True
        tsbAyuda.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the incidences (JSON) to the payroll API; the answer is the service's text.
    ''' </summary>
    Private Function Api_PostCrearModificarIncidencias(ByVal pJson As String) As Task(Of String)
        Return FunNorrivo_IncidenciasAPI.CrearIncidenciaAsync(pJson,
                                                             VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut,
                                                             VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID,
                                                             VariablesDeIniciacion.modVariables.iniMANTExt.Base_address,
                                                             VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key,
                                                             CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
    End Function

    ''' <summary>
    ''' Brings back the incidences registered in the payroll API for the company into
    ''' BLIncidencias; pRespuesta receives what the import returned.
    ''' </summary>
    Private Sub ImportaIncidencia_ConAPI(ByRef pRespuesta As String)
        pRespuesta = FunNorrivo_IncidenciasAPI.ObtenerIncidenciasInicioAsync(VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut,
                                                                            VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID,
                                                                            VariablesDeIniciacion.modVariables.iniMANTExt.Base_address,
                                                                            VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key,
                                                                            CStr(gl_Ad.IdEmpresaRegistradaSeleccionada)).GetAwaiter().GetResult()
    End Sub

    ''' <summary>
    ''' Generates the incidences of one employee (row pFila, payroll id pIdEmpleadoNomina,
    ''' registered id in _currentEmployeeId) for the day of column pColumna (the date follows the
    ''' line break in the column name) and shows them in the cell. The day's shifts, their
    ''' adjustment minutes and the tolerances are taken from the loaded data (the tables holding
    ''' AESC_HORA_ENTRADA, HATM_ID_TOLERANCIA_ENTRADA and the tolerance table);
    ''' BuscaTurnosConsecutivos records the incidences (absence enabled, entry and exit not both
    ''' required) and DesplegarIncidenciasDelSELECT writes them into the cell. Days without shifts
    ''' only show what is already recorded.
    ''' </summary>
    Public Sub GenerarIncidenciaPorDia(ByVal pColumna As Integer, ByVal pFila As Integer, ByVal pIdEmpleadoNomina As String)
        If pColumna < _firstColumnIndex Then Exit Sub
        Dim nombre As String = dgvInterfaz.Columns(pColumna).Name
        Dim fecha As String = nombre.Substring(InStr(nombre, Environment.NewLine) + 1)

        Dim tablaTurnos As DataTable = TablaConColumna("AESC_HORA_ENTRADA")
        Dim tablaAjustes As DataTable = TablaConColumna("HATM_ID_TOLERANCIA_ENTRADA")
        Dim tablaTolerancias As DataTable = TablaDeTolerancias(tablaAjustes)
        If tablaTurnos IsNot Nothing AndAlso tablaAjustes IsNot Nothing AndAlso tablaTolerancias IsNot Nothing Then
            Dim filtro As String = FiltroEmpleadoFecha(tablaTurnos, "AESC", fecha)
            Dim turnos As New DataView(tablaTurnos, filtro, "AESC_HORA_ENTRADA", DataViewRowState.CurrentRows)
            If turnos.Count > 0 Then
                Dim ajustes As New DataView(tablaAjustes, FiltroEmpleadoFecha(tablaAjustes, "HATM", fecha), "", DataViewRowState.CurrentRows)
                BuscaTurnosConsecutivos(turnos, ajustes, New DataView(tablaTolerancias), _currentEmployeeId, pIdEmpleadoNomina, fecha, "SI", "NO")
            End If
        End If
        DesplegarIncidenciasDelSELECT(pColumna, pFila)
    End Sub

    ' First table of the loaded data that has pColumna.
    Private Function TablaConColumna(ByVal pColumna As String) As DataTable
        If _incidenceData Is Nothing Then Return Nothing
        For Each tabla As DataTable In _incidenceData.Tables
            If tabla.Columns.Contains(pColumna) Then Return tabla
        Next
        Return Nothing
    End Function

    ' First table, other than the adjustments, with a tolerance column.
    Private Function TablaDeTolerancias(ByVal pAjustes As DataTable) As DataTable
        If _incidenceData Is Nothing Then Return Nothing
        For Each tabla As DataTable In _incidenceData.Tables
            If tabla Is pAjustes Then Continue For
            For Each col As DataColumn In tabla.Columns
                If col.ColumnName.ToUpper.Contains("TOLERANCIA") Then Return tabla
            Next
        Next
        Return Nothing
    End Function

    ' Row filter on the employee and the date of a table whose columns start with pPrefijo
    ' (PREFIJO_ID_EMPLEADO, PREFIJO_FECHA), the same form as the punch filter; a column the
    ' table lacks is left out.
    Private Function FiltroEmpleadoFecha(ByVal pTabla As DataTable, ByVal pPrefijo As String, ByVal pFecha As String) As String
        Dim partes As New List(Of String)
        If pTabla.Columns.Contains(pPrefijo & "_ID_EMPLEADO") Then partes.Add(pPrefijo & "_ID_EMPLEADO='" & If(_currentEmployeeId, "").Replace("'", "''") & "'")
        If pTabla.Columns.Contains(pPrefijo & "_FECHA") Then partes.Add(pPrefijo & "_FECHA='" & pFecha.Replace("'", "''") & "'")
        Return String.Join(" and ", partes)
    End Function

End Class
End Namespace
