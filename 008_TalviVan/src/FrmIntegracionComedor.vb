Namespace TalviVan
Public Class FrmIntegracionComedor
    ''' <summary>
    ''' View over Tables(0), the employee result set loaded by RefrescaDataset. LanzarFiltro narrows
    ''' the grid by changing this view's RowFilter, so filtering never queries the database again.
    ''' </summary>
    Dim dv_Grilla As DataView
    ''' <summary>
    ''' View over Tables(1), the registered comedor schedules with their CCG, CCC and CCP columns,
    ''' bound to dgvHorariosRegistrados.
    ''' </summary>
    Dim dv_Detalle_Comedor As DataView
    Dim dsHora As DataSet
    ''' <summary>
    ''' SQL buffer shared by the save loop. Every statement is appended with &amp;=, so each block
    ''' must reset it to empty after it runs, or the next statement would be sent together with the
    ''' previous text.
    ''' </summary>
    Dim gl_SQL As String = String.Empty
    ''' <summary>
    ''' Receives the return value of Ejecutar_Afectacion. Permission inserts are added to it, and
    ''' tsbGrabar_Click tests it after the loops to decide whether to report success.
    ''' </summary>
    Dim gl_UltimoIdInsertado As Integer = 0
    Dim gl_Afectados As Integer = 0
    Dim ds_IdRegistroComedor As DataSet
    ''' <summary>
    ''' Id read back after each header insert and written into every permission row for that header.
    ''' If the read-back query returns no rows, it keeps whatever value it held before.
    ''' </summary>
    Dim gl_IdRegistroComedor As Integer
    ''' <summary>
    ''' Both SELECTs are joined with ";" into one batch and loaded by a single Obtener_dsDeSQL call.
    ''' The code then reads Tables(0) as employees and Tables(1) as schedules, so the two statements
    ''' must stay in this order.
    ''' </summary>
    Public Sub RefrescaDataset()
        Dim gl_Consulta As String = String.Empty
        ' The company id is concatenated directly, followed immediately by gl_Ad.QueryEmpleados.
        ' That extra text must therefore be empty or begin with its own connector to form valid
        ' SQL.
        gl_Consulta &= modLMDs.SELECT_Extraccion("EMP.*", "Empleados EMP Inner Join Areas ARE ON EMP.CodigoArea = ARE.CodigoArea Inner Join CentrosCosto CCO ON EMP.CodigoCentroCosto = CCO.CodigoCentroCosto where IDEMPRESA = " & gl_Ad.IdEmpresaRegistradaSeleccionada & gl_Ad.QueryEmpleados, Nothing, ini_Ad.NombreDelSistemaChecador)
        gl_Consulta &= ";"
        ' The third argument is the join condition tying each detail row to its master schedule.
        ' '0' AS Costo adds a constant column, so the grid has a Costo field without any table
        ' holding one.
        gl_Consulta &= modLMDs.SELECT_Extraccion("DET.idHorarioMaestro, DET.CCG, DET.CCC, DET.CCP, HOR.Descripcion,HOR.HoraInicial,HOR.HoraFinal, '0' AS Costo", "tempoRegistrosComedorDetalle DET, ModuloDeHorarios Horp, ModuloDeHorariosMaestros HOR", "DET.idHorarioMaestro = hor.idHorarioMaestro And hor.horariomaestroId = horp.horariomaestroid", ini_Ad.NombreDelSistemaChecador)
        gl_Consulta &= ";"
        dsHora = modLMDs.Obtener_dsDeSQL(gl_Consulta, "Maestro", "Detalle", "DetalleDia", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' An empty filter and sort with CurrentRows shows every loaded row until LanzarFiltro sets
        ' a RowFilter.
        dv_Grilla = New DataView(dsHora.Tables(0), "", "", DataViewRowState.CurrentRows)
        dv_Detalle_Comedor = New DataView(dsHora.Tables(1), "", "", DataViewRowState.CurrentRows)
        dgvHorariosRegistrados.DataSource = dv_Detalle_Comedor

        ' Column 0 of the registered grid is idHorarioMaestro, the first column of the second
        ' query. Column 4 of dgvHorarioAIntegrar receives that same value when rows are copied in,
        ' so both are hidden while still being read by index or name later.
        dgvHorariosRegistrados.Columns(0).Visible = False
        dgvHorarioAIntegrar.Columns(4).Visible = False

        ColorearGRILLA(dgvHorariosRegistrados, Color.White, Color.Lavender)

        ' The employee grid is configured with the "Empleados" key. LanzarFiltro later
        ' reconfigures it using the form caption instead.
        dgvIntegrarEmpleados.DataSource = dv_Grilla
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvIntegrarEmpleados, "Empleados")
        ColorearGRILLA(dgvIntegrarEmpleados, Color.White, Color.Lavender)

        ' The grid row count is formatted with a thousands separator, so 1234 rows display as
        ' "1,234".
        tsslNumeroDeEmpleados.Text = Format(dgvIntegrarEmpleados.Rows.Count, "#,##0")

    End Sub
    ''' <summary>
    ''' Every selected employee is paired with every pending schedule row. Each pair gets one header
    ''' insert, a read-back of its id, and one permission row per checked CCG/CCC/CCP cell. For
    ''' example, 2 employees and 3 schedules with all boxes checked give 6 header inserts and 18
    ''' permission inserts.
    ''' </summary>
    Private Sub tsbGrabar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbGrabar.Click
        If dgvIntegrarEmpleados.SelectedRows.Count > 0 Then
            If dgvHorarioAIntegrar.Rows.Count > 0 Then
                For Each drg In dgvIntegrarEmpleados.SelectedRows
                    For Each horario As DataGridViewRow In dgvHorarioAIntegrar.Rows
                        gl_SQL &= ""
                        gl_SQL &= "Insert into tempoRegistrosComedor ("
                        gl_SQL &= "IdEmpresaRegistrada, "
                        gl_SQL &= "CodigoEmpleado,"
                        gl_SQL &= ""
                        gl_SQL &= "idHorarioMaestro,"
                        gl_SQL &= "idUsuario,"
                        gl_SQL &= "Fecha"
                        gl_SQL &= ""
                        gl_SQL &= ")VALUES("
                        ' The values are company, the employee Codigo, the hidden
                        ' idHorarioMaestro, the current user, and the date. For the date, Mid
                        ' keeps the first 8 characters of "yyyyMMdd hh:mm", so only the yyyyMMdd
                        ' digits are inserted, unquoted and without the time.
                        gl_SQL += " " & gl_Ad.IdEmpresaRegistradaSeleccionada & "," & dgvIntegrarEmpleados.Item("Codigo", drg.Index).Value & "," & dgvHorarioAIntegrar.Item("idHorarioMaestro", horario.Index).Value & "," & gl_Ad.idUsuario & "," & Mid(Format(Date.Now, "yyyyMMdd hh:mm"), 1, 8) & ")"
                        gl_SQL &= ";"
                        gl_SQL &= ""
                        gl_SQL &= ""
                        ' Plain assignment rather than +=. Each schedule iteration therefore
                        ' restarts the running value, discarding the results of earlier pairs.
                        gl_UltimoIdInsertado = modLMDs.Ejecutar_Afectacion(gl_SQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "TEXTO_NO_RECUPERADO", False)
                        ' The two tests together accept any value of zero or more. Only a negative
                        ' result skips the id read-back and the permission inserts.
                        If gl_UltimoIdInsertado > 0 Or gl_UltimoIdInsertado = 0 Then
                            gl_SQL = String.Empty
                            gl_SQL = "TEXTO_NO_RECUPERADO"
                            ' The query text assigned just above is executed. The loop below keeps
                            ' the value from the last returned row, so with several rows the final
                            ' one wins.
                            ds_IdRegistroComedor = modLMDs.Obtener_dsDeSQL(gl_SQL, "Maestro", "Detalle", "DetalleDia", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each fila As DataRow In ds_IdRegistroComedor.Tables(0).Rows
                                gl_IdRegistroComedor = CInt(fila("TEXTO_NO_RECUPERADO"))
                            Next
                            gl_SQL = String.Empty
                            'Sección de los Permisos
                            If dgvHorarioAIntegrar.Item("CCG", horario.Index).EditedFormattedValue = True Then
                                gl_SQL &= ""
                                gl_SQL &= "INSERT INTO  tempoRegistrosComedorPermisos ("
                                gl_SQL &= "idRegistroComedor,CCG,CCC,CCP"
                                gl_SQL &= ") Values(" & gl_IdRegistroComedor & ","
                                gl_SQL &= "1,0,0"
                                gl_SQL &= ")"
                                gl_SQL &= ";"

                                ' The result is added rather than assigned, so a permission insert
                                ' can raise the value tested after the loops even when the header
                                ' call returned 0.
                                gl_UltimoIdInsertado += modLMDs.Ejecutar_Afectacion(gl_SQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "TEXTO_NO_RECUPERADO", False)
                                gl_SQL = String.Empty
                            End If
                            If dgvHorarioAIntegrar.Item("CCC", horario.Index).EditedFormattedValue = True Then
                                gl_SQL &= ""
                                gl_SQL &= "INSERT INTO  tempoRegistrosComedorPermisos ("
                                gl_SQL &= "idRegistroComedor,CCG,CCC,CCP"
                                gl_SQL &= ") Values(" & gl_IdRegistroComedor & ","
                                gl_SQL &= "0,1,0"
                                gl_SQL &= ")"
                                gl_SQL &= ";"

                                gl_UltimoIdInsertado += modLMDs.Ejecutar_Afectacion(gl_SQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "TEXTO_NO_RECUPERADO", False)
                                gl_SQL = String.Empty
                            End If
                            If dgvHorarioAIntegrar.Item("CCP", horario.Index).EditedFormattedValue = True Then
                                gl_SQL &= ""
                                gl_SQL &= "INSERT INTO  tempoRegistrosComedorPermisos ("
                                gl_SQL &= "idRegistroComedor,CCG,CCC,CCP"
                                gl_SQL &= ") Values(" & gl_IdRegistroComedor & ","
                                gl_SQL &= "0,0,1"
                                gl_SQL &= ")"
                                gl_SQL &= ";"

                                gl_UltimoIdInsertado += modLMDs.Ejecutar_Afectacion(gl_SQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "TEXTO_NO_RECUPERADO", False)
                                gl_SQL = String.Empty
                            End If
                        End If
                    Next
                Next
                If gl_UltimoIdInsertado > 0 Then
                    MsgBox("Se han agregado los empleados.", vbInformation, "Aviso")
                    gl_SQL = String.Empty
                    RefrescaDataset()
                    ' Rows.Clear works here because dgvHorarioAIntegrar has no data source; its
                    ' rows are added by hand in btnAgregarHorario_Click.
                    dgvHorarioAIntegrar.Rows.Clear()
                    ClearMemory()
                End If
            Else
                MsgBox("No hay ningún horario al cual ingresar a los empleados seleccionados", vbCritical, "Error")
            End If
        Else
            MsgBox("No hay ningún empleado seleccionado.", vbCritical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' If the company has no employees, the form closes itself right after loading, which also runs
    ''' the FormClosing cleanup.
    ''' </summary>
    Private Sub FrmIntegracionComedor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefrescaDataset()
        If dgvIntegrarEmpleados.Rows.Count = 0 Then
            MsgBox("No hay ningún empleado registrado.", vbCritical, "Error")
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The pending grid is emptied before Close; FormClosing then empties it again and calls
    ''' ClearMemory.
    ''' </summary>
    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        vaciarDgv()
        Me.Close()
    End Sub
    Private Sub dgvIntegrarEmpleados_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIntegrarEmpleados.CurrentCellDirtyStateChanged

    End Sub

    Public Function ObtenerFiltroEmpleados() As String
        Dim strFiltroPeriodos As String = String.Empty
        Dim strFiltroEmpleados As String = String.Empty
        'AREAS, CENTROS Y PUESTOS
        If LblDepartamentoSeleccionado.Text <> "Todos" Then
            ' " AND " is added only when a clause already exists, so the expression never starts
            ' with a connector.
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            strFiltroEmpleados &= "(NombreDepartamento='" & LblDepartamentoSeleccionado.Text.Trim.ToUpper & "')"
        End If
        'AREA
        If LblAreaSeleccionada.Text <> "Todos" Then
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            strFiltroEmpleados &= "(NombreArea='" & LblAreaSeleccionada.Text.Trim.ToUpper & "')"
        End If
        'CENTROS DE COSTO
        If LblCentroCostoSeleccionado.Text <> "Todos" Then
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            strFiltroEmpleados &= "(NombreCentroDeCosto='" & LblCentroCostoSeleccionado.Text.Trim.ToUpper & "')"
        End If
        'PUESTOS
        If LblPuestoSeleccionado.Text <> "Todos" Then
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            strFiltroEmpleados &= "(NombrePuesto='" & LblPuestoSeleccionado.Text.Trim.ToUpper & "')"
        End If
        'TIPOS DE EMPLEADO (PLANTA*TEMPORAL*CONFIANZA)
        If LblTipoEmpleadoSeleccionado.Text <> "Todos" Then
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            ' This clause is qualified with EMP., unlike the other columns, so it relies on a
            ' column by that qualified name in the filtered data.
            strFiltroEmpleados &= "(EMP.TipoDeEmpleado='" & LblTipoEmpleadoSeleccionado.Text.Trim.ToUpper & "')"
        End If
        'TIPOS DE HORARIO
        If LblTiposDeHorarioSeleccionado.Text <> "Todos" Then
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            strFiltroEmpleados &= "(NombreTipoHorario='" & LblTiposDeHorarioSeleccionado.Text.Trim.ToUpper & "')"
        End If

        'HORARIOS
        If LblHorarioSeleccionado.Text <> "Todos" Then
            If strFiltroEmpleados.Trim.Length > 0 Then
                strFiltroEmpleados &= " AND "
            End If
            strFiltroEmpleados &= "(Descripcion='" & LblHorarioSeleccionado.Text.Trim.ToUpper & "')"
        End If

        If strFiltroEmpleados.Trim.Length > 0 Then
            strFiltroEmpleados &= " AND "
        End If
        strFiltroEmpleados &= "(IDEMPRESA=" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")"

        Return strFiltroEmpleados
    End Function

    ''' <summary>
    ''' Each label click opens the filter dialog with focus on that label's field. A label whose
    ''' ForeColor is black is treated as disabled and ignored. ForeColor is read late-bound from
    ''' sender.
    ''' </summary>
    Private Sub LblAreaSeleccionada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAreaSeleccionada.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("Area")
        End If
    End Sub

    Private Sub LblTipoPeriodoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTipoPeriodoSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("TipoPeriodo")
        End If
    End Sub
    Private Sub LblCentroCostoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblCentroCostoSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("CentroCosto")
        End If
    End Sub
    Private Sub LblDepartamentoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblDepartamentoSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("Departamento")
        End If
    End Sub
    Private Sub LblHorarioSeleccionado_Click(sender As Object, e As EventArgs) Handles LblHorarioSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("Horario")
        End If
    End Sub
    Private Sub LblPuestoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblPuestoSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("Puesto")
        End If
    End Sub
    Private Sub LblTiposDeHorarioSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTiposDeHorarioSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("TiposDeHorario")
        End If
    End Sub
    Private Sub LblTipoEmpleadoSeleccionado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblTipoEmpleadoSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro("TipoEmpleado")
        End If
    End Sub
    Public Sub LanzarFiltro(ByVal pCampoDelFoco As String)
        Dim FrmFiltroDeEmpleados As FrmFiltraEmpleados = Nothing
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim filtroEmpleados As String = String.Empty
            ' DoEvents lets the wait cursor paint before the dialog is built and shown.
            My.Application.DoEvents()
            FrmFiltroDeEmpleados = New FrmFiltraEmpleados
            FrmFiltroDeEmpleados.strCampoDelFoco = pCampoDelFoco
            FrmFiltroDeEmpleados.strTipoPeriodo = LblTipoPeriodoSeleccionado.Text
            FrmFiltroDeEmpleados.strArea = LblAreaSeleccionada.Text
            FrmFiltroDeEmpleados.strCentroCosto = LblCentroCostoSeleccionado.Text
            FrmFiltroDeEmpleados.strDepartamento = LblDepartamentoSeleccionado.Text
            FrmFiltroDeEmpleados.strPuesto = LblPuestoSeleccionado.Text
            FrmFiltroDeEmpleados.strTipoEmpleado = LblTipoEmpleadoSeleccionado.Text
            FrmFiltroDeEmpleados.strTiposDeHorario = LblTiposDeHorarioSeleccionado.Text
            FrmFiltroDeEmpleados.strHorario = LblHorarioSeleccionado.Text
            FrmFiltroDeEmpleados.strEstado = LblEstadoSeleccionado.Text
            FrmFiltroDeEmpleados.IniciarForma()
            My.Application.DoEvents()
            FrmFiltroDeEmpleados.ShowDialog(Me)

            ' Labels are updated from the dialog however it was closed, including when strFiltro
            ' comes back empty and the grid is left unchanged.
            LblTipoPeriodoSeleccionado.Text = FrmFiltroDeEmpleados.strTipoPeriodo
            LblAreaSeleccionada.Text = FrmFiltroDeEmpleados.strArea
            LblCentroCostoSeleccionado.Text = FrmFiltroDeEmpleados.strCentroCosto
            LblDepartamentoSeleccionado.Text = FrmFiltroDeEmpleados.strDepartamento
            LblPuestoSeleccionado.Text = FrmFiltroDeEmpleados.strPuesto
            LblTipoEmpleadoSeleccionado.Text = FrmFiltroDeEmpleados.strTipoEmpleado
            LblTiposDeHorarioSeleccionado.Text = FrmFiltroDeEmpleados.strTiposDeHorario
            LblHorarioSeleccionado.Text = FrmFiltroDeEmpleados.strHorario
            LblEstadoSeleccionado.Text = FrmFiltroDeEmpleados.strEstado

            If FrmFiltroDeEmpleados.strFiltro = "Todos" Then
                filtroEmpleados = String.Empty
                dv_Grilla.RowFilter = ""
            Else
                If FrmFiltroDeEmpleados.strFiltro.Length > 0 Then
                    filtroEmpleados = FrmFiltroDeEmpleados.strFiltro
                    dv_Grilla.RowFilter = filtroEmpleados
                Else
                    ' An empty filter jumps straight to disposal. The labels already show the
                    ' dialog's values, but the grid keeps its previous filter.
                    GoTo sal
                End If
            End If

            dgvIntegrarEmpleados.DataSource = dv_Grilla
            ' Unlike RefrescaDataset, which passes "Empleados", this call passes the form caption
            ' as the configuration key.
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvIntegrarEmpleados, Me.Text)
            dgvIntegrarEmpleados.Refresh()
            dgvIntegrarEmpleados.Update()

            ' When the filter leaves rows, the module-level EnfocarEmpleadoEnGrid is used to focus
            ' the first row's Codigo, not this form's method of the same name.
            If dgvIntegrarEmpleados.RowCount > 0 Then
                ColorearGRILLA(dgvIntegrarEmpleados, Color.White, Color.Lavender)
                modFunciones.EnfocarEmpleadoEnGrid(dgvIntegrarEmpleados, dgvIntegrarEmpleados.Item("Codigo", 0).Value)
            End If

' SAL is reached both by falling through and by the GoTo. Either way the dialog is disposed and
' the cursor restored.
SAL:        FrmFiltroDeEmpleados.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The dialog may not have been created yet when the exception occurs, hence the
            ' Nothing check before disposing.
            If FrmFiltroDeEmpleados IsNot Nothing Then FrmFiltroDeEmpleados.Dispose()
            Me.Cursor = Cursors.Default
            LanzarFormaDeExcepciones(ex, "")
        End Try
    End Sub

    Private Sub dgvIntegrarEmpleados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvIntegrarEmpleados.CellDoubleClick
    End Sub

    ''' <summary>
    ''' One row is appended per selected registered schedule. Cells 0–3 are checkboxes set to True,
    ''' and cells 4–8 copy columns 0–4 of the source grid by position. Those positions match the
    ''' second query's column order only while the source grid is still bound to dv_Detalle_Comedor.
    ''' </summary>
    Private Sub btnAgregarHorario_Click(sender As Object, e As EventArgs) Handles btnAgregarHorario.Click
        For Each horario In dgvHorariosRegistrados.SelectedRows
            dgvHorarioAIntegrar.Rows.Add(True,
                                         True,
                                         True,
                                         True,
                                         dgvHorariosRegistrados.Item(0, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(1, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(2, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(3, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(4, horario.Index).Value
                                         )
        Next
        dgvHorarioAIntegrar.Refresh()
        dgvHorarioAIntegrar.Update()
        ' Only the four checkbox columns are editable. Columns 5–8 are locked, and column 4 is
        ' left as set elsewhere because it is hidden.
        dgvHorarioAIntegrar.Columns.Item(0).ReadOnly = False
        dgvHorarioAIntegrar.Columns.Item(1).ReadOnly = False
        dgvHorarioAIntegrar.Columns.Item(2).ReadOnly = False
        dgvHorarioAIntegrar.Columns.Item(3).ReadOnly = False

        dgvHorarioAIntegrar.Columns.Item(5).ReadOnly = True
        dgvHorarioAIntegrar.Columns.Item(6).ReadOnly = True
        dgvHorarioAIntegrar.Columns.Item(7).ReadOnly = True
        dgvHorarioAIntegrar.Columns.Item(8).ReadOnly = True
        ColorearGRILLA(dgvHorarioAIntegrar, Color.White, Color.Lavender)
    End Sub

    ''' <summary>
    ''' ColorearGRILLA is reapplied after every sort, because the row order has changed.
    ''' </summary>
    Private Sub dgvIntegrarEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvIntegrarEmpleados.Sorted
        ColorearGRILLA(dgvIntegrarEmpleados, Color.White, Color.Lavender)
    End Sub

    Private Sub dgvHorariosRegistrados_Sorted(sender As Object, e As EventArgs) Handles dgvHorariosRegistrados.Sorted
        ColorearGRILLA(dgvHorariosRegistrados, Color.White, Color.Lavender)
    End Sub

    Private Sub dgvHorarioAIntegrar_Sorted(sender As Object, e As EventArgs) Handles dgvHorarioAIntegrar.Sorted
        ColorearGRILLA(dgvHorarioAIntegrar, Color.White, Color.Lavender)
    End Sub

    ''' <summary>
    ''' All pending schedules are removed, not only the selected ones.
    ''' </summary>
    Private Sub btnQuitar_Click(sender As Object, e As EventArgs) Handles btnQuitar.Click
        dgvHorarioAIntegrar.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Selects an employee row and gives the grid focus. The value 99999 selects the row that wins
    ''' the "largest value" scan. Any other id selects the first row whose Codigo equals it, and an
    ''' id of 40 that no row has falls back to row 0.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(ByVal pIdEmpleadoRegistrado As Integer)
        If dgvIntegrarEmpleados.RowCount > 0 Then
            Dim linDatoEncontrado As Boolean = False
            Dim linIdMasGrande As Integer = -1
            Dim linRenglonConIndexMasGrande As Integer = -1
            For linRenglon = 0 To dgvIntegrarEmpleados.RowCount - 1
                If pIdEmpleadoRegistrado = 99999 Then
                    If dgvIntegrarEmpleados.Item("Codigo", linRenglon).Value > linIdMasGrande Then
                        linIdMasGrande = dgvIntegrarEmpleados.Item(0, linRenglon).Value
                        linRenglonConIndexMasGrande = linRenglon
                    End If
                Else
                    If dgvIntegrarEmpleados.Item("Codigo", linRenglon).Value = pIdEmpleadoRegistrado Then
                        linDatoEncontrado = True
                        dgvIntegrarEmpleados.CurrentCell = Me.dgvIntegrarEmpleados.Item("Nombre", linRenglon)
                        Exit For
                    End If
                End If
            Next
            ' With 99999, the row found by the scan becomes current only after the whole grid has
            ' been scanned, since no early exit is possible.
            If pIdEmpleadoRegistrado = 99999 Then
                dgvIntegrarEmpleados.CurrentCell = Me.dgvIntegrarEmpleados.Item("Nombre", linRenglonConIndexMasGrande)
            Else
                If linDatoEncontrado = False Then
                    dgvIntegrarEmpleados.CurrentCell = Me.dgvIntegrarEmpleados.Item("Nombre", 0)
                End If
            End If
            dgvIntegrarEmpleados.Focus()
        End If
    End Sub
    Private Sub btnBusquedaCodigoF3_Click(sender As Object, e As EventArgs) Handles btnBusquedaCodigoF3.Click
        ' The lookup returns -999 when no employee is chosen, and in that case the grid focus is
        ' left as it is. The F4 and F5 buttons repeat this using Nombre and IdNumericoBiometrico.
        Dim pIdEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, "Codigo", True, "EMP")
        If pIdEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(pIdEmpleado)
        End If
    End Sub

    Private Sub btnBusquedaNombreF4_Click(sender As Object, e As EventArgs) Handles btnBusquedaNombreF4.Click
        Dim pIdEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, "Nombre", True, "EMP")
        If pIdEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(pIdEmpleado)
        End If
    End Sub

    Private Sub btnBusquedaPINF5_Click(sender As Object, e As EventArgs) Handles btnBusquedaPINF5.Click
        Dim pIdEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, "IdNumericoBiometrico", True, "EMP")
        If pIdEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(pIdEmpleado)
        End If
    End Sub

    ''' <summary>
    ''' Filtro is called twice, once to test for rows and once to bind. When nothing matches, the
    ''' grid keeps its previous source, and any exception is swallowed. Binding to
    ''' ModuloDeHorariosMaestros rows changes the grid's column layout, which changes what the
    ''' index-based copy in btnAgregarHorario_Click reads.
    ''' </summary>
    Private Sub TxtBuscarH_TextChanged(sender As Object, e As EventArgs) Handles TxtBuscarH.TextChanged
        Try
            If Filtro(TxtBuscarH.Text).Tables(0).Rows.Count > 0 Then
                dgvHorariosRegistrados.DataSource = Filtro(TxtBuscarH.Text).Tables(0)
                dgvHorariosRegistrados.Refresh()
                dgvHorariosRegistrados.Update()
            End If
        Catch ex As Exception
        End Try
    End Sub
    'busqueda
    Function Filtro(busqueda As String) As DataSet
        ' Descripcion must equal the search text exactly, so partial text finds nothing. Each ' in
        ' the text is doubled to '' so it stays inside the string literal.
        Return Obtener_dsDeSQL(" Select * From ModuloDeHorariosMaestros Where IDEMPRESA = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND Descripcion = '" & busqueda.Replace("'", "''") & "' Order by Descripcion", "Maestro", "Detalle", "DetalleDia", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
    End Function

    ''' <summary>
    ''' Same copy logic as btnAgregarHorario_Click, wired to CellContentDoubleClick despite the
    ''' handler's name. Any change to the column layout must be made in both places.
    ''' </summary>
    Private Sub dgvHorariosRegistrados_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvHorariosRegistrados.CellContentDoubleClick
        For Each horario In dgvHorariosRegistrados.SelectedRows
            dgvHorarioAIntegrar.Rows.Add(True,
                                         True,
                                         True,
                                         True,
                                         dgvHorariosRegistrados.Item(0, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(1, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(2, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(3, horario.Index).Value,
                                         dgvHorariosRegistrados.Item(4, horario.Index).Value
                                         )
        Next
        dgvHorarioAIntegrar.Refresh()
        dgvHorarioAIntegrar.Update()
        dgvHorarioAIntegrar.Columns.Item(0).ReadOnly = False
        dgvHorarioAIntegrar.Columns.Item(1).ReadOnly = False
        dgvHorarioAIntegrar.Columns.Item(2).ReadOnly = False
        dgvHorarioAIntegrar.Columns.Item(3).ReadOnly = False

        dgvHorarioAIntegrar.Columns.Item(5).ReadOnly = True
        dgvHorarioAIntegrar.Columns.Item(6).ReadOnly = True
        dgvHorarioAIntegrar.Columns.Item(7).ReadOnly = True
        dgvHorarioAIntegrar.Columns.Item(8).ReadOnly = True
        ColorearGRILLA(dgvHorarioAIntegrar, Color.White, Color.Lavender)
    End Sub
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda = New RutasTempoAyuda
        ' Opens the help entry for this form through RutasTempoAyuda, passing the same topic key
        ' for both arguments.
        ayuda.ruta_tempoayuda("Registros_Comedor1", "Registros_Comedor1")
    End Sub

    ''' <summary>
    ''' Runs on every close, including the automatic close from Load when there are no employees.
    ''' </summary>
    Private Sub FrmIntegracionComedor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        vaciarDgv()
        ClearMemory()
    End Sub

    Public Sub vaciarDgv()
        dgvHorarioAIntegrar.Rows.Clear()
    End Sub
    ''' <summary>
    ''' Coloring is reapplied once the form is visible, in addition to the calls made during
    ''' RefrescaDataset.
    ''' </summary>
    Private Sub FrmIntegracionComedor_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ColorearGRILLA(dgvHorariosRegistrados, Color.White, Color.Lavender)
        ColorearGRILLA(dgvIntegrarEmpleados, Color.White, Color.Lavender)
    End Sub

    ''' <summary>
    ''' Makes checkbox cell 0 act as a master for cells 1–3. EditedFormattedValue is used because
    ''' the clicked cell's new state is not yet committed when this event fires. Checking cell 0
    ''' sets cells 1–3 True. Unchecking cell 0 while 1–3 are all checked clears them, since banG,
    ''' banCelda and banT all lead into the last block.
    ''' </summary>
    Private Sub dgvHorarioAIntegrar_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvHorarioAIntegrar.CellContentClick
        Try
            If dgvHorarioAIntegrar.Rows.Count > 0 Then
                Dim banT As Boolean = True
                Dim banG As Boolean
                Dim banC As Boolean
                Dim banP As Boolean
                Dim bantodos As Boolean

                banG = dgvHorarioAIntegrar.CurrentRow.Cells(0).EditedFormattedValue
                banC = dgvHorarioAIntegrar.CurrentRow.Cells(1).EditedFormattedValue
                banP = dgvHorarioAIntegrar.CurrentRow.Cells(2).EditedFormattedValue
                bantodos = dgvHorarioAIntegrar.CurrentRow.Cells(3).EditedFormattedValue
                Dim banCelda As Boolean = Convert.ToBoolean(dgvHorarioAIntegrar.CurrentCell.EditedFormattedValue)
                ' Any of cells 1–3 being unchecked forces cell 0 off and sets banT False. That
                ' stops the last block from clearing the other boxes.
                If banC = False Then
                    dgvHorarioAIntegrar.CurrentRow.Cells(0).Value = False
                    banT = False
                End If
                If banP = False Then
                    dgvHorarioAIntegrar.CurrentRow.Cells(0).Value = False
                    banT = False
                End If
                If bantodos = False Then
                    dgvHorarioAIntegrar.CurrentRow.Cells(0).Value = False
                    banT = False
                End If
                If banG = True Then
                    dgvHorarioAIntegrar.CurrentRow.Cells(1).Value = True
                    dgvHorarioAIntegrar.CurrentRow.Cells(2).Value = True
                    dgvHorarioAIntegrar.CurrentRow.Cells(3).Value = True
                End If

                ' All three conditions must hold. The master must be off, the clicked cell must
                ' now read unchecked, and none of cells 1–3 was unchecked before the click.
                If banG = False And banCelda = False And banT = True Then
                    dgvHorarioAIntegrar.CurrentRow.Cells(1).Value = False
                    dgvHorarioAIntegrar.CurrentRow.Cells(2).Value = False
                    dgvHorarioAIntegrar.CurrentRow.Cells(3).Value = False
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
