' Shows one employee's clock punches in nine day grids centred on the date in dtpFecha5, and
' handles employee search, filtering and reloading. LoadAttendanceGrids builds one DataView per
' day over the shared table in _dataSetChecadas, binds it to its grid and can colour inactive rows
' through ColorAttendanceRows. ApplySelectionColors resets the selection colours of every grid in
' gbAsistencias. When AccessibleDescription equals a given resource string, it also either
' rebuilds the grids or, if no punches are loaded yet, calls LoadAttendanceData. The Load handler
' sets AccessibleDescription before anything else runs. ApplyEmployeeFilter passes the filter
' state kept in _filtroEmpleados through FrmFiltraEmpleados and applies the result to
' _dataViewEmpleados.
Imports System.Globalization

Namespace TalviVan
Partial Public Class FrmAsistencias
    Inherits System.Windows.Forms.Form

#Region "Metodos"



    ''' <summary>
    ''' Needs a current row in dgvEmpleados and a loaded _dataSetChecadas. Grid n shows the day at
    ''' offset n minus 5 from dtpFecha5, so if the picked date is a Wednesday, grid 1 shows the
    ''' previous Saturday and grid 9 the following Sunday.
    ''' </summary>
    Private Sub LoadAttendanceGrids()
        Cursor = Cursors.WaitCursor
        Dim dc As DataColumn
        ' A new column object is made on every call, but it is only added when the table lacks an
        ' OK column, so repeated loads reuse the first one.
        dc = New DataColumn("OK", GetType(Boolean))
        dc.ReadOnly = False
        Dim strFecha1, strFecha2, strFecha3, strFecha4, strFecha5, strFecha6, strFecha7, strFecha8, strFecha9 As String
        Dim dv, dv2, dv3, dv4, dv5, dv6, dv7, dv8, dv9 As DataView

        'Comienza visualizacion de las asistencias
        strFecha1 = StrConv(DateAdd(DateInterval.Day, -4, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        ' The employee's PIN is taken from column 3 of the current employee row and inserted
        ' unquoted, so it is compared as a number. The date is given as the invariant "MM/dd/yyyy"
        ' text, inside a # date literal.
        dv = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha1 & "#", "Hora_Checada", DataViewRowState.CurrentRows)

        ' All nine views share the same table, so the writable Boolean OK column is added once and
        ' then appears in every grid; adding a second column with the same name would throw.
        If dv.Table.Columns("OK") Is Nothing Then
            dv.Table.Columns.Add(dc)
            ' Moves the column at index 18 to the front. That is the new OK column when the table
            ' had 18 columns before the add, so the check column shows first in each grid.
            dv.Table.Columns(18).SetOrdinal(0)
        End If

        ' Binding happens before ConfiguraDgv and the colouring pass, so both work on the rows and
        ' columns this view has just produced.
        dgvAsistencias1.DataSource = dv
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias1, ResourceStringDecoder5.DecodeResource(211684559, 1095414161, 1254668344))
        ' Rows are only coloured by state while the tsmiFiltroInactivas menu item is checked.
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias1)

        ' Same as the first day but offset -3; the OK column already exists, so no column step is
        ' needed here or below.
        strFecha2 = StrConv(DateAdd(DateInterval.Day, -3, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv2 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha2 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias2.DataSource = dv2
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias2, ResourceStringDecoder5.DecodeResource(1968995693, 1095414061, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias2)

        strFecha3 = StrConv(DateAdd(DateInterval.Day, -2, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv3 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha3 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias3.DataSource = dv3
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias3, ResourceStringDecoder5.DecodeResource(1272003007, 1095414009, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias3)

        strFecha4 = StrConv(DateAdd(DateInterval.Day, -1, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv4 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha4 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias4.DataSource = dv4
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias4, ResourceStringDecoder5.DecodeResource(834935064, 1095405493, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias4)

        ' Offset 0 places the picked date itself in the middle grid, with four days on each side.
        strFecha5 = StrConv(DateAdd(DateInterval.Day, 0, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv5 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha5 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias5.DataSource = dv5
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias5, ResourceStringDecoder5.DecodeResource(698381352, 1095405377, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias5)

        strFecha6 = StrConv(DateAdd(DateInterval.Day, 1, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv6 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha6 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias6.DataSource = dv6
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias6, ResourceStringDecoder5.DecodeResource(729636893, 1095405085, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias6)

        strFecha7 = StrConv(DateAdd(DateInterval.Day, 2, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv7 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha7 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias7.DataSource = dv7
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias7, ResourceStringDecoder5.DecodeResource(1958134696, 1095404969, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias7)

        strFecha8 = StrConv(DateAdd(DateInterval.Day, 3, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv8 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha8 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias8.DataSource = dv8
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias8, ResourceStringDecoder5.DecodeResource(863687366, 1095404901, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias8)

        strFecha9 = StrConv(DateAdd(DateInterval.Day, 4, dtpFecha5.Value).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), VbStrConv.ProperCase)
        dv9 = New DataView(_dataSetChecadas.Tables(0), "PIN = " & dgvEmpleados.CurrentRow.Cells(3).Value & " AND Fecha = #" & strFecha9 & "#", "Hora_Checada", DataViewRowState.CurrentRows)
        dgvAsistencias9.DataSource = dv9
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvAsistencias9, ResourceStringDecoder5.DecodeResource(1127516723, 1095404593, 1254668344))
        If tsmiFiltroInactivas.Checked Then ColorAttendanceRows(dgvAsistencias9)

        ' The total across the nine grids, for example 2+0+3+1+4+0+0+2+1 = 13, is turned into text
        ' implicitly when assigned to the label.
        lblCantidadAsistenciasMostradas.Text = dgvAsistencias1.RowCount + dgvAsistencias2.RowCount + dgvAsistencias3.RowCount + dgvAsistencias4.RowCount + dgvAsistencias5.RowCount + dgvAsistencias6.RowCount + dgvAsistencias7.RowCount + dgvAsistencias8.RowCount + dgvAsistencias9.RowCount
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gives rows whose Estado cell is "Inactivo" red text and all other rows black text. Setting
    ''' black explicitly resets a row that was red before.
    ''' </summary>
    Private Sub ColorAttendanceRows(ByVal sender As DataGridView)
        For Each dgvFiltro As DataGridViewRow In sender.Rows
            If dgvFiltro.Cells("Estado").Value = "Inactivo" Then
                dgvFiltro.DefaultCellStyle.ForeColor = Color.Red
            Else : dgvFiltro.DefaultCellStyle.ForeColor = Color.Black
            End If
        Next

        ' Clearing the selection stops the default first-row highlight from hiding the red text.
        sender.ClearSelection()
    End Sub


#End Region

#Region "Eventos"

    ''' <summary>
    ''' Shows the grid's row count followed by " Asistencias", so three rows read "3 Asistencias".
    ''' </summary>
    Private Sub UpdateAttendanceCount1()
        lblAsistencias1.Text = dgvAsistencias1.RowCount & " Asistencias"
    End Sub

    Private Sub UpdateAttendanceCount4()
        lblAsistencias4.Text = dgvAsistencias4.RowCount & " Asistencias"
    End Sub

    Private Sub UpdateAttendanceCount5()
        lblAsistencias5.Text = dgvAsistencias5.RowCount & " Asistencias"
    End Sub

    Private Sub UpdateAttendanceCount2()
        lblAsistencias2.Text = dgvAsistencias2.RowCount & " Asistencias"
    End Sub

    Private Sub UpdateAttendanceCount3()
        lblAsistencias3.Text = dgvAsistencias3.RowCount & " Asistencias"
    End Sub

    Private Sub UpdateAttendanceCount6()
        lblAsistencias6.Text = dgvAsistencias6.RowCount & " Asistencias"
    End Sub

    ''' <summary>
    ''' All three search boxes share this handler; the sender tells IniciaBusqueda which box
    ''' changed.
    ''' </summary>
    Private Sub SearchEmployees(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCodigo.TextChanged, txtPIN.TextChanged, txtNombre.TextChanged
        IniciaBusqueda(sender, txtCodigo, txtNombre, txtPIN, dgvEmpleados)
    End Sub

    ''' <summary>
    ''' Opens the employee filter dialog seeded with the last saved criteria, then saves the new
    ''' criteria and reapplies the returned filter to the employee grid.
    ''' </summary>
    Private Sub ApplyEmployeeFilter()
        Dim frmFiltraEmps As FrmFiltraEmpleados = Nothing
        Try
            Cursor = Cursors.WaitCursor
            Dim strFiltro As String = String.Empty
            ' Lets pending messages run so the wait cursor appears before the dialog is built.
            My.Application.DoEvents()
            frmFiltraEmps = New FrmFiltraEmpleados
            With frmFiltraEmps
                .strCampoDelFoco = "CToolStripLabel1"
                ' Passing in the saved values makes the dialog reopen with the user's previous
                ' choices.
                .strTipoPeriodo = _filtroEmpleados.TipoPeriodo
                .strArea = _filtroEmpleados.Area
                .strCentroCosto = _filtroEmpleados.CentroCosto
                .strDepartamento = _filtroEmpleados.Departamento
                .strPuesto = _filtroEmpleados.Puesto
                .strTipoEmpleado = _filtroEmpleados.TipoEmpleado
                .strTiposDeHorario = _filtroEmpleados.TipoHorario
                .strHorario = _filtroEmpleados.Horario
                .strEstado = _filtroEmpleados.Status
                .IniciarForma()
                My.Application.DoEvents()
                .ShowDialog(Me)
                ' The criteria are copied back whatever way the dialog was closed.
                _filtroEmpleados.TipoPeriodo = .strTipoPeriodo
                _filtroEmpleados.Area = .strArea
                _filtroEmpleados.CentroCosto = .strCentroCosto
                _filtroEmpleados.Departamento = .strDepartamento
                _filtroEmpleados.Puesto = .strPuesto
                _filtroEmpleados.TipoEmpleado = .strTipoEmpleado
                _filtroEmpleados.TipoHorario = .strTiposDeHorario
                _filtroEmpleados.Horario = .strHorario
                _filtroEmpleados.Status = .strEstado

                ' "Sin Filtro" clears the filter and a non-empty string replaces it. An empty
                ' string leaves the employee grid and its current filter unchanged.
                If .strFiltro = "Sin Filtro" OrElse .strFiltro.Length > 0 Then
                    If .strFiltro = "Sin Filtro" Then
                        strFiltro = String.Empty
                        ' A LIKE '*' pattern matches any Nombre value, which in effect lifts the
                        ' earlier filter.
                        _dataViewEmpleados.RowFilter = "Nombre like '*'"
                    Else
                        strFiltro = .strFiltro
                        _dataViewEmpleados.RowFilter = strFiltro
                        ' Only a real filter string is stored in _filtroEmpleados.Filtro; choosing
                        ' "Sin Filtro" leaves the stored value as it was.
                        _filtroEmpleados.Filtro = .strFiltro
                    End If

                    dgvEmpleados.DataSource = _dataViewEmpleados
                    ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, ResourceStringDecoder5.DecodeResource(1029966309, 1095414429, 1254668340))
                    dgvEmpleados.Refresh()
                    dgvEmpleados.Update()
                    ' Rows are coloured White and Lavender only when the filter left at least one
                    ' employee.
                    If dgvEmpleados.RowCount > 0 Then
                        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
                    End If
                End If
            End With
            ' ShowDialog does not dispose the form, so it is disposed here after its fields have
            ' been read back.
            frmFiltraEmps.Dispose()
            Cursor = Cursors.Default
        Catch ex As Exception
            ' The form is disposed only if it was created before the failure, and the cursor is
            ' reset before the error is reported.
            If frmFiltraEmps IsNot Nothing Then frmFiltraEmps.Dispose()
            Cursor = Cursors.Default
            LanzarFormaDeExcepciones(ex, ResourceStringDecoder5.DecodeResource(1509210564, 1095414429, 1254668312))
        End Try
    End Sub

    ''' <summary>
    ''' White selection background with black text makes selected cells in every attendance grid
    ''' look unselected.
    ''' </summary>
    Private Sub ApplySelectionColors(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        For Each ctrl As Control In gbAsistencias.Controls
            If TypeOf ctrl Is DataGridView Then
                CType(ctrl, DataGridView).DefaultCellStyle.SelectionBackColor = Color.White
                CType(ctrl, DataGridView).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
        Next

        ' AccessibleDescription acts as a form-level flag; the grids are reloaded only while it
        ' holds this value.
        If Me.AccessibleDescription = ResourceStringDecoder5.DecodeResource(2127949010, 1095414605, 1254668300) Then
            ' Before the first load there is no punches data set, so the full load runs instead
            ' of rebinding the grids.
            If _dataSetChecadas IsNot Nothing Then
                LoadAttendanceGrids()
            Else
                LoadAttendanceData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs when the form loads: sets the flag that ApplySelectionColors checks, then calls
    ''' ClearOtherSelections for the employee grid.
    ''' </summary>
    Private Sub RefreshAttendanceView() Handles MyBase.Load
        Me.AccessibleDescription = ResourceStringDecoder5.DecodeResource(75118987, 1095414609, 1254668300)
        ClearOtherSelections(dgvEmpleados, Nothing)
    End Sub

    ''' <summary>
    ''' Toggling this menu item reloads the attendance data and reopens the filter drop-down, which
    ''' closes when an item is clicked. Nothing happens when no employees are listed.
    ''' </summary>
    Private Sub ShowAttendanceFilterMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiFiltroAccMovil.CheckedChanged
        If dgvEmpleados.RowCount > 0 Then
            LoadAttendanceData()
            tsbFiltroAistencias.ShowDropDown()
        End If
    End Sub

    ''' <summary>
    ''' With employees listed, starts the terminal extraction through FrmPrincipal and then reloads
    ''' attendance so the new punches show. Otherwise it shows a critical message box and extracts
    ''' nothing.
    ''' </summary>
    Private Sub ExtractTerminalLogs(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If dgvEmpleados.RowCount > 0 Then
            My.Forms.FrmPrincipal.LanzarExtraccion_Terminales(ResourceStringDecoder5.DecodeResource(1606388853, 1095414675, 1254668302))
            LoadAttendanceData()
        Else
            MsgBox(ResourceStringDecoder5.DecodeResource(2042677836, 1095414581, 1254668418), MsgBoxStyle.Critical, ResourceStringDecoder5.DecodeResource(1365025278, 1095414565, 1254668296))
        End If
    End Sub

    Private Sub NoOpHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

End Class
End Namespace
