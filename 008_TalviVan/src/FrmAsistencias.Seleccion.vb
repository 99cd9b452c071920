Namespace TalviVan
Partial Public Class FrmAsistencias
    Inherits Form

    'Flag to set CheckBox as checked or unchecked

    Friend WithEvents lblAsistencias9 As Label
    ''' <summary>
    ''' The three count labels pair by number with dgvAsistencias7, 8 and 9, and each is written
    ''' only by the RefreshCountLabel method with the same number.
    ''' </summary>
    Friend WithEvents lblAsistencias8 As Label
    Friend WithEvents lblAsistencias7 As Label
    ''' <summary>
    ''' UpdateToolbarState shows this button when it hides tsbInactivar and hides it when it shows
    ''' tsbInactivar, so after it runs exactly one of the two is visible.
    ''' </summary>
    Friend WithEvents tsbActivar As ToolStripButton

    ''' <summary>
    ''' Runs on any change to the PIN, name or code text. It reads RowCount as it stands when the
    ''' event fires, so 12 rows gives "12" followed by a resource text.
    ''' </summary>
    Private Sub RefreshCountLabel7() Handles txtPIN.TextChanged, txtNombre.TextChanged, txtCodigo.TextChanged
        lblAsistencias7.Text = dgvAsistencias7.RowCount & ResourceStringDecoder5.DecodeResource(879779026, 1095415029, 1254668288)
    End Sub
    ''' <summary>
    ''' Works the same way as RefreshCountLabel7, but for grid 8, and is triggered when the
    ''' mobile-access filter menu item is checked or unchecked.
    ''' </summary>
    Private Sub RefreshCountLabel8() Handles tsmiFiltroAccMovil.CheckedChanged
        lblAsistencias8.Text = dgvAsistencias8.RowCount & ResourceStringDecoder5.DecodeResource(1573498158, 1095415005, 1254668288)
    End Sub
    ''' <summary>
    ''' It has no Handles clause here, so label 9 changes only when this method is called directly.
    ''' </summary>
    Private Sub RefreshCountLabel9()
        lblAsistencias9.Text = dgvAsistencias9.RowCount & ResourceStringDecoder5.DecodeResource(630190957, 1095414949, 1254668288)
    End Sub

    ''' <summary>
    ''' The sender is cast to DataGridView, so only grids may be wired to this handler. Header
    ''' clicks trigger it only on grid 7.
    ''' </summary>
    Private Sub HandleRightClick(sender As Object, e As MouseEventArgs) Handles dgvAsistencias9.MouseDown, dgvAsistencias8.MouseDown, dgvAsistencias7.MouseDown, dgvAsistencias7.ColumnHeaderMouseClick
        ' Abre el menu dandole click dercho
        SeleccionaClikDerecho(sender, e, CType(sender, DataGridView))
    End Sub

    ''' <summary>
    ''' Matching by Name keeps the sender's own selection while every other grid inside
    ''' gbAsistencias is cleared. Grids outside that group box are not touched.
    ''' </summary>
    Private Sub ClearOtherSelections(sender As DataGridView, e As EventArgs) 'delselecciona todo menos el seleccionado.
        For Each c As Control In gbAsistencias.Controls
            If TypeOf c Is DataGridView Then
                If sender.Name <> c.Name Then
                    CType(c, DataGridView).ClearSelection()
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Setting both colours back to the system highlight pair undoes any custom selection colours
    ''' on that grid.
    ''' </summary>
    Private Sub ApplySelectionStyle(sender As DataGridView, e As EventArgs) ' refresca modificaciones a los colores implementados
        sender.DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
        sender.DefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
    End Sub
    Private Sub ToggleCheckCell(sender As DataGridView, e As DataGridViewCellEventArgs) ' realiza la palomea cuando la columna 0 es clikeada
        ' AndAlso reads CurrentCell only when the grid has rows, so an empty grid skips the
        ' toggle.
        If sender.RowCount > 0 AndAlso sender.CurrentCell.ColumnIndex = 0 Then
            ' A DBNull cell becomes True, because Not cannot be applied to DBNull. Any other value
            ' is negated, so True turns False and False turns True.
            If DBNull.Value.Equals(sender.CurrentCell.Value) Then
                sender.CurrentCell.Value = True
            Else
                sender.CurrentCell.Value = Not sender.CurrentCell.Value
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the column-0 header cell is custom-painted. It gets a background, a bevel of lines, and
    ''' the checked or unchecked image chosen by _allChecked.
    ''' </summary>
    Private Sub PaintCheckHeader(sender As DataGridView, e As DataGridViewCellPaintingEventArgs)
        ' agrega una palomita cuando la columna 0 del datagridview 
        If e.RowIndex = -1 And e.ColumnIndex = 0 Then
            Using b As New SolidBrush(e.CellStyle.BackColor)
                e.Graphics.FillRectangle(b, e.CellBounds)
            End Using
            ' The grey bottom, top and right lines plus the white inner top and left lines give
            ' the header a raised look.
            e.Graphics.DrawLine(Pens.DarkGray, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right, CInt(e.CellBounds.Bottom - 1))
            e.Graphics.DrawLine(Pens.DarkGray, e.CellBounds.Left, e.CellBounds.Top, e.CellBounds.Right, e.CellBounds.Top)
            e.Graphics.DrawLine(Pens.White, e.CellBounds.Left, e.CellBounds.Top + 1, e.CellBounds.Right, CInt(e.CellBounds.Top + 1))
            e.Graphics.DrawLine(Pens.DarkGray, CInt(e.CellBounds.Right - 1), e.CellBounds.Top, CInt(e.CellBounds.Right - 1), e.CellBounds.Bottom)
            e.Graphics.DrawLine(Pens.White, e.CellBounds.Left, e.CellBounds.Top, e.CellBounds.Left, CInt(e.CellBounds.Bottom))

            Dim checkedImage As Image = My.Resources.Resources.checked
            Dim uncheckedImage As Image = My.Resources.Resources.unchecked
            ' For a 40-pixel-wide cell at Left 100 with a 16-pixel image, x = 100 + 12 - 3 = 109,
            ' three pixels left of exact centre. For a 22-pixel height, y lands at Top + 2.
            Dim x As Integer = CInt(e.CellBounds.Left + (e.CellBounds.Width - checkedImage.Width) / 2 - 1 - 2)
            Dim y As Integer = CInt(e.CellBounds.Top + (e.CellBounds.Height - uncheckedImage.Height) / 2 - 1)

            If _allChecked Then
                e.Graphics.DrawImage(checkedImage, x, y)
            Else
                e.Graphics.DrawImage(uncheckedImage, x, y)
            End If
            ' Marking the paint as handled stops the grid's default header painting from drawing
            ' over the image.
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Any event with ColumnIndex 0 flips _allChecked and writes the new value into column 0 of
    ''' every row, overriding rows toggled one by one. Only when the event is on the header row is
    ''' the checkbox image redrawn at once.
    ''' </summary>
    Private Sub HandleHeaderClick(sender As DataGridView, e As DataGridViewCellMouseEventArgs)
        ' Metodo que hace los checkboxes cuando les picas
        If e.ColumnIndex = 0 Then
            _allChecked = Not _allChecked
            ' Indexing by row.Index reaches the same row as the loop variable.
            For Each row As DataGridViewRow In sender.Rows
                sender.Rows(row.Index).Cells(0).Value = _allChecked
            Next
        End If
        Dim cell As DataGridViewCell = sender.Columns(0).HeaderCell
        If e.RowIndex = -1 And e.ColumnIndex = 0 Then
            PaintCheckCell(cell)
        End If
    End Sub
    'Helper method to update the header cell Checkbox.
    Private Sub PaintCheckCell(celda As DataGridViewCell)
        ' CreateGraphics draws straight onto the grid's surface, so this image lasts only until
        ' the next paint. At that point PaintCheckHeader redraws it from the same _allChecked
        ' value.
        Using g As Graphics = celda.DataGridView.CreateGraphics()
        Using b As New SolidBrush(celda.Style.BackColor)
            ' Filling the header's display rectangle with the cell's back colour erases the
            ' previous image before the new one is drawn.
            g.FillRectangle(b, celda.DataGridView.GetCellDisplayRectangle(celda.ColumnIndex, -1, False))
        End Using
        Dim checkedImage As Image = My.Resources.Resources.checked
        Dim uncheckedImage As Image = My.Resources.Resources.unchecked
        Dim x As Integer = CInt((celda.ContentBounds.Width - checkedImage.Width) / 2 - 1)
        Dim y As Integer = CInt((celda.ContentBounds.Height - uncheckedImage.Height) / 2 - 1)
        If _allChecked Then
            ' The image goes 7 pixels left of the content centre and 1 pixel below the content
            ' top. For content 30 wide at X 0, that gives x = 0 + 15 - 7 = 8.
            g.DrawImage(checkedImage, celda.ContentBounds.X + CInt(celda.ContentBounds.Width / 2) - 7, celda.ContentBounds.Y + 1)
        Else
            g.DrawImage(uncheckedImage, celda.ContentBounds.X + CInt(celda.ContentBounds.Width / 2) - 7, celda.ContentBounds.Y + 1)
        End If
        End Using
    End Sub
    ''' <summary>
    ''' This is the handler for tsbInactivar. It collects the checked ids and builds status text.
    ''' After a Yes on the confirmation it runs the status text, then runs a mode-specific query
    ''' with the ids substituted in, reports the affected count and reloads the data.
    ''' </summary>
    Private Sub SaveAttendance(sender As Object, e As EventArgs) Handles tsbInactivar.Click
        ' Resetting _allChecked first makes the header show unchecked after the reload.
        _allChecked = False
        Me.Cursor = Cursors.WaitCursor

        ' The id list is kept in _selectedIds and later replaces a placeholder inside the stored
        ' query text.
        _selectedIds = BuildSelectedIds()
        Dim evento As String = BuildStatusReport(ResourceStringDecoder5.DecodeResource(1449287297, 1095415445, 1254668316))
        ' With no checked rows there is no prompt and nothing runs. Only the cursor is restored.
        If (_selectedIds.Length > 0) Then
            If MessageBox.Show(ResourceStringDecoder5.DecodeResource(4767118, 1095415531, 1254668390), ResourceStringDecoder5.DecodeResource(1837967186, 1095415323, 1254668296), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim affected As Object
                ' The status text runs only when BuildStatusReport produced some, and its result
                ' is discarded. The count shown below therefore comes from the mode-specific query
                ' alone.
                If evento.Length > 0 Then
                    EjecutaAfectacion(evento, Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder5.DecodeResource(1180064415, 1095415303, 1254668316))
                End If
                ' _attendanceMode decides which stored query SeleccionaQuery supplies. Both
                ' branches then substitute _selectedIds for a placeholder and store the returned
                ' result in affected.
                If _attendanceMode = ResourceStringDecoder5.DecodeResource(1265344980, 1095415349, 1254668310) Then
                    affected = EjecutaAfectacion(SeleccionaQuery(ResourceStringDecoder5.DecodeResource(1038406740, 1095415373, 1254668320)).Replace(ResourceStringDecoder5.DecodeResource(965448382, 1095415397, 1254668288), _selectedIds), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder5.DecodeResource(1765278, 1095415393, 1254668316))
                Else
                    affected = EjecutaAfectacion(SeleccionaQuery(ResourceStringDecoder5.DecodeResource(1359056172, 1095415179, 1254668338)).Replace(ResourceStringDecoder5.DecodeResource(1666770471, 1095415203, 1254668288), _selectedIds), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder5.DecodeResource(88549655, 1095415215, 1254668316))
                End If
                ' A positive count is shown inside the success message. Zero or less shows a
                ' separate information message.
                If (affected > 0) Then
                    MessageBox.Show(ResourceStringDecoder5.DecodeResource(626636321, 1095415091, 1254668404) & affected & ResourceStringDecoder5.DecodeResource(1351399537, 1095415125, 1254668290), ResourceStringDecoder5.DecodeResource(617746871, 1095415109, 1254668296), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(ResourceStringDecoder5.DecodeResource(418465011, 1095414941, 1254668320), ResourceStringDecoder5.DecodeResource(1516419404, 1095414925, 1254668296), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                ' The reload happens only after a Yes, so declining leaves the grids and their
                ' checks as they were.
                LoadAttendanceData()
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Every row of every grid in gbAsistencias is scanned. When one cell matches a resource text,
    ''' text is appended that combines pStatus, a cell of dgvEmpleados' current row and two cells of
    ''' the row. The result is empty when no row matches.
    ''' </summary>
    Private Function BuildStatusReport(pStatus As String) As String
        Dim Afectacion As String = String.Empty
        For Each ctl As Control In gbAsistencias.Controls
            If TypeOf ctl Is DataGridView Then
                For Each row As DataGridViewRow In CType(ctl, DataGridView).Rows
                    ' The branches share the first test and split on the second. An equal second
                    ' cell appends two fragments, while a different one appends one.
                    If row.Cells(ResourceStringDecoder5.DecodeResource(2026350303, 1095416615, 1254668298)).Value.ToString = ResourceStringDecoder5.DecodeResource(2001575355, 1095416623, 1254668304) And row.Cells(ResourceStringDecoder5.DecodeResource(941977226, 1095416647, 1254668288)).Value.ToString = ResourceStringDecoder5.DecodeResource(695247692, 1095416651, 1254668308) Then
                        Afectacion += ResourceStringDecoder5.DecodeResource(843007563, 1095416491, 1254668408) & pStatus & ResourceStringDecoder5.DecodeResource(411138233, 1095416555, 1254668376) &
                            dgvEmpleados.CurrentRow.Cells(ResourceStringDecoder5.DecodeResource(1761454957, 1095416337, 1254668318)).Value & ResourceStringDecoder5.DecodeResource(1552397902, 1095416381, 1254668348) &
                            row.Cells(ResourceStringDecoder5.DecodeResource(1255718304, 1095416387, 1254668342)).Value & ResourceStringDecoder5.DecodeResource(556171204, 1095416397, 1254668314) &
                            row.Cells(ResourceStringDecoder5.DecodeResource(1921968137, 1095416437, 1254668304)).Value & ResourceStringDecoder5.DecodeResource(183725266, 1095416433, 1254668316) &
                            IIf(pStatus = ResourceStringDecoder5.DecodeResource(806037403, 1095416445, 1254668316), ResourceStringDecoder5.DecodeResource(1614315245, 1095416217, 1254668348), ResourceStringDecoder5.DecodeResource(803235590, 1095416217, 1254668312)) &
                            ResourceStringDecoder5.DecodeResource(1550209508, 1095416199, 1254668318)
                        ' The leading value here becomes a resource text when pStatus matches
                        ' another resource text. Otherwise it is pStatus itself.
                        Afectacion += ResourceStringDecoder5.DecodeResource(1054039299, 1095416301, 1254668414) & IIf(pStatus = ResourceStringDecoder5.DecodeResource(1396300897, 1095416297, 1254668316), ResourceStringDecoder5.DecodeResource(338133129, 1095416085, 1254668316), pStatus) &
                            ResourceStringDecoder5.DecodeResource(1002985472, 1095416149, 1254668376) & dgvEmpleados.CurrentRow.Cells(ResourceStringDecoder5.DecodeResource(396716328, 1095416147, 1254668318)).Value &
                            ResourceStringDecoder5.DecodeResource(74707973, 1095416171, 1254668320) & row.Cells(ResourceStringDecoder5.DecodeResource(765953438, 1095415993, 1254668342)).Value &
                            ResourceStringDecoder5.DecodeResource(1770964407, 1095415995, 1254668314) & row.Cells(ResourceStringDecoder5.DecodeResource(1181466222, 1095415971, 1254668304)).Value &
                            ResourceStringDecoder5.DecodeResource(495988847, 1095415983, 1254668316) &
                            IIf(pStatus = ResourceStringDecoder5.DecodeResource(1825254299, 1095415979, 1254668316), ResourceStringDecoder5.DecodeResource(892781093, 1095416055, 1254668348), ResourceStringDecoder5.DecodeResource(1234088445, 1095416055, 1254668312)) &
                            ResourceStringDecoder5.DecodeResource(692843033, 1095416061, 1254668318)
                    ElseIf row.Cells(ResourceStringDecoder5.DecodeResource(29908920, 1095416047, 1254668298)).Value.ToString = ResourceStringDecoder5.DecodeResource(576924348, 1095415831, 1254668304) And row.Cells(ResourceStringDecoder5.DecodeResource(1430391259, 1095415823, 1254668288)).Value.ToString <> ResourceStringDecoder5.DecodeResource(99195873, 1095415859, 1254668308) Then
                        Afectacion += ResourceStringDecoder5.DecodeResource(119988950, 1095415705, 1254668414) & IIf(pStatus = ResourceStringDecoder5.DecodeResource(1503679896, 1095415685, 1254668316), ResourceStringDecoder5.DecodeResource(721935749, 1095415681, 1254668316), pStatus) &
                            ResourceStringDecoder5.DecodeResource(1541546930, 1095415745, 1254668376) & dgvEmpleados.CurrentRow.Cells(ResourceStringDecoder5.DecodeResource(1930335693, 1095415759, 1254668318)).Value &
                            ResourceStringDecoder5.DecodeResource(941614496, 1095415559, 1254668320) & row.Cells(ResourceStringDecoder5.DecodeResource(1002438705, 1095415637, 1254668342)).Value &
                            ResourceStringDecoder5.DecodeResource(1012754588, 1095415639, 1254668314) & row.Cells(ResourceStringDecoder5.DecodeResource(263561652, 1095415647, 1254668304)).Value &
                            ResourceStringDecoder5.DecodeResource(74832305, 1095415643, 1254668316) &
                            IIf(pStatus = ResourceStringDecoder5.DecodeResource(1798250252, 1095415623, 1254668316), ResourceStringDecoder5.DecodeResource(697341416, 1095415651, 1254668348), ResourceStringDecoder5.DecodeResource(1209378715, 1095415651, 1254668312)) &
                            ResourceStringDecoder5.DecodeResource(1532233715, 1095415657, 1254668318)
                    End If
                Next
            End If
        Next

        ' The result is empty when no row matched. SaveAttendance runs the text only when it is
        ' not empty.
        Return Afectacion
    End Function
    ''' <summary>
    ''' Every row of every grid in gbAsistencias whose tested cell matches contributes a resource
    ''' separator followed by its id cell, in grid then row order.
    ''' </summary>
    Private Function BuildSelectedIds() As String
        Dim Ids As String = String.Empty
        For Each ctl As Control In gbAsistencias.Controls
            If TypeOf ctl Is DataGridView Then
                For Each row As DataGridViewRow In CType(ctl, DataGridView).Rows
                    If row.Cells(ResourceStringDecoder5.DecodeResource(1148821711, 1095416805, 1254668298)).Value.ToString = ResourceStringDecoder5.DecodeResource(689230080, 1095416813, 1254668304) Then
                        Ids += ResourceStringDecoder5.DecodeResource(1756782688, 1095416809, 1254668316) & row.Cells(ResourceStringDecoder5.DecodeResource(864967845, 1095416629, 1254668348)).Value
                    End If
                Next
            End If
        Next
        ' Mid(Ids, 3) drops the first two characters, removing a leading separator of that length.
        ' An empty string stays empty, which is how SaveAttendance detects that nothing is
        ' checked.
        Ids = Mid(Ids, 3)
        Return Ids
    End Function
    ''' <summary>
    ''' The current row's status cell is compared with a resource text. A match shows only
    ''' tsbInactivar, anything else shows only tsbActivar. With no current row, both buttons keep
    ''' their previous visibility.
    ''' </summary>
    Private Sub UpdateToolbarState(sender As DataGridView, e As DataGridViewCellEventArgs)
        ' sirve para ver cual switch de menu es visible cuando se checa o no
        If sender.CurrentRow IsNot Nothing Then
            If sender.CurrentRow.Cells(ResourceStringDecoder5.DecodeResource(917348792, 1095416783, 1254668344)).Value = ResourceStringDecoder5.DecodeResource(1146457889, 1095416779, 1254668316) Then
                tsbInactivar.Visible = True
                tsbActivar.Visible = False
            Else
                tsbActivar.Visible = True
                tsbInactivar.Visible = False
            End If
        End If
    End Sub
End Class
End Namespace
