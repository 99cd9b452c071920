' For each row of dgvInterfaz, walks the dates named by its columns and sorts each day cell's
' comma-separated entries into four in-memory tables: days marked only "X", two groups of codes
' matched against resource-read text lists, and entries found by a second day scan. Entries of the
' first two groups are then paired one to one, in the order they were collected, with the "X"
' days. Each pair calls InsertarIncidenciaGenerada on the "X" date, appends a text line to
' _logDetail and sets Status to "Sel" on the matching row of dgvIncidenciasSegunEventos.
' Second-group entries still left are then placed on the dates found by the second scan. Whatever
' stays unpaired is appended to _extraNote. The tables are cleared and reused for every grid row,
' and DesplegarIncidenciasGeneradasDelPeriodoPorEmp runs twice per row.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form

    ''' <summary>
    ''' Only the shown form state is used: dgvInterfaz must hold one column per date from
    ''' _firstColumnIndex to its last column, with the same name pattern that the per-day cell
    ''' lookups build below.
    ''' </summary>
    Public Sub ReacomodarIncidenciasPorDiasDeDesfase()

        ' Declaración de variables
        Dim dtiI, dtiF As Date
        Dim DtbDatosFiltrados As New DataTable
        Dim RowAuxiliar As DataRow
        Dim DtbNacionalesFiltros As New DataTable
        Dim RowNacionalesFiltros As DataRow
        ' Dates whose cell is exactly "X"; it becomes Tables(0) and only needs a date.
        Dim DtbEventosFiltros As New DataTable
        Dim RowEventosFiltros As DataRow
        Dim DtsFiltrosIncidencias As New DataSet

        DtbDatosFiltrados.TableName = "dtbDatosFiltrados"
        DtbNacionalesFiltros.TableName = "dtbHorariosNacionalesFiltros"
        DtbEventosFiltros.TableName = "dtbEventosFiltros"

        Dim DtbEventosEnNacionales As New DataTable
        DtbEventosEnNacionales.TableName = "dtbEventosEnNacionales"

        ' Columnas dtbDatosFiltrados
        With DtbDatosFiltrados
            .Columns.Clear()
            .Columns.Add(New DataColumn("Fecha", GetType(Date)))
            .Columns.Add(New DataColumn("Desc", GetType(String)))
        End With

        ' Columnas dtbHorariosNacionalesFiltros
        With DtbNacionalesFiltros
            .Columns.Clear()
            .Columns.Add(New DataColumn("Fecha", GetType(Date)))
            .Columns.Add(New DataColumn("Desc", GetType(String)))
        End With

        ' Columnas dtbEventosFiltros
        With DtbEventosFiltros
            .Columns.Clear()
            .Columns.Add(New DataColumn("Fecha", GetType(Date)))
        End With

        ' Columnas dtbEventosEnNacionales
        With DtbEventosEnNacionales
            .Columns.Clear()
            .Columns.Add(New DataColumn("Fecha", GetType(Date)))
            .Columns.Add(New DataColumn("Desc", GetType(String)))
        End With

        ' Insertar las tablas en el DataSet
        With DtsFiltrosIncidencias
            ' From here on, every table is reached by its position in the DataSet, not by name, so
            ' this add order fixes the meaning of indexes 0 to 3.
            .Tables.Add(DtbEventosFiltros)
            .Tables.Add(DtbDatosFiltrados)
            .Tables.Add(DtbNacionalesFiltros)
            .Tables.Add(DtbEventosEnNacionales)
        End With

        ' Evento
        Dim EvtTipo As Integer
        ' Identificador
        Dim EvtIden As Integer
        ' Filtros
        Dim CadenaTexto() As String
        ' Day cursor for both day scans; it is reset to dtiI after each scan and at the end of
        ' each grid row.
        Dim dtInicio As Date
        ' Incidencias encontradas en días nacionales
        Dim NumEventosNacionales As Integer
        Dim NumEspeciales As Integer
        Dim RowEventosEnNacionales As DataRow

        ' Recorrer el periodo de fechas del filtro de interface
        dtiI = CDate(dgvInterfaz.Columns(_firstColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(_firstColumnIndex).Name, Environment.NewLine) + 1))
        ' The date is the column name text after the first newline. InStr gives a 1-based position
        ' and Substring a 0-based index, so adding 1 skips both CR and LF: for a name of three
        ' letters, then CRLF, then the date text, InStr returns 4 and Substring(5) starts at the
        ' date text.
        dtiF = CDate(dgvInterfaz.Columns(dgvInterfaz.Columns.Count - 1).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.Columns.Count - 1).Name, Environment.NewLine) + 1))
        dtInicio = dtiI
        ' Each grid row is handled on its own: the tables are emptied, every pairing runs, and the
        ' date cursor is reset before the next row.
        For Rw As Integer = 0 To dgvInterfaz.RowCount - 1

            ' Vacear el dataset 
            DtsFiltrosIncidencias.Clear()

            ' Tomar los valores evento, identificador, incidencia
            EvtTipo = CInt(dgvInterfaz.Rows(Rw).Cells(EncodedTextResourceReader.ReadEncodedText(1843772792, 715022728, 1440139457)).Value.ToString)
            ' This cell's text is kept in _stringValue12 only for the _logDetail and _extraNote
            ' lines. InsertarIncidenciaGenerada is passed EvtIden instead.
            _stringValue12 = dgvInterfaz.Rows(Rw).Cells(EncodedTextResourceReader.ReadEncodedText(1898489194, 715022748, 1440139467)).Value.ToString
            EvtIden = CInt(dgvInterfaz.Rows(Rw).Cells(EncodedTextResourceReader.ReadEncodedText(800141329, 715022842, 1440139493)).Value.ToString)

            ' The range includes both ends, so the last column's date is scanned too.
            Do While dtInicio <= dtiF

                ' Obtener los valores del filtro
                CadenaTexto = dgvInterfaz.Rows(Rw).Cells(Format(dtInicio, "ddd").ToUpper & Environment.NewLine & Format(dtInicio, "ddMMyy")).Value.ToString.Split(CChar(","))

                ' Buscar las incidencias en evento
                If CadenaTexto.Length = 1 And CadenaTexto(0) = "X" Then

                    RowEventosFiltros = DtsFiltrosIncidencias.Tables(0).NewRow
                    RowEventosFiltros("Fecha") = dtInicio
                    DtsFiltrosIncidencias.Tables(0).Rows.Add(RowEventosFiltros)

                End If

                ' Buscar la información de incidencias en Fiscales
                If CadenaTexto.Length > 1 Then
                    For I = 0 To CadenaTexto.Length - 1

                        ' Entries equal to the first one after trimming are skipped, so index 0
                        ' itself is never recorded and a repeat of it is not either.
                        If Trim(CadenaTexto(0)) <> Trim(CadenaTexto(I)) Then

                            If (InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(2094542745, 715030062, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(1160586942, 715030058, 1440139459), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(865420063, 715030068, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(1543321219, 715030078, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(129759120, 715030072, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(11245231, 715030018, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(1636730628, 715030028, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(446297604, 715030038, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(1367117240, 715030032, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(1067740675, 715030042, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(0)), EncodedTextResourceReader.ReadEncodedText(541384671, 715030116, 1440139457), CompareMethod.Text)) <> 0 And
                               (InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1013437871, 715030126, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(232599142, 715030122, 1440139459), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1333544342, 715030132, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(631526570, 715030142, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(921118978, 715030136, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(319314393, 715030082, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(992467148, 715030092, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(393127551, 715030102, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(734737389, 715030096, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1513518732, 715030106, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1523009446, 715030180, 1440139457), CompareMethod.Text)) <> 0 Then

                                Exit For

                            End If

                            ' With no "<> 0", the Or of InStr positions is used directly as the
                            ' condition, and any nonzero result is True. An entry matching this
                            ' list goes to Tables(1), and the ElseIf is not checked for it.
                            If (InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1272502106, 715030188, 1440139471), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1722253684, 715030198, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1777035124, 715030194, 1440139459), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1497807420, 715030204, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(770267366, 715030148, 1440139471), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1576930191, 715030156, 1440139471), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(505443270, 715030164, 1440139471), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(680912922, 715030174, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(491752183, 715030246, 1440139471), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(49478328, 715030240, 1440139457), CompareMethod.Text) Or
                                InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(640615223, 715030250, 1440139457), CompareMethod.Text)) Then

                                ' Desc keeps the untrimmed entry. Later steps trim it before
                                ' parsing and before comparing it with EIACod.
                                RowAuxiliar = DtsFiltrosIncidencias.Tables(1).NewRow
                                RowAuxiliar("Fecha") = dtInicio
                                RowAuxiliar("Desc") = CadenaTexto(I)

                                DtsFiltrosIncidencias.Tables(1).Rows.Add(RowAuxiliar)

                            ElseIf (InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(123811967, 715030230, 1440139457), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1280685251, 715030226, 1440139459), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(139872748, 715030236, 1440139457), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1271230585, 715030310, 1440139457), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(679892161, 715030304, 1440139457), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1979730162, 715030314, 1440139457), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(239087473, 715030324, 1440139457), CompareMethod.Text) Or
                                    InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1855260283, 715030334, 1440139457), CompareMethod.Text)) Then

                                ' Only entries that miss the first list and match this one reach
                                ' Tables(2). An entry matching neither list is dropped.
                                RowNacionalesFiltros = DtsFiltrosIncidencias.Tables(2).NewRow
                                RowNacionalesFiltros("Fecha") = dtInicio
                                RowNacionalesFiltros("Desc") = CadenaTexto(I)

                                DtsFiltrosIncidencias.Tables(2).Rows.Add(RowNacionalesFiltros)

                            End If

                        End If

                    Next

                End If

                ' Moves to the next day; the grid-row loop resets dtInicio to dtiI after this
                ' scan.
                dtInicio = DateAdd(DateInterval.Day, 1, dtInicio)

            Loop

            ' Si hay registros en las incidencias nacinales y las fiscales
            If DtsFiltrosIncidencias.Tables(1).Rows.Count > 0 Then
                ' Pairing needs at least one "X" day. Otherwise the Tables(1) entries stay and are
                ' written to _extraNote at the end of the row.
                If DtsFiltrosIncidencias.Tables(0).Rows.Count > 0 Then

                    For J = 0 To DtsFiltrosIncidencias.Tables(0).Rows.Count - 1

                        For K = 0 To DtsFiltrosIncidencias.Tables(1).Rows.Count - 1

                            ' These rows were added and never accepted, so Delete removes them
                            ' from the collection at once and the count drops. This guard leaves
                            ' the inner loop once no "X" day is left.
                            If DtsFiltrosIncidencias.Tables(0).Rows.Count = 0 Then Exit For

                            ' Formatting to dd/MM/yyyy and parsing back with CDate drops any time
                            ' part, so the later equality test compares whole days. The parse uses
                            ' the current culture.
                            Dim FechaEventosFiltros As Date = CDate(Format(DtsFiltrosIncidencias.Tables(0).Rows(J).Item("Fecha"), "dd/MM/yyyy"))
                            ' Always row 0: the entry used in each pass is deleted at the end of
                            ' it, so the front of Tables(1) is always the oldest unpaired entry.
                            Dim FechaNacionalesFiltros As Date = CDate(Format(DtsFiltrosIncidencias.Tables(1).Rows(0).Item("Fecha"), "dd/MM/yyyy"))
                            Dim FiltroIncidencia() As String = dgvInterfaz.Rows(Rw).Cells(Format(FechaNacionalesFiltros, "ddd").ToUpper & Environment.NewLine & Format(FechaNacionalesFiltros, "ddMMyy")).Value.ToString.Split(CChar(","))
                            Dim MtvAuxiliar As String = DtsFiltrosIncidencias.Tables(1).Rows(0).Item("Desc")
                            ' The description names the original date, and the new record is dated
                            ' on the "X" day.
                            Dim MtvDesAuxiliar As String = "Registrada día " & CStr(FechaNacionalesFiltros) & " Faltó al trabajo"
                            ' Both helpers get the trimmed code. Their results are the fourth and
                            ' fifth arguments of InsertarIncidenciaGenerada.
                            Dim LatAuxiliar As Double = ParseLeadingNumber(Trim(MtvAuxiliar))
                            Dim LngAuxiliar As String = ExtractIncidenciaText(Trim(MtvAuxiliar))

                            ' The date is passed as yyyy-MM-dd text, with "SAC" twice and a final
                            ' 0. EvtIden is the identifier, and the log line below uses
                            ' _stringValue12 instead.
                            InsertarIncidenciaGenerada(EvtTipo, EvtIden, Format(FechaEventosFiltros, "yyyy-MM-dd"), LatAuxiliar, LngAuxiliar, "SAC", "SAC", MtvDesAuxiliar, 0)

                            ' Adds a readable INSERT line to _logDetail with both dates in CStr
                            ' form. It is only text and does not pass through
                            ' InsertarIncidenciaGenerada.
                            _logDetail += "INSERT IncidenciasGeneradas VALUES (" & CStr(EvtTipo) & "," & _stringValue12 & ",'" & CStr(FechaNacionalesFiltros) & "','" & CStr(FechaEventosFiltros) & "'," & "null" & "," & "null" & "," & "null" & "," & "null" & "," & "'" & "'," & "null" & "," & "'" & "'," & "'" & "SAC" & "'" & "," & "'" & "SAC" & "'" & "," & "getdate()," & "NULL" & "," & "NULL" & "," & "NULL" & "," & "NULL" & "," & "0" & ")"

                            For X = 0 To FiltroIncidencia.Length - 1

                                ' Setting a new DataView rebinds the grid to
                                ' _incidenceData.Tables(3) rows whose EvtIden equals EvtTipo, so
                                ' the Z loop reads the rows as filtered now.
                                dgvIncidenciasSegunEventos.DataSource = New DataView(_incidenceData.Tables(3), "EvtIden=" & EvtTipo, "", DataViewRowState.CurrentRows)

                                For Z = 0 To dgvIncidenciasSegunEventos.Rows.Count - 1

                                    ' A row matches when its EIADat falls on the original day and
                                    ' its trimmed EIACod equals the trimmed code. Only the first
                                    ' such row gets "Sel".
                                    If CDate(Format(CDate(dgvIncidenciasSegunEventos.Rows(Z).Cells("EIADat").Value), "dd/MM/yyyy")) = FechaNacionalesFiltros And Trim(CStr(dgvIncidenciasSegunEventos.Rows(Z).Cells("EIACod").Value)) = Trim(MtvAuxiliar) Then

                                        ' Truncar esta registro cuando encuentra la incidencia
                                        dgvIncidenciasSegunEventos.Rows(Z).Cells("Status").Value = "Sel"
                                        Exit For

                                    End If

                                Next

                            Next

                            ' Eliminar los renglones seleccionados de los DataSet
                            DtsFiltrosIncidencias.Tables(0).Rows(J).Delete()
                            ' With the "X" row deleted above, removing the front Tables(1) entry
                            ' makes both count as used, so each "X" day takes at most one entry.
                            DtsFiltrosIncidencias.Tables(1).Rows(0).Delete()

                        Next

                    Next

                End If

            End If

            ' Acomodar las incidencias registradas en evento que se hayan encontrado en la información de incidencias nacionales
            If DtsFiltrosIncidencias.Tables(2).Rows.Count > 0 AndAlso DtsFiltrosIncidencias.Tables(0).Rows.Count > 0 Then

                ' Same one-to-one pairing as above, now between the remaining "X" days and the
                ' Tables(2) entries. It runs after the first pairing, so Tables(1) entries get
                ' first claim on "X" days.
                For X = 0 To DtsFiltrosIncidencias.Tables(0).Rows.Count - 1

                    For Y = 0 To DtsFiltrosIncidencias.Tables(2).Rows.Count - 1

                        ' Stops the inner loop once every "X" day has been used, since deleted
                        ' rows leave the collection at once.
                        If DtsFiltrosIncidencias.Tables(0).Rows.Count = 0 Then Exit For

                        Dim EventosFltFechas As Date = CDate(Format(DtsFiltrosIncidencias.Tables(0).Rows(X).Item("Fecha"), "dd/MM/yyyy"))
                        ' Row 0 again: each pass deletes the Tables(2) entry it used.
                        Dim NoNacionalesFechas As Date = CDate(Format(DtsFiltrosIncidencias.Tables(2).Rows(0).Item("Fecha"), "dd/MM/yyyy"))
                        Dim NoFiscalesFiltro() As String = dgvInterfaz.Rows(Rw).Cells(Format(NoNacionalesFechas, "ddd").ToUpper & Environment.NewLine & Format(NoNacionalesFechas, "ddMMyy")).Value.ToString.Split(CChar(","))
                        Dim NoFiscalesFltMotivo As String = DtsFiltrosIncidencias.Tables(2).Rows(0).Item("Desc")
                        Dim NoFiscalesFltDescrip As String = "Registrada día " & CStr(NoNacionalesFechas) & " Faltó al trabajo"
                        Dim NoFiscalesLatitud As Double = ParseLeadingNumber(Trim(NoFiscalesFltMotivo))
                        Dim NoFiscalesLongitud As String = ExtractIncidenciaText(Trim(NoFiscalesFltMotivo))

                        InsertarIncidenciaGenerada(EvtTipo, EvtIden, Format(EventosFltFechas, "yyyy-MM-dd"), NoFiscalesLatitud, NoFiscalesLongitud, "SAC", "SAC", NoFiscalesFltDescrip, 0)

                        _logDetail += "INSERT IncidenciasGeneradas VALUES (" & CStr(EvtTipo) & "," & _stringValue12 & ",'" & CStr(NoNacionalesFechas) & "','" & CStr(EventosFltFechas) & "'," & "null" & "," & "null" & "," & "null" & "," & "null" & "," & "'" & "'," & "null" & "," & "'" & "'," & "'" & "SAC" & "'" & "," & "'" & "SAC" & "'" & "," & "getdate()," & "NULL" & "," & "NULL" & "," & "NULL" & "," & "NULL" & "," & "0" & ")"

                        For Nn = 0 To NoFiscalesFiltro.Length - 1

                            ' Rebinds the grid to the EvtIden = EvtTipo view before searching for
                            ' the source entry to mark.
                            dgvIncidenciasSegunEventos.DataSource = New DataView(_incidenceData.Tables(3), "EvtIden=" & EvtTipo, "", DataViewRowState.CurrentRows)

                            For WW = 0 To dgvIncidenciasSegunEventos.Rows.Count - 1

                                If CDate(Format(CDate(dgvIncidenciasSegunEventos.Rows(WW).Cells("EIADat").Value), "dd/MM/yyyy")) = NoNacionalesFechas And Trim(CStr(dgvIncidenciasSegunEventos.Rows(WW).Cells("EIACod").Value)) = Trim(NoFiscalesFltMotivo) Then

                                    ' Truncar esta registro cuando encuentra la incidencia
                                    dgvIncidenciasSegunEventos.Rows(WW).Cells("Status").Value = "Sel"
                                    Exit For

                                End If

                            Next

                        Next

                        DtsFiltrosIncidencias.Tables(0).Rows(X).Delete()
                        ' A Tables(2) entry is removed only when it is paired with an "X" day.
                        ' Entries left here go on to the placement step after the second scan.
                        DtsFiltrosIncidencias.Tables(2).Rows(0).Delete()

                    Next

                Next

            End If

            ' Called between the pairings and the second day scan, and again at the end of the
            ' row, each time with the current grid row index.
            Me.DesplegarIncidenciasGeneradasDelPeriodoPorEmp(Rw)

            ' Re-inicializar la fecha
            dtInicio = dtiI
            ' Both counters start at zero for each grid row, so Diferencia reflects this row only.
            NumEventosNacionales = 0
            NumEspeciales = 0

            ' Buscar las incidencias registradas en días nacionales
            Do While dtInicio <= dtiF

                ' Second pass over the same cells. Here "X" cells and one-entry cells are tested
                ' too.
                CadenaTexto = dgvInterfaz.Rows(Rw).Cells(Format(dtInicio, "ddd").ToUpper & Environment.NewLine & Format(dtInicio, "ddMMyy")).Value.ToString.Split(CChar(","))

                ' Split always returns at least one element, so this holds for every cell,
                ' including an empty one.
                If CadenaTexto.Length >= 1 Then
                    For I = 0 To CadenaTexto.Length - 1

                        ' An entry matching this list ends the scan of the rest of the cell, so
                        ' entries after it are not collected into Tables(3).
                        If (InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(367330571, 715029492, 1440139471), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(2107896008, 715029502, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(911030655, 715029498, 1440139459), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(67125910, 715029444, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1933631727, 715029452, 1440139471), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(2116502983, 715029460, 1440139471), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(138023801, 715029468, 1440139471), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1023748870, 715028518, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1632944271, 715028526, 1440139471), CompareMethod.Text)) Then

                            Exit For

                        End If

                        ' Matching entries are recorded in Tables(3) with their day, in date
                        ' order, as the slots used by the placement step.
                        If (InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(929497485, 715028520, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1636456809, 715028532, 1440139459), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(331487261, 715028542, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(187700037, 715028536, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1192582244, 715028482, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(661475461, 715028492, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(25200942, 715028502, 1440139457), CompareMethod.Text) Or
                            InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(1430867831, 715028496, 1440139457), CompareMethod.Text)) Then

                            ' Entries that also contain this marker are counted apart. For
                            ' example, 3 matches with 1 such entry give Diferencia = 3 − 1 = 2.
                            If InStr(Trim(CadenaTexto(I)), EncodedTextResourceReader.ReadEncodedText(585016354, 715028508, 1440139459), CompareMethod.Text) <> 0 Then
                                NumEspeciales += 1
                            End If

                            ' Counts every Tables(3) row added for this grid row. The placement
                            ' below runs only when it is above zero.
                            NumEventosNacionales += 1

                            RowEventosEnNacionales = DtsFiltrosIncidencias.Tables(3).NewRow
                            RowEventosEnNacionales("Fecha") = dtInicio
                            RowEventosEnNacionales("Desc") = CadenaTexto(I)

                            DtsFiltrosIncidencias.Tables(3).Rows.Add(RowEventosEnNacionales)

                        End If

                    Next

                End If

                dtInicio = DateAdd(DateInterval.Day, 1, dtInicio)

            Loop

            ' Reacomodar las incidencias pendientes en los días nacionales
            If DtsFiltrosIncidencias.Tables(2).Rows.Count > 0 And NumEventosNacionales > 0 Then

                ' VB evaluates the For bound once, so the loop runs the starting number of
                ' Tables(2) rows while the body always takes the front row and deletes it at the
                ' end.
                For X = 0 To DtsFiltrosIncidencias.Tables(2).Rows.Count - 1

                    ' The pending entry keeps its original date. It is used in the description and
                    ' to find the source row to mark.
                    Dim FechaPendiente As Date = CDate(Format(DtsFiltrosIncidencias.Tables(2).Rows(0).Item("Fecha"), "dd/MM/yyyy"))
                    Dim MotivoPendiente As String = CStr(DtsFiltrosIncidencias.Tables(2).Rows(0).Item("Desc"))
                    Dim Encontrada As Boolean = False

                    For Y = 0 To DtsFiltrosIncidencias.Tables(3).Rows.Count - 1

                        ' Tables(3) is also read from the front, since used or skipped slots are
                        ' deleted as the loop moves on.
                        Dim FechaEnNacional As Date = CDate(Format(DtsFiltrosIncidencias.Tables(3).Rows(0).Item("Fecha"), "dd/MM/yyyy"))
                        Dim MotivoEnNacional As String = CStr(DtsFiltrosIncidencias.Tables(3).Rows(0).Item("Desc"))
                        ' The same for every pass, because both counters are fixed once the second
                        ' scan ends.
                        Dim Diferencia As Integer = NumEventosNacionales - NumEspeciales

                        ' When both codes contain this marker and Diferencia is positive, the slot
                        ' is dropped without inserting, and the next pass tries the next slot for
                        ' the same pending entry.
                        If InStr(Trim(MotivoPendiente), EncodedTextResourceReader.ReadEncodedText(2076323601, 715028710, 1440139459), CompareMethod.Text) <> 0 And InStr(Trim(MotivoEnNacional), EncodedTextResourceReader.ReadEncodedText(1103075417, 715028706, 1440139459), CompareMethod.Text) <> 0 And Diferencia > 0 Then

                            DtsFiltrosIncidencias.Tables(3).Rows(0).Delete()

                        Else

                            ' The record is dated on the slot's day and its description cites the
                            ' pending entry's original day.
                            Dim DescReacomodo As String = "Registrada día " & CStr(FechaPendiente) & " Faltó al trabajo"
                            Dim LatReacomodo As Double = ParseLeadingNumber(Trim(MotivoPendiente))
                            Dim LngReacomodo As String = ExtractIncidenciaText(Trim(MotivoPendiente))

                            ' Same call pattern as the earlier pairings, with the Tables(3) slot
                            ' date as the new date.
                            InsertarIncidenciaGenerada(EvtTipo, EvtIden, Format(FechaEnNacional, "yyyy-MM-dd"), LatReacomodo, LngReacomodo, "SAC", "SAC", DescReacomodo, 0)

                            _logDetail += "INSERT IncidenciasGeneradas VALUES (" & CStr(EvtTipo) & "," & _stringValue12 & ",'" & CStr(FechaPendiente) & "','" & CStr(FechaEnNacional) & "'," & "null" & "," & "null" & "," & "null" & "," & "null" & "," & "'" & "'," & "null" & "," & "'" & "'," & "'" & "SAC" & "'" & "," & "'" & "SAC" & "'" & "," & "getdate()," & "NULL" & "," & "NULL" & "," & "NULL" & "," & "NULL" & "," & "0" & ")"

                            ' Rebinds the grid to the EvtIden = EvtTipo view so that the source
                            ' entry can be found and marked.
                            dgvIncidenciasSegunEventos.DataSource = New DataView(_incidenceData.Tables(3), "EvtIden=" & EvtTipo, "", DataViewRowState.CurrentRows)

                            For Z = 0 To dgvIncidenciasSegunEventos.Rows.Count - 1

                                If CDate(Format(CDate(dgvIncidenciasSegunEventos.Rows(Z).Cells("EIADat").Value), "dd/MM/yyyy")) = FechaPendiente And Trim(CStr(dgvIncidenciasSegunEventos.Rows(Z).Cells("EIACod").Value)) = Trim(MotivoPendiente) Then

                                    ' Truncar esta registro cuando encuentra la incidencia
                                    dgvIncidenciasSegunEventos.Rows(Z).Cells("Status").Value = "Sel"
                                    ' Records that the source entry is marked. The holiday scan stops
                                    ' after the insert, so one pending code fills one holiday slot.
                                    Encontrada = True
                                    Exit For

                                End If

                            Next

                            Exit For

                        End If

                    Next

                    ' The pending entry is removed whether or not a slot was used, so every
                    ' Tables(2) row is gone by the end of this loop.
                    DtsFiltrosIncidencias.Tables(2).Rows(0).Delete()

                    ' The front slot is dropped only when more than one remains. For example, with
                    ' 2 pending entries and 1 slot, both are placed on that same day.
                    If DtsFiltrosIncidencias.Tables(3).Rows.Count > 1 Then
                        DtsFiltrosIncidencias.Tables(3).Rows(0).Delete()
                    End If

                Next

            End If

            ' Tratar de re-acomodar las incidencias que se hayan truncado "0"
            If DtsFiltrosIncidencias.Tables(2).Rows.Count > 0 Then

                ' Only Tables(2) entries that never entered the placement step are still here,
                ' because it empties this table.
                For X = 0 To DtsFiltrosIncidencias.Tables(2).Rows.Count - 1

                    ' Rows(X) is safe here because nothing is deleted inside this loop.
                    Dim FalFecha As Date = CDate(Format(DtsFiltrosIncidencias.Tables(2).Rows(X).Item("Fecha"), "dd/MM/yyyy"))

                    ' Each leftover date adds one ReloteDias line with a trailing comma to
                    ' _extraNote, which grows across all grid rows.
                    _extraNote += "INSERT ReloteDias VALUES (" & CStr(EvtTipo) & "," & _stringValue12 & ",'" & CStr(FalFecha) & "'),"

                Next

            End If

            ' Tables(1) entries that found no "X" day are still here. They are written to
            ' _extraNote in the same way, but are never placed on the dates from the second scan.
            If DtsFiltrosIncidencias.Tables(1).Rows.Count > 0 Then

                For X = 0 To DtsFiltrosIncidencias.Tables(1).Rows.Count - 1

                    Dim FltFecha As Date = CDate(Format(DtsFiltrosIncidencias.Tables(1).Rows(X).Item("Fecha"), "dd/MM/yyyy"))

                    _extraNote += "INSERT ReloteDias VALUES (" & CStr(EvtTipo) & "," & _stringValue12 & ",'" & CStr(FltFecha) & "'),"

                Next

            End If

            NumEventosNacionales = 0

            ' Called a second time after the placement step, so it sees the rows added since the
            ' first call.
            Me.DesplegarIncidenciasGeneradasDelPeriodoPorEmp(Rw)

            ' Re-inicializar la fecha
            dtInicio = dtiI

        Next

    End Sub

End Class
End Namespace
