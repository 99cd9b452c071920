' For one employee row of the interface grid, walks every day shown in the grid's date columns,
' compares that day's incidences across three sources, and writes the result back into the data
' rows and the day's cell. On each day the cell is reset. When gl_Ad.PerteneceAContpaq is set,
' interface rows from _incidenceData.Tables(3) are compared with the rows of
' _talviVanHistoricIncidencesView and _payrollIncidencesView, giving codes 0 for none, 1 for all
' matched and 2 for a mismatch. Those codes decide whether payroll incidences are removed, whether
' idSistemaAjeno is blanked and how Tipo is raised, while form-level counters keep running totals.
' Later passes mark rows missing from the interface, check rows against the LPC query when
' PerteneceANorrivo is 1, and then paint the cell's text and colour.
Imports TalviVan.modVariables
Imports TalviVan.modFunciones

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form

    ''' <summary>
    ''' pFila is the grid row index. The two DataViews and Tables(3) must already be loaded. The
    ''' form counters (_payrollDaysDeleted, _unconfirmedPayrollRows, _calculatedMismatches,
    ''' _manualMismatches, _examinedPairCount) are only incremented here, never reset.
    ''' </summary>
    Public Sub DesplegarIncidenciasGeneradasDelPeriodoPorEmp(pFila As Integer)

        ' Date column names have the form "DDD" + NewLine + "dd-MMM-yyyy". InStr gives the 1-based
        ' position p of the carriage return, and Substring(p + 1) starts just after the line feed.
        ' For example, with "LUN" first, InStr returns 4 and Substring(5) leaves only the date
        ' text.
        Dim f As Date = CDate(Me.dgvInterfaz.Columns(Me._firstColumnIndex).Name.Substring(InStr(Me.dgvInterfaz.Columns(Me._firstColumnIndex).Name, Environment.NewLine) + 1))
        ' The last grid column is taken as the end of the period, so the date columns must run
        ' through to the end of the grid.
        Dim fHasta As Date = CDate(Me.dgvInterfaz.Columns(Me.dgvInterfaz.Columns.Count - 1).Name.Substring(InStr(Me.dgvInterfaz.Columns(Me.dgvInterfaz.Columns.Count - 1).Name, Environment.NewLine) + 1))

        ' The range is inclusive: fHasta itself is processed, because f advances one day at the
        ' bottom of the loop.
        Do While f <= fHasta

            ' The key rebuilds the column name from f, so it must match the header format parsed
            ' above. The colour, font and text are reset first because the final loop appends to
            ' the cell's Value.
            Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy"), pFila).Style.ForeColor = Color.Black
            Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy"), pFila).Style.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
            Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy"), pFila).Value = ""

            If gl_Ad.PerteneceAContpaq Then


                Dim IdDeEmpleadoContpaq As String = Nothing
                Dim IdDeEmpleadoSelec As String = Nothing
                Dim IdDeInciSelec As String = Nothing
                Dim ImportDeIncContpaq As Double = 0
                Dim ImportDeTipoDeIncSelec As Double = 0
                Dim DeTipoDeIncSelec As Double = 0
                Dim Contador As Integer = 0
                Dim dsHayIncidenciasNomina As New DataSet
                Dim dsHayIncidenciasTalviVan As New DataSet
                Dim dsHay_Cct_IdEmpleado As New DataSet
                Dim ResultadoIncidenciasEnNomina As Integer = 0
                Dim ResultadoIncidenciasEnTcLpc As Integer = 0
                ' This defaults to 2, not 0, so any path that skips the cross-check below counts
                ' as "not matched" when deletion is decided.
                Dim ResultadoContpaqVsTempo As Integer = 2
                ' The grid holds the TalviVan employee id. Filters in this branch need the
                ' payroll id returned here.
                Dim Iddeemp As Integer = modFunciones.ObtenerIdEmpleadoNominas(Me.dgvInterfaz.Item("IdEmpleado", pFila).Value)

                ' Select returns matching DataRows, and Merge copies them into a fresh DataSet.
                ' The check on Tables.Count further down covers the case where no table results
                ' from this.
                dsHay_Cct_IdEmpleado.Merge(Me._incidenceData.Tables(3).Select("IdEmpleado = " & Iddeemp & " AND Fecha = #" & Format(f, "yyyy/MM/dd") & "#"))
                ' The date literal uses #yyyy/MM/dd#, so the view's Fecha column is compared as a
                ' date on the day alone.
                Me._talviVanHistoricIncidencesView.RowFilter = "IdEmpleado = " & Iddeemp & " AND Fecha = #" & Format(f, "yyyy/MM/dd") & "#"
                dsHayIncidenciasNomina.Tables.Add(Me._talviVanHistoricIncidencesView.ToTable)

                Me._payrollIncidencesView.RowFilter = "IdEmpleado = " & Iddeemp & " AND Fecha = #" & Format(f, "yyyy/MM/dd") & "#"
                dsHayIncidenciasTalviVan.Tables.Add(Me._payrollIncidencesView.ToTable)

                ' _talviVanIncidenceCount counts the TalviVan history rows (kept in dsHayIncidenciasNomina),
                ' _payrollIncidenceCount the payroll rows (kept in dsHayIncidenciasTalviVan) and
                ' _interfaceIncidenceCount the interface rows, all for this employee and day.
                Me._talviVanIncidenceCount = dsHayIncidenciasNomina.Tables(0).Rows.Count
                Me._payrollIncidenceCount = dsHayIncidenciasTalviVan.Tables(0).Rows.Count

                If dsHay_Cct_IdEmpleado.Tables.Count = 0 Then
                    Me._interfaceIncidenceCount = 0
                Else
                    If dsHay_Cct_IdEmpleado.Tables(0).Rows.Count >= 0 Then
                        Me._interfaceIncidenceCount = dsHay_Cct_IdEmpleado.Tables(0).Rows.Count
                    End If
                End If

                ' The whole comparison runs only when the interface has at least one row for this
                ' employee and day. Otherwise all three result codes keep their defaults and
                ' nothing in this block changes.
                If (Me._interfaceIncidenceCount <> 0 Or Me._interfaceIncidenceCount <> 0) And Me._interfaceIncidenceCount > 0 Then
                    If Me._talviVanIncidenceCount = 0 Then
                        ResultadoIncidenciasEnNomina = 0
                    Else
                        ' A count mismatch is reported as 2 without comparing rows. Only equal
                        ' counts go on to the pairwise check.
                        If Me._talviVanIncidenceCount <> Me._interfaceIncidenceCount Then
                            ResultadoIncidenciasEnNomina = 2
                        Else
                            ' Every interface row is compared with every history row, matching on
                            ' trimmed idSistemaAjeno and Importe, and Contador counts matching
                            ' pairs rather than rows. For example, with two identical rows on each
                            ' side the count is 4, which differs from 2, so the result is 2.
                            For Each r1 As DataRow In dsHay_Cct_IdEmpleado.Tables(0).Rows
                                IdDeEmpleadoContpaq = Trim(r1.Item("idSistemaAjeno"))
                                ImportDeIncContpaq = r1.Item("Importe")
                                For Each r As DataRow In dsHayIncidenciasNomina.Tables(0).Rows
                                    IdDeEmpleadoSelec = Trim(r.Item("idSistemaAjeno"))
                                    ImportDeTipoDeIncSelec = r.Item("Importe")
                                    If IdDeEmpleadoContpaq = IdDeEmpleadoSelec And ImportDeIncContpaq = ImportDeTipoDeIncSelec Then
                                        Contador += 1
                                    End If
                                Next
                            Next
                            If Contador = Me._talviVanIncidenceCount Then
                                ResultadoIncidenciasEnNomina = 1 'Lo encontró
                            Else
                                ResultadoIncidenciasEnNomina = 2 'No lo encontró
                            End If
                        End If

                        ' The shared scratch variables and Contador are cleared so the payroll
                        ' comparison below starts from zero.
                        IdDeEmpleadoContpaq = Nothing
                        IdDeEmpleadoSelec = Nothing
                        ImportDeIncContpaq = 0
                        ImportDeTipoDeIncSelec = 0
                        Contador = 0
                    End If

                    If Me._payrollIncidenceCount = 0 Then
                        ResultadoIncidenciasEnTcLpc = 0
                    Else
                        If Me._payrollIncidenceCount <> Me._interfaceIncidenceCount Then
                            ResultadoIncidenciasEnTcLpc = 2
                        Else
                            ' This is the same pairwise count as above, but against the payroll
                            ' view's rows. Its result code feeds both the deletion decision and
                            ' the Tipo changes further down.
                            For Each r1 As DataRow In dsHay_Cct_IdEmpleado.Tables(0).Rows
                                IdDeEmpleadoContpaq = Trim(r1.Item("idSistemaAjeno"))
                                ImportDeIncContpaq = r1.Item("Importe")
                                For Each r As DataRow In dsHayIncidenciasTalviVan.Tables(0).Rows
                                    IdDeInciSelec = Trim(r.Item("idSistemaAjeno"))
                                    DeTipoDeIncSelec = Trim(r.Item("Importe"))
                                    If IdDeEmpleadoContpaq = IdDeInciSelec And ImportDeIncContpaq = DeTipoDeIncSelec Then
                                        Contador += 1
                                    End If
                                Next
                            Next
                            If Contador = Me._payrollIncidenceCount Then
                                ResultadoIncidenciasEnTcLpc = 1 'Lo encontró
                            Else
                                ResultadoIncidenciasEnTcLpc = 2 'No lo encontró
                            End If
                        End If

                        IdDeEmpleadoContpaq = Nothing
                        IdDeInciSelec = Nothing
                        ImportDeIncContpaq = 0
                        DeTipoDeIncSelec = 0
                        Contador = 0
                    End If

                    ' When TalviVan has no rows for the day, _dayConfirmed is set to 1 below,
                    ' which keeps the interface rows' idSistemaAjeno intact.
                    If ResultadoIncidenciasEnTcLpc <> 0 Then
                        ' A payroll match with no history rows leaves the day unconfirmed.
                        If ResultadoIncidenciasEnNomina = 0 Then
                            Me._dayConfirmed = 0
                        Else
                            If Me._payrollIncidenceCount <> Me._talviVanIncidenceCount Then
                                ResultadoContpaqVsTempo = 2
                            Else
                                ' The history and payroll rows are cross-compared only when both
                                ' earlier comparisons returned 2. If both returned 1, this branch
                                ' is skipped, ResultadoContpaqVsTempo stays 2 and the day is not
                                ' confirmed.
                                If ResultadoIncidenciasEnNomina = 2 And ResultadoIncidenciasEnTcLpc = 2 Then
                                    For Each r As DataRow In dsHayIncidenciasTalviVan.Tables(0).Rows
                                        IdDeInciSelec = Trim(r.Item("idSistemaAjeno"))
                                        DeTipoDeIncSelec = r.Item("Importe")
                                        ' Pairs of payroll and history rows are matched on
                                        ' idSistemaAjeno and Importe. The pair count must equal
                                        ' the history row count for the result to be 1.
                                        For Each r1 As DataRow In dsHayIncidenciasNomina.Tables(0).Rows
                                            IdDeEmpleadoSelec = Trim(r1.Item("idSistemaAjeno"))
                                            ImportDeTipoDeIncSelec = r1.Item("Importe")
                                            If IdDeInciSelec = IdDeEmpleadoSelec And DeTipoDeIncSelec = ImportDeTipoDeIncSelec Then
                                                Contador += 1
                                            End If
                                        Next
                                    Next
                                    If Contador = Me._talviVanIncidenceCount Then
                                        ResultadoContpaqVsTempo = 1 'Lo encontró
                                    Else
                                        ResultadoContpaqVsTempo = 2 'No lo encontró
                                    End If
                                Else
                                    Me._dayConfirmed = 0
                                End If
                            End If
                            ' Payroll incidences for the day are deleted only when TalviVan
                            ' and payroll fully matched with equal counts. _payrollDaysDeleted counts the
                            ' days deleted.
                            If ResultadoContpaqVsTempo = 1 And Me._payrollIncidenceCount = Me._talviVanIncidenceCount Then
                                ' Format followed by CDate drops any time part from f, so the call
                                ' receives the day alone together with the payroll employee id.
                                EliminarIncidenciasDeNominas(Iddeemp, CDate(Format(f, "yyyy/MM/dd")))
                                Me._payrollDaysDeleted += 1
                                Me._dayConfirmed = 1
                            Else
                                Me._dayConfirmed = 0
                            End If

                            ' The scratch values are reset here as well, so Contador starts at
                            ' zero again for the next day.
                            IdDeInciSelec = Nothing
                            IdDeEmpleadoSelec = Nothing
                            DeTipoDeIncSelec = 0
                            ImportDeTipoDeIncSelec = 0
                            Contador = 0
                        End If
                    Else
                        Me._dayConfirmed = 1
                    End If

                    ' When the day was not confirmed (_dayConfirmed <> 1), idSistemaAjeno is blanked
                    ' on its DatosNomina rows and _unconfirmedPayrollRows counts them.
                    For Each r2 As DataRow In Me._incidenceData.Tables(3).Rows
                        ' Fecha is compared with a yyyy/MM/dd string through late-bound
                        ' comparison, and idEmpleado with the payroll id Iddeemp rather than the
                        ' grid id.
                        If r2.Item("idEmpleado") = Iddeemp And r2.Item("Fecha") = Format(f, "yyyy/MM/dd") And r2.Item("TipoRegistro") = "DatosNomina" Then
                            If Me._dayConfirmed <> 1 Then
                                r2.Item("idSistemaAjeno") = ""
                                Me._unconfirmedPayrollRows += 1
                            End If
                            ' The Tipo changes depend on the result codes. If payroll mismatched
                            ' and no cross-match was found, 0 becomes 2 and 1 becomes 3. If
                            ' payroll fully matched, 0 becomes 4 and 1 becomes 5. If payroll
                            ' mismatched but the cross-match succeeded, Tipo is left as it is.
                            If (ResultadoIncidenciasEnTcLpc = 2 And ResultadoContpaqVsTempo <> 1) Then
                                Select Case r2.Item("Tipo")
                                    Case 0
                                        r2.Item("Tipo") = 2
                                        ' The message is appended to any text already in the
                                        ' column, so a row processed more than once collects
                                        ' repeated messages.
                                        r2.Item("Errores & Warnings") += "Incidencia capturada en TC=SI, en LPC=2 y en la nómina= NO"
                                        Me._calculatedMismatches += 1
                                    Case 1
                                        r2.Item("Tipo") = 3
                                        r2.Item("Errores & Warnings") += "Incidencia capturada en TC=SI, en LPC=1 y en la nómina= NO"
                                        Me._manualMismatches += 1
                                End Select

                            ElseIf ResultadoIncidenciasEnTcLpc = 1 Then
                                Select Case r2.Item("Tipo")
                                    Case 0
                                        r2.Item("Tipo") = 4
                                        r2.Item("Errores & Warnings") += "Incidencia capturada en TC=SI, en LPC=1 y en la nómina= NO"
                                        Me._calculatedMismatches += 1
                                    Case 1
                                        r2.Item("Tipo") = 5
                                        r2.Item("Errores & Warnings") += "Incidencia capturada en TC=SI, en LPC=1 y en la nómina= NO"
                                        Me._manualMismatches += 1
                                End Select
                            End If


                        End If
                    Next
                End If
            End If

            ' The flag is reset for each day. It records whether an earlier row of this employee
            ' and day has already been validated.
            Me._validatedRowFound = False
            ' This pass runs only when the period is not deleted before adding and
            ' PerteneceANorrivo is 0. It uses the grid's IdEmpleado, not the payroll id Iddeemp.
            If Me._deletePeriodBeforeAdding = False And gl_Ad.PerteneceANorrivo = 0 Then 'Dias que no Existen en la Interfaz
                For Each r2 As DataRow In Me._incidenceData.Tables(3).Rows
                    If r2.Item("idEmpleado") = Me.dgvInterfaz.Item("IdEmpleado", pFila).Value And r2.Item("TipoRegistro") = "DatosNomina" And r2.Item("Fecha") = Format(f, "yyyy/MM/dd") Then
                        ' The rule depends on row order. Unvalidated rows are marked "NO EXISTE"
                        ' only after a validated row has been seen, so unvalidated rows that come
                        ' earlier in Tables(3) are left as they are.
                        If r2.Item("ValidarYVerIncidencia") = 1 Then
                            Me._validatedRowFound = True
                        ElseIf r2.Item("ValidarYVerIncidencia") = 0 And Me._validatedRowFound = True Then
                            r2.Item("idSistemaAjeno") = "NO EXISTE"
                            r2.Item("Errores & Warnings") += "No existe en la Interfaz"
                        End If
                    Else
                        ' This runs only when TalviVan had no rows for the day. Tipo 3 and 5
                        ' go back to 1 and the row is marked as missing from the interface.
                        If Me._payrollIncidenceCount = 0 And r2.Item("Empleado") = Me.dgvInterfaz.Item("IdEmpleado", pFila).Value And r2.Item("TipoRegistro") = "DatosNomina" And r2.Item("Fecha") = Format(f, "yyyy/MM/dd") Then
                            If r2.Item("Tipo") = 3 Or r2.Item("Tipo") = 5 Then 'Solo son estos tipos 3 y 5
                                r2.Item("Tipo") = 1
                                r2.Item("idSistemaAjeno") = "NO EXISTE"
                                r2.Item("Errores & Warnings") += "No existe en la Interfaz"
                                Me._validatedRowFound = True
                            End If
                        End If
                    End If
                Next
            End If


            If modVariables.gl_Ad.PerteneceANorrivo = 1 Then
                ' This loop covers every grid row, not only pFila, and runs again for each day f.
                ' _dataSetSecondary is replaced by the query for each row.
                For Each r As DataGridViewRow In Me.dgvInterfaz.Rows
                    ' The label texts are sliced as dd/MM/yyyy and reassembled as yyyyMMdd, taking
                    ' characters 6-9, then 3-4, then 0-1. The employee id is placed in the "dia"
                    ' filter, and the two dates in MES and Leg, as the query is built.
                    Dim sql As String = modLMDs.SELECT_Extraccion("clase,Nombre as Concepto,Punitorio as 'Entrada Extra',TDESC as ImportePres, ID_Ubicacion", "dia=" & Me.dgvInterfaz.Item("IdEmpleado", r.Index).Value & "  AND MES=" & Me.LblDesde.Text.Trim.Substring(6, 4) & Me.LblDesde.Text.Trim.Substring(3, 2) & Me.LblDesde.Text.Trim.Substring(0, 2) & " and Leg=" & Me.LblHasta.Text.Trim.Substring(6, 4) & Me.LblHasta.Text.Trim.Substring(3, 2) & Me.LblHasta.Text.Trim.Substring(0, 2), "LPC", modVariables.ini_Ad.NombreDelSistemaChecador)
                    Me._dataSetSecondary = modLMDs.Obtener_dsDeSQL(sql, "LPC", "ID_Empleado", "", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
                    If Me._dataSetSecondary.Tables(0).Rows.Count > 0 Then
                        For Each r2 As DataRow In Me._dataSetSecondary.Tables(0).Rows
                            For Each r1 As DataRow In Me._incidenceData.Tables(3).Rows
                                ' gh is the LPC row's day, taken from the first ten characters of
                                ' its fecha text. gv is computed but not used in the comparisons
                                ' below.
                                Dim gh As String = Format(CDate(r2.Item("fecha").ToString.Substring(0, 10)), "yyyy/MM/dd")
                                Dim gv As String = Format(f, "yyyy/MM/dd")
                                Dim gf As String = Format(r1.Item("Fecha"), "yyyy/MM/dd")

                                ' The -Z codes are validated before the match check below, so that
                                ' check's ValidarYVerIncidencia <> 1 condition then skips them.
                                If r1.Item("idSistemaAjeno").ToString.Trim = "-Z1" Or r1.Item("idSistemaAjeno").ToString.Trim = "-Z2" Or r1.Item("idSistemaAjeno").ToString.Trim = "-Z3" Or r1.Item("idSistemaAjeno").ToString.Trim = "-Z4" Or r1.Item("idSistemaAjeno").ToString.Trim = "-Z5" Or r1.Item("idSistemaAjeno").ToString.Trim = "-Z6" Or r1.Item("idSistemaAjeno").ToString.Trim = "-Z7" Then
                                    r1.Item("ValidarYVerIncidencia") = 1 'Las Z's no existen en la Inteface del LPC, por eso se autovalida, PERO existe en TC
                                End If

                                ' Matching uses the Empleado column, the same day and DatosNomina
                                ' rows that are not yet validated. A row validated here is skipped
                                ' in later passes of this loop.
                                If r1.Item("Empleado") = r2.Item("ID_Empleado") And gh = gf And r1.Item("TipoRegistro") = "DatosNomina" And r1.Item("ValidarYVerIncidencia") <> 1 Then
                                    Dim PasoCalculoMins As Double = 0
                                    ' Concepto is split on spaces. The first word decides the
                                    ' branch, and the second word is a number of hours converted
                                    ' to minutes.
                                    Dim losConceptos() As String = r2.Item("Concepto").Split(" ")
                                    If losConceptos(0) = "LLEGADA" Then
                                        ' For "LLEGADA 0.25" the minutes are Round(-0.25 * 60) =
                                        ' -15, which must equal Importe * 100, so an Importe of
                                        ' -0.15 matches.
                                        PasoCalculoMins = Math.Round(Convert.ToDouble("-" + losConceptos(1)) * 60)
                                        If r2.Item("Entrada Extra") = r1.Item("idSistemaAjeno") And PasoCalculoMins = Convert.ToDouble(r1.Item("Importe") * 100) Then
                                            r1.Item("ValidarYVerIncidencia") = 1
                                        Else
                                            r1.Item("idSistemaAjeno") = "NO EXISTE"
                                            r1.Item("Tipo") = 4
                                            r1.Item("Errores & Warnings") += "No existe en LPC =LLEGADAS O TARDANZA"
                                        End If
                                    Else
                                        ' When the second word is zero, PasoCalculoMins stays 0,
                                        ' and the comparison below then adds a single "0" digit.
                                        If CDbl(losConceptos(1)) <> 0 Then
                                            PasoCalculoMins = Math.Round(Convert.ToDouble("+" + losConceptos(1)) * 60)
                                        End If

                                        ' The two parts are joined as text and then compared with
                                        ' importe as a number. Minutes with one digit get a
                                        ' leading "0". For example, "1 0.1" gives 6 minutes, the
                                        ' text "106", which matches an importe of 106, and "2 0.5"
                                        ' gives "230".
                                        If r2.Item("Entrada Extra") = r1.Item("idSistemaAjeno") And Convert.ToDouble(losConceptos(0)) & IIf(PasoCalculoMins.ToString.Length = 1, "0" & PasoCalculoMins, PasoCalculoMins) = Convert.ToDouble(r1.Item("importe")) Then
                                            r1.Item("ValidarYVerIncidencia") = 1
                                        Else
                                            r1.Item("idSistemaAjeno") = "NO EXISTE"
                                            r1.Item("Tipo") = 4
                                            r1.Item("Errores & Warnings") += "No existe en LPC =CANTIDAD O CONCEPTO"
                                        End If
                                    End If
                                End If

                                ' _examinedPairCount counts every row pair examined, matched or not.
                                Me._examinedPairCount += 1
                            Next
                        Next
                    End If
                Next
            End If

            ' The condition accepts any row for this employee and day that is either DatosNomina
            ' or has a Tipo from 2 to 5, whatever its TipoRegistro.
            For Each r2 As DataRow In Me._incidenceData.Tables(3).Rows
                If r2.Item("idEmpleado") = Me.dgvInterfaz.Item("IdEmpleado", pFila).Value And (r2.Item("TipoRegistro") = "DatosNomina" Or r2.Item("Tipo") = 2 Or r2.Item("Tipo") = 4 Or r2.Item("Tipo") = 3 Or r2.Item("Tipo") = 5) And r2.Item("Fecha") = Format(f, "yyyy/MM/dd") Then 'Dias que si existen
                    ' Messages from several rows are joined with CrLf, and the first message goes
                    ' in without a leading line break.
                    If Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy"), pFila).Value.ToString.Length > 0 Then
                        Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy"), pFila).Value += vbCrLf & r2.Item("Errores & Warnings")
                    Else
                        Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy"), pFila).Value += r2.Item("Errores & Warnings")
                    End If
                    ' Tipo 2 and 3 are shown in orange and Tipo 4 and 5 in a darker orange. The
                    ' check below for DayOfWeek 0, which is Sunday, turns the text green and
                    ' overrides both.
                    If r2.Item("Tipo") = 2 Or r2.Item("Tipo") = 3 Then
                        Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy").ToString, pFila).Style.ForeColor = Color.Orange
                    ElseIf r2.Item("Tipo") = 4 Or r2.Item("Tipo") = 5 Then
                        Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy").ToString, pFila).Style.ForeColor = Color.FromArgb(240, 117, 9)
                    End If
                    If f.DayOfWeek = 0 Then
                        Me.dgvInterfaz.Item(Format(f, "ddd").ToUpper + Environment.NewLine + Format(f, "dd-MMM-yyyy").ToString, pFila).Style.ForeColor = Color.Green
                    End If
                End If
            Next

            ' Moves to the next day. The per-day flags and the cell are set again at the top of
            ' the loop.
            f = DateAdd(DateInterval.Day, 1, f)
        Loop

    End Sub

End Class
End Namespace
