' Builds one long text record for the employee selected in dgvEmpleadosTimbrables. It joins, in a
' fixed order, pieces of text returned by ResourceTextLookup.GetDecryptedValue with values from
' the form's text boxes, date pickers, combo box, the four amount fields and the current grid row.
' Extra sections are added only when their source holds data: the perception and deduction tables,
' and the incapacity and overtime grids. BuildCadenaOriginal only reads the amount fields and the
' tables, so they must be filled before it is called. ReverseAsciiString is a separate helper that
' turns a byte array into text with its characters in reverse order.
Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits Form

    ''' <summary>
    ''' Amounts read by BuildCadenaOriginal and never changed by it. BaseAmount appears three times
    ''' in the result and Deductions twice on its own, so each must hold its final value before the
    ''' string is built.
    ''' </summary>
    Private BaseAmount As Double
    Private GrossPay As Double
    Private Deductions As Double
    Private NetPay As Double

    ''' <summary>
    ''' Returns the record as a single string with no check of the inputs. dgvEmpleadosTimbrables
    ''' must have a current row, because several steps read CurrentRow.Cells directly. The order of
    ''' the appends fixes the order of the fields, so moving a line changes the output.
    ''' </summary>
    Private Function BuildCadenaOriginal() As String
        Dim cadena As String

        ' The issue date is formatted with a pattern from the lookup and trimmed, then wrapped
        ' between two lookup pieces.
        cadena = ResourceTextLookup.GetDecryptedValue(353387625, 1945066097, 1095826137) + dtpFecha.Value.ToString(ResourceTextLookup.GetDecryptedValue(1681611323, 1945066099, 1095826135)).Trim + ResourceTextLookup.GetDecryptedValue(406736084, 1945066041, 1095826067)
        ' The middle value is worked out here and not stored, for example GrossPay 1000 and
        ' Deductions 150 give "850". Double.ToString follows the current culture, so 850.5 prints
        ' as "850,5" where the comma is the decimal separator.
        cadena += ResourceTextLookup.GetDecryptedValue(138483971, 1945066043, 1095826135) + BaseAmount.ToString + ResourceTextLookup.GetDecryptedValue(1917589638, 1945066045, 1095826135) + (GrossPay - Deductions).ToString + ResourceTextLookup.GetDecryptedValue(1524494613, 1945066015, 1095826167) + NetPay.ToString
        cadena += ResourceTextLookup.GetDecryptedValue(1781583753, 1945065985, 1095826135) + txtMetodoDePago.Text.Trim + ResourceTextLookup.GetDecryptedValue(1518814582, 1945065987, 1095826135) + txtLugarExpedicion.Text.Trim
        ' CallByName reads a property, whose name also comes from the lookup, from each cell's
        ' Value at run time. The object in the cell must expose that property, or the late-bound
        ' call fails.
        cadena += ResourceTextLookup.GetDecryptedValue(1492202316, 1945065989, 1095826135) + dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(1687939247, 1945066235, 1095826115)).Value.ToString.Replace(ResourceTextLookup.GetDecryptedValue(1265215451, 1945066237, 1095826135), ResourceTextLookup.GetDecryptedValue(967123509, 1945066237, 1095826133)).Trim & CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(1592481250, 1945066207, 1095826167)).Value, ResourceTextLookup.GetDecryptedValue(867959827, 1945066183, 1095826141), CallType.Get) & ResourceTextLookup.GetDecryptedValue(1425000048, 1945066185, 1095826135) & CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(1269938883, 1945066149, 1095826121)).Value, ResourceTextLookup.GetDecryptedValue(1672497775, 1945066157, 1095826141), CallType.Get)
        cadena += ResourceTextLookup.GetDecryptedValue(2005046114, 1945066159, 1095826135) & CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(632014482, 1945064817, 1095826167)).Value, ResourceTextLookup.GetDecryptedValue(1585374701, 1945064825, 1095826141), CallType.Get) & ResourceTextLookup.GetDecryptedValue(546140725, 1945064827, 1095826135) & txtColoniaEmpresa.Text.Trim
        cadena += ResourceTextLookup.GetDecryptedValue(1001757911, 1945064829, 1095826135) & CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(864401702, 1945064799, 1095826167)).Value, ResourceTextLookup.GetDecryptedValue(1550274006, 1945064775, 1095826141), CallType.Get) & ResourceTextLookup.GetDecryptedValue(894917320, 1945064777, 1095826135) & txtMunicipioEmpresa.Text.Trim
        cadena += ResourceTextLookup.GetDecryptedValue(293243654, 1945064779, 1095826135) + txtEstadoEmpresa.Text.Trim + ResourceTextLookup.GetDecryptedValue(852460191, 1945064781, 1095826135) + txtPaisEmpresa.Text.Trim + ResourceTextLookup.GetDecryptedValue(2068675959, 1945064783, 1095826135) & CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(2128023707, 1945064727, 1095826173)).Value, ResourceTextLookup.GetDecryptedValue(240766836, 1945064735, 1095826141), CallType.Get)
        cadena += ResourceTextLookup.GetDecryptedValue(1456349909, 1945064705, 1095826135) & CallByName(dgvEmpleadosTimbrables.CurrentRow.Cells(ResourceTextLookup.GetDecryptedValue(1260762276, 1945064939, 1095826175)).Value, ResourceTextLookup.GetDecryptedValue(1516829379, 1945064915, 1095826141), CallType.Get) & ResourceTextLookup.GetDecryptedValue(2064959657, 1945064917, 1095826135)
        ' The three text boxes are joined with nothing between them, so together they make one
        ' value before the next separator.
        cadena += txtInicialesRFC.Text.Trim + txtRFCFecha.Text.Trim + txtHomoClave.Text.Trim + ResourceTextLookup.GetDecryptedValue(1736620887, 1945064919, 1095826135) + txtNombre.Text.Trim
        ' BaseAmount is written twice in a row, and Deductions is handled the same way on the next
        ' line.
        cadena += ResourceTextLookup.GetDecryptedValue(503928189, 1945064877, 1095826147) + BaseAmount.ToString + ResourceTextLookup.GetDecryptedValue(1719848276, 1945064879, 1095826135) + BaseAmount.ToString
        cadena += ResourceTextLookup.GetDecryptedValue(1500486680, 1945064857, 1095826143) + Deductions.ToString + ResourceTextLookup.GetDecryptedValue(140625994, 1945064859, 1095826135) + Deductions.ToString
        cadena += ResourceTextLookup.GetDecryptedValue(1641156158, 1945064837, 1095826143) + txtCodigoEmpleado.Text.Trim + ResourceTextLookup.GetDecryptedValue(1544699375, 1945064839, 1095826135) + txtInicialesCurp.Text.Trim + txtCURPFecha.Text.Trim + txtCurpF.Text.Trim
        ' The number written is the combo box position plus two. The first item gives "2", and
        ' with nothing selected (SelectedIndex -1) the result is "1". The date uses Value.Date, so
        ' any time of day is dropped before formatting.
        cadena += ResourceTextLookup.GetDecryptedValue(1651920396, 1945064841, 1095826135) + (cmbContratacion.SelectedIndex + 2).ToString.Trim + ResourceTextLookup.GetDecryptedValue(1484139706, 1945064843, 1095826135) + dtpFecha.Value.Date.ToString(ResourceTextLookup.GetDecryptedValue(1627723980, 1945064575, 1095826113))
        cadena += ResourceTextLookup.GetDecryptedValue(1567097438, 1945064545, 1095826135) + dtpFechaInicial.Value.Date.ToString(ResourceTextLookup.GetDecryptedValue(777930756, 1945064533, 1095826113)) + ResourceTextLookup.GetDecryptedValue(320923963, 1945064535, 1095826135) + dtpFechaFinal.Value.Date.ToString(ResourceTextLookup.GetDecryptedValue(1970280664, 1945064523, 1095826113))
        ' Text box values are trimmed but not checked, so an empty box adds only the separator in
        ' front of it.
        cadena += ResourceTextLookup.GetDecryptedValue(1771276029, 1945064525, 1095826135) + txtDiaspagados.Text.Trim + ResourceTextLookup.GetDecryptedValue(962879989, 1945064527, 1095826135) + txtTipoPeriodoEmpleado1.Text.Trim

        ' The whole perception section, including its two totals, is left out when the table has
        ' no rows. Otherwise, each row adds five trimmed column values in table order. A DBNull
        ' cell turns into an empty string.
        If PerceptionsTable.Rows.Count > 0 Then
            cadena += ResourceTextLookup.GetDecryptedValue(705000371, 1945064497, 1095826135) + TotalPerceptionsTaxed.ToString.Trim() + ResourceTextLookup.GetDecryptedValue(55596872, 1945064499, 1095826135) + TotalPerceptionsExempt.ToString.Trim()
            For i As Integer = 0 To PerceptionsTable.Rows.Count - 1
                cadena += ResourceTextLookup.GetDecryptedValue(845361685, 1945064501, 1095826135) + PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(821457710, 1945064509, 1095826141)).ToString.Trim() + ResourceTextLookup.GetDecryptedValue(250429252, 1945064511, 1095826135) + PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(348027527, 1945064489, 1095826143)).ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(438905471, 1945064491, 1095826135) + PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1722128226, 1945064475, 1095826117)).ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(1238642789, 1945064477, 1095826135) + PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1657368074, 1945064459, 1095826139)).ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(613120522, 1945064461, 1095826135) + PerceptionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(774866623, 1945064697, 1095826137)).ToString.Trim()
            Next
        End If

        ' Follows the same layout as the perception section, with the deduction totals and
        ' columns.
        If DeductionsTable.Rows.Count > 0 Then
            cadena += ResourceTextLookup.GetDecryptedValue(621940413, 1945064699, 1095826135) + TotalDeductionsTaxed.ToString.Trim() + ResourceTextLookup.GetDecryptedValue(424467137, 1945064701, 1095826135) + TotalDeductionsExempt.ToString.Trim()
            For i As Integer = 0 To DeductionsTable.Rows.Count - 1
                cadena += ResourceTextLookup.GetDecryptedValue(1837469362, 1945064703, 1095826135) + DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(16592752, 1945064679, 1095826141)).ToString.Trim() + ResourceTextLookup.GetDecryptedValue(1075376499, 1945064681, 1095826135) + DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1244707303, 1945064659, 1095826143)).ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(17406514, 1945064661, 1095826135) + DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(644268596, 1945064645, 1095826117)).ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(1832034814, 1945064647, 1095826135) + DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(902971609, 1945064629, 1095826139)).ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(318664181, 1945064631, 1095826135) + DeductionsTable.Rows(i)(ResourceTextLookup.GetDecryptedValue(1882357729, 1945064611, 1095826137)).ToString.Trim()
            Next
        End If

        ' The loop stops one row short of the end. With Rows.Count of 3 it visits rows 0 and 1,
        ' which leaves out the empty new-entry row that a grid allowing added rows keeps last. A
        ' count of 1 adds nothing.
        If dgvIncapacidades.Rows.Count > 1 Then
            For i As Integer = 0 To dgvIncapacidades.Rows.Count - 2

                ' FormattedValue gives the text shown in the combo cell, not the stored value.
                Dim tipoIncapacidad As String = dgvIncapacidades.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(2001327061, 1945064581, 1095826167)).FormattedValue.ToString
                ' The code is the position of the shown text in the cell's item list, plus one.
                ' The third item gives 2 + 1 = 3. Text not found in the list gives -1 + 1 = 0.
                Dim claveIncapacidad As Integer = (CType(dgvIncapacidades.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(1469527219, 1945065319, 1095826167)), DataGridViewComboBoxCell).Items.IndexOf(tipoIncapacidad)) + 1
                ' Each cell read through Value.ToString must hold a value, because a cell whose
                ' Value is Nothing raises an exception here.
                cadena += ResourceTextLookup.GetDecryptedValue(675847316, 1945065321, 1095826135) + dgvIncapacidades.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(902458975, 1945065291, 1095826167)).Value.ToString.Trim() + ResourceTextLookup.GetDecryptedValue(1528847987, 1945065293, 1095826135) + claveIncapacidad.ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(1728057463, 1945065295, 1095826135) + dgvIncapacidades.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(472874059, 1945065249, 1095826119)).Value.ToString.Trim()

            Next
        End If

        ' Skips the last row in the same way as the incapacity grid above.
        If dgvHorasExtras.Rows.Count > 1 Then
            For i As Integer = 0 To dgvHorasExtras.Rows.Count - 2

                ' Takes the displayed text of the type cell, which is then trimmed and written as
                ' it is, without mapping it to a number.
                Dim tipoHoraExtra As String = dgvHorasExtras.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(2139063267, 1945065239, 1095826115)).FormattedValue.ToString
                cadena += ResourceTextLookup.GetDecryptedValue(26246893, 1945065241, 1095826135) + dgvHorasExtras.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(1003398175, 1945065217, 1095826141)).Value.ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(260124543, 1945065219, 1095826135) + tipoHoraExtra.Trim
                cadena += ResourceTextLookup.GetDecryptedValue(1550792270, 1945065221, 1095826135) + dgvHorasExtras.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(1950244574, 1945065465, 1095826113)).Value.ToString.Trim()
                cadena += ResourceTextLookup.GetDecryptedValue(40661373, 1945065467, 1095826135) + dgvHorasExtras.Rows(i).Cells(ResourceTextLookup.GetDecryptedValue(757075799, 1945065429, 1095826127)).Value.ToString.Trim()

            Next
        End If

        ' A closing piece is always appended, even when none of the optional sections were added.
        cadena += ResourceTextLookup.GetDecryptedValue(12048448, 1945065433, 1095826129)

        Return cadena
    End Function

    ''' <summary>
    ''' Decodes the bytes as ASCII and appends the characters to the starting text from the lookup,
    ''' last byte first.
    ''' </summary>
    Private Function ReverseAsciiString(numCertificadoHex As Byte()) As String

        Dim caracteres As String = ResourceTextLookup.GetDecryptedValue(738060756, 1945066373, 1095826133)
        ' In ASCII decoding, any byte above 127 becomes "?", so such bytes cannot be recovered
        ' from the result.
        Dim listaDeCaracteres As Char() = System.Text.Encoding.ASCII.GetChars(numCertificadoHex)

        ' The loop counts down from the end. The bytes 0x31, 0x32, 0x33 decode to "1", "2", "3"
        ' and are appended as "321". An empty array returns only the starting text.
        For index As Integer = listaDeCaracteres.Length - 1 To 0 Step -1
            caracteres += listaDeCaracteres(index).ToString()
        Next

        Return caracteres
    End Function

End Class
End Namespace
