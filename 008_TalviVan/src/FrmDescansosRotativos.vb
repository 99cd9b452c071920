' Manages each employee's rest days: one batch query loads rest-day records, employees and two
' settings values into a single DataSet, and picking an employee in the upper grid filters that
' employee's rest days into the lower grid. IniciarForma must run before the form is shown,
' because the Shown handler and every toolbar action read ds_cliente. The three toolbar actions
' share one pattern: open a modal dialog, edit table 0 of ds_cliente in memory (delete, import or
' reject rows), then call Grabar, which saves and reloads the DataSet. RelacionarTablaConDGV then
' rebinds the detail grid to the fresh data.
Imports System.ComponentModel
Namespace TalviVan
Public Class FrmDescansosRotativos
    ''' <summary>
    ''' Dialog instances are created up front and recreated by the click handlers once they have
    ''' been disposed after use.
    ''' </summary>
    Dim dicDescansosRotativos_Dia As New FrmDescansosRotativos_Dias()
    Dim dicDescansosRotativos_Ciclo As New FrmDescansosRotativos_Ciclos()
    Dim dicDescansosRotativos_Copy As New FrmDescansosRotativos_Copiar()
    Dim frReemplazar As New FrmDescansosRotativos_Reemplazar()
    Public intIdHorarioMaestro As Integer = -1
    Public strModo As String = String.Empty
    Dim ds_cliente As DataSet
    ''' <summary>
    ''' Filled from the first row of the Usuarios query in RefrescaDataSet.
    ''' </summary>
    Dim lngNumeroDeAmparos As Long = 0
    ''' <summary>
    ''' Has "-01" appended and is parsed with CDate to get the first day of a month, which anchors
    ''' the calendar range and the cycle dialog.
    ''' </summary>
    Dim strFechaAmpIni As String = String.Empty
#Region "Carga del Factor de Horas"

    ''' <summary>
    ''' RefrescaDataSet has to run first, because LlenarElGridDeEmpleados binds to
    ''' ds_cliente.Tables(1).
    ''' </summary>
    Sub IniciarForma()
        Me.dgvDiasDescanso.AccessibleDescription = "VACACIONES"
        RefrescaDataSet()
        LlenarElGridDeEmpleados()
    End Sub
    Private Sub FrmDescansosRotativos_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Works out to (WorkingArea.Height - Height) / 2 + 27, so the form sits 27 pixels below
        ' true vertical centre; for a 1040-pixel area and a 600-pixel form, (1040 + 27 - 600 + 27)
        ' / 2 = 247 rather than 220.
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
    End Sub
#End Region
#Region "Métodos de Llenado, Reversa de llenado, grabar"
    Private Sub FrmDescansosRotativos_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        Me.tsbSalir.Visible = False
        Me.dgvDiasDescanso.AccessibleDescription = "VACACIONES"

        ' Binds the rest days of whichever employee is current when the form first appears, before
        ' the user moves the selection.
        Call RelacionarTablaConDGV()
        ColorearGRILLA(Me.dgvEmpleados, Color.White, Color.Lavender)
        Me.dgvEmpleados.Focus()
    End Sub
    ''' <summary>
    ''' Builds one multi-statement batch, and the code reads the results by position: 0 =
    ''' cat_DiasDescanso, 1 = Empleados, 2 = Usuarios, 3 = FechasDeAcceso. Reordering the SELECTs
    ''' changes every Tables(n) index used in this class.
    ''' </summary>
    Public Sub RefrescaDataSet()
        Me.Cursor = Cursors.WaitCursor
        Dim strQuery_Empleados As String = String.Empty
        strQuery_Empleados += "" & vbNewLine
        strQuery_Empleados += "---== Descansos " & vbNewLine
        strQuery_Empleados += SELECT_Extraccion("*", "cat_DiasDescanso", "cat_DiasDescanso", modVariables.ini_Ad.NombreDelSistemaChecador)
        strQuery_Empleados += vbNewLine & "---== Empleados " & vbNewLine
        strQuery_Empleados += SELECT_Extraccion("NombreGrupoEmpleado,ID,Nombre, AP, AM", "Empleados Where " & modVariables.gl_Ad.QueryEmpleados, "Empleados", modVariables.ini_Ad.NombreDelSistemaChecador)
        strQuery_Empleados += "Order By ID " & vbNewLine
        strQuery_Empleados += "SELECT cur_IdUsuario FROM Usuarios" & vbNewLine
        strQuery_Empleados += " Where cur_IdUsuarioASP IS NULL" & vbNewLine
        strQuery_Empleados += "SELECT RelojFecha FROM FechasDeAcceso Where PermisosCOL5 like '1%'" & vbNewLine

        ds_cliente = Obtener_dsDeSQL(strQuery_Empleados, "Empleados", "Empleados", "FechasDeAcceso", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Needs at least one row in each of the last two result sets, otherwise Rows(0) throws.
        Me.lngNumeroDeAmparos = ds_cliente.Tables(2).Rows(0)(0)
        Me.strFechaAmpIni = ds_cliente.Tables(3).Rows(0)(0)
        ' Shows the detail grid's row count as it stands at this point, before any rebinding
        ' happens.
        Me.tsslNumeroDeElementos.Text = Format(Me.dgvDiasDescanso.RowCount, "#,##0")
        Me.Cursor = Cursors.Default
    End Sub
    Sub LlenarElGridDeEmpleados()
        ' The view reads the loaded Empleados table with no filter or sort, showing only current
        ' rows.
        Me.dgvEmpleados.DataSource = New DataView(ds_cliente.Tables(1), Nothing, Nothing, DataViewRowState.CurrentRows)
        ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleados, "EMPLEADOS")
        Me.tsslNumeroDeEmpleados.Text = Format(Me.dgvEmpleados.Rows.Count, "#,##0")
        ColorearGRILLA(Me.dgvEmpleados, Color.White, Color.Lavender)
    End Sub
    Sub RelacionarTablaConDGV()

        ' Binding happens only while AccessibleDescription is set and is not "INACTIVO";
        ' IniciarForma and the Shown handler both set it to "VACACIONES".
        If Me.dgvDiasDescanso.AccessibleDescription <> Nothing And Me.dgvDiasDescanso.AccessibleDescription <> "INACTIVO" Then
            ' Cleared first, so an employee with no rest days leaves the grid empty instead of
            ' showing the previous employee's rows.
            Me.dgvDiasDescanso.DataSource = Nothing
            Dim bsDescansos As New BindingSource()
            ' Filters table 0 by the current employee's ID, and ToTable turns the result into a
            ' separate table, so edits in this grid do not reach ds_cliente. A current row in
            ' dgvEmpleados is required.
            bsDescansos.DataSource = New DataView(ds_cliente.Tables(0), "cds_IdEmpleado = " & Me.dgvEmpleados.Item("ID", Me.dgvEmpleados.CurrentRow.Index).Value, Nothing, DataViewRowState.CurrentRows).ToTable()
            If bsDescansos.Count > 0 Then
                Me.dgvDiasDescanso.DataSource = bsDescansos
                ' Sorts newest date first, which means the cds_Fecha column must exist in the
                ' bound table.
                Me.dgvDiasDescanso.Sort(Me.dgvDiasDescanso.Columns("cds_Fecha"), System.ComponentModel.ListSortDirection.Descending)
                ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, Me.dgvDiasDescanso, "VACACIONES")
            End If
            Me.tsslNumeroDeElementos.Text = Format(Me.dgvDiasDescanso.RowCount, "#,##0")
        End If
    End Sub
    ''' <summary>
    ''' Each cell entry, including ones caused by setting CurrentCell in code, reloads the detail
    ''' grid for the employee in that row.
    ''' </summary>
    Private Sub dgvEmpleados_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEmpleados.CellEnter
        RelacionarTablaConDGV()
    End Sub
    Public Sub Grabar()
        ' HasChanges looks at the whole DataSet, so pending changes in any table lead to a save
        ' attempt of table 0.
        If ds_cliente.Tables(0).DataSet.HasChanges() Then
            Dim strSELECT As String = SELECT_Extraccion("*", "cat_DiasDescanso", "cat_DiasDescanso", modVariables.ini_Ad.NombreDelSistemaChecador)
            ' A positive return is taken as success. The DataSet is then reloaded so the in-memory
            ' rows match the database and carry no pending state.
            If Ejecutar_AfectacionAutomatica(ds_cliente.Tables(0), strSELECT, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan) > 0 Then
                Call RefrescaDataSet()
                MsgBox("Días de descanso guardados correctamente", MsgBoxStyle.Information, "GUARDAR CAMBIOS")
            Else
                MsgBox("Error guardando días de descanso", MsgBoxStyle.Information, "GUARDAR CAMBIOS")
            End If
        Else
            MsgBox("No se ha cabiado nada", MsgBoxStyle.Information, "GUARDAR CAMBIOS")
        End If
    End Sub
#End Region
#Region "Click Buscar empleado"
    Private Sub btnBusquedaNumeroF3Empleados_Click(sender As Object, e As System.EventArgs) Handles btnBusquedaNumeroF3Empleados.Click
        ' All three search buttons and the F3/F4/F5 keys make the same call, and a return of -999
        ' is treated as no selection.
        Dim IdEmpleado As Integer = ConsultaF3F4F5(Me, "dgvEmpleados", True, "")
        If IdEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(IdEmpleado)
        End If
    End Sub
    Private Sub btnBusquedaDescripcionF4Empleados_Click(sender As Object, e As System.EventArgs) Handles btnBusquedaDescripcionF4Empleados.Click
        Dim IdEmpleado As Integer = ConsultaF3F4F5(Me, "dgvEmpleados", True, "")
        If IdEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(IdEmpleado)
        End If
    End Sub
    Private Sub btnBusquedaPinF5_Click(sender As Object, e As System.EventArgs) Handles btnBusquedaPinF5.Click
        Dim IdEmpleado As Integer = ConsultaF3F4F5(Me, "dgvEmpleados", True, "")
        If IdEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(IdEmpleado)
        End If
    End Sub
    ''' <summary>
    ''' Looks up the employee ID in column 0, so the first grid column has to hold the ID. Setting
    ''' CurrentCell fires CellEnter, which refreshes the rest-day grid.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(ByVal pIdEmpleadoRegistrado As Integer)
        If dgvEmpleados.RowCount > 0 Then
            Dim bEmpleadoEncontrado As Boolean = False
            Dim lIdEmpleado As Integer = -1
            Dim iRenglon As Integer = -1
            For iRow As Integer = 0 To Me.dgvEmpleados.RowCount - 1
                ' With 99999 the loop keeps the row holding the largest ID. For IDs 3, 7, 5 it
                ' ends with lIdEmpleado = 7 and iRenglon = 1.
                If pIdEmpleadoRegistrado = 99999 Then 'ALTA
                    If dgvEmpleados.Item(0, iRow).Value > lIdEmpleado Then
                        lIdEmpleado = dgvEmpleados.Item(0, iRow).Value
                        iRenglon = iRow
                    End If
                Else 'CAMBIOS Y BUSQUEDA
                    ' The first matching row wins and the scan stops there.
                    If dgvEmpleados.Item(0, iRow).Value = pIdEmpleadoRegistrado Then
                        bEmpleadoEncontrado = True
                        dgvEmpleados.CurrentCell = dgvEmpleados.Item("ID", iRow)
                        Exit For
                    End If
                End If
            Next
            If pIdEmpleadoRegistrado = 99999 Then
                dgvEmpleados.CurrentCell = dgvEmpleados.Item("ID", iRenglon)
            Else
                If Not bEmpleadoEncontrado Then
                    'Nuevo Registro, el empleado no se encuentra vigente hasta que se vuelva a entrar a la forma o se le de actualizar y cambiar el filtro
                    dgvEmpleados.CurrentCell = dgvEmpleados.Item("ID", 0)
                End If
            End If
            dgvEmpleados.Focus()
        End If
    End Sub
    Private Sub FrmDescansosRotativos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Each key does something only while its matching button is both enabled and visible,
            ' so hiding or disabling a button turns its shortcut off too.
            If Me.btnBusquedaNumeroF3Empleados.Enabled And Me.btnBusquedaNumeroF3Empleados.Visible Then
                Dim IdEmpleado As Integer = ConsultaF3F4F5(Me, "dgvEmpleados", True, "")
                If IdEmpleado <> -999 Then
                    EnfocarEmpleadoEnGrid(IdEmpleado)
                End If
            End If
        ElseIf e.KeyCode = Keys.F4 Then

            If Me.btnBusquedaDescripcionF4Empleados.Enabled And Me.btnBusquedaDescripcionF4Empleados.Visible Then
                Dim IdEmpleado As Integer = ConsultaF3F4F5(Me, "dgvEmpleados", True, "")
                If IdEmpleado <> -999 Then
                    EnfocarEmpleadoEnGrid(IdEmpleado)
                End If
            End If
        ElseIf e.KeyCode = Keys.F5 Then

            If Me.btnBusquedaPinF5.Enabled And Me.btnBusquedaPinF5.Visible Then
                Dim IdEmpleado As Integer = ConsultaF3F4F5(Me, "dgvEmpleados", True, "")
                If IdEmpleado <> -999 Then
                    EnfocarEmpleadoEnGrid(IdEmpleado)
                End If
            End If
        End If
    End Sub
#End Region
#Region "Click Editar Vacaciones"

    Private Sub tsbSeleccionarDias_Click(sender As Object, e As System.EventArgs) Handles tsbSeleccionarDias.Click
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' A dialog that was disposed after its last use is rebuilt here. The IsHandleCreated check
        ' below lets the dialog open only when it is not already showing.
        If Me.dicDescansosRotativos_Dia Is Nothing OrElse Me.dicDescansosRotativos_Dia.IsDisposed Then
            Me.dicDescansosRotativos_Dia = New FrmDescansosRotativos_Dias()
        Else
            Me.dicDescansosRotativos_Dia.BringToFront()
        End If
        If Not Me.dicDescansosRotativos_Dia.IsHandleCreated Then
            If Not Me.dicDescansosRotativos_Dia Is Nothing AndAlso Not Me.dicDescansosRotativos_Dia.IsDisposed Then

                Dim iIdRegistro As Integer = dgvEmpleados.Item("ID", Me.dgvEmpleados.CurrentRow.Index).Value
                ' The dialog receives a filtered copy of the employee's rows, so nothing changes
                ' in ds_cliente until OK is confirmed.
                Dim dtRegistrosVacaciones As DataTable = New DataView(ds_cliente.Tables(0), "cds_IdEmpleado = " & iIdRegistro, Nothing, DataViewRowState.CurrentRows).ToTable()
                Me.dicDescansosRotativos_Dia.IniciarForma(dtRegistrosVacaciones, iIdRegistro)
                ' The calendar allows from one month before to eleven months after the month built
                ' from strFechaAmpIni, which is 12 months in total.
                Me.dicDescansosRotativos_Dia.mcDescansos.MinDate = DateAdd(DateInterval.Month, -1, CDate(Me.strFechaAmpIni + "-01"))
                Me.dicDescansosRotativos_Dia.mcDescansos.MaxDate = DateAdd(DateInterval.Month, 11, CDate(Me.strFechaAmpIni + "-01"))
                Me.dicDescansosRotativos_Dia.Text = "Días de descanso de - " & dgvEmpleados.Item("Nombre", Me.dgvEmpleados.CurrentRow.Index).Value
                Me.dicDescansosRotativos_Dia.ShowDialog()
                If Me.dicDescansosRotativos_Dia.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' On OK the employee's whole rest-day set is replaced: every existing row is
                    ' marked deleted, then every row from the dialog's dtFechas is imported.
                    ' ImportRow keeps each row's state, and that state is what the save uses.
                    Dim rowsDescaso As DataRow() = ds_cliente.Tables(0).Select("cds_IdEmpleado = " & iIdRegistro)
                    For Each row As DataRow In rowsDescaso
                        row.Delete()
                    Next
                    For Each filaDescanso In Me.dicDescansosRotativos_Dia.dtFechas.Rows
                        ds_cliente.Tables(0).ImportRow(filaDescanso)
                    Next


                    Grabar()
                Else
                    ' On cancel, all pending edits in table 0 are dropped.
                    ds_cliente.Tables(0).RejectChanges()
                End If
                Me.dicDescansosRotativos_Dia.Dispose()
                dtRegistrosVacaciones = Nothing
                ' Grabar has already swapped in a reloaded ds_cliente, so the detail grid is
                ' rebound to the new data.
                Call RelacionarTablaConDGV()
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tsbEstablecerCiclos_Click(sender As Object, e As System.EventArgs) Handles tsbEstablecerCiclos.Click
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If Me.dicDescansosRotativos_Ciclo Is Nothing OrElse Me.dicDescansosRotativos_Ciclo.IsDisposed Then
            Me.dicDescansosRotativos_Ciclo = New FrmDescansosRotativos_Ciclos()
        Else
            Me.dicDescansosRotativos_Ciclo.BringToFront()
        End If
        If Not Me.dicDescansosRotativos_Ciclo.IsHandleCreated Then
            If Not Me.dicDescansosRotativos_Ciclo Is Nothing AndAlso Not Me.dicDescansosRotativos_Ciclo.IsDisposed Then

                Dim iIdEmpleado As Integer = dgvEmpleados.Item("ID", Me.dgvEmpleados.CurrentRow.Index).Value
                Dim dtDescansos As New DataTable()
                ' Clone copies only the schema, so the cycle dialog starts from an empty table
                ' with matching columns.
                dtDescansos = Me.ds_cliente.Tables(0).Clone()
                Me.dicDescansosRotativos_Ciclo.IniciarForma(dtDescansos, iIdEmpleado, Me.strFechaAmpIni)

                Me.dicDescansosRotativos_Ciclo.ShowDialog()
                If Me.dicDescansosRotativos_Ciclo.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' This asks a second question about how to merge the generated dates.
                    ' "Cancelado" jumps straight to SalirForma, which only restores the cursor.
                    Dim sModoImportacion As String = DescansosRotativosResultantes()

                    If sModoImportacion = "Cancelado" Then
                        GoTo SalirForma
                    ElseIf sModoImportacion = "Conservar" Then
                        ' "Conservar" replaces everything: all of this employee's current rows are
                        ' deleted and all generated rows are imported.
                        Dim rowsDescaso As DataRow() = ds_cliente.Tables(0).Select("cds_IdEmpleado = " & iIdEmpleado)
                        For Each row As DataRow In rowsDescaso
                            row.Delete()
                        Next
                        For Each filaDescanso In Me.dicDescansosRotativos_Ciclo.dtFechas.Rows
                            ds_cliente.Tables(0).ImportRow(filaDescanso)
                        Next

                    ElseIf sModoImportacion = "Aplanar" Then
                        ' "Aplanar" only adds: a generated date is imported when the employee has
                        ' no current row on that date. With existing dates A and B and generated
                        ' dates B and C, only C is added.
                        For Each filaDescanso In Me.dicDescansosRotativos_Ciclo.dtFechas.Rows
                            ' The date goes into the filter between # delimiters, built from the
                            ' string form of cds_Fecha.
                            Dim rowsYaExisteElDia As DataView = New DataView(ds_cliente.Tables(0), "cds_IdEmpleado = " & iIdEmpleado & " and cds_Fecha =#" & filaDescanso("cds_Fecha") & "#", Nothing, DataViewRowState.CurrentRows)
                            If rowsYaExisteElDia.Count = 0 Then
                                ds_cliente.Tables(0).ImportRow(filaDescanso)
                            End If
                        Next
                    End If
                    Grabar()
                    Call RelacionarTablaConDGV()
                Else
                    ds_cliente.Tables(0).RejectChanges()
                End If
                Me.dicDescansosRotativos_Ciclo.Dispose()
                dtDescansos = Nothing

            End If
        End If
SalirForma:
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns "Conservar", "Aplanar" or "Cancelado". OK with neither radio button checked still
    ''' returns "Cancelado", and then no message is shown.
    ''' </summary>
    Public Function DescansosRotativosResultantes() As String
        Dim sModoActualizarFecha As String = "Cancelado"
        My.Application.DoEvents()
        If Me.frReemplazar Is Nothing OrElse Me.frReemplazar.IsDisposed Then
            Me.frReemplazar = New FrmDescansosRotativos_Reemplazar()
        Else
            Me.frReemplazar.BringToFront()
        End If

        Me.frReemplazar.Text = "Aplicar configuración - Días de descanso."
        ' Shown as modal with this form as owner, so the result can be read once it closes.
        Me.frReemplazar.ShowDialog(Me)
        My.Application.DoEvents()
        If Me.frReemplazar.DialogResult = Windows.Forms.DialogResult.OK Then
            If Me.frReemplazar.rbConservar.Checked Then
                sModoActualizarFecha = "Conservar"
            ElseIf Me.frReemplazar.rbReemplazar.Checked Then
                sModoActualizarFecha = "Aplanar"
            End If
        Else
            MsgBox("No se han aplicado cambios.", MsgBoxStyle.Information, "Información")
        End If
        Return sModoActualizarFecha
    End Function
#End Region
#Region "Agregar Descanso"
    Private Sub tsbCopiar_Click(sender As Object, e As System.EventArgs) Handles tsbCopiar.Click
        ' The copy source is whatever the detail grid shows, so an employee with no rest days
        ' cannot be copied.
        If Me.dgvDiasDescanso.RowCount = 0 Then
            MsgBox("No existen validaciones en la tabla para copiar a otro usuario", MsgBoxStyle.Information, "COPIADO DE DESCANSOS")
            GoTo Salircopiar
        End If
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        If Me.dicDescansosRotativos_Copy Is Nothing OrElse Me.dicDescansosRotativos_Copy.IsDisposed Then
            Me.dicDescansosRotativos_Copy = New FrmDescansosRotativos_Copiar()
        Else
            Me.dicDescansosRotativos_Copy.BringToFront()
        End If
        If Not Me.dicDescansosRotativos_Copy.IsHandleCreated Then
            If Not Me.dicDescansosRotativos_Copy Is Nothing AndAlso Not Me.dicDescansosRotativos_Copy.IsDisposed Then

                Dim iIdRegistro As Integer = dgvEmpleados.Item("ID", Me.dgvEmpleados.CurrentRow.Index).Value
                ' The list of targets leaves out the source employee.
                Dim dtRegistroEmpleado As DataTable = New DataView(ds_cliente.Tables(1), "ID <> " & iIdRegistro, Nothing, DataViewRowState.CurrentRows).ToTable()
                Me.dicDescansosRotativos_Copy.IniciarForma(dtRegistroEmpleado)
                Me.dicDescansosRotativos_Copy.Text = "Copiar - " & dgvEmpleados.Item("Nombre", Me.dgvEmpleados.CurrentRow.Index).Value
                Me.dicDescansosRotativos_Copy.ShowDialog()
                If Me.dicDescansosRotativos_Copy.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim sModoImportacion As String = DescansosRotativosResultantes()

                    If sModoImportacion = "Cancelado" Then
                        GoTo Salircopiar
                    End If
                    ' This snapshot of the source's rows is taken once, before any target rows are
                    ' deleted, and the same snapshot is used for every target.
                    Dim dtDescansosCopiar As DataTable = New DataView(ds_cliente.Tables(0), "cds_IdEmpleado = " & iIdRegistro, Nothing, DataViewRowState.CurrentRows).ToTable()

                    Dim iIdRegGuardado As Integer = -1

                    If Me.dicDescansosRotativos_Copy.dgvEmpleados.SelectedRows.Count > 0 Then
                        For Each rowEmp As DataGridViewRow In Me.dicDescansosRotativos_Copy.dgvEmpleados.SelectedRows
                            ' Targets come from the rows selected in the copy dialog. With none
                            ' selected, no changes are made and nothing is saved.
                            iIdRegGuardado = Me.dicDescansosRotativos_Copy.dgvEmpleados.Item("ID", rowEmp.Index).Value

                            ' The copy dialog lists only the other employees, so the rows deleted
                            ' here are always a target's, replaced below from the snapshot.
                            If sModoImportacion = "Conservar" Then
                                Dim rowsDescaso As DataRow() = ds_cliente.Tables(0).Select("cds_IdEmpleado = " & iIdRegGuardado)
                                For Each row As DataRow In rowsDescaso
                                    row.Delete()
                                Next
                            End If

                            For Each filaDescanso In dtDescansosCopiar.Rows
                                Dim rowsYaExisteElDia As DataView
                                If sModoImportacion = "Aplanar" Then
                                    rowsYaExisteElDia = New DataView(ds_cliente.Tables(0), "cds_IdEmpleado = " & iIdRegGuardado & " and cds_Fecha =#" & filaDescanso("cds_Fecha") & "#", Nothing, DataViewRowState.CurrentRows)
                                    If rowsYaExisteElDia.Count = 0 Then
                                        ' The snapshot row's employee ID is overwritten before
                                        ' import, so the same rows are retargeted for each
                                        ' selected employee. Copying two rows to targets 10 and 12
                                        ' imports four rows, two carrying ID 10 and two carrying
                                        ' ID 12.
                                        filaDescanso("cds_IdEmpleado") = iIdRegGuardado
                                        ds_cliente.Tables(0).ImportRow(filaDescanso)
                                    End If
                                ElseIf sModoImportacion = "Conservar" Then
                                    filaDescanso("cds_IdEmpleado") = iIdRegGuardado
                                    ds_cliente.Tables(0).ImportRow(filaDescanso)
                                End If
                            Next
                        Next
                        ' A single save covers every target, and it runs after all the deletes and
                        ' imports.
                        Call Grabar()
                        Call RelacionarTablaConDGV()
                    Else
                        MsgBox("No se ha seleccionado ningún empleado", MsgBoxStyle.Information, "COPIADO DE DESCANSOS")
                    End If
                    dtDescansosCopiar = Nothing
                Else
                    ' Cancelling the copy dialog drops every pending edit in table 0.
                    Me.ds_cliente.Tables(0).RejectChanges()
                End If
                Me.dicDescansosRotativos_Copy.Dispose()
                dtRegistroEmpleado = Nothing
            End If
        End If
Salircopiar:
        Me.Cursor = Cursors.Default
    End Sub

#End Region
#Region "Ordenamiento"
    ''' <summary>
    ''' ColorearGRILLA is applied again after sorting reorders the rows, just as it is after loading
    ''' and when the form is shown.
    ''' </summary>
    Private Sub dgvEmpleados_Sorted(sender As Object, e As System.EventArgs) Handles dgvEmpleados.Sorted
        ColorearGRILLA(Me.dgvEmpleados, Color.White, Color.Lavender)
    End Sub
    Private Sub tsbAyuda_Click(sender As Object, e As System.EventArgs) Handles tsbAyuda.Click
        Dim frmAyuda As New RutasTempoAyuda()
        ' Opens the help file by the names given here.
        frmAyuda.ruta_tempoayuda("Reporteador.chm", "Reporteador.htm")
    End Sub
    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' While the pointer is over the exit button it shows an open door, and a closed door once
        ' the pointer leaves.
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub dgvDiasDescanso_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDiasDescanso.CellContentClick

    End Sub
#End Region
End Class
End Namespace
