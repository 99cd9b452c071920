Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form

#Region "Eventos"

    ''' <summary>
    ''' Handles the Recalculate menu item. It checks that the period exists, asks up to three Yes/No
    ''' questions, builds one command text for the active system, runs it against the checker
    ''' database, and then rebuilds the grid. On Contpaq it then reports payroll discrepancies.
    ''' </summary>
    Private Async Sub OnApplyClick(sender As Object, e As EventArgs) Handles tsmiBarraEstado_Recalcular.Click
        ' Filters the third table of _dataSet by the period id shown in LblIdPeriodo; for example,
        ' "15" gives the filter "id_Periodo=15". If no row matches, the handler shows a message
        ' and stops before any prompt or database work.
        If _dataSet.Tables(2).Select("id_Periodo" & "=" & LblIdPeriodo.Text).Length = 0 Then
            MsgBox(ResourceTextReader4.ReadEmbeddedText(841994945, 320199667, 269941132), vbInformation, ResourceTextReader4.ReadEmbeddedText(30937169, 320199651, 269941194))
            Exit Sub
        End If
        ' Contpaq installations load historic incidences before any prompt is shown, so this runs
        ' even if the user later declines the recalculation.
        If gl_Ad.PerteneceAContpaq Then
            ObtenerIncidenciasDeTalviVanHistoricos()
        End If
        Dim lAplicarIncidenciasEnNorrivo As Boolean = False
        ' The overtime question is asked only on Norrivo systems. The local flag then decides
        ' which fragments the command gets and whether the deletion step runs after execution.
        If gl_Ad.PerteneceANorrivo = TipoDeSistema.Norrivo Then
            If (MsgBox("Aplicar horas extras en Norrivo" & ControlChars.NewLine & "(AV. ukclass8-9-Hr Extras DBL, Triple)", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Elemento de Historial") = MsgBoxResult.Yes) Then
                lAplicarIncidenciasEnNorrivo = True
            Else
                lAplicarIncidenciasEnNorrivo = False
            End If
            ' The answer is also kept in _applyInNorrivo; on other systems that field is left
            ' untouched by this handler.
            _applyInNorrivo = lAplicarIncidenciasEnNorrivo
        End If
        ' Answering No here ends the handler; the cursor and controls have not been changed yet.
        If (MsgBox("¿Deseas recalcular las incidencias en la base de datos con las especificaciones?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Datos de entrada")) = MsgBoxResult.Yes Then
            ' DefaultButton2 makes No the default. Yes keeps existing period rows and proposes
            ' values, while No sets _deletePeriodBeforeAdding so the period is cleared before
            ' values are added. The flag controls fragments in both command branches.
            If (MsgBox("Proponer valores al historial" & vbNewLine & "(false: Elimina el periodo, antes de agregar el valor)", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Datos de entrada")) = MsgBoxResult.Yes Then
                _deletePeriodBeforeAdding = False
            Else
                _deletePeriodBeforeAdding = True
            End If
            ' Controls are disabled and a notice is shown before the long command is built and
            ' run.
            Me.Cursor = Cursors.WaitCursor
            HabilitarControles(False)
            DesplegarLeyenda_ExtrayendoInformacion()
            Dim lConsulta As String = String.Empty
            ' Contpaq branch: the command is concatenated from resource texts. The period id is
            ' inserted several times, along with the employee filter and query, the selected
            ' database name, and the current time.
            If gl_Ad.PerteneceAContpaq = True Then
                lConsulta += ResourceTextReader4.ReadEmbeddedText(392221646, 320194407, 269941244)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(400713341, 320194411, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1036451330, 320194505, 269941060)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(441844786, 320194509, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(2083664034, 320194443, 269941220)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1921304947, 320194295, 269941078)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(597896232, 320194217, 269941128)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(561196173, 320193843, 269941168)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1052912458, 320193939, 269941114)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1591966929, 320193657, 269941244) & LblIdPeriodo.Text
                ' The employee filter is appended only when it is non-empty, after one text in it
                ' is replaced by another.
                If _employeeFilter.Length > 0 Then
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(393490581, 320193635, 269941200) & _employeeFilter.Replace(ResourceTextReader4.ReadEmbeddedText(1962040660, 320193641, 269941212), ResourceTextReader4.ReadEmbeddedText(442175742, 320193647, 269941212))
                End If
                lConsulta += ResourceTextReader4.ReadEmbeddedText(865018061, 320193617, 269941208) & gl_Ad.QueryEmpleados
                lConsulta += ResourceTextReader4.ReadEmbeddedText(100566744, 320193621, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1776534060, 320193747, 269941156)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(589620872, 320193369, 269941084) & LblIdPeriodo.Text
                ' These two fragments are added only in propose mode, that is, when the user chose
                ' not to delete the period first.
                If Not _deletePeriodBeforeAdding Then
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(1340389815, 320193487, 269941068)
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(737556784, 320193431, 269941234)
                End If
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1878255764, 320193435, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1937059205, 320193413, 269941200) & gl_Ad.BaseDeDatosSeleccionada
                lConsulta += ResourceTextReader4.ReadEmbeddedText(625776949, 320193417, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1665792097, 320193143, 269941204)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(548646796, 320193107, 269941190)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1060780419, 320193031, 269941134)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1920109052, 320193173, 269941172)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(963891278, 320193181, 269941202)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1384240020, 320192813, 269941162)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1353184451, 320192789, 269941202)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(111828265, 320193019, 269941244) & LblIdPeriodo.Text
                lConsulta += ResourceTextReader4.ReadEmbeddedText(615184928, 320192941, 269941128)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1688262129, 320192579, 269941132)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(193883046, 320192761, 269941132)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1687642432, 320192667, 269941176)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(871966728, 320196459, 269941226)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(844108254, 320196367, 269941182)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1258988633, 320196595, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(783794761, 320196573, 269941232)
                ' The current local time is formatted with a pattern that is itself read from
                ' resources.
                lConsulta += ResourceTextReader4.ReadEmbeddedText(264892280, 320196481, 269941150) & Now.ToString(ResourceTextReader4.ReadEmbeddedText(1482665001, 320196195, 269941240)) & ResourceTextReader4.ReadEmbeddedText(1115856143, 320196123, 269941122)
            Else
                ' Non-Contpaq branch: same period and employee pieces, but the last fragments
                ' depend on the Norrivo answer instead of the database name and time.
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1906951914, 320196321, 269941244)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(483420812, 320196325, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(942388324, 320195907, 269941060)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1693899601, 320195911, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(818461344, 320195845, 269941220)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(2097951237, 320195681, 269941062)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(906246312, 320195603, 269941128)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(432504397, 320195773, 269941168)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(223678149, 320195357, 269941114)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(713296428, 320195555, 269941244) & LblIdPeriodo.Text
                If _employeeFilter.Length > 0 Then
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(2072889189, 320195565, 269941200) & _employeeFilter.Replace(ResourceTextReader4.ReadEmbeddedText(1794712040, 320195539, 269941212), ResourceTextReader4.ReadEmbeddedText(610832211, 320195545, 269941212))
                End If
                lConsulta += ResourceTextReader4.ReadEmbeddedText(926328901, 320195547, 269941208) & gl_Ad.QueryEmpleados
                lConsulta += ResourceTextReader4.ReadEmbeddedText(231175807, 320195551, 269941214)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(215551412, 320195141, 269941084)
                lConsulta += ResourceTextReader4.ReadEmbeddedText(1115039940, 320195275, 269941084) & LblIdPeriodo.Text
                ' In this branch, propose mode adds a single fragment rather than two.
                If Not _deletePeriodBeforeAdding Then
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(241392868, 320194849, 269941068)
                End If
                ' On Norrivo exactly one of the next two fragments is added, chosen by the
                ' overtime answer; other systems get neither.
                If gl_Ad.PerteneceANorrivo = TipoDeSistema.Norrivo And Not lAplicarIncidenciasEnNorrivo Then
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(1097241987, 320195059, 269941224)
                End If
                If gl_Ad.PerteneceANorrivo = TipoDeSistema.Norrivo And lAplicarIncidenciasEnNorrivo Then
                    lConsulta += ResourceTextReader4.ReadEmbeddedText(276423428, 320194993, 269941220)
                End If
                lConsulta += ResourceTextReader4.ReadEmbeddedText(734738399, 320194997, 269941214)
            End If
            Try
                ' Any exception from executing the command, or from the Norrivo follow-up below,
                ' goes to LanzarFormaDeExcepciones together with the command text. Execution then
                ' continues with the refresh.
                Ejecutar_Afectacion(lConsulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceTextReader4.ReadEmbeddedText(1569093904, 320195001, 269941214), True)
                If gl_Ad.PerteneceANorrivo = TipoDeSistema.Norrivo And lAplicarIncidenciasEnNorrivo Then
                    ' Dates are cut from the labels by fixed positions, which assumes a
                    ' "dd?MM?yyyy" layout. For example, "05/03/2024" gives year "2024", month "03"
                    ' and day "05", placed in year-month-day order. A trimmed label shorter than
                    ' ten characters throws, and the Catch below receives it.
                    Dim ds As DataSet = Obtener_dsDeSQL(SELECT_Extraccion("Borrar resultados",
                      ResourceTextReader4.ReadEmbeddedText(1571929822, 320194583, 269941160) & LblDesde.Text.Trim.Substring(6, 4) & ResourceTextReader4.ReadEmbeddedText(918652494, 320194585, 269941208) & LblDesde.Text.Trim.Substring(3, 2) & ResourceTextReader4.ReadEmbeddedText(1646366109, 320194587, 269941208) & LblDesde.Text.Trim.Substring(0, 2) & ResourceTextReader4.ReadEmbeddedText(1388501148, 320194775, 269941222) & LblHasta.Text.Trim.Substring(6, 4) & ResourceTextReader4.ReadEmbeddedText(791598878, 320194777, 269941208) & LblHasta.Text.Trim.Substring(3, 2) & ResourceTextReader4.ReadEmbeddedText(1482197646, 320194779, 269941208) & LblHasta.Text.Trim.Substring(0, 2) & ResourceTextReader4.ReadEmbeddedText(835864201, 320194735, 269941230),
                      ResourceTextReader4.ReadEmbeddedText(323381085, 320194735, 269941210),
                      ini_Ad.NombreDelSistemaChecador),
                      ResourceTextReader4.ReadEmbeddedText(202312372, 320194735, 269941210),
                      ResourceTextReader4.ReadEmbeddedText(1531630721, 320194735, 269941210),
                      ResourceTextReader4.ReadEmbeddedText(1321329216, 320194735, 269941210),
                      ini_Ad.NombreDelSistemaChecador,
                      ini_Ad.BaseDatosInstanciaTalviVan,
                      True)
                    ' Deletions are sent only when the extraction returned rows; an empty result
                    ' skips both sending and the count reload.
                    If ds.Tables(0).Rows.Count > 0 Then
                        Dim lResultado As New IncidenceCountResult()
                        EnviarEliminacionIncidencias(ds)
                        lResultado.Value = 0
                        ' LoadCountAsync runs on the thread pool, and Wait makes the handler block
                        ' until that task finishes.
                        Task.Run(New Func(Of Task)(AddressOf lResultado.LoadCountAsync)).Wait()
                    End If
                End If
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, lConsulta)
            End Try
            If gl_Ad.PerteneceAContpaq = True Then
                ' After the command runs, current payroll incidences are reloaded. The count uses
                ' every row of the view's underlying table, ignoring any view filter.
                ObtenerIncidenciasDeNominasActuales()
                _incidentCount = _payrollIncidencesView.Table.Rows.Count
            End If
            ' The grid is rebuilt for every outcome, including after a caught exception.
            CrearEstructuraDeInterfaz("TraerInformacion")
            ' Row 0 is addressed only when the grid has rows, so the indexer cannot fail on an
            ' empty grid.
            If dgvInterfaz.RowCount > 0 Then
                dgvInterfaz.Focus()
                dgvInterfaz.CurrentCell = dgvInterfaz.Item(ResourceTextReader4.ReadEmbeddedText(1840153869, 320194703, 269941206), 0)
                dgvInterfaz.Select()
            End If
            Me.Cursor = Cursors.Default
            EnfocarEnPrimerLinea()
            If gl_Ad.PerteneceAContpaq = True Then
                ' The three mismatch counters are shown together and then zeroed, so a later
                ' recalculation does not report stale totals.
                If _unconfirmedPayrollRows > 0 Then
                    Mensaje_Advertencia_IncidenciasNominas_Detectadas(_incidentCount,
                                                                      _unconfirmedPayrollRows,
                                                                      _calculatedMismatches,
                                                                      _manualMismatches)
                    _unconfirmedPayrollRows = 0
                    _calculatedMismatches = 0
                    _manualMismatches = 0
                End If
                If _payrollDaysDeleted > 0 Then
                    Mensaje_Advertencia_IncidenciasNomias_Eliminadas(_payrollDaysDeleted)
                End If
                ' This counter is reset on every Contpaq run, whether or not the deletion warning
                ' was shown.
                _payrollDaysDeleted = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles the send button by showing the wait cursor and resetting the columns. It then awaits
    ''' SincronizarIncidenciasAsync. The DoEvents calls let the cursor change paint before and after
    ''' the awaited work.
    ''' </summary>
    Private Async Sub OnReloadClick(sender As Object, e As EventArgs) Handles tsbEnviarExt.Click
        Me.Cursor = Cursors.WaitCursor
        My.Application.DoEvents()
        InitializeColumns()
        Await SincronizarIncidenciasAsync()
        Me.Cursor = Cursors.Default
        My.Application.DoEvents()
    End Sub

#End Region

    ''' <summary>
    ''' Runs ObtenerIncidenciasInterfazAsync on the thread pool. Because the delegate returns a
    ''' task, Task.Run unwraps it, and awaiting this waits for the inner operation to complete. Its
    ''' Object result is discarded.
    ''' </summary>
    Private Async Function FetchInterfazAsync() As Task
        Await Task.Run(New Func(Of Task(Of Object))(AddressOf FunNorrivo_IncidenciasAPI.ObtenerIncidenciasInterfazAsync))
    End Function

End Class
End Namespace
