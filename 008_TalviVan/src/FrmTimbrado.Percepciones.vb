' Turns the perceptions and deductions tables and the disability and overtime grids into XML
' elements, and limits what can be typed into the perceptions grid. The four builders read shared
' form state: the two DataTables, the four totals and the _characterFilter/_replacement pair. All
' of these must be set before the builders are called. Each builder returns a detached element in
' the namespace it is given. The keyboard handlers work in layers: editing-control KeyDown drops
' non-numeric keys, grid KeyDown moves between cells on Enter, and grid KeyPress rejects any other
' character.
Imports System.Text.RegularExpressions

Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each table value except the first column goes through _characterFilter.Replace(value,
    ''' _replacement), so a null _characterFilter throws NullReferenceException in both table
    ''' builders.
    ''' </summary>
    Private _replacement As String
    Private _characterFilter As Regex
    ''' <summary>
    ''' The totals become header attributes through Double.ToString, which uses the current culture,
    ''' so 1234.5 prints as "1234,5" under a comma-decimal culture.
    ''' </summary>
    Private TotalPerceptionsExempt As Double
    Private TotalDeductionsExempt As Double
    Private TotalPerceptionsTaxed As Double
    Private TotalDeductionsTaxed As Double
    ''' <summary>
    ''' Rows must have "importe(gravado)" and "dias" columns plus the columns named by
    ''' ResourceTextLookup; a missing column makes the row indexer throw ArgumentException.
    ''' </summary>
    Private PerceptionsTable As New DataTable
    Private DeductionsTable As New DataTable

    ''' <summary>
    ''' Writes a header element holding the taxed and exempt totals, then adds one child per table
    ''' row in row order. An empty table yields just the header.
    ''' </summary>
    Private Function BuildPerceptionsElement(ByVal xs As XNamespace) As XElement
        Dim TrasladosN As New XElement(xs + "HorasExtrasN", New XAttribute("DiasHorasExtra", TotalPerceptionsTaxed.ToString.Trim), New XAttribute("HorasExtra", TotalPerceptionsExempt.ToString.Trim))
        For i As Integer = 0 To PerceptionsTable.Rows.Count - 1
            TrasladosN.Add(New XElement(xs + "HorasExtraN",
                      New XAttribute("TipoHoras", PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1085931029, 1945059711, 1095826141)).ToString.Trim),
                     New XAttribute("ImportePagado", _characterFilter.Replace(PerceptionsTable.Rows(i)("importe(gravado)").ToString.Trim, _replacement)),
                     New XAttribute("ImporteGravado", _characterFilter.Replace(PerceptionsTable.Rows(i)("importe(gravado)").ToString.Trim, _replacement)),
                     New XAttribute("HorasExtra", _characterFilter.Replace(PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1210332442, 1945059613, 1095826139)).ToString.Trim, _replacement)),
                     New XAttribute("Dias", _characterFilter.Replace(PerceptionsTable.Rows(i)("dias").ToString.Trim, _replacement))))

        Next
        Return TrasladosN
    End Function

    ''' <summary>
    ''' Follows the same pattern over DeductionsTable, and the child elements reuse the header's
    ''' element name.
    ''' </summary>
    Private Function BuildDeductionsElement(ByVal xs As XNamespace) As XElement

        Dim TrasladosN As New XElement(xs + "PTUN", New XAttribute("Monto", TotalDeductionsTaxed.ToString.Trim), New XAttribute("PTU", TotalDeductionsExempt.ToString.Trim))
        For i As Integer = 0 To DeductionsTable.Rows.Count - 1
            TrasladosN.Add(New XElement(xs + "PTUN",
                       New XAttribute(ResourceTextLookup.GetDecryptedValue(875640432, 1945060981, 1095826127), DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(390703084, 1945060989, 1095826141)).ToString.Trim),
                       New XAttribute("ImportePagado", _characterFilter.Replace(DeductionsTable.Rows(i)("importe(gravado)").ToString.Trim, _replacement)),
                      New XAttribute("ImporteGravado", _characterFilter.Replace(DeductionsTable.Rows(i)("importe(gravado)").ToString.Trim, _replacement)),
                      New XAttribute("PTU", _characterFilter.Replace(DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1036693685, 1945060891, 1095826139)).ToString.Trim, _replacement)),
                      New XAttribute("Dias", _characterFilter.Replace(DeductionsTable.Rows(i)("dias").ToString.Trim, _replacement))))
        Next

        Return TrasladosN
    End Function

    ''' <summary>
    ''' Emits one Incapacidad child per grid row except the last. In a grid that allows adding rows,
    ''' that last row is the blank new-row entry.
    ''' </summary>
    Private Function BuildDisabilitiesElement(ByVal xs As XNamespace) As XElement

        Dim TrasladosN As New XElement(xs + "Incapacidades")

        For j As Integer = 0 To dgvIncapacidades.Rows.Count - 1
            ' With 3 rows, j runs 0 to 2 but only rows 0 and 1 are emitted; an empty grid emits
            ' nothing.
            If j < dgvIncapacidades.Rows.Count - 1 Then

                Dim PruebaX As String = dgvIncapacidades.Rows(j).Cells("TipoIncapacidad").FormattedValue.ToString

                ' The type is sent as the 1-based position of the displayed text among the combo
                ' items. For example, the third item gives 3, and text not found gives IndexOf -1,
                ' so 0.
                Dim ValorX As Integer = CType(dgvIncapacidades.Rows(j).Cells("TipoIncapacidad"), DataGridViewComboBoxCell).Items.IndexOf(PruebaX) + 1

                ' Value.ToString throws NullReferenceException if the days or date cell was left
                ' empty.
                TrasladosN.Add(New XElement(xs + "Incapacidad",
                                      New XAttribute("DiasIncapacidad", dgvIncapacidades.Rows(j).Cells("DiasDescanso").Value.ToString),
                                     New XAttribute("TipoIncapacidad", ValorX.ToString.Trim),
                                     New XAttribute("Fecha", dgvIncapacidades.Rows(j).Cells("Fecha").Value.ToString)))

            End If
        Next
        Return TrasladosN
    End Function
    ''' <summary>
    ''' Walks dgvHorasExtras the same way, skipping the last row.
    ''' </summary>
    Private Function BuildOvertimeElement(ByVal xs As XNamespace) As XElement

        Dim TrasladosN As New XElement(xs + "HorasDobles")

        For j As Integer = 0 To dgvHorasExtras.Rows.Count - 1
            If j < dgvHorasExtras.Rows.Count - 1 Then

                Dim PruebaX As String = dgvHorasExtras.Rows(j).Cells("TipoHora").FormattedValue.ToString

                Dim ValorX As Integer = CType(dgvHorasExtras.Rows(j).Cells("TipoHora"), DataGridViewComboBoxCell).Items.IndexOf(PruebaX) + 1

                ' The HorasDobles attribute carries the combo's displayed text, not a position.
                TrasladosN.Add(New XElement(xs + "HorasDoble",
                                      New XAttribute("Dias", dgvHorasExtras.Rows(j).Cells("Dias").Value.ToString),
                                      New XAttribute("HorasDobles", PruebaX),
                                     New XAttribute("Horas", dgvHorasExtras.Rows(j).Cells("Horas").Value.ToString),
                                     New XAttribute("Importe", dgvHorasExtras.Rows(j).Cells("Importe").Value.ToString)))

            End If
        Next
        Return TrasladosN
    End Function

    ''' <summary>
    ''' Columns 0 and 1 are skipped, and every other column's editor is cast to a text box. The
    ''' handler is removed before it is added because the grid reuses its editing control, so
    ''' repeated edits would otherwise stack duplicate KeyDown handlers.
    ''' </summary>
    Private Sub OnEditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles dgvPercepciones.EditingControlShowing

        If dgvPercepciones.CurrentCell.ColumnIndex <> 0 Then
            If dgvPercepciones.CurrentCell.ColumnIndex <> 1 Then

                Dim cellTextBox As DataGridViewTextBoxEditingControl
                cellTextBox = e.Control
                RemoveHandler cellTextBox.KeyDown, AddressOf FilterNumericKeys
                AddHandler cellTextBox.KeyDown, AddressOf FilterNumericKeys

            End If
        End If

    End Sub
    ''' <summary>
    ''' Although attached for every column from 2 on, the filter only acts in columns 4 and 5. It
    ''' lets through top-row and keypad digits, Backspace, period, minus, keypad decimal and keypad
    ''' subtract.
    ''' </summary>
    Private Sub FilterNumericKeys(ByVal sender As Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs)
        If dgvPercepciones.CurrentCell.ColumnIndex = 4 OrElse dgvPercepciones.CurrentCell.ColumnIndex = 5 Then
            If e.KeyCode <> Keys.D0 AndAlso e.KeyCode <> Keys.D1 AndAlso
             e.KeyCode <> Keys.D2 AndAlso e.KeyCode <> Keys.D3 AndAlso
             e.KeyCode <> Keys.D4 AndAlso e.KeyCode <> Keys.D5 AndAlso
             e.KeyCode <> Keys.D6 AndAlso e.KeyCode <> Keys.D7 AndAlso
             e.KeyCode <> Keys.D8 AndAlso e.KeyCode <> Keys.D9 AndAlso e.KeyCode <> Keys.Back AndAlso e.KeyCode <> Keys.OemPeriod AndAlso e.KeyCode <> Keys.OemMinus AndAlso e.KeyCode <> Keys.Decimal AndAlso e.KeyCode <> Keys.Subtract AndAlso
             e.KeyCode <> Keys.NumPad0 AndAlso e.KeyCode <> Keys.NumPad1 AndAlso
             e.KeyCode <> Keys.NumPad2 AndAlso e.KeyCode <> Keys.NumPad3 AndAlso
             e.KeyCode <> Keys.NumPad4 AndAlso e.KeyCode <> Keys.NumPad5 AndAlso
             e.KeyCode <> Keys.NumPad6 AndAlso e.KeyCode <> Keys.NumPad7 AndAlso
             e.KeyCode <> Keys.NumPad8 AndAlso e.KeyCode <> Keys.NumPad9 Then
                ' The typed character is dropped; Handled stays False so Delete, the arrows, Home
                ' and End still reach the text box.
                e.SuppressKeyPress = True
                e.Handled = False
                SendKeys.Send("")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter acts as Tab outside column 5. In column 5 it jumps to column 0 of the next row, or of
    ''' the same row when already on the last row, so focus never leaves the grid.
    ''' </summary>
    Private Sub OnPerceptionsKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvPercepciones.KeyDown

        'Alternativa para navegar entre los campos con la tecla enter si esta no funciona en cierto campo.

        If (e.KeyCode = Keys.Enter) And (dgvPercepciones.CurrentCell.ColumnIndex <> 5) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        ElseIf (e.KeyCode = Keys.Enter) And (dgvPercepciones.CurrentCell.ColumnIndex = 5) And (dgvPercepciones.CurrentCell.RowIndex <> dgvPercepciones.Rows.Count - 1) Then
            e.Handled = True
            dgvPercepciones.CurrentCell = dgvPercepciones.Rows(dgvPercepciones.CurrentCell.RowIndex + 1).Cells(0) 'aumenta en 1  
        ElseIf (e.KeyCode = Keys.Enter) And (dgvPercepciones.CurrentCell.ColumnIndex = 5) And (dgvPercepciones.CurrentCell.RowIndex = dgvPercepciones.Rows.Count - 1) Then
            e.Handled = True
            dgvPercepciones.CurrentCell = dgvPercepciones.Rows(dgvPercepciones.CurrentCell.RowIndex).Cells(0)

        End If

    End Sub

    ''' <summary>
    ''' Runs on the grid's own KeyPress. Any character other than a digit or '.' is marked handled,
    ''' including '-' and Enter's carriage return.
    ''' </summary>
    Private Sub FilterAllowedChars(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgvPercepciones.KeyPress
        Dim numbers As String = "0123456789."
        If numbers.IndexOf(e.KeyChar) = -1 Then
            e.Handled = True
        End If
    End Sub

End Class
End Namespace
