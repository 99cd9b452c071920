' Checks proposed hour-permission ranges for an employee, lays out the permission table and draws
' a select-all checkbox in the grid's first column header. Both range checks escape the times,
' query the Horarios rows of the employee's group through Obtener_dsDeSQL, and filter the grid's
' current rows with a DataView; they return True only when both come back empty. The header
' checkbox shares the _allSelected flag: the click handler flips it and copies it into every row's
' column 0, then draws the image at once. The CellPainting handler redraws the matching image
' whenever that header cell is painted again.
Imports Tempo_API_Contpaq
Imports System.Windows.Forms.DataGridView
Imports TalviVan.Tempo_Mantenimiento

Namespace TalviVan
Partial Public Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when no Horarios row of the employee's group and no existing grid
    ''' permission of the employee matches any of the listed range clauses. For example, an existing
    ''' permit from 10:00 to 12:00 and a proposed range from 09:00 to 13:00 match the first
    ''' RowFilter clause (10:00 &gt;= 09:00 and 12:00 &lt; 13:00), so the result is False.
    ''' </summary>
    Private Function HasNoOverlapForEmployee(pEmpleado As DataRow, pInicia As String, pTermina As String) As Boolean
        Dim lSalida As Boolean = False
        ' Doubling single quotes lets each value sit inside the quoted literals of both the SQL
        ' text and the RowFilter expression below.
        pInicia = Replace(pInicia, "'", "''")
        pTermina = Replace(pTermina, "'", "''")

        'Validar por horario
        Dim sql As String = "Select * From Horarios" & vbNewLine & "Where CodigoGrupo = " & pEmpleado("CodigoGrupo") & vbNewLine &
                                "and (('" & pInicia & "' >= HoraIniciaTurno and '" & pTermina & "' <= HoraTerminaTurno)" & vbNewLine &
                                "or ('" & pInicia & "' >= HoraEntradaComer and '" & pTermina & "' <= HoraSalidaComer)" & vbNewLine &
                                "or ('" & pInicia & "' < HoraEntradaComer" & vbNewLine &
                                "and '" & pTermina & "' > HoraSalidaComer)" & vbNewLine &
                                "or ('" & pInicia & "' < HoraIniciaTurno" & vbNewLine &
                                "and '" & pInicia & "' >= HoraTerminaTurno)" & vbNewLine &
                                "or ('" & pTermina & "' <= HoraIniciaTurno" & vbNewLine &
                                "and '" & pTermina & "' > HoraTerminaTurno))"

        ' Only the first table of the returned DataSet is read, and only its row count matters
        ' here.
        Dim dvConsultaValidador As New DataView(Obtener_dsDeSQL(sql, "Grupo", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

        'Validar contra permisos existentes
        Dim dvConsultaPermisos As New DataView(dgvPermisos.DataSource, "", "", DataViewRowState.CurrentRows)
        ' Empleado is compared unquoted, which matches the Integer type BuildPermisosColumns gives
        ' that column. The comparison stays within the grid's in-memory data, so unsaved rows
        ' shown in the grid count too.
        dvConsultaPermisos.RowFilter = "Empleado = " & pEmpleado("CodigoEmpleado") & " and ((HoraInicia >= '" & pInicia & "' and HoraTermina < '" & pTermina & "')" & vbNewLine &
                                       "or (HoraInicia >= '" & pInicia & "' and HoraTermina > '" & pTermina & "')" & vbNewLine &
                                       "or (HoraInicia <= '" & pInicia & "' and HoraTermina >= '" & pTermina & "')" & vbNewLine &
                                       "or ('" & pInicia & "' < HoraInicia and '" & pInicia & "' >= HoraTermina)" & vbNewLine &
                                       "or ('" & pTermina & "' <= HoraInicia and '" & pTermina & "' > HoraTermina) )"

        ' Plain And evaluates both counts. Either view having a row makes the result False.
        If dvConsultaValidador.Count = 0 And dvConsultaPermisos.Count = 0 Then
            lSalida = True
        End If

        Return lSalida

    End Function


    ''' <summary>
    ''' Runs the same Horarios query and grid RowFilter as HasNoOverlapForEmployee, with the same
    ''' True-only-when-both-empty result, so a change to one check's clauses leaves the other
    ''' unchanged.
    ''' </summary>
    Private Function HasNoConflictForEmployee(pEmpleado As DataRow, pInicia As String, pTermina As String) As Boolean
        Dim lSalida As Boolean = False
        pInicia = Replace(pInicia, "'", "''")
        pTermina = Replace(pTermina, "'", "''")

        'Validar por horario
        Dim sql As String = "Select * From Horarios" & vbNewLine & "Where CodigoGrupo = " & pEmpleado("CodigoGrupo") & vbNewLine &
                                "and (('" & pInicia & "' >= HoraIniciaTurno and '" & pTermina & "' <= HoraTerminaTurno)" & vbNewLine &
                                "or ('" & pInicia & "' >= HoraEntradaComer and '" & pTermina & "' <= HoraSalidaComer)" & vbNewLine &
                                "or ('" & pInicia & "' < HoraEntradaComer" & vbNewLine &
                                "and '" & pTermina & "' > HoraSalidaComer)" & vbNewLine &
                                "or ('" & pInicia & "' < HoraIniciaTurno" & vbNewLine &
                                "and '" & pInicia & "' >= HoraTerminaTurno)" & vbNewLine &
                                "or ('" & pTermina & "' <= HoraIniciaTurno" & vbNewLine &
                                "and '" & pTermina & "' > HoraTerminaTurno))"

        ' As in the other check, a row here makes the result False whatever the grid filter finds.
        Dim dvConsultaValidador As New DataView(Obtener_dsDeSQL(sql, "Grupo", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

        'Validar contra permisos existentes
        Dim dvConsultaPermisos As New DataView(dgvPermisos.DataSource, "", "", DataViewRowState.CurrentRows)
        dvConsultaPermisos.RowFilter = "Empleado = " & pEmpleado("CodigoEmpleado") & " and ((HoraInicia >= '" & pInicia & "' and HoraTermina < '" & pTermina & "')" & vbNewLine &
                                       "or (HoraInicia >= '" & pInicia & "' and HoraTermina > '" & pTermina & "')" & vbNewLine &
                                       "or (HoraInicia <= '" & pInicia & "' and HoraTermina >= '" & pTermina & "')" & vbNewLine &
                                       "or ('" & pInicia & "' < HoraInicia and '" & pInicia & "' >= HoraTermina)" & vbNewLine &
                                       "or ('" & pTermina & "' <= HoraInicia and '" & pTermina & "' > HoraTermina) )"
        If dvConsultaValidador.Count = 0 And dvConsultaPermisos.Count = 0 Then
            lSalida = True
        End If

        Return lSalida

    End Function

    ''' <summary>
    ''' Compares only the time pickers' Value properties.
    ''' </summary>
    Private Function ValidateTimeRange() As Boolean

        Dim lSalida As Boolean = False
        If chkPermisoPorDia.Checked Then
            If Me.dtpHoraInicial.Value > Me.dtpHoraFinal.Value Then
                lSalida = True
            Else
                lSalida = True
            End If
        Else
            ' When per-day mode is off, the start must be strictly earlier than the end. Equal
            ' times, such as 10:00 to 10:00, show the warning and return False.
            If Me.dtpHoraInicial.Value < Me.dtpHoraFinal.Value Then
                lSalida = True
            Else
                MsgBox("La hora de inicio no puede ser mayor o igual a la hora de término.", MsgBoxStyle.Exclamation, "TempOK")
                lSalida = False
            End If
        End If
        Return lSalida
    End Function

    ''' <summary>
    ''' Clearing first lets the layout be rebuilt without adding duplicate column names, which a
    ''' DataTable rejects. Seleccionado is added first, and the header handlers below treat column 0
    ''' as the selection column.
    ''' </summary>
    Private Sub BuildPermisosColumns()
        _permisosTable.Columns.Clear()
        _permisosTable.Columns.Add("Seleccionado", GetType(Boolean))
        _permisosTable.Columns.Add("NumeroPermiso", GetType(String))
        _permisosTable.Columns.Add("Clave", GetType(String))
        _permisosTable.Columns.Add("Empleado", GetType(Integer))
        _permisosTable.Columns.Add("Fecha", GetType(DateTime))
        _permisosTable.Columns.Add("HoraSalida", GetType(DateTime))
        _permisosTable.Columns.Add("NombreEmpleado", GetType(String))
        _permisosTable.Columns.Add("NombreEmpresa", GetType(String))
        _permisosTable.Columns.Add("NombreDepartamento", GetType(String))
        _permisosTable.Columns.Add("NombrePuesto", GetType(String))
        _permisosTable.Columns.Add("Color", GetType(String))
        _permisosTable.Columns.Add("Sincronizado", GetType(Integer))
        _permisosTable.Columns.Add("SeleccionadoTemporal", GetType(Boolean))
    End Sub

''' <summary>
''' Only the top-left header cell (row -1, column 0) is custom-drawn. All other cells keep the
''' default painting.
''' </summary>
Private Sub DrawHeaderCheckbox(ByVal sender As System.Windows.Forms.DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvPermisos.CellPainting

    If e.RowIndex = -1 And e.ColumnIndex = 0 Then
        ' Rellena el fondo de la celda

        Using brush As New SolidBrush(e.CellStyle.BackColor)
            e.Graphics.FillRectangle(brush, e.CellBounds)
        End Using


        ' Rellena los bordes

        e.Graphics.DrawLine(Pens.DarkGray, e.CellBounds.Left, e.CellBounds.Bottom - 1, e.CellBounds.Right, e.CellBounds.Bottom - 1)

        ' A dark-gray outer line with a white line one pixel inside gives the header a raised
        ' edge.
        e.Graphics.DrawLine(Pens.DarkGray, e.CellBounds.Left, e.CellBounds.Top, e.CellBounds.Right, e.CellBounds.Top)

        e.Graphics.DrawLine(Pens.White, e.CellBounds.Left, e.CellBounds.Top + 1, e.CellBounds.Right, e.CellBounds.Top + 1)

        e.Graphics.DrawLine(Pens.DarkGray, e.CellBounds.Right - 1, e.CellBounds.Top, e.CellBounds.Right - 1, e.CellBounds.Bottom)

        e.Graphics.DrawLine(Pens.White, e.CellBounds.Left, e.CellBounds.Top, e.CellBounds.Left, e.CellBounds.Bottom)

        ' Obtiene las imágenes de las cabeceras
        Dim imgCheck As Image = My.Resources.checked
        Dim imgUnchck As Image = My.Resources.unchecked


        ' Obtiene las coordenadas de las imágenes y las colocamos centradas en la columna
        Dim xImgCheck As Integer = e.CellBounds.Left + (e.CellBounds.Width - imgCheck.Width) / 2 - 1 - 2
        ' The "/" operator yields a Double that is rounded back to Integer. For example, with Left
        ' 0, Width 30 and a 13-pixel image: 0 + 8.5 - 3 = 5.5, which rounds to 6.
        Dim yImgCheck As Integer = e.CellBounds.Top + (e.CellBounds.Height - imgUnchck.Height) / 2 - 1

        ' Pinta las imágenes
        If _allSelected = True Then
            e.Graphics.DrawImage(imgCheck, xImgCheck, yImgCheck)
        Else
            e.Graphics.DrawImage(imgUnchck, xImgCheck, yImgCheck)
        End If

        ' Marking the event handled stops the grid's default header painting, so only the image is
        ' shown in this cell.
        e.Handled = True

    End If


End Sub

''' <summary>
''' Does nothing on an empty grid, which also keeps the Rows(0) access below in range.
''' </summary>
Private Sub HandleHeaderCellClick(ByVal sender As System.Windows.Forms.DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs)
    If dgvPermisos.Rows.Count > 0 Then
        Dim celda As DataGridViewCell
        If e.ColumnIndex = 0 Then
            ' The flag is flipped before it is written into column 0 of every row, so the rows and
            ' the header image share one value.
            _allSelected = Not _allSelected
            For Each row As DataGridViewRow In sender.Rows
                sender.Rows(row.Index).Cells(0).Value = _allSelected
            Next
        End If
        celda = sender.Columns(0).HeaderCell
        ' The immediate redraw and the selection move happen only for a click on the header cell
        ' itself.
        If e.RowIndex = -1 And e.ColumnIndex = 0 Then
            DrawCheckboxInCell(celda)
            ' Selecting the third cell of the first row moves the selection onto a cell outside
            ' column 0.
            sender.Rows(0).Cells(2).Selected = True
        End If

    End If

End Sub

''' <summary>
''' Draws through CreateGraphics outside the paint cycle. The next repaint of the header goes
''' through DrawHeaderCheckbox, which draws from the same _allSelected flag.
''' </summary>
Private Sub DrawCheckboxInCell(ByVal celda As DataGridViewCell)
    Dim imgCheck As Image = My.Resources.checked
    Dim imgUnchck As Image = My.Resources.unchecked

    ' Restaura el fondo de la celda
    Using Brush As New SolidBrush(celda.Style.BackColor)
        celda.DataGridView.CreateGraphics().FillRectangle(Brush, celda.DataGridView.Bounds)
    End Using

    ' Obtiene las coordenadas de las imágenes y las colocamos centradas en la columna
    Dim xImgCheck As Integer = (celda.ContentBounds.Width - imgCheck.Width) / 2 - 1
    Dim yImgCheck As Integer = (celda.ContentBounds.Height - imgUnchck.Height) / 2 - 1

    ' Pinta las imágenes
    If _allSelected = True Then

        ' The image's left edge sits 7 pixels left of the content centre. For a 30-pixel-wide
        ' content area starting at X 0, that is 15 - 7 = 8.
        celda.DataGridView.CreateGraphics().DrawImage(imgCheck, celda.ContentBounds.X + CInt(celda.ContentBounds.Width / 2) - 7, celda.ContentBounds.Y + 1)

    Else
        celda.DataGridView.CreateGraphics().DrawImage(imgUnchck, celda.ContentBounds.X + CInt(celda.ContentBounds.Width / 2) - 7, celda.ContentBounds.Y + 1)
    End If

End Sub

End Class
End Namespace
