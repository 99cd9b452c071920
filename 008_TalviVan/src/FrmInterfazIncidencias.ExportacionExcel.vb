' Validates the incidence codes typed into the interface grid and turns grid rows into exports: an
' Excel workbook through Office interop, and fixed-width or token-filled text lines. Each
' incidence item splits into a leading number and trailing letters through GetIncidencePart. The
' text methods take a cell's date from the part of its column name after the first '-', and look
' up the workday type in the fourth table of _incidenceData. Report templates are .txt files under
' the application's Reportes folder, and BuildExportMenu turns their underscore-separated names
' into nested menu items.
Imports System.Text.RegularExpressions

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 0 when the current cell is empty or every comma-separated item passes. Otherwise it
    ''' returns the code of the first failed check for the first failing item: 6 empty item, 1
    ''' pattern mismatch, 2 no matching row, 3 fraction above 59, 4 non-whole quantity for one
    ''' specific name, 5 a disallowed name pairing.
    ''' </summary>
    Private Function ValidateCurrentIncidence() As Integer
        If dgvInterfaz.CurrentCell.Value.ToString.Length <> 0 Then
            Dim patron As New Regex(EncodedTextResourceReader.ReadEncodedText(867420320, 714967880, 1440139351))
            ' The upper-cased, substituted text is written back into the cell before any check, so
            ' it stays normalized even when validation then fails.
            dgvInterfaz.CurrentCell.Value = dgvInterfaz.CurrentCell.Value.ToString.ToUpper.Replace(EncodedTextResourceReader.ReadEncodedText(840915631, 714967894, 1440139461), EncodedTextResourceReader.ReadEncodedText(1175010733, 714967894, 1440139463))
            Dim incidencias As String() = dgvInterfaz.CurrentCell.Value.ToString.Split(","c)
            Dim nombreAnterior As String = String.Empty
            For indice As Integer = 0 To incidencias.Length - 1
                ' An empty item only fails when the cell holds several items; for example "A,"
                ' splits into "A" and "", so the second item returns 6.
                If incidencias(indice).Length = 0 And incidencias.Length > 1 Then
                    Return 6
                End If
                ' Items are trimmed only for the pattern test, so spaces around commas do not fail
                ' it.
                If Not patron.IsMatch(Trim(incidencias(indice))) Then
                    Return 1
                End If
                Dim cantidad As Double = ParseLeadingNumber(incidencias(indice))
                Dim clave As String = ExtractIncidenciaText(incidencias(indice))
                Dim nombre As String = LookupIncidenciaName(clave)
                ' A fresh view over the second table is built for each item, and its filter is
                ' then replaced below, so one item's match never carries over to the next.
                Dim vista As New DataView(_dataSet.Tables(1), EncodedTextResourceReader.ReadEncodedText(1631837852, 714967894, 1440139463), EncodedTextResourceReader.ReadEncodedText(1785766695, 714967894, 1440139463), DataViewRowState.CurrentRows)
                ' The filter expression depends on a global flag. The other branch embeds the key
                ' twice in one filter.
                If gl_Ad.PerteneceAContpaq Then
                    vista.RowFilter = EncodedTextResourceReader.ReadEncodedText(1020808046, 714967980, 1440139485) & clave & EncodedTextResourceReader.ReadEncodedText(2067211262, 714967978, 1440139461)
                Else
                    vista.RowFilter = EncodedTextResourceReader.ReadEncodedText(1062932623, 714967936, 1440139485) & clave & EncodedTextResourceReader.ReadEncodedText(560787233, 714968036, 1440139483) & clave & EncodedTextResourceReader.ReadEncodedText(656028446, 714968034, 1440139461)
                End If
                If vista.Count = 0 Then
                    Return 2
                End If
                ' Only the text after the first period counts. With 2.75 that part is 75, which
                ' exceeds 59 and returns 3, while 2.5 gives 5 and passes.
                If cantidad.ToString.Contains(EncodedTextResourceReader.ReadEncodedText(1333505622, 714968032, 1440139461)) AndAlso CDbl(cantidad.ToString.Split("."c)(1)) > 59 Then
                    Return 3
                End If
                ' CInt rounds, so the comparison holds only for whole quantities. A value such as
                ' 1.5 fails it and returns 4 when the name matches.
                If Not (CInt(cantidad) = cantidad) And nombre = EncodedTextResourceReader.ReadEncodedText(97184893, 714968046, 1440139461) Then
                    Return 4
                End If
                ' VB's And binds tighter than Or, so this reads as three name-pair tests joined by
                ' Or. Only after that is the whole result required to hold with more than one
                ' item.
                If (nombre = nombreAnterior And nombre = EncodedTextResourceReader.ReadEncodedText(1211324733, 714968044, 1440139461) Or nombre = EncodedTextResourceReader.ReadEncodedText(501304870, 714968042, 1440139461) And nombreAnterior = EncodedTextResourceReader.ReadEncodedText(1607937774, 714968040, 1440139461) Or nombre = EncodedTextResourceReader.ReadEncodedText(1890362244, 714968054, 1440139461) And nombreAnterior = EncodedTextResourceReader.ReadEncodedText(1686486656, 714968052, 1440139461)) And incidencias.Length > 1 Then
                    Return 5
                End If
                ' Tracks the previous item's name so that the pairing test above compares
                ' neighbouring items.
                nombreAnterior = nombre
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Runs after each sort of the events grid, so the styling routine is applied to the rows in
    ''' their new order.
    ''' </summary>
    Private Sub ApplyEventsGridStyle(sender As Object, e As EventArgs) Handles dgvEventosDelChecador.Sorted
        modFunciones.AplicarEstiloEnLosEventos(dgvEventosDelChecador)
    End Sub

    ''' <summary>
    ''' Saving happens only when the user answers Yes. The Excel export runs either way, under a
    ''' wait cursor.
    ''' </summary>
    Private Sub ConfirmAndExportGrid(sender As Object, e As EventArgs) Handles tsmiExportarExcel.Click
        If MsgBox("¿Desea guardar también los cambios en el sistema?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Aviso") = MsgBoxResult.Yes Then
            GrabarEnControl("Plazods")
        End If


        Me.Cursor = Cursors.WaitCursor


        GridAExcel(dgvInterfaz)

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True when the sheet is filled and shown. It returns False after any exception, which
    ''' LanzarFormaDeExcepciones reports.
    ''' </summary>
    Public Function GridAExcel(ElGrid As DataGridView) As Boolean
        Dim oEX As New Microsoft.Office.Interop.Excel.Application 'Declaramos el nuevo objeto

        Try
            Dim oLibro As Microsoft.Office.Interop.Excel.Workbook = oEX.Workbooks.Add                     'Creamos un libro de trabajo
            Dim oHoja As Microsoft.Office.Interop.Excel.Worksheet = oLibro.Worksheets.Item(1)             'Creamos una hoja
            oHoja.Name = "Incidencias"  'le asignamos nombre

            ' Every sheet except the one just renamed is deleted, so the workbook ends up with a
            ' single sheet.
            For Each hojaActual As Microsoft.Office.Interop.Excel.Worksheet In oLibro.Worksheets
                If hojaActual.Name <> "Incidencias" Then
                    hojaActual.Delete()
                End If
            Next
            Dim cf As Integer = ElGrid.ColumnCount
            Dim cc As Integer = ElGrid.RowCount
            Dim i As Integer = 0
            For j = 1 To cf
                ' Grid columns 4 to 8 (1-based) are left out. The counter i packs the kept columns
                ' side by side, so a grid with 10 columns yields sheet columns 1-5.
                If (j <= 3) Or (j >= 9) Then 'filtro de las columnas que no vamos a exportar
                    i = i + 1
                    oHoja.Cells.Item(1, i) = ElGrid.Columns(j - 1).Name.ToString
                End If
            Next
            For lLoop1 = 0 To cc - 1
                i = 0
                For lLoop2 = 0 To cf - 1
                    ' Uses the same filter as the header loop but with 0-based indexes, so each
                    ' value lands under its own header. Data starts at sheet row 2.
                    If (lLoop2 <= 2) Or (lLoop2 >= 8) Then 'filtro de las columnas que no vamos a exportar
                        i = i + 1
                        oHoja.Cells.Item(lLoop1 + 2, i) = ElGrid.Rows(lLoop1).Cells(lLoop2).Value
                    End If
                Next
            Next
            'A la hoja le damos algunas opciones esteticas y de negrita
            oHoja.Rows.Item(1).Font.Bold = 1
            oHoja.Rows.Item(1).HorizontalAlignment = 4
            oHoja.Rows.Item(3).Columns.AutoFit()
            ' The workbook is left open and visible to the user rather than saved to a file.
            oEX.Application.Visible = True 'Hacemos el libro de trabajo visible
            'Esto ayuda a que no quede abierto en segundo plano el libro recien exportado
            oHoja = Nothing
            oLibro = Nothing
            oEX = Nothing
        Catch ex As Exception
            modFunciones.LanzarFormaDeExcepciones(ex, "no se pudieron cargar los datos")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Splits an item at its first character that is not a digit, a period or a null char. For
    ''' "2.5V" that is 'V' at index 3, so "Numero" gives "2.5" and "Letra" gives "V". With no
    ''' letters, "Numero" gives "" and "Letra" the whole text; any other pParte gives "".
    ''' </summary>
    Private Function GetIncidencePart(pParte As String, pIncidencia As String) As String
        Dim resultado As String = String.Empty
        Dim Caracteres As Integer = 1
        For Each Letra As Char In pIncidencia.ToCharArray
            If CStr(Letra) <> vbNullChar And Not IsNumeric(Letra) And Letra <> "."c Then
                Caracteres = pIncidencia.IndexOf(Letra) + 1
                Exit For
            End If
        Next
        If (pParte = "Numero") Then
            resultado = Mid(pIncidencia, 1, Caracteres - 1)
        ElseIf (pParte = "Letra") Then
            resultado = Mid(pIncidencia, Caracteres)
        End If
        Return resultado
    End Function
    ''' <summary>
    ''' ByRef, so the caller's template string is rewritten in place with the company and period
    ''' values.
    ''' </summary>
    Private Sub ReplaceHeaderTokens(ByRef pTemporal As String)
        pTemporal = pTemporal.Replace("{NombreDeLaEmpresaContrato}", gl_Ad.NombreEmpresaSeleccionada.Trim)
        pTemporal = pTemporal.Replace("{FKIDEmpresaAlta}", gl_Ad.IdEmpresaRegistradaSeleccionada)
        pTemporal = pTemporal.Replace("{PeriodoLargo}", LblPeriodoLargo.Text.Trim)
        pTemporal = pTemporal.Replace("{NumeroPeriodo}", LblNumeroPeriodo.Text.Trim)
        pTemporal = pTemporal.Replace("{PeriodoEjercicio}", LblEjercicio.Text.Trim)
        pTemporal = pTemporal.Replace("{Tipo}", LblTipoPeriodo.Text.Trim)
    End Sub
    ''' <summary>
    ''' Runs the header replacements first, then the employee's code, name and position from cells
    ''' 0-2, then the labels for the current selections. Each token is replaced wherever it appears.
    ''' </summary>
    Private Sub ReplaceRowTokens(ByRef pTemporal As String, row As DataGridViewRow)
        ReplaceHeaderTokens(pTemporal)
        pTemporal = pTemporal.Replace("{CodigoEmpleado}", row.Cells(0).Value)
        pTemporal = pTemporal.Replace("{Empleado}", row.Cells(1).Value)
        pTemporal = pTemporal.Replace("{Puesto}", row.Cells(2).Value)
        pTemporal = pTemporal.Replace("{Area}", LblArea.Text.Trim)
        pTemporal = pTemporal.Replace("{Area\Department}", LblArea.Text.Trim)
        pTemporal = pTemporal.Replace("{CentroCostos}", LblCentroCostos.Text.Trim)
        pTemporal = pTemporal.Replace("{Departamento}", LblDepartamentoSeleccionado.Text.Trim)
        pTemporal = pTemporal.Replace("{Puesto}", LblPuestoSeleccionado.Text.Trim)
        pTemporal = pTemporal.Replace("{Horario}", LblHorarioSeleccionado.Text.Trim)
        pTemporal = pTemporal.Replace("{TipoHorario}", LblTiposDeHorarioSeleccionado.Text.Trim)
    End Sub

    Private Sub ReplaceIncidenceTokens(ByRef pTemporal As String, row As DataGridViewRow, pIncidencia As String,
                    pColumna As Integer)
        ReplaceRowTokens(pTemporal, row)
        pTemporal = pTemporal.Replace("{Incidencia}", pIncidencia.Trim)
        pTemporal = pTemporal.Replace("{Cantidad}", GetIncidencePart("Numero", pIncidencia.Trim))
        pTemporal = pTemporal.Replace("{TipoPermiso}", GetIncidencePart("Letra", pIncidencia.Trim))
        ' The column name must look like "code-date" with a date free of '-', because only the
        ' second segment of the split is used.
        pTemporal = pTemporal.Replace("{FechaIncidencia}", GetEmployeeDateValue(row.Cells(0).Value, Split(row.DataGridView.Columns(pColumna).Name.ToString, "-")(1)))
        pTemporal = pTemporal.Replace("{CodigoIncidencia}", row.DataGridView.Columns(pColumna).Name.ToString)

        ' Fixed positions assume a day-month-year date with one-character separators. For
        ' "05/03/2024" this gives day 05, month 03 and year 2024.
        Dim fecha As String = Split(row.DataGridView.Columns(pColumna).Name.ToString, "-")(1)
        pTemporal = pTemporal.Replace("{ChecadaDia}", Mid(fecha, 1, 2))
        pTemporal = pTemporal.Replace("{ChecadaMes}", Mid(fecha, 4, 2))
        pTemporal = pTemporal.Replace("{ChecadaAnio}", Mid(fecha, 7, 4))
    End Sub

    ''' <summary>
    ''' Reorders the day-first date into month/day/year inside #...#, the form DataTable.Select
    ''' reads as a date literal. Returns "-" when the employee has no row that day, otherwise the
    ''' first row's TipoJornada.
    ''' </summary>
    Private Function GetEmployeeDateValue(CodEmp As String, fechaIncidencia As String) As String
        Dim dtaHorasTrabajadas As DataTable = Me._incidenceData.Tables(3)
        Dim FilasHorasTrabajadas As DataRow()
        Dim idEmpleado As Integer = ObtenerIdEmpleadoRegistrado_CodigoEmpleado(CodEmp)
        FilasHorasTrabajadas = dtaHorasTrabajadas.Select("CodEmp = " & idEmpleado & " AND Fecha = #" + Mid(fechaIncidencia, 4, 2) + "/" + Mid(fechaIncidencia, 1, 2) + "/" + Mid(fechaIncidencia, 7, 4) + "#")
        If FilasHorasTrabajadas Is Nothing Or FilasHorasTrabajadas.Length = 0 Then
            Return "-"
        Else
            Return FilasHorasTrabajadas(0)("TipoJornada")
        End If
    End Function

    ''' <summary>
    ''' Unlike GetEmployeeDateValue, this passes the date text into the #...# literal exactly as
    ''' received and also filters on the incidence text. It returns "NC" when nothing matches.
    ''' </summary>
    Private Function GetEmployeeIncidenceValue(CodEmp As String, fechaIncidencia As String, incidencia As String) As String
        Dim dtaHorasTrabajadas As DataTable = Me._incidenceData.Tables(3)
        Dim FilasHorasTrabajadas As DataRow()
        Dim idEmpleado As Integer = ObtenerIdEmpleadoRegistrado_CodigoEmpleado(CodEmp)
        FilasHorasTrabajadas = dtaHorasTrabajadas.Select("CodEmp = " & idEmpleado & " AND Fecha = #" + fechaIncidencia + "#" + " AND Incidencia = '" + incidencia + "'")
        If FilasHorasTrabajadas Is Nothing Or FilasHorasTrabajadas.Length = 0 Then
            Return "NC"
        Else
            Return FilasHorasTrabajadas(0)("TipoJornada")
        End If
    End Function

    ''' <summary>
    ''' _focusState becomes 2 only when both the save and the table load finish without an
    ''' exception.
    ''' </summary>
    Private Sub ImportPayrollTables(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        Try
            GrabarEnControl("Plazods")
            ObtenerTablas_ContPAQiNominas()
            _focusState = 2
        Catch exc As System.Exception
            modFunciones.LanzarFormaDeExcepciones(exc, "no se pudieron cargar los datos")
        End Try
    End Sub

    ''' <summary>
    ''' For every file in Reportes, each underscore-separated part except "Plazods" becomes a nested
    ''' submenu under tsmiExportarTxt. The part containing ".txt" becomes a clickable leaf. For
    ''' example, "A_B_Plazods_C.txt" gives A &gt; B &gt; C.
    ''' </summary>
    Private Sub BuildExportMenu()
        Try
            Dim NombreArchivo As String = String.Empty
            ' The application path is joined with no separator, so it must already end with a
            ' backslash for the folder check and the prefix removal to match.
            If My.Computer.FileSystem.DirectoryExists(ini_Ad.RutaAplicacion & "Reportes") Then

                For Each file As String In My.Computer.FileSystem.GetFiles(ini_Ad.RutaAplicacion & "Reportes")
                    Dim NombreArchivoNew As String = file.Replace(ini_Ad.RutaAplicacion & "Reportes\", "")
                    Dim tsmi As ToolStripDropDownItem = Me.tsmiExportarTxt

                    For Each itm As String In NombreArchivoNew.Split("_")

                        If (Not itm = "Plazods") Then

                            If (itm.Contains(".txt")) Then
                                Dim nvoTsmi As ToolStripMenuItem = New ToolStripMenuItem(itm)
                                nvoTsmi.Text = itm.Replace(".txt", "")
                                ' The full file path rides in Tag, which is how ReformatSavedFile
                                ' can know which template was chosen.
                                nvoTsmi.Tag = file

                                AddHandler nvoTsmi.Click, AddressOf ReformatSavedFile
                                nvoTsmi.Enabled = PermisosDeUsuario.Reportes
                                tsmi.DropDownItems.Add(nvoTsmi)
                            Else
                                If Not tsmi.DropDownItems.ContainsKey(itm) Then
                                    Dim nvoTsmi As New ToolStripMenuItem(itm)
                                    nvoTsmi.Name = itm
                                    tsmi.DropDownItems.Add(nvoTsmi)
                                    tsmi = nvoTsmi
                                Else
                                    ' ContainsKey checks only direct children, but Find searches
                                    ' all descendants and takes the first match by Name.
                                    tsmi = tsmi.DropDownItems.Find(itm, True)(0)
                                End If
                            End If

                        End If
                    Next
                Next
            End If
        Catch exc As System.Exception
            modFunciones.LanzarFormaDeExcepciones(exc, "ERROR AL EXPORTAR LA INTERFAZ")
        End Try
    End Sub

    ''' <summary>
    ''' For "Plazods" the line gets "NC" in columns 1-2 and the employee code padded to 7 starting
    ''' at column 9, and is then padded to 103. Any other format returns the line unchanged.
    ''' </summary>
    Private Function FormatExportLine(formato As String, linea As String, row As DataGridViewRow) As String
        Dim prefijo As String = "NC"
        Dim Posicion1 As Integer = 1
        Dim Posicion2 As Integer = 2
        Dim Posicion8 As Integer = 9
        Dim Posicion10 As Integer = 7

        If (formato = "Plazods") Then
            ' PadRight never truncates, so each PadRight(n) only guarantees the next field starts
            ' at column n+1 or later.
            linea = linea.PadRight(Posicion1 - 1) + prefijo.PadRight(Posicion2)
            linea = linea.PadRight(Posicion8 - 1) + row.Cells(0).Value.ToString.PadRight(Posicion10)
            linea = linea.PadRight(103, " ")
        End If

        Return linea
    End Function

    Private Function FormatIncidenceLine(formato As String, linea As String, row As DataGridViewRow,
                         pIncidencia As String,
                         pColumna As Integer
                        ) As String
        ' Builds one fixed-width "Plazods" record per incidence. In order, the columns are: "NC"
        ' at 1, the period type at 3 (22 wide), the period number right-aligned at 26, "Q" at 30,
        ' the workday type at 50 (33 wide), the quantity right-aligned at 84 (15 wide), the date
        ' at 100 and the fiscal year at 116, padded to 147.
        Dim Prefijo As String = "NC"
        Dim Tipo As String = "Q"
        Dim Posicion1 As Integer = 1
        Dim Posicion2 As Integer = 2
        Dim Posicion3 As Integer = 3
        Dim Posicion4 As Integer = 22
        ' The first three characters of the long-period label must convert to an Integer, or this
        ' line throws.
        Dim Numero As Integer = Mid(LblPeriodoLargo.Text, 1, 3).Trim
        Dim Posicion5 As Integer = 26
        Dim Posicion6 As Integer = 3
        Dim Posicion7 As Integer = 30
        Dim LongitudTipo As Integer = 1
        Dim TipoJornada As String = GetEmployeeIncidenceValue(row.Cells(0).Value, Split(row.DataGridView.Columns(pColumna).Name.ToString, "-")(1), pIncidencia)
        Dim Posicion8 As Integer = 50
        Dim Posicion9 As Integer = 33
        Dim NumeroIncidencia As String = GetIncidencePart("Numero", pIncidencia.Trim)
        Dim Posicion10 As Integer = 84
        Dim Posicion11 As Integer = 15
        ' The date plus " 00:00:00" is 19 characters for a 10-character date, more than the 15
        ' reserved. Because PadRight does not cut, it pushes the year field to start after it.
        Dim FechaIncidencia As String = Split(row.DataGridView.Columns(pColumna).Name.ToString, "-")(1) + " 00:00:00"
        Dim Posicion12 As Integer = 100
        Dim Posicion13 As Integer = 15
        Dim Posicion14 As Integer = 116
        Dim Posicion15 As Integer = 4

        If (formato = "Plazods") Then
            linea = linea.PadRight(Posicion1 - 1) + Prefijo.PadRight(Posicion2)
            linea = linea.PadRight(Posicion3 - 1) + LblTipoPeriodo.Text.Trim.PadRight(Posicion4)
            linea = linea.PadRight(Posicion5 - 1) + Numero.ToString.Trim.PadLeft(Posicion6)
            linea = linea.PadRight(Posicion7 - 1) + Tipo.PadRight(LongitudTipo)
            ' The workday type is cut or padded to exactly 33 characters before accents are
            ' removed.
            linea = linea.PadRight(Posicion8 - 1) + EliminarAcentos(TipoJornada.PadRight(Posicion9).Substring(0, 33))
            linea = linea.PadRight(Posicion10 - 1) + NumeroIncidencia.PadLeft(Posicion11)
            linea = linea.PadRight(Posicion12 - 1) + FechaIncidencia.PadRight(Posicion13)
            linea = linea.PadRight(Posicion14 - 1) + LblEjercicio.Text.Trim.PadRight(Posicion15)
            linea = linea.PadRight(147, " ")
        End If

        Return linea
    End Function

End Class
End Namespace
