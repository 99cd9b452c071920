' Handles editing on the form's grids and signs text strings. In the perceptions/deductions grid,
' the choice in column 0 sets which concept table the description combo uses, along with default
' amounts and whether the gravado cell can be edited. Each edit then splits the amounts between
' gravado and exento and recomputes the two totals text boxes. The incapacity and overtime grids
' attach a keystroke filter each time a text editor opens, swallow Enter, and format amounts to
' two decimals when an edit ends. dtTipoPercepciones and _exentoSource must hold ClaveConcepto and
' Descripcion columns before a row's column 0 is edited, because they become combo data sources.
' SignString signs a UTF-8 string with SHA1 and returns Base64.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net.Mail
Imports System.Text.RegularExpressions.Regex
Imports System.Xml.Serialization
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Web
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports Tempo_API_Contpaq
Imports DataMatrix.net
Imports VariablesDeIniciacion
Imports csHuellaDigital

Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Concept list bound to a row's description combo when that row's clave shows "PERCEPCIONES".
    ''' It must contain ClaveConcepto and Descripcion columns, and the key "098" must be present for
    ''' the default to display a description.
    ''' </summary>
    Dim dtTipoPercepciones As DataTable
    ''' <summary>
    ''' Concept list bound to the description combo for "OTROS DEDUCCIONES" rows. It starts as an
    ''' empty table, so the default key "018" shows no description until rows are loaded into it.
    ''' </summary>
    Dim _exentoSource As New DataTable
    ''' <summary>
    ''' Keystroke-tracking state for the overtime grid. Within this file these fields are only
    ''' cleared, in ResetKeyState, when an edit begins in column 2.
    ''' </summary>
    Dim _lastKeyCode As Keys
    Dim _heldKeyCode As Keys
    Dim _isEditing As Boolean
    Dim _editStep As Integer


    ''' <summary>
    ''' Runs after any cell edit in the perceptions grid. Depending on the edited column, it either
    ''' resets the row for a new clave or refreshes its type columns or normalizes its amounts. In
    ''' every case it then re-sums all rows into the totals text boxes. Columns 6 and 7 are made
    ''' read-only on each call.
    ''' </summary>
    Public Sub dgvPercepciones_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPercepciones.CellEndEdit
        dgvPercepciones.Columns(6).ReadOnly = True
        dgvPercepciones.Columns(7).ReadOnly = True
        If e.ColumnIndex = 0 Then
            Dim Valor As String = dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave").FormattedValue.ToString()
            Dim Posicion As Integer = (TryCast(dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave"), DataGridViewComboBoxCell)).Items.IndexOf(Valor)
            Dim Posicion1 As Integer = Posicion + 1
            Dim cboCell = (TryCast(dgvPercepciones.Rows(e.RowIndex).Cells("ColumDescripcion"), DataGridViewComboBoxCell))
            ' Choosing a perception binds the perception concept list and selects key "098". It
            ' unlocks the gravado cell and zeroes exento and both hour columns, so the row starts
            ' with a clean amount.
            If Valor = "PERCEPCIONES" Then
                cboCell.DataSource = dtTipoPercepciones
                cboCell.ValueMember = "ClaveConcepto"
                cboCell.DisplayMember = "Descripcion"
                cboCell.Value = "098"
                ' The selected concept key and its display text are copied, upper-cased, into the
                ' hidden type columns. Column 3 then mirrors the clave value.
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnTipo").Value = cboCell.Value.ToString.ToUpper()
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnTipoD").Value = cboCell.FormattedValue.ToString.ToUpper()
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteGravado").Value = "0.00"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnImporteGravado").ReadOnly = False
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteExento").Value = "0"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumHorasdobles").Value = "0"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumHorassimples").Value = "0"
                dgvPercepciones.Rows(e.RowIndex).Cells(3).Value = dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave").Value
            ElseIf Valor = "OTROS DEDUCCIONES" Then
                cboCell.DataSource = _exentoSource
                cboCell.ValueMember = "ClaveConcepto"
                cboCell.DisplayMember = "Descripcion"
                cboCell.Value = "018"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnTipo").Value = cboCell.Value.ToString.ToUpper()
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnTipoD").Value = cboCell.FormattedValue.ToString.ToUpper()
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteGravado").Value = "0"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnImporteGravado").ReadOnly = True
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteExento").Value = "0.00"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumHorasdobles").Value = "0"
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumHorassimples").Value = "0"
                dgvPercepciones.Rows(e.RowIndex).Cells(3).Value = dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave").Value
            End If
        End If
        ' When the user picks a description directly, the type columns and column 3 are refreshed
        ' from the combo and clave. This happens only if the combo has items, which requires that
        ' column 0 was chosen first.
        If e.ColumnIndex = 1 Then
            If (TryCast(dgvPercepciones.Rows(e.RowIndex).Cells("ColumDescripcion"), DataGridViewComboBoxCell)).Items.Count > 0 Then

                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnTipo").Value = dgvPercepciones.Rows(e.RowIndex).Cells("ColumDescripcion").Value.ToString().ToUpper()
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumnTipoD").Value = dgvPercepciones.Rows(e.RowIndex).Cells("ColumDescripcion").FormattedValue.ToString().ToUpper()
                dgvPercepciones.Rows(e.RowIndex).Cells(3).Value = dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave").Value.ToString().ToUpper()
            End If
        End If

        ' After an amount edit, the row's whole amount is moved to one side according to its
        ' clave. For example, a perception with gravado 100 and exento 20 becomes gravado 120,
        ' exento 0. Deduction rows end with gravado 0 and the amount in exento.
        If e.ColumnIndex = 4 OrElse e.ColumnIndex = 5 Then
            If dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave").FormattedValue.ToString() = "PERCEPCIONES" Then
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteGravado").Value = Convert.ToDouble(dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteGravado").Value) + Convert.ToDouble(dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteExento").Value)
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteExento").Value = 0
            ElseIf dgvPercepciones.Rows(e.RowIndex).Cells("ColumClave").FormattedValue.ToString() = "OTROS DEDUCCIONES" Then
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteGravado").Value = 0
                dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteExento").Value = Convert.ToDouble(dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteGravado").Value) + Convert.ToDouble(dgvPercepciones.Rows(e.RowIndex).Cells("ColumImporteExento").Value)
            End If

            ' After an edit in column 5, two Backspace keystrokes are queued with SendKeys. They
            ' go to whichever control has focus once the handler returns.
            If e.ColumnIndex = 5 Then
                SendKeys.Send("{BS}")
                SendKeys.Send("{BS}")
            End If
            If dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing AndAlso Not IsDBNull(dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) AndAlso dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim <> "" Then
                dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Convert.ToDouble(dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).ToString("0.00", CultureInfo.InvariantCulture)
            Else
                dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0.00"
            End If
        End If

        ' Totals are rebuilt from scratch on every end-edit rather than adjusted incrementally. A
        ' changed or deleted row is therefore reflected only after the next edit.
        Dim SumGravado As Double = 0.0
        Dim SumExento As Double = 0.0

        Dim SumHorasDobles As Double = 0.0
        Dim SumHorassimples As Double = 0.0


        ' The last row is skipped; in a grid that allows adding rows, this is the empty new-row
        ' placeholder. Blank cells count as zero.
        For i = 0 To dgvPercepciones.Rows.Count - 2
            ' The gravado total reads ColumImporteTotalGravado, while the per-row logic above
            ' writes ColumImporteGravado.
            If dgvPercepciones.Rows(i).Cells("ColumImporteTotalGravado").Value Is Nothing OrElse dgvPercepciones.Rows(i).Cells("ColumImporteTotalGravado").Value.ToString.Trim = "" Then
                SumGravado += 0.0
            Else
                SumGravado += Convert.ToDouble(dgvPercepciones.Rows(i).Cells("ColumImporteTotalGravado").Value)
            End If
            If dgvPercepciones.Rows(i).Cells("ColumImporteExento").Value Is Nothing OrElse dgvPercepciones.Rows(i).Cells("ColumImporteExento").Value.ToString.Trim = "" Then
                SumExento += 0.0
            Else
                SumExento += Convert.ToDouble(dgvPercepciones.Rows(i).Cells("ColumImporteExento").Value)
            End If


            If dgvPercepciones.Rows(i).Cells("ColumHorasdobles").Value Is Nothing OrElse dgvPercepciones.Rows(i).Cells("ColumHorasdobles").Value.ToString.Trim = "" Then
                SumHorasDobles += 0.0
            Else
                SumHorasDobles += Convert.ToDouble(dgvPercepciones.Rows(i).Cells("ColumHorasdobles").Value)
            End If
            If dgvPercepciones.Rows(i).Cells("ColumHorassimples").Value Is Nothing OrElse dgvPercepciones.Rows(i).Cells("ColumHorassimples").Value.ToString.Trim = "" Then
                SumHorassimples += 0.0
            Else
                SumHorassimples += Convert.ToDouble(dgvPercepciones.Rows(i).Cells("ColumHorassimples").Value)
            End If
        Next

        ' Totals use the default ToString, so 120.5 shows as "120.5" rather than with fixed
        ' decimals.
        txtGravadoPercepciones.Text = SumGravado.ToString
        txtExentoPercepciones.Text = SumExento.ToString

        ' Text typed into column 3 is stored upper-cased.
        If e.ColumnIndex = 3 And dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing Then
            dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = dgvPercepciones.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.ToUpper
        End If
    End Sub


    ''' <summary>
    ''' When an edit ends in column 2 of the incapacity grid, the value is formatted to two decimals
    ''' using the current culture. A blank or null value becomes the number 0 rather than "0.00".
    ''' </summary>
    Private Sub FormatIncapacidadesCell(sender As Object, e As DataGridViewCellEventArgs) Handles dgvIncapacidades.CellEndEdit
        If e.ColumnIndex = 2 Then
            If dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing AndAlso Not IsDBNull(dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) AndAlso dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim <> "" Then
                dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Convert.ToDouble(dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).ToString("0.00")
            Else
                dgvIncapacidades.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same formatting for column 3 of the overtime grid. Blank or null values become the number 0.
    ''' </summary>
    Private Sub FormatHorasExtrasCell(sender As Object, e As DataGridViewCellEventArgs) Handles dgvHorasExtras.CellEndEdit
        If e.ColumnIndex = 3 Then
            If dgvHorasExtras.Rows(e.RowIndex).Cells(e.ColumnIndex).Value IsNot Nothing AndAlso Not IsDBNull(dgvHorasExtras.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) AndAlso dgvHorasExtras.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString.Trim <> "" Then
                dgvHorasExtras.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Convert.ToDouble(dgvHorasExtras.Rows(e.RowIndex).Cells(e.ColumnIndex).Value).ToString("0.00")
            Else
                dgvHorasExtras.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whenever an editor opens outside column 0, the key filter is hooked to it. This assumes the
    ''' editing control is a text box for those columns, since DirectCast throws otherwise. Removing
    ''' the handler before adding it keeps a reused editor from running the filter twice per key.
    ''' </summary>
    Private Sub AttachIncapacidadKeyFilter(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvIncapacidades.EditingControlShowing
        If Not (dgvIncapacidades.CurrentCell.ColumnIndex = 0) Then
            ' The KeyDown handler is detached and attached again each time an editing control is shown.
            RemoveHandler DirectCast(e.Control, DataGridViewTextBoxEditingControl).KeyDown, AddressOf FilterIncapacidadesKeys
            AddHandler DirectCast(e.Control, DataGridViewTextBoxEditingControl).KeyDown, AddressOf FilterIncapacidadesKeys
        End If
    End Sub
    ''' <summary>
    ''' Checks the current cell's column on every KeyDown because one shared editor serves all
    ''' filtered columns. Keys allowed: column 1 takes digits and Backspace; column 2 also takes
    ''' period, minus and Enter. Other columns are not filtered.
    ''' </summary>
    Private Sub FilterIncapacidadesKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
        If dgvIncapacidades.CurrentCell.ColumnIndex = 1 Then
            ' Column 1 takes only top-row and keypad digits plus Backspace. A rejected key is
            ' suppressed here so it never reaches the cell.
            If Not (e.KeyCode = Keys.D0 OrElse e.KeyCode = Keys.D1 OrElse e.KeyCode = Keys.D2 OrElse e.KeyCode = Keys.D3 OrElse e.KeyCode = Keys.D4 OrElse e.KeyCode = Keys.D5 OrElse e.KeyCode = Keys.D6 OrElse e.KeyCode = Keys.D7 OrElse e.KeyCode = Keys.D8 OrElse e.KeyCode = Keys.D9) AndAlso Not (e.KeyCode = Keys.Back) AndAlso Not (e.KeyCode = Keys.NumPad0) AndAlso Not (e.KeyCode = Keys.NumPad1) AndAlso Not (e.KeyCode = Keys.NumPad2) AndAlso Not (e.KeyCode = Keys.NumPad3) AndAlso Not (e.KeyCode = Keys.NumPad4) AndAlso Not (e.KeyCode = Keys.NumPad5) AndAlso Not (e.KeyCode = Keys.NumPad6) AndAlso Not (e.KeyCode = Keys.NumPad7) AndAlso Not (e.KeyCode = Keys.NumPad8) AndAlso Not (e.KeyCode = Keys.NumPad9) Then
                e.SuppressKeyPress = True
            End If
        ElseIf dgvIncapacidades.CurrentCell.ColumnIndex = 2 Then
            ' Column 2 holds a decimal amount, so period, minus and Enter are also let through.
            If Not (e.KeyCode = Keys.D0 OrElse e.KeyCode = Keys.D1 OrElse e.KeyCode = Keys.D2 OrElse e.KeyCode = Keys.D3 OrElse e.KeyCode = Keys.D4 OrElse e.KeyCode = Keys.D5 OrElse e.KeyCode = Keys.D6 OrElse e.KeyCode = Keys.D7 OrElse e.KeyCode = Keys.D8 OrElse e.KeyCode = Keys.D9) AndAlso Not (e.KeyCode = Keys.Back) AndAlso Not (e.KeyCode = Keys.OemPeriod) AndAlso Not (e.KeyCode = Keys.OemMinus) AndAlso Not (e.KeyCode = Keys.NumPad0) AndAlso Not (e.KeyCode = Keys.NumPad1) AndAlso Not (e.KeyCode = Keys.NumPad2) AndAlso Not (e.KeyCode = Keys.NumPad3) AndAlso Not (e.KeyCode = Keys.NumPad4) AndAlso Not (e.KeyCode = Keys.NumPad5) AndAlso Not (e.KeyCode = Keys.NumPad6) AndAlso Not (e.KeyCode = Keys.NumPad7) AndAlso Not (e.KeyCode = Keys.NumPad8) AndAlso Not (e.KeyCode = Keys.NumPad9) AndAlso Not (e.KeyCode = Keys.Enter) Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hooks FilterHorasExtrasKeys to the overtime grid's text editor for every column except 0.
    ''' The remove-then-add pattern keeps one subscription per editor.
    ''' </summary>
    Private Sub AttachHorasKeyFilter(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvHorasExtras.EditingControlShowing
        If Not (dgvHorasExtras.CurrentCell.ColumnIndex = 0) Then
            RemoveHandler DirectCast(e.Control, DataGridViewTextBoxEditingControl).KeyDown, AddressOf FilterHorasExtrasKeys
            AddHandler DirectCast(e.Control, DataGridViewTextBoxEditingControl).KeyDown, AddressOf FilterHorasExtrasKeys
        End If
    End Sub
    ''' <summary>
    ''' Columns 1 and 2 of the overtime grid take only digits and Backspace. Column 3 also accepts
    ''' minus and Enter, but not period.
    ''' </summary>
    Private Sub FilterHorasExtrasKeys(ByVal sender As Object, ByVal e As KeyEventArgs)
        If dgvHorasExtras.CurrentCell.ColumnIndex = 1 Or dgvHorasExtras.CurrentCell.ColumnIndex = 2 Then
            If Not (e.KeyCode = Keys.D0 OrElse e.KeyCode = Keys.D1 OrElse e.KeyCode = Keys.D2 OrElse e.KeyCode = Keys.D3 OrElse e.KeyCode = Keys.D4 OrElse e.KeyCode = Keys.D5 OrElse e.KeyCode = Keys.D6 OrElse e.KeyCode = Keys.D7 OrElse e.KeyCode = Keys.D8 OrElse e.KeyCode = Keys.D9) AndAlso Not (e.KeyCode = Keys.Back) AndAlso Not (e.KeyCode = Keys.NumPad0) AndAlso Not (e.KeyCode = Keys.NumPad1) AndAlso Not (e.KeyCode = Keys.NumPad2) AndAlso Not (e.KeyCode = Keys.NumPad3) AndAlso Not (e.KeyCode = Keys.NumPad4) AndAlso Not (e.KeyCode = Keys.NumPad5) AndAlso Not (e.KeyCode = Keys.NumPad6) AndAlso Not (e.KeyCode = Keys.NumPad7) AndAlso Not (e.KeyCode = Keys.NumPad8) AndAlso Not (e.KeyCode = Keys.NumPad9) Then
                e.SuppressKeyPress = True
            End If
        ElseIf dgvHorasExtras.CurrentCell.ColumnIndex = 3 Then
            If Not (e.KeyCode = Keys.D0 OrElse e.KeyCode = Keys.D1 OrElse e.KeyCode = Keys.D2 OrElse e.KeyCode = Keys.D3 OrElse e.KeyCode = Keys.D4 OrElse e.KeyCode = Keys.D5 OrElse e.KeyCode = Keys.D6 OrElse e.KeyCode = Keys.D7 OrElse e.KeyCode = Keys.D8 OrElse e.KeyCode = Keys.D9) AndAlso Not (e.KeyCode = Keys.Back) AndAlso Not (e.KeyCode = Keys.OemMinus) AndAlso Not (e.KeyCode = Keys.NumPad0) AndAlso Not (e.KeyCode = Keys.NumPad1) AndAlso Not (e.KeyCode = Keys.NumPad2) AndAlso Not (e.KeyCode = Keys.NumPad3) AndAlso Not (e.KeyCode = Keys.NumPad4) AndAlso Not (e.KeyCode = Keys.NumPad5) AndAlso Not (e.KeyCode = Keys.NumPad6) AndAlso Not (e.KeyCode = Keys.NumPad7) AndAlso Not (e.KeyCode = Keys.NumPad8) AndAlso Not (e.KeyCode = Keys.NumPad9) AndAlso Not (e.KeyCode = Keys.Enter) Then
                e.SuppressKeyPress = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the incapacity grid is marked handled so the grid's own Enter processing does not
    ''' run. An Escape keystroke is then queued to the focused control.
    ''' </summary>
    Private Sub SuppressEnterKey(sender As Object, e As KeyEventArgs) Handles dgvIncapacidades.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{escape}")
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling for the overtime grid.
    ''' </summary>
    Private Sub SuppressEnterKeyAlt(sender As Object, e As KeyEventArgs) Handles dgvHorasExtras.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{escape}")
        End If
    End Sub

    ''' <summary>
    ''' When an overtime edit starts in column 2, the shared keystroke-tracking fields are reset.
    ''' This stops state left over from a previous edit from affecting the new one.
    ''' </summary>
    Private Sub ResetKeyState(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvHorasExtras.CellBeginEdit
        If dgvHorasExtras.CurrentCell.ColumnIndex = 2 Then
            _lastKeyCode = Keys.None
            _heldKeyCode = Keys.None
            _heldKeyCode = Keys.None
            _editStep = 0
            _isEditing = False
        End If
    End Sub

    ''' <summary>
    ''' Gets a key provider from OpenKeyFile using only the password. If none is returned, the
    ''' result is String.Empty, so callers must treat an empty string as failure. Otherwise the
    ''' UTF-8 bytes of OriginalString are signed with an SHA1 hash and the signature is returned as
    ''' Base64.
    ''' </summary>
    Public Function SignString(pKeyFile As String, pPassword As String, OriginalString As String) As String

        Dim result = String.Empty
        Dim csp = OpenKeyFile(pPassword)
        If csp Is Nothing = False Then
            Dim dataToSign As Byte() = Encoding.UTF8.GetBytes(OriginalString)
            result = Convert.ToBase64String(csp.SignData(dataToSign, New SHA1CryptoServiceProvider()))
        End If
        Return result
    End Function
End Class
End Namespace
