' A Windows form lists pending employee records and lets the user choose one schedule and a set of
' rows. It registers each selected employee through a stored procedure, keeping within the
' licensed employee limit. Iniciarforma receives the count of already licensed employees and the
' schedule array, and fills both the combo and a private schedule copy that ExtraerIdHorario later
' searches by name. The refresh button reloads the grid and calls
' CalcularCantidadEmpleadosOperativos, which computes the available licenses and enables or
' disables saving. Available licenses stay 0 until that method runs, so the listing has to be
' refreshed before any save can pass the limit check.
Imports System.Data.SqlClient
Namespace TalviVan
Public Class FrmIntegracionEmpleadosExt

    ''' <summary>
    ''' Starts with one element; slot 0 is never filled, so schedules occupy index 1 onward,
    ''' matching how LlenarCombo and ExtraerIdHorario index it.
    ''' </summary>
    Private ArHorarios(0) As stHorarios

    Private DsEmpleados As DataSet
    Private DtEmpleadosTempo As DataTable
    Private dtHorarios As DataTable

    ''' <summary>
    ''' Count of employees already counted against the license; CalcularCantidadEmpleadosOperativos
    ''' subtracts it from the licensed total.
    ''' </summary>
    Private cantidadEmpLicenciados_ As Integer
    ''' <summary>
    ''' Filled only by CalcularCantidadEmpleadosOperativos and compared against the number of
    ''' selected rows before saving.
    ''' </summary>
    Private cantidadLicenciasDisponibles As Integer
    ''' <summary>
    ''' Reset and counted by GrabacionExitosa, then shown in the success message.
    ''' </summary>
    Private cantidadEmpleadosAgregados_ As Integer

    'Cargar Combo Horarios
    Structure stHorarios
        Dim idHorario As Integer
        Dim DescripcionHorario As String
    End Structure

    Private dvEmpleados As DataView

    Private Sub btCerrarForma_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSeleccionar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' GrabacionExitosa iterates SelectedRows, so selecting everything here marks every listed
    ''' employee for integration.
    ''' </summary>
    Private Sub btSeleccionarTodos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbSeleccionarTodos.Click

        dgvIntegrarEmpleados.Select()
        dgvIntegrarEmpleados.SelectAll()

    End Sub

    'METODO QUE LLENA LOS LABELS DE EMPRESA SEGUN LA EMPRESA SELECCIONADA Y CARGA EL DATAGRID DE EMPLEADOS
    Public Sub Iniciarforma(ByVal pDtEmpleadosTempo As DataTable, ByVal pCantidadEmpActivosTempo As Integer, ByVal pArHorarios As Array)
        ' Order matters for the caller: this must run before saving, since ExtraerIdHorario only
        ' finds schedules loaded by LlenarCombo.
        DtEmpleadosTempo = pDtEmpleadosTempo
        cantidadEmpLicenciados_ = pCantidadEmpActivosTempo
        LlenarCombo(pArHorarios)
    End Sub
    ''' <summary>
    ''' The loop starts at 1, so element 0 of the incoming array is ignored.
    ''' </summary>
    Public Sub LlenarCombo(ByVal pArHorarios As Array)

        cmbHorarioEmpleado.Items.Clear()

        For i As Integer = 1 To pArHorarios.GetLength(0) - 1

            cmbHorarioEmpleado.Items.Add(pArHorarios(i).NombreHorario)
            cmbHorarioEmpleado.SelectedIndex = cmbHorarioEmpleado.Items.Count - 1

            cmbHorarioEmpleado.DisplayMember = pArHorarios(i).NombreHorario
            cmbHorarioEmpleado.ValueMember = pArHorarios(i).idHorario

            'MODIFICAR EL ARREGLO QUE ALMACENA LA INFORMACION DE LOS HORARIOS PARA QUE SÓLO CONTENGA LOS QUE HAY EN EL COMBO Y NO LOS QUE ESTAN INACTIVOS
            'Necesitamos que no haya desfase entre el IdHorario y el INDEX 
            ReDim Preserve ArHorarios(0 To ArHorarios.GetLength(0))
            ' The ReDim above grows ArHorarios by one slot and this schedule fills the new last
            ' slot. Starting from one empty slot, the first schedule added lands at ArHorarios(1),
            ' the second at ArHorarios(2), and so on.
            ArHorarios(ArHorarios.GetLength(0) - 1).idHorario = pArHorarios(i).idHorario
            ArHorarios(ArHorarios.GetLength(0) - 1).DescripcionHorario = pArHorarios(i).NombreHorario

        Next

        ' Clears the selection left by the loop so no schedule is preselected; btGrabar_Click
        ' refuses to save while the index is -1.
        cmbHorarioEmpleado.SelectedIndex = -1

    End Sub
    Private Sub btEliminarDelListado_Click(ByVal sender As Object, ByVal e As EventArgs)
        MostrarEmpDados_SetListado()
        CalcularCantidadEmpleadosOperativos()
        lblIntegracionRealizada.Text = "Empleado Eliminado"

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from a query that returns only rows with a null NumEmp and Validado other
    ''' than 1.
    ''' </summary>
    Private Sub MostrarEmpDados_SetListado() 'set listado es el grid que esta al laso derecho de la forma

        'Traer los empleados activos que van a aparecer en el datagrid para agregar a devices
        Dim MiConsulta = modLMDs.Obtener_dsDeSQL _
            (SELECT_Extraccion _
             ("IdEmpleado, NumEmp, Nombre, ApellidoPaterno,ApellidoMaterno," &
              "RFC, NoEmpresa, IdDepartamento, FK_IdHorario, codigoRotacion, codigoArea, codigoR6, ForzarEntrada," &
                      "ForzarSalida, Vacaciones, Permiso, IncapacidadEnfermedad, Descanso, SuspensionNolaboral, Validado",
                      "CatEmpleado", "", modVariables.ini_Ad.NombreDelSistemaChecador) & _
            " WHERE CatEmpleado.NumEmp IS NULL AND Validado <> 1 " _
             , "CatEmpleado", "CatEmpleadoLicenciaTalviVan", _
             "CatEmpleado", _
             modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' The view is kept in a field and replaced on every reload, so the grid is rebound to the
        ' fresh query result each time.
        dvEmpleados = New DataView(MiConsulta.Tables(0), "CatEmpleado", "CatEmpleado", DataViewRowState.CurrentRows)

        dgvIntegrarEmpleados.DataSource = dvEmpleados

        ' Columns are hidden by position, so this depends on the column order of the query result
        ' and needs at least 47 columns once any exist.
        If dgvIntegrarEmpleados.Columns.Count > 0 Then

            dgvIntegrarEmpleados.Columns(0).Visible = False
            dgvIntegrarEmpleados.Columns(1).Visible = False
            dgvIntegrarEmpleados.Columns(2).Visible = False
            dgvIntegrarEmpleados.Columns(3).Visible = False
            dgvIntegrarEmpleados.Columns(4).Visible = False
            dgvIntegrarEmpleados.Columns(5).Visible = False
            dgvIntegrarEmpleados.Columns(6).Visible = False
            dgvIntegrarEmpleados.Columns(7).Visible = False
            dgvIntegrarEmpleados.Columns(8).Visible = False
            dgvIntegrarEmpleados.Columns(9).Visible = False

            dgvIntegrarEmpleados.Columns(21).Visible = False
            dgvIntegrarEmpleados.Columns(22).Visible = False
            dgvIntegrarEmpleados.Columns(23).Visible = False

            dgvIntegrarEmpleados.Columns(42).Visible = False
            dgvIntegrarEmpleados.Columns(43).Visible = False
            dgvIntegrarEmpleados.Columns(44).Visible = False
            dgvIntegrarEmpleados.Columns(46).Visible = False


        End If

    End Sub

    Private Sub btGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbGrabar.Click

        ' Guards run in order: a schedule must be chosen, then the selected row count must not
        ' exceed the available licenses. For example, with 3 licenses left, selecting 4 rows stops
        ' here.
        If cmbHorarioEmpleado.SelectedIndex = -1 Then
            MsgBox("Seleccione un horario a aplicar a los empleados a integrar", MsgBoxStyle.Information, "Seleccionar Horario")
            Exit Sub
        ElseIf dgvIntegrarEmpleados.SelectedRows.Count > cantidadLicenciasDisponibles Then
            MsgBox("Sólo puede dar de alta a " & cantidadLicenciasDisponibles.ToString _
                   & " empleados pues cuenta con más licencias disponibles. " & vbCrLf & vbCrLf _
                   & "Eliminé los empleados que desea agregar para poder integrarlos.", MsgBoxStyle.Information, "Límite de empleados permitido")
            Exit Sub
        Else
            ' The wait cursor covers the whole row-by-row insert, which runs on the UI thread.
            Me.Cursor = Cursors.WaitCursor

            'Grabar en la bd
            If GrabacionExitosa() Then

                lblIntegracionRealizada.Text = "Integración Realizada"

                Me.Cursor = Cursors.Default
                ' Recomputes licenses and row counts before the form closes, using the counter
                ' GrabacionExitosa just filled.
                CalcularCantidadEmpleadosOperativos()

                MsgBox("Se dio de alta a " & CStr(cantidadEmpleadosAgregados_) & " empleados." & vbCrLf & vbCrLf & "Agregará nuevamente más empleados teniendo en cuenta la restricción de licencias." _
                       , MsgBoxStyle.Information, "Altas Realizadas Con Éxito")

                Me.Close()

            Else
                MsgBox("No se pudo guardar el catálogo de forma masiva, intente más tarde por favor", MsgBoxStyle.Information, "Actualización de Empleados")
            End If
            ' Runs on both paths; on failure the form stays open so the user can retry.
            Me.Cursor = Cursors.Default


        End If

    End Sub

    ''' <summary>
    ''' Returns True only when at least one row reported affected records. The -1 path and the
    ''' exception path jump to Result, leaving the default False.
    ''' </summary>
    Public Function GrabacionExitosa() As Boolean

        Dim ConsecutivoEmpleado As String = String.Empty
        Dim Rotacion As String = String.Empty

        cantidadEmpleadosAgregados_ = 0

        ' The connection string is written into the shared gl_Ad and stays there after this method
        ' returns.
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)


        Using cnNuevoRegistro As SqlClient.SqlConnection = New SqlClient.SqlConnection(gl_Ad.CadenaConexionSQL)
            ' Open is outside the Try, so a connection failure is not caught here and reaches
            ' btGrabar_Click as an exception.
            cnNuevoRegistro.Open()
            Try

                'Recorrer cada fila del datagridview para validar
                For Each _row As DataGridViewRow In dgvIntegrarEmpleados.SelectedRows

                    ' A new command is built for every selected row, and all of them run on the
                    ' same open connection.
                    Dim ComandoInsertar As New SqlCommand _
                           ("Sp_IdEmpleadoOpenSSE", cnNuevoRegistro)
                    ComandoInsertar.CommandType = CommandType.StoredProcedure


                    'nuevo
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@ID", 0))
                    ' @ID and @BioID go as 0. The schedule id is the same for every row, taken
                    ' from the combo text through ExtraerIdHorario, and it is 0 if no stored
                    ' schedule matches.
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@BioID", 0))
                    'Numero de empleado
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NUMEMP", dgvIntegrarEmpleados.Item("NumEmp", _row.Index).Value))

                    'Extraer el id del horario de acuerdo al seleccionado en el combobox
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@FK_IdHorario", ExtraerIdHorario(cmbHorarioEmpleado.SelectedItem)))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Activo", 0))

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NOMBRE", dgvIntegrarEmpleados.Item("Nombre", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@APELLIDOP", dgvIntegrarEmpleados.Item("ApellidoPaterno", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@APELLIDOM", dgvIntegrarEmpleados.Item("ApellidoMaterno", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@IDDEPARTA", dgvIntegrarEmpleados.Item("IdDepartamento", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NoEmpresa", dgvIntegrarEmpleados.Item("NoEmpresa", _row.Index).Value))

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@RFC", dgvIntegrarEmpleados.Item("RFC", _row.Index).Value))

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@AREA", dgvIntegrarEmpleados.Item("codigoArea", _row.Index).Value))
                    'Rotación
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@ROTACION", dgvIntegrarEmpleados.Item("codigoRotacion", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@R6", dgvIntegrarEmpleados.Item("codigoR6", _row.Index).Value))

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@ForzarEntrada", dgvIntegrarEmpleados.Item("ForzarEntrada", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@ForzarSalida", dgvIntegrarEmpleados.Item("ForzarSalida", _row.Index).Value))
                    'Vacaciones
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Vacaciones", dgvIntegrarEmpleados.Item("Vacaciones", _row.Index).Value))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Logo", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@GenerarQR", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Permiso", dgvIntegrarEmpleados.Item("Permiso", _row.Index).Value))



                    ' Both image parameters are typed explicitly so DBNull reaches the procedure
                    ' as a NULL image. They are added further down; stored procedure parameters
                    ' bind by name, so the Add order does not matter.
                    Dim ParaFoto As New SqlClient.SqlParameter("@FOTOGRAFIA", SqlDbType.Image)
                    ParaFoto.Value = DBNull.Value

                    Dim ParaValidaReposicion As New SqlClient.SqlParameter("@ValidaReposicion", False)

                    Dim ParaReposicion As New SqlClient.SqlParameter("@Reposicion", "0")

                    Dim ParaFotoString As New SqlClient.SqlParameter("@FotoString", SqlDbType.Image)
                    ParaFotoString.Value = DBNull.Value

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Foto", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NumeTarjet", 0))
                    ComandoInsertar.Parameters.Add(ParaReposicion)
                    ComandoInsertar.Parameters.Add(ParaFotoString)

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@RegPorAplicar", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Branch", "0"))


                    ' The cell text must match this exact pattern or ParseExact throws, which the
                    ' Catch turns into a False result. For example, "05/03/2021 02:30:00:000 PM"
                    ' parses to 5 March 2021 14:30.
                    Dim FechaIngreso As Date = Date.ParseExact(dgvIntegrarEmpleados.Item("FechaIngreso", _row.Index).Value.ToString, "dd/MM/yyyy hh:mm:ss:fff tt", System.Globalization.CultureInfo.InvariantCulture)

                    ' Reformats to a 24-hour, culture-independent string, e.g. "20210305
                    ' 14:30:00".
                    Dim FechaIngresoFormateada = FechaIngreso.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@FechaIngresoNet", FechaIngresoFormateada))


                    ' The hour parameters below prefix each time cell with "1900-01-01 ", so a
                    ' cell holding 08:00:00 is sent as "1900-01-01 08:00:00"; @HoraRetardo is
                    ' fixed at midnight.
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@LabelIngresoFecha", ""))

                    'Hora Forzar Entrada
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@HoraForzarEntrada", "1900-01-01 " & dgvIntegrarEmpleados.Item("HoraForzarEntrada", _row.Index).Value))

                    'Hora Forzar salida
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@HoraForzarSalida", "1900-01-01 " & dgvIntegrarEmpleados.Item("HoraForzarSalida", _row.Index).Value))

                    'Hora Adelanto Entrada
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@HoraAdelanto", "1900-01-01 " & dgvIntegrarEmpleados.Item("HoraAdelanto", _row.Index).Value))

                    'Hora Retardo Entrada
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@HoraRetardo", "1900-01-01 00:00:00"))

                    'Hora Tiempo Extra Antes Entrada
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@HoraTiempoExtraAntesDeEntrada", "1900-01-01 " & dgvIntegrarEmpleados.Item("HoraTiempoExtraAntesDeEntrada", _row.Index).Value))

                    ' Separators are stripped before sending, e.g. "12-34 56.78/9" becomes
                    ' "123456789"; the same is done for CURP.
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NSS", dgvIntegrarEmpleados.Item("NSS", _row.Index).Value.ToString.Replace("-", "").Replace(" ", "").Replace(".", "").Replace("/", "") & ""))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@CURP", dgvIntegrarEmpleados.Item("CURP", _row.Index).Value.ToString.Replace("-", "").Replace(" ", "").Replace(".", "").Replace("/", "") & ""))

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Descanso", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@SuspencionNolaboral", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@IncapacidadEnfermedad", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@ValidaFechaCont", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Email", ""))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Telefono", ""))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@ValidaFechaVac", "0"))

                    'Hora Tiempo Extra Despues de salida
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@HoraTiempoExtraDespuesDeSalida", "1900-01-01 " & dgvIntegrarEmpleados.Item("HoraTiempoExtraDespuesDeSalida", _row.Index).Value))

                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Sexo", "0"))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Turno", ""))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@Nacionalidad", ""))
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@EstadoCivil", ""))

                    '@NumEmpresaContpaq  
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NumEmpresaContpaq", 0))
                    '@NumPlancontpaq 
                    ComandoInsertar.Parameters.Add(New SqlClient.SqlParameter("@NumPlancontpaq", 1))
                    '@ValidaReposicion 
                    ComandoInsertar.Parameters.Add(ParaValidaReposicion)
                    '@FOTOGRAFIA 
                    ComandoInsertar.Parameters.Add(ParaFoto)

                    'Ejecutar la inserción
                    Dim NumRegAfectados As Integer = 0
                    ' ExecuteNonQuery returns the rows affected, or -1 when the procedure reports
                    ' no count.
                    NumRegAfectados = ComandoInsertar.ExecuteNonQuery()

                    ' A -1 result is treated as failure: the user is told which employee number
                    ' failed, and the loop ends without processing the remaining rows.
                    If NumRegAfectados = -1 Then
                        'Mensaje
                        MsgBox("No se pudo dar de alta al empleado " & dgvIntegrarEmpleados.Item("NumEmp", _row.Index).Value, MsgBoxStyle.Exclamation, "Error al guardar la información")
                        cnNuevoRegistro.Close()
                        ' Leaving the Using block through GoTo still disposes the connection; rows
                        ' inserted before this one are not undone.
                        GoTo Result
                    ElseIf NumRegAfectados > 0 Then
                        ' A result of 0 is neither counted nor treated as an error, so that row is
                        ' silently skipped.
                        cantidadEmpleadosAgregados_ += 1
                    End If

                    ComandoInsertar.Dispose()
                Next

                cnNuevoRegistro.Close()

            Catch EX As Exception
                ' Any exception in the loop, including a date parse failure, is handed to the
                ' shared exception form and the function returns False.
                LanzarFormaDeExcepciones(EX, "")
                GoTo Result
            End Try
        End Using

        ' Success means at least one counted insert, so if every row returned 0 the caller shows
        ' the failure message.
        If cantidadEmpleadosAgregados_ > 0 Then
            GrabacionExitosa = True
        End If

' Both early exits land here with the function value still at its default of False.
Result:

    End Function

    ''' <summary>
    ''' Linear search by name from index 1, comparing against the trimmed combo text. If
    ''' ArHorarios(2) holds "Matutino" with id 7, then "Matutino " returns 7; unmatched text returns
    ''' 0.
    ''' </summary>
    Public Function ExtraerIdHorario(ByVal pTexto As String) As Integer
        For i As Integer = 1 To ArHorarios.GetLength(0) - 1
            'Traer el nombre del horario del combo
            'Comparar con el nombre del horario en el arreglo
            'Traer el idhorario
            If ArHorarios(i).DescripcionHorario = pTexto.Trim Then
                ExtraerIdHorario = ArHorarios(i).idHorario
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Refreshes the row count label and the available license figure, then sets the save button
    ''' state. It also resets the schedule selection, so it must run after every reload or save.
    ''' </summary>
    Private Sub CalcularCantidadEmpleadosOperativos()
        'Conocer la cantidad de empleados Operativos máximos (según licencia)
        tsslNumeroDeRegistros.Text = CStr(dgvIntegrarEmpleados.RowCount)

        ' With a licensed total of 50 and 45 employees already licensed, 5 remain. A negative
        ' result keeps the button enabled, but btGrabar_Click then rejects the save because any
        ' selected row count exceeds it.
        cantidadLicenciasDisponibles = CInt(modVariables.ini_Ad.LicNoUsuarios) - cantidadEmpLicenciados_
        LblCantidadEmpleadosLicencia.Text = cantidadLicenciasDisponibles.ToString

        ' The label text is parsed back to Integer, so this comparison depends on the label having
        ' just been set from cantidadLicenciasDisponibles.
        If (CInt(LblCantidadEmpleadosLicencia.Text) = 0) Or (CInt(tsslNumeroDeRegistros.Text) = 0) Then
            tsbGrabar.Enabled = False
        Else
            tsbGrabar.Enabled = True
        End If

        ' Clears the schedule so each new save requires an explicit choice.
        lblIntegracionRealizada.Text = "Seleccionar Empleados a Integrar"
        cmbHorarioEmpleado.SelectedIndex = -1
        cmbHorarioEmpleado.Focus()


    End Sub


    Private Sub btActualizarListado_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click

        Dim EMpleadosLicenciadosTalviVan As String = String.Empty

        ' The async call runs on the thread pool so that the Wait below can block the UI thread
        ' without its continuation needing that thread; a failure surfaces from Wait as an
        ' AggregateException.
        Dim miTask = Task.Run(Async Function()
                                  EMpleadosLicenciadosTalviVan = Await FunNorrivo_Empleados.ObtenerEmpleadosInicioAsync(
                                        VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut,
                                        VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID,
                                        VariablesDeIniciacion.modVariables.iniMANTExt.Base_address,
                                        VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key,
                                        CStr(gl_Ad.IdEmpresaRegistradaSeleccionada)
                                        )
                              End Function)
        ' Blocks the form until the service call completes, so the grid reload below runs after
        ' it.
        miTask.Wait()

        MsgBox("Talvivan permite dar de alta una cantidad total de empleados activos." & vbCrLf &
               "Eliminé de la consulta los empleados que desea dar de alta.", MsgBoxStyle.Information, "Seleccionar más empleados")

        ' Reload and recalculation go in this order because CalcularCantidadEmpleadosOperativos
        ' reads the grid's new row count.
        MostrarEmpDados_SetListado()
        CalcularCantidadEmpleadosOperativos()

    End Sub

    Private Sub cmbHorarioEmpleado_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btAyuda_Empleados_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAyuda.Click

        Dim TalviVanAyudas As RutasTempoAyuda = New RutasTempoAyuda

        ' Passes the product key and the relative path of this form's help page.
        TalviVanAyudas.ruta_tempoayuda("talvivan", "html/catalogos/empleados/integracionExt.html")
    End Sub
End Class
End Namespace
