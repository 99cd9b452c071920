' Sorts one client's employees into two grids by the UbiGPS flag on each employee's mobile-access
' detail record, and lets the user move rows between the grids and save the changes. CargaDatos
' fills dgvEmpleadosNUBE with employees whose flag is false or missing and dgvUbicaNube with those
' whose flag is true. It keeps a copy of each grid's table. The move buttons shift selected rows
' between the two bound DataTables. On save, each copy is compared with its current grid, and
' every employee that left a grid is written back with the flag for the other grid; the copies are
' then refreshed.
Namespace TalviVan
Public Class FrmIntegracionEmpleadosZonaMóvil
    ''' <summary>
    ''' v_idCliente and v_idSerie select the mobile-access header, and v_empleadoID is passed to the
    ''' employee query.
    ''' </summary>
    Dim v_idCliente As Object, v_idSerie As Object, dtsZonaMovil As DataSet, v_empleadoID As Integer
    Dim funcEmpleado As New Funciones_Empleados
    Dim funcDetAccMovil As New Funciones_DetAccMovil
    Dim funcAccMovil As New Funciones_AccMovil
    ''' <summary>
    ''' Id of the mobile-access header loaded in CargaDatos; every detail record saved by
    ''' tsbGrabar_Click points to it.
    ''' </summary>
    Dim v_ideAccMovil As Object
    ''' <summary>
    ''' Copies of each grid's table as loaded or last saved. tsbGrabar_Click compares them with the
    ''' live grids to find which rows moved.
    ''' </summary>
    Dim v_DatosEmpAPPtemp As DataTable
    Dim v_DatosEmpWEBtemp As DataTable
    Dim v_DatosDet As DetAccMovilDto

    Private Sub FrmIntegracionEmpleadosZonaMóvil_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call CargaDatos()
    End Sub

    ''' <summary>
    ''' Fetches the employees and the header, then moves every employee whose detail has UbiGPS true
    ''' into a second table with the same columns.
    ''' </summary>
    Private Sub CargaDatos()
        Dim dtEmpWEB As DataTable, dtUbiNUBE As DataTable
        Dim objEmp As DataRow, objDet As DetAccMovilDto, objAcc As AccMovilDto
        dtEmpWEB = funcEmpleado.ObtenerEmpleados(Api_Resources.jwtoken, v_idCliente, v_empleadoID)
        ' Clone copies only the schema, so dtUbiNUBE starts empty and ImportRow can add rows from
        ' dtEmpWEB to it.
        If dtEmpWEB IsNot Nothing Then dtUbiNUBE = dtEmpWEB.Clone

        objAcc = funcAccMovil.ObtenerAccMovil_TalviVan(Api_Resources.jwtoken, CInt(v_idCliente), CInt(v_idSerie))
        v_ideAccMovil = objAcc.id

        If dtEmpWEB IsNot Nothing Then
            ' Walks backwards so that RemoveAt(i) does not shift the rows still to be visited.
            For i As Integer = dtEmpWEB.Rows.Count - 1 To 0 Step -1
                objEmp = dtEmpWEB.Rows(i)
                Dim v_objEmpleadoID = objEmp("empleado_Id")
                If v_objEmpleadoID > 0 Then
                    objDet = CType(funcDetAccMovil.ObtenerDetAccMovilEmpleado_TalviVan _
                        (Api_Resources.jwtoken, CInt(v_objEmpleadoID)), DetAccMovilDto)

                    ' A missing UbiGPS counts as False, so that employee stays in the first grid.
                    ' Rows with an id of zero or less never reach this check.
                    If objDet.UbiGPS.GetValueOrDefault Then
                        dtUbiNUBE.ImportRow(objEmp)
                        dtEmpWEB.Rows.RemoveAt(i)
                    End If
                End If
            Next
            dgvEmpleadosNUBE.DataSource = dtEmpWEB
            dgvUbicaNube.DataSource = dtUbiNUBE
            ' Copy, not Clone, so that the saved baseline holds the rows as well as the schema.
            v_DatosEmpAPPtemp = CType(dgvEmpleadosNUBE.DataSource, DataTable).Copy
            v_DatosEmpWEBtemp = CType(dgvUbicaNube.DataSource, DataTable).Copy

            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosNUBE, "Comunicaciones")
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvUbicaNube, "Comunicaciones")
        End If
    End Sub

    Private Sub btnSeleccionaTodosAPP_Click(sender As Object, e As EventArgs) Handles Button1.Click
        dgvEmpleadosNUBE.SelectAll()
    End Sub

    Private Sub btnDerecha_Click(sender As Object, e As EventArgs) Handles btnDerecha.Click
        Dim rowView As DataRowView, row As DataRow
        If dgvEmpleadosNUBE.SelectedRows.Count > 0 Then
            Dim dt1 As DataTable = CType(dgvEmpleadosNUBE.DataSource, DataTable) 'Zona App
            Dim dt2 As DataTable = CType(dgvUbicaNube.DataSource, DataTable) 'Zona Web

            ' Goes backwards through the selection because each removal changes the grid's rows
            ' and its SelectedRows collection.
            For i As Integer = dgvEmpleadosNUBE.SelectedRows.Count - 1 To 0 Step -1
                Dim seleccionado As DataGridViewRow = Me.dgvEmpleadosNUBE.SelectedRows(i)
                rowView = CType(seleccionado.DataBoundItem, DataRowView)
                row = rowView.Row
                ' ImportRow adds a copy to the target table before the source row is removed, so
                ' the data is not lost when the row is detached.
                dt2.ImportRow(row)
                dt1.Rows.Remove(row)
            Next
        End If
    End Sub

    Private Sub btnIzquierda_Click(sender As Object, e As EventArgs) Handles btnIzquierda.Click
        Dim rowView As DataRowView, row As DataRow
        If dgvUbicaNube.SelectedRows.Count > 0 Then
            Dim dt1 As DataTable = CType(dgvUbicaNube.DataSource, DataTable)
            Dim dt2 As DataTable = CType(dgvEmpleadosNUBE.DataSource, DataTable)
            For i As Integer = dgvUbicaNube.SelectedRows.Count - 1 To 0 Step -1
                Dim seleccionado As DataGridViewRow = Me.dgvUbicaNube.SelectedRows(i)
                rowView = CType(seleccionado.DataBoundItem, DataRowView)
                row = rowView.Row
                dt2.ImportRow(row)
                dt1.Rows.Remove(row)
            Next
        End If
    End Sub

    Private Sub btnSeleccionaTodosEmpWeb_Click(sender As Object, e As EventArgs) Handles Button2.Click
        dgvUbicaNube.SelectAll()
    End Sub

    ''' <summary>
    ''' Saves only the rows that moved: first those that left dgvEmpleadosNUBE, written with UbiGPS
    ''' True, then those that left dgvUbicaNube, written with UbiGPS False.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        Dim _dtAPP As DataTable, _dtAPPTemp As DataTable
        Dim _dtEmpWEB As DataTable, _dtEmpWEBTemp As DataTable, row As DataRow
        _dtAPP = CType(dgvEmpleadosNUBE.DataSource, DataTable)
        _dtAPPTemp = v_DatosEmpAPPtemp.Clone
        'Zona Aplicación
        For Each row In v_DatosEmpAPPtemp.Rows
            Dim _empleadoID = row("empleado_Id")
            ' Example: if the copy holds ids 3 and 7 and the grid now holds only 3, the filter
            ' "empleado_Id = 7" matches nothing, so 7 is queued. A row moved away and back again
            ' matches and is not saved.
            Dim drArray() As DataRow = _dtAPP.Select("empleado_Id = " & _empleadoID)

            If drArray.Length = 0 Then
                _dtAPPTemp.ImportRow(row)
            End If
        Next
        Dim objEmpleado As DataRow, detMov As DetAccMovilDto
        If _dtAPPTemp.Rows.Count > 0 Then
            For Each objEmpleado In _dtAPPTemp.Rows
                ' fechaInicio and fechaAsignacion get today's date with no time. fechaTermino gets
                ' the lowest DateTime value.
                detMov = New DetAccMovilDto() With {.id = objEmpleado("InfoEmp_Id"),
                                                    .accMovilId = v_ideAccMovil,
                                                    .empleadoId = objEmpleado("empleado_Id"),
                                                    .estatus = "A",
                                                    .fechaInicio = CDate(Date.Now.ToString("yyyy-MM-dd")),
                                                    .fechaTermino = CDate("0001-01-01"),
                                                    .fechaAsignacion = CDate(Date.Now.ToString("yyyy-MM-dd")),
                                                    .UbiGPS = True}
                ' The first failed update stops the whole save, before the copies are refreshed.
                ' Rows already written are therefore found as moved again and resent on the next
                ' save.
                If Not funcDetAccMovil.ModificarDetAccMovil(Api_Resources.jwtoken, CInt(objEmpleado("InfoEmp_Id")), detMov) Then
                    Call MessageBox.Show("Error al actualizar el registro del empleado " & objEmpleado("Nombre"), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
        End If
        'Zona WEB
        _dtEmpWEB = CType(dgvUbicaNube.DataSource, DataTable)
        _dtEmpWEBTemp = v_DatosEmpWEBtemp.Clone
        ' This pass mirrors the first one for the other grid. Employees that went back from
        ' dgvUbicaNube to dgvEmpleadosNUBE are found here.
        For Each rowWEB As DataRow In v_DatosEmpWEBtemp.Rows
            Dim _empleadoID = rowWEB("empleado_Id")
            Dim drArray() As DataRow = _dtEmpWEB.Select("empleado_Id = " & _empleadoID)

            If drArray.Length = 0 Then
                _dtEmpWEBTemp.ImportRow(rowWEB)
            End If
        Next
        Dim objEmpleado2 As DataRow, detMov2 As DetAccMovilDto
        If _dtEmpWEBTemp.Rows.Count > 0 Then
            For Each objEmpleado2 In _dtEmpWEBTemp.Rows
                detMov2 = New DetAccMovilDto() With {.id = objEmpleado2("InfoEmp_Id"),
                                                     .accMovilId = v_ideAccMovil,
                                                     .empleadoId = objEmpleado2("empleado_Id"),
                                                     .estatus = "A",
                                                     .fechaInicio = CDate(Date.Now.ToString("yyyy-MM-dd")),
                                                     .fechaTermino = CDate("0001-01-01"),
                                                     .fechaAsignacion = CDate(Date.Now.ToString("yyyy-MM-dd")),
                                                     .UbiGPS = False}
                If Not funcDetAccMovil.ModificarDetAccMovil(Api_Resources.jwtoken, CInt(objEmpleado2("InfoEmp_Id")), detMov2) Then
                    Call MessageBox.Show("Error al actualizar el registro del empleado " & objEmpleado2("Nombre"), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
        End If
        ' The copies are refreshed only once both passes have succeeded, so the next save compares
        ' against this saved state.
        v_DatosEmpAPPtemp = CType(dgvEmpleadosNUBE.DataSource, DataTable).Copy
        v_DatosEmpWEBtemp = CType(dgvUbicaNube.DataSource, DataTable).Copy

        Call MessageBox.Show("Proceso terminado correctamente", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
