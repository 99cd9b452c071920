' Lists the company's dining schedules and, for the selected one, runs a chain of database updates
' on employees picked in a selection dialog. The schedules are loaded into the grid when the form
' is shown, and the three check boxes control whether btnProcesar is enabled. The click handler
' reads the dialog's dsSeleccionado table and, for each row, calls actualizaEmpleadoAcambio, then
' actualizaEmpleados, then actualizaHorarioEmpleado. Each step runs only if the previous one
' returned a positive value. The check box states are read again inside actualizaHorarioEmpleado
' to decide which IdHorario columns it sets.
Namespace TalviVan
Public Class FrmCambioIncidenciasComedor
    Private dsHorariodec As DataSet
    Private dvHorarios As DataView
    ''' <summary>
    ''' Collects one identifier per employee row that stopped at some step: Numero, Empleado or
    ''' idEmpleado, depending on which step returned 0. It is cleared at the start of each click.
    ''' </summary>
    Private empleadosPorID As List(Of String) = New List(Of String)

    Private Sub FrmCambioIncidenciasComedor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CargarHorarios()
    End Sub

    Private Sub CargarHorarios()

        Dim query As String = ""
        query = SELECT_Extraccion("EhorariosComedor", "WHERE IdEmpresaRegistrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada & in_sql_usuario, "", ini_Ad.NombreDelSistemaChecador)

        dsHorariodec = Obtener_dsDeSQL(query, "", "",
                                  "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' Rows with nonzero Borrado are hidden and the rest are sorted by Nombre, so CurrentRow in
        ' btnProcesar_Click always points at a visible, sorted schedule.
        dvHorarios = New DataView(dsHorariodec.Tables(0), "Borrado = 0", "Nombre", DataViewRowState.CurrentRows)

        dgvHorariosComedor.DataSource = dvHorarios

        ' Called after DataSource is set, so the grid already has its bound columns when it is
        ' configured.
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvHorariosComedor, "dgvHorariosComedor")
    End Sub

    ''' <summary>
    ''' Checking this box checks all three others, which raises CheckedChanged and enables
    ''' btnProcesar. Unchecking it leaves the others as they are.
    ''' </summary>
    Private Sub cbxTodos_CheckedChanged(sender As Object, e As EventArgs) Handles cbxTodos.CheckedChanged
        If cbxTodos.Checked Then
            cbxCCG.Checked = True
            cbxCCP.Checked = True
            cbxCCC.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The button stays enabled while at least one box is checked, so actualizaHorarioEmpleado
    ''' always has at least one IdHorario column to set when it runs from the button.
    ''' </summary>
    Private Sub CheckedChanged(sender As Object, e As EventArgs) Handles cbxCCC.CheckedChanged, cbxCCG.CheckedChanged, cbxCCP.CheckedChanged
        If cbxCCC.Checked Or cbxCCG.Checked Or cbxCCP.Checked Then
            btnProcesar.Enabled = True
        Else
            btnProcesar.Enabled = False
        End If
    End Sub

    Private Sub btnProcesar_Click(sender As Object, e As EventArgs) Handles btnProcesar.Click
        Dim cont As Integer = 0
        If dgvHorariosComedor.CurrentRow Is Nothing Then
            MessageBox.Show("No existen registros para procesar.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        empleadosPorID.Clear()
        ' The IdMAC cell is used as the schedule id for the dialog and for all three update steps.
        Dim idHorario As String = dgvHorariosComedor.CurrentRow.Cells("IdMAC").Value.ToString
        Dim nombre As String = dgvHorariosComedor.CurrentRow.Cells("Nombre").Value.ToString

        Dim formSeleccion As FrmComedorSeleccionEmpleados = New FrmComedorSeleccionEmpleados

        formSeleccion.iniciarForma(idHorario)
        formSeleccion.ShowDialog()
        formSeleccion.Close()


        Dim dstAux As DataTable = formSeleccion.dsSeleccionado
        ' A Nothing table, meaning no selection, gets the same warning as an empty grid.
        If Not dstAux Is Nothing Then
            For Each row As DataRow In dstAux.Rows
                ' A row is reported by the identifier of the step where it stopped. If the first
                ' step returns 0 for Numero 15, "15" is listed. If only the third step fails, that
                ' row's idEmpleado is listed.
                Dim rowcambio As Integer = actualizaEmpleadoAcambio(row, idHorario)
                If rowcambio > 0 Then
                    Dim idEmpleado As Integer = actualizaEmpleados(rowcambio)
                    If idEmpleado > 0 Then
                        Dim idMAC As Integer = actualizaHorarioEmpleado(row("IdEmpleado"), idHorario)
                        If idMAC > 0 Then
                            ' actualizaHorarioEmpleado returns its count plus 1 on success, so any
                            ' successful row makes cont positive. For example, two rows each
                            ' returning 2 give cont = 4.
                            cont += idMAC
                        Else
                            empleadosPorID.Add(row("idEmpleado").ToString.Trim)
                        End If
                    Else
                        empleadosPorID.Add(row("Empleado").ToString.Trim)
                    End If
                Else
                    empleadosPorID.Add(row("Numero").ToString.Trim)
                End If
            Next

            ' Both messages can appear in one click when some rows succeed and others fail, for
            ' example "Empleados no procesados: 15, 22".
            If empleadosPorID.Count > 0 Then
                MessageBox.Show("Empleados no procesados: " & String.Join(", ", empleadosPorID), "TalviVan", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            If cont > 0 Then

                MessageBox.Show("Incidencias modificadas, para visualizar el log verificar el escritorio.", "TalviVan", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            MessageBox.Show("No existen registros para procesar.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub

    ''' <summary>
    ''' The positive value returned here is passed to actualizaEmpleados as its idMAC, which matches
    ''' it against EmpleadoTraslado.IdEmpleadoTraslado.
    ''' </summary>
    Private Function actualizaEmpleadoAcambio(row As DataRow, idHorario As Integer) As Integer
        Dim cad As String = SELECT_Extraccion("EempleadoACambio", "WHERE IndiceEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND IdEmpleado = " & row("IdEmpleado") & " AND IdHorario = " & idHorario, "", ini_Ad.NombreDelSistemaChecador)

        Return Ejecutar_Afectacion(cad, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "EmpleadoACambio", True)
    End Function

    ''' <summary>
    ''' Copies IdEmpleadoNueva into the EmpleadoACambio row linked through IdEmpleadoCambioAfecta
    ''' for the given idMAC.
    ''' </summary>
    Private Function actualizaEmpleados(idMAC As Integer) As Integer

        Dim cad As String = "update EmpleadoACambio SET IdEmpleado = t.IdEmpleadoNueva FROM EmpleadoACambio a, EmpleadoTraslado t WHERE t.IdEmpleadoTraslado = " & idMAC & " AND a.IdEmpleadoACambio = t.IdEmpleadoCambioAfecta;"

        Dim rowAfectados As Integer = Ejecutar_Afectacion(cad, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "EmpleadoTraslado", True)

        ' Any count that is not positive, including a negative one, becomes 0, so the caller's > 0
        ' check treats it as a failure.
        If rowAfectados > 0 Then
            Return rowAfectados
        Else
            Return 0
        End If


    End Function

    ''' <summary>
    ''' The second update on EmpleadoCambio runs only when the first statement marked at least one
    ''' of today's rows for this company, Pin, schedule and user as Borrado.
    ''' </summary>
    Private Function actualizaHorarioEmpleado(Pin As Integer, IdHorario As Integer) As Integer
        Dim cad As String = "update EmpleadoACambio SET Borrado = 1 WHERE IndiceEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND Pin = " & Pin & " AND IdHorario = " & IdHorario & " AND IdUsuario = " & gl_Ad.idUsuario & " AND FHA = '" & Date.Today.ToString("yyyyMMdd") & "';"
        Dim rowAfectados As Integer = Ejecutar_Afectacion(cad, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "EmpleadoACambio", True)

        If rowAfectados > 0 Then
            ' Departamento = 0 keeps the SET clause valid before the optional columns are
            ' appended. With CCG and CCP checked and IdHorario 7, it ends with ", IdHorarioCCG =
            ' 7, IdHorarioCCP = 7".
            cad = "update EmpleadoCambio set Departamento = 0"
            If cbxCCG.Checked Then
                cad &= ", IdHorarioCCG = " & IdHorario
            End If
            If cbxCCC.Checked Then
                cad &= ", IdHorarioCCC = " & IdHorario
            End If
            If cbxCCP.Checked Then
                cad &= ", IdHorarioCCP = " & IdHorario
            End If

            ' The subquery repeats the first statement's filters as parameters, so it targets the
            ' same EmpleadoACambio rows that were just marked.
            cad &= " where IdEmpleadoACambio IN (SELECT IdEmpleadoACambio FROM EmpleadoACambio WHERE IndiceEmpresa = @IndiceEmpresa AND Pin = @Pin AND IdHorario = @IdHorario AND IdUsuario = @IdUsuario AND FHA = @FHA);"
            Dim lParametros As New List(Of SqlClient.SqlParameter) From {
                New SqlClient.SqlParameter("@IndiceEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada), New SqlClient.SqlParameter("@Pin", Pin),
                New SqlClient.SqlParameter("@IdHorario", IdHorario), New SqlClient.SqlParameter("@IdUsuario", gl_Ad.idUsuario),
                New SqlClient.SqlParameter("@FHA", Date.Today.ToString("yyyyMMdd"))}

            ' Adding 1 keeps the result positive even if the second update reports zero rows, so a
            ' successful first update counts as a success in btnProcesar_Click.
            Return EjecutaAfectacion(cad, lParametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "EmpleadoACambio") + 1
        Else
            Return 0
        End If
    End Function

End Class
End Namespace
