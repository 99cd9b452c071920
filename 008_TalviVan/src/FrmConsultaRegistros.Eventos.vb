' Event handlers for the records query form. CrearDataTable turns _recordsDataSet into a grid with
' one column per day, starting at dtpFechaInicial, and binds it to dgvRegistros. It assumes the
' DataSet's tables are already in day order. The other handlers do three things: refresh the
' records, pick an employee through a lookup and re-initialize the form, or open
' schedule-adjustment dialogs. Those dialogs are fed from the first row of SelectedRowView and
' from _adjustmentDataSet.
Namespace TalviVan
Partial Public Class FrmConsultaRegistros
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one column per table in _recordsDataSet, one day each starting at dtpFechaInicial, filled
    ''' with each table's first field. Shorter days are padded with "-". Example: tables with 2, 0
    ''' and 4 rows give 4 rows, and the middle column is all "-".
    ''' </summary>
    Public Sub CrearDataTable()

        ' A fresh table is created on every call, so columns from an earlier date range do not
        ' carry over.
        _recordsTable = New DataTable
        Dim dtDia As DateTime = dtpFechaInicial.Value
        Dim intCantidadDeColumnas = 0

        ' The array holds each table's row count by position. With zero tables it is empty, and
        ' the grid gets an empty table.
        Dim intTamanioColumnas(_recordsDataSet.Tables.Count - 1) As Integer
        Dim intTamanioMax = 0

        For Each dt As DataTable In _recordsDataSet.Tables

            intTamanioColumnas(intCantidadDeColumnas) = dt.Rows.Count

            If dt.Rows.Count > intTamanioMax Then
                intTamanioMax = dt.Rows.Count
            End If

            ' The header is the es-mx weekday name in upper case, a space, then dd/MM/yyyy. Cells
            ' are later addressed by this same string.
            _recordsTable.Columns.Add(dtDia.Date.ToString("dddd", New System.Globalization.CultureInfo("es-mx")).ToUpper & " " & dtDia.Date.ToString("dd/MM/yyyy"))
            dtDia = dtDia.AddDays(1)
            intCantidadDeColumnas += 1

        Next

        ' The counter is reused here as the row index for the fill pass.
        intCantidadDeColumnas = 0

        While intCantidadDeColumnas < intTamanioMax

            Dim drRow As DataRow
            drRow = _recordsTable.NewRow

            ' The day is reset for every row so the header keys rebuilt below match the column
            ' names exactly.
            dtDia = dtpFechaInicial.Value

            For j = 0 To _recordsDataSet.Tables.Count - 1

                If intTamanioColumnas(j) > intCantidadDeColumnas And intTamanioColumnas(j) > 0 Then
                    ' Only field 0 of the source row is copied.
                    drRow(dtDia.Date.ToString("dddd", New System.Globalization.CultureInfo("es-mx")).ToUpper & " " & dtDia.Date.ToString("dd/MM/yyyy")) = _recordsDataSet.Tables(j).Rows(intCantidadDeColumnas).Item(0)
                Else
                    drRow(dtDia.Date.ToString("dddd", New System.Globalization.CultureInfo("es-mx")).ToUpper & " " & dtDia.Date.ToString("dd/MM/yyyy")) = "-"
                End If

                dtDia = dtDia.AddDays(1)
            Next

            _recordsTable.Rows.Add(drRow)
            intCantidadDeColumnas += 1

        End While

        dgvRegistros.DataSource = _recordsTable
    End Sub

    Private Sub lblPuesto_Click(sender As Object, e As EventArgs) Handles lblPuesto.Click

    End Sub

    Private Sub txtPuesto_TextChanged(sender As Object, e As EventArgs) Handles txtPuesto.TextChanged

    End Sub

    Private Sub OnRefreshRegistrosRequested(sender As Object, e As EventArgs) Handles btnMostrarRegistros.Click
        RefrescaDataSetRegistros()
    End Sub

    Private Sub OnConsultaClick(sender As Object, e As EventArgs) Handles btnEscojerEmpleado.Click

        Dim intIdEmpleado As Integer
        ' A result of -999 leaves the grid and form untouched.
        intIdEmpleado = ConsultaF3F4F5(Me, "Consulta de empleados", True, TempoTextLoader.LoadTempoText(2061167082, 29707959, 2074946056))

        If intIdEmpleado <> -999 Then
            ' The grid is cleared before IniciaForma reloads data for the chosen employee.
            Me.dgvRegistros.DataSource = New DataTable
            IniciaForma(intIdEmpleado)
        End If

    End Sub

    Private Sub OnEditarHorarioClick(sender As Object, e As EventArgs) Handles btnAjustesHorario.Click

        Me.Cursor = Cursors.WaitCursor

        Dim strTipoDeHorario As String

        Dim HorariosAjustes As New FrmHorariosAjustes
        ' Every value sent to the dialog comes from the first row of SelectedRowView.
        strTipoDeHorario = SelectedRowView.Item(0)(TempoTextLoader.LoadTempoText(902762199, 29707559, 2074946066)).ToString

        HorariosAjustes.strTipoDeHorario = strTipoDeHorario.ToUpper

        ClearMemory()

        HorariosAjustes.intIdEmpleadoRegistradoDesdeEventos = Convert.ToInt32(SelectedRowView.Item(0)(TempoTextLoader.LoadTempoText(1334511045, 29707551, 2074946080)).ToString)
        HorariosAjustes.strNombreVentana = TempoTextLoader.LoadTempoText(1365471928, 29707765, 2074946094) & strTipoDeHorario.ToLower & TempoTextLoader.LoadTempoText(190931486, 29707721, 2074946060) & SelectedRowView.Item(0)(TempoTextLoader.LoadTempoText(1059821503, 29707719, 2074946054)).ToString
        HorariosAjustes.intIdHorarioMaestro = Convert.ToInt32(SelectedRowView.Item(0)(TempoTextLoader.LoadTempoText(443232629, 29707687, 2074946088)).ToString)

        _dataView4 = New DataView(_adjustmentDataSet.Tables(0), TempoTextLoader.LoadTempoText(1797858205, 29707677, 2074946094) & Convert.ToInt32(SelectedRowView.Item(0)(TempoTextLoader.LoadTempoText(157774301, 29707901, 2074946088)).ToString), "", DataViewRowState.CurrentRows)
        ClearMemory()

        HorariosAjustes.dgvTurnos.AccessibleName = TempoTextLoader.LoadTempoText(2051038671, 29707871, 2074946090) & _dataView4.Item(0)(0).ToString
        HorariosAjustes.strModoConf = TempoTextLoader.LoadTempoText(120955134, 29707809, 2074946074)
        ' IniciarForma runs before LlenarElGridDeEmpleadosRegistrados, which fills the count read
        ' below.
        HorariosAjustes.IniciarForma()

        ClearMemory()

        HorariosAjustes.LlenarElGridDeEmpleadosRegistrados()
        ClearMemory()

        ' If the dialog's record count is zero, a message is shown instead of the dialog. Dispose
        ' runs in both branches.
        If CInt(HorariosAjustes.tsslNumeroDeRegistros.Text) = 0 Then
            MsgBox(TempoTextLoader.LoadTempoText(625440109, 29707939, 2074946186), MsgBoxStyle.Information, TempoTextLoader.LoadTempoText(206986119, 29707955, 2074946072))
        Else
            Me.Cursor = Cursors.WaitCursor
            HorariosAjustes.ShowDialog()
        End If
        HorariosAjustes.Dispose()

        ' The cursor is restored only after the dialog closes or is skipped.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub lblDescansoAbierto_Click(sender As Object, e As EventArgs) Handles lblDescansoAbierto.Click

    End Sub


    Private Sub OnVerHorarioClick(sender As Object, e As EventArgs) Handles btnAjustesAbierto.Click

        ' The dialog receives a loaded mode string and the id parsed from the selected row.
        Dim HorarioAbiertoAjuste As New FrmHorarioAbierto(TempoTextLoader.LoadTempoText(1693709863, 29707645, 2074946074), Convert.ToInt32(SelectedRowView.Item(0)(TempoTextLoader.LoadTempoText(524945141, 29707613, 2074946088)).ToString))
        HorarioAbiertoAjuste.ShowDialog()
        HorarioAbiertoAjuste.Dispose()

    End Sub

    Private Sub OnFourthNoOp(sender As Object, e As EventArgs)

    End Sub

End Class
End Namespace
