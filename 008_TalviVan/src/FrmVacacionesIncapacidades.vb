Namespace TalviVan
Public Class FrmVacacionesIncapacidades
    Private dsVacIncEnB As DataSet
    Private dtVacInc As DataTable
    Private bsVacInc As New BindingSource
    Private Modo As String
    Private Sub FrmVacacionesIncapacidades_Load() Handles MyBase.Load
        'Obtiene el listado de empleados que contiene todos sus datos
        'en la fecha a filtrar, toda esta información se estará mostrando
        'en el DataGridView dgvEmpleados, cada que se seleccione el empleado
        'se actualizará el contenido del dgvIncidencias para mostrar la 
        'lista de días de registros de asistencia a editar, eliminar o agregar
        Dim Sentencia As String = String.Empty
        'Obtiene los datos de los empleados de acuerdo al instructivo
        'de captura de información de un empleado
        If gl_Ad.PerteneceANorrivo = 1 Then
            ' PerteneceANorrivo = 1 selects extraction "09". Any other value uses "01". Both keep
            ' only employees with BajaLogica = 0 of the selected company.
            Sentencia &= SELECT_Extraccion("09", " and BajaLogica = 0 and c.IdEmpresaPrincipal = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringVault.GetDecodedText(1531354446, 507002811, 145317299) & gl_Ad.QueryEmpleados, "empleados", ini_Ad.NombreDelSistemaChecador)
        Else
            Sentencia &= SELECT_Extraccion("01", " and BajaLogica = 0 and c.IdEmpresaPrincipal = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringVault.GetDecodedText(1420062159, 507002573, 145317299) & gl_Ad.QueryEmpleados, "Empleados", ini_Ad.NombreDelSistemaChecador)
        End If
        ' This ordering applies to the employee statement, because it is appended before the next
        ' one.
        Sentencia &= " Order by IdEmpleado "
        'Obtiene los datos del cat. de incidencias, que es un catalogo de catalogos
        Sentencia &= SELECT_Extraccion("04", ResourceStringVault.GetDecodedText(423669256, 507002457, 145317345) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringVault.GetDecodedText(1224589272, 507002459, 145317299) & gl_Ad.QueryEmpleados, "tipoIncidencias", ini_Ad.NombreDelSistemaChecador)
        Sentencia &= ResourceStringVault.GetDecodedText(1028499869, 507002345, 145317299)
        ' The order in which the statements were appended fixes the table indexes read below.
        ' Tables(0) holds the employees and Tables(1) the next result set.
        dsVacIncEnB = Obtener_dsDeSQL(Sentencia, "Empleados", "Empleados", "Empleados", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        'Establece el contenido del dataset en el dgv principal
        dgvEmpleados.DataSource = dsVacIncEnB.Tables(0)
        'Obtiene la tabla de incidencias
        dtVacInc = dsVacIncEnB.Tables(1)
        ' This marks the loaded rows as unchanged. Cancelar's RejectChanges then discards only
        ' what was added or removed since this load.
        dtVacInc.AcceptChanges()
        RelacionarTablaConDGV()
        'Aplica la configuración al dgv principal
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, "EMPLEADOS")
    End Sub
    Private Sub LimpiarDatos()
        'Limpia los datos que se maneja previo a cambiar de empleado
        'para el despliegue de sus incidencias
        dtVacInc.Columns.Clear()
        'Las columnas que se utilizarán para realizar la captura son:
        dtVacInc.Columns.Add(New DataColumn("ID", GetType(Integer)))
        dtVacInc.Columns.Add(New DataColumn("IdEmpresa", GetType(Integer)))
        dtVacInc.Columns.Add(New DataColumn("IdEmpleado", GetType(Integer)))
        dtVacInc.Columns.Add(New DataColumn("Fecha_Inicio", GetType(String)))
        dtVacInc.Columns.Add(New DataColumn("DiaEntrada", GetType(String)))
        dtVacInc.Columns.Add(New DataColumn("Fecha_Termina", GetType(String)))
        dtVacInc.Columns.Add(New DataColumn("DiaSalida", GetType(String)))
        dtVacInc.Columns.Add(New DataColumn("Incidencia", GetType(String)))
        dtVacInc.Columns.Add(New DataColumn("BajaLogica", GetType(String)))
        dtVacInc.Rows.Clear()
    End Sub
    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        'Establece el comportamiento del dgvIncidencias en modo lectura
        Modo = "Lectura"
        lblStatus.Text = "Vacaciones o Incapacidades por Registrar"
        HabilitarTareas(False)
        HabilitarCaptura(True)
    End Sub
    Public Sub RelacionarTablaConDGV(Optional pFiltraEmpleado As Integer = 0)
        'Muestra en el dgvVacInc las incidencias por registrar,
        'filtradas por el empleado seleccionado en el dgv de empleados
        bsVacInc.DataSource = dtVacInc
        If pFiltraEmpleado <> 0 Then
            ' The filter changes only for a nonzero employee. A call with 0 keeps whatever filter
            ' was set before.
            bsVacInc.Filter = "IdEmpleado = " & pFiltraEmpleado
        End If
        dgvVacInc.DataSource = bsVacInc
        If dgvVacInc.RowCount > 0 Then
            ' Sorting by ID puts rows in capture order before they are renumbered. New rows enter
            ' with ID 0, so they sort ahead of the numbered ones until renumbered.
            dgvVacInc.Sort(dgvVacInc.Columns("ID"), System.ComponentModel.ListSortDirection.Ascending)
            AgregarNumeroDeFilaEnElDgv()
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvVacInc, "VACACIONES")
        End If
    End Sub
    Private Sub HabilitarTareas(ByVal pModo As Boolean)
        'Establece el comportamiento de los agrupadores en el formulario
        'con respecto al uso de las tareas que controlan la inserción, 
        'actualización, eliminación de asistencia..
        tsbModificar.Enabled = pModo
        tsbGrabar.Enabled = Not pModo
        tsbCancelar.Enabled = Not pModo
        ' With no employees there is nothing to edit or save, so every task button is disabled
        ' whatever the mode.
        If dgvEmpleados.RowCount = 0 Then
            tsbModificar.Enabled = False
            tsbGrabar.Enabled = False
            tsbCancelar.Enabled = False
        End If
        tsbAumentar.Visible = False
        'Si es un empleado esta opción es visible
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbAumentar.Visible = True
            'Se ocultan todos los botones de insertar, grabar, cancelar
            tsbModificar.Visible = False
            tsbGrabar.Visible = False
            tsbCancelar.Visible = False
        End If
    End Sub
    Private Sub HabilitarCaptura(ByVal pModo As Boolean)
        'Establece el comportamiento de los agrupadores en el formulario
        'con respecto al uso de los controles que contendrán los valores
        'de las incidencias a registrar en el dgvIncidencias
        dtpFechaInicio.Enabled = pModo
        dtpFechaTermina.Enabled = pModo
        cmbIncidencia.Enabled = pModo
        btnAgregar.Enabled = pModo
        btnEliminar.Enabled = pModo
        ' Hiding the employee grid keeps the selected employee fixed while entries are captured.
        ' lblStatus is shown over the same area.
        dgvEmpleados.Visible = Not pModo
        lblStatus.Visible = pModo
    End Sub

    Private Sub AgregarNumeroDeFilaEnElDgv()
        For x As Integer = 0 To bsVacInc.Count - 1 Step 1
            ' This writes into the bound ID cells, so the stored ID becomes the row's position
            ' among the visible rows, not a database key. For example, three rows get "01", "02"
            ' and "03". From ten rows on, the padding has no effect and the value is "10".
            Me.dgvVacInc.Item("ID", x).Value = CStr(x + 1).PadLeft(2, "0"c)
        Next x
    End Sub

    ''' <summary>
    ''' RowCount follows the filtered grid, so the total shown is for the selected employee's
    ''' visible rows.
    ''' </summary>
    Private Sub ActualizarTotal() Handles dgvVacInc.RowsAdded, dgvVacInc.RowsRemoved
        tslTotal.Text = CStr(dgvVacInc.RowCount)
    End Sub

    Private Sub dgvEmpleados_SelectionChanged(sender As Object, e As EventArgs) Handles dgvEmpleados.SelectionChanged
        ' CurrentRow can be Nothing while the grid is being rebound, and reading it would fail.
        If Not dgvEmpleados.CurrentRow Is Nothing Then
            RelacionarTablaConDGV(CInt(dgvEmpleados.CurrentRow.Cells("IdEmpleado").Value))
        End If
    End Sub

    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
        If ValidarDatos() = True Then
            ' The employee grid gets focus before its CurrentRow supplies the employee for the new
            ' row.
            dgvEmpleados.Select()
            Dim NewRow As DataRow
            NewRow = dtVacInc.NewRow()
            ' 0 is only a placeholder. The call below renumbers every visible row.
            NewRow.Item("ID") = 0
            NewRow.Item("IdEmpresa") = gl_Ad.IdEmpresaRegistradaSeleccionada
            NewRow.Item("IdEmpleado") = dgvEmpleados.CurrentRow.Cells("IdEmpleado").Value
            ' The full timestamp and the date-only form are both kept, for the start and the end.
            NewRow.Item("Fecha_Inicio") = Format(dtpFechaInicio.Value, "yyyy-MM-dd HH:mm:ss")
            NewRow.Item("DiaEntrada") = Format(dtpFechaInicio.Value, "yyyy-MM-dd")
            NewRow.Item("Fecha_Termina") = Format(dtpFechaTermina.Value, "yyyy-MM-dd HH:mm:ss")
            NewRow.Item("DiaSalida") = Format(dtpFechaTermina.Value, "yyyy-MM-dd")
            NewRow.Item("Incidencia") = cmbIncidencia.Text
            NewRow.Item("BajaLogica") = "0"
            dtVacInc.Rows.Add(NewRow)
            ' Rebinding with the same employee shows the new row and renumbers the list.
            RelacionarTablaConDGV(CInt(dgvEmpleados.CurrentRow.Cells("IdEmpleado").Value))
        End If
    End Sub
    Private Function ValidarDatos() As Boolean
        'Este evento valida que no exista traslape de fechas, es decir:
        '1.- Que no exista el mismo rango de fechas que se registrarán
        '    con respecto al del dgvIncidencias
        '2.- Que no exista fecha de inicio o fecha de fin que traslape o
        '    que este dentro del rango de fechas a registrar en el
        '    contenido del del dgvIncidencias
        'Obtiene el estatus de viabilidad de los datos
        ValidarDatos = False
        Dim Mensaje As String = String.Empty
        'Válida que el traslape no inicie ni termine dentro de algún rango
        'de fechas que ya existe en el dgvIncidencias
        For Each Item As DataGridViewRow In dgvVacInc.Rows
            '1.- Valida que la fecha de inicio a registrar 
            '    no inicie en alguna fecha dada 01/02/2022
            '    en dgvIncidencias 01/02/2022 01/02/2022
            If CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) >= CInt(Format(CDate(Item.Cells("Fecha_Inicio").Value), "yyyyMMdd")) And CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) <= CInt(Format(CDate(Item.Cells("Fecha_Termina").Value), "yyyyMMdd")) Then
                Mensaje = "Existe al menos 1 registro cuya fecha de inicio supera el rango que desea registrar"
                Exit For
            ElseIf CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) >= CInt(Format(CDate(Item.Cells("Fecha_Inicio").Value), "yyyyMMdd")) And CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) <= CInt(Format(CDate(Item.Cells("Fecha_Termina").Value), "yyyyMMdd")) Then
                Mensaje = "Existe al menos 1 registro cuya fecha de terminación supera el rango que desea registrar"
                Exit For
                '2.- Valida que fecha inicio o terminación esté dentro de un rango dado 01/02/2022 01/02/2022
                '    en dgvIncidencias 01/01/2022 02/03/2022
            ElseIf CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) <= CInt(Format(CDate(Item.Cells("Fecha_Inicio").Value), "yyyyMMdd")) And CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) <= CInt(Format(CDate(Item.Cells("Fecha_Termina").Value), "yyyyMMdd")) And (CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) >= CInt(Format(CDate(Item.Cells("Fecha_Inicio").Value), "yyyyMMdd")) And CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) >= CInt(Format(CDate(Item.Cells("Fecha_Termina").Value), "yyyyMMdd"))) Then
                Mensaje = "Existe al menos 1 registro cuyas fechas (inicio y terminación) está contenidas dentro del rango que desea registrar"
                Exit For
                '3.- Valida que fecha inicio o terminación esté dentro de un rango dado 01/02/2022 01/02/2022
                '    en dgvIncidencias 01/01/2022 09/03/2022
            ElseIf CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) >= CInt(Format(CDate(Item.Cells("Fecha_Inicio").Value), "yyyyMMdd")) And CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) <= CInt(Format(CDate(Item.Cells("Fecha_Termina").Value), "yyyyMMdd")) And (CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) >= CInt(Format(CDate(Item.Cells("Fecha_Inicio").Value), "yyyyMMdd")) And CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) <= CInt(Format(CDate(Item.Cells("Fecha_Termina").Value), "yyyyMMdd"))) Then
                Mensaje = "Existe al menos 1 registro cuyas fechas (inicio y terminación) cubre por completo el rango que desea registrar"
                Exit For
            End If
        Next
        If Mensaje.Length = 0 Then
            ' Start after end is checked only when no overlap was found, so at most one message is
            ' shown.
            If CInt(Format(dtpFechaInicio.Value, "yyyyMMdd")) > CInt(Format(dtpFechaTermina.Value, "yyyyMMdd")) Then
                Mensaje = ResourceStringVault.GetDecodedText(1979749019, 506999751, 145317331)
            Else
                ValidarDatos = True
            End If
        End If
        If Mensaje.Length > 0 Then MsgBox(Mensaje, MsgBoxStyle.Information, ResourceStringVault.GetDecodedText(717146513, 506999767, 145317281))
    End Function
    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        HabilitarTareas(True)
        HabilitarCaptura(False)
        ' Added rows are dropped and rows removed through the grid come back, returning to the
        ' state accepted at load.
        dtVacInc.RejectChanges()
        RelacionarTablaConDGV(CInt(dgvEmpleados.CurrentRow.Cells("IdEmpleado").Value))
    End Sub

    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        dgvVacInc.Select()
        If dgvVacInc.RowCount > 0 And dgvVacInc.CurrentRow IsNot Nothing Then
            ' Removing a bound grid row deletes it from dtVacInc through the binding source.
            ' Renumbering afterwards keeps the IDs consecutive.
            dgvVacInc.Rows.Remove(dgvVacInc.CurrentRow)
            AgregarNumeroDeFilaEnElDgv()
        End If
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda
        If gl_Ad.PerteneceANorrivo = 1 Then
            ayuda.ruta_tempoayuda("Checador_de_vacaciones_e_incapacidades", "Checador Checador por internet de vacaciones e incapacidades")
        Else
            ayuda.ruta_tempoayuda("Vacaciones_e_incapacidades", "Vacaciones e Incapacidades")
        End If
    End Sub

    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        'Este evento realizará la actualización de las vacaciones
        'en el BackEnd, por lo que no toma en cuenta los registros
        'que se habían almacenado en el dataTable
        '1.- El evento debe iterar las filas existentes del dgvIncidencias
        'para grabarlas completas
        Dim Cadena As String = String.Empty
        dgvEmpleados.Select()
        Cadena &= ResourceStringVault.GetDecodedText(2002810059, 506997577, 145317137) & dgvEmpleados.CurrentRow.Cells("IdEmpleado").Value &
                ResourceStringVault.GetDecodedText(1927664794, 506997539, 145317299) &
                ResourceStringVault.GetDecodedText(589139385, 506997567, 145317301)
        ' Only the rows visible for the selected employee are written, one statement per row, all
        ' joined into one batch.
        For Each Rows As DataGridViewRow In dgvVacInc.Rows
            'Realiza la inserción de las disposiciones de forma uno a uno
            Cadena &= ";Insert Into Tbl_TMPG_Asistencia values ("
            Cadena &= gl_Ad.IdEmpresaRegistradaSeleccionada & " , " & Rows.Cells("IdEmpleado").Value &
                " , '" & Rows.Cells("Fecha_Inicio").Value &
                ResourceStringVault.GetDecodedText(390771061, 506997213, 145317303) & Rows.Cells(ResourceStringVault.GetDecodedText(142379769, 506997163, 145317287)).Value &
                ResourceStringVault.GetDecodedText(955487130, 506997153, 145317303) & Mid(Rows.Cells("Incidencia").Value, 1, 3) &
                ResourceStringVault.GetDecodedText(968946830, 506997123, 145317281) &
                ResourceStringVault.GetDecodedText(1261565653, 506997151, 145317301)
        Next
        ' A result above zero is taken as success. Otherwise the form stays in capture mode with
        ' its rows kept.
        If Ejecutar_Afectacion(Cadena, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringVault.GetDecodedText(1796501508, 506997147, 145317301), True) > 0 Then
            'Vuelve a cargar el contenido de empleados e incidencias
            FrmVacacionesIncapacidades_Load()
            HabilitarTareas(True)
            HabilitarCaptura(False)
            MsgBox("Se actualizaron correctamente las vacaciones o incapacidades para los empleados seleccionados", MsgBoxStyle.Information, ResourceStringVault.GetDecodedText(834830070, 506997025, 145317281))
        Else
            MsgBox("Surgió un error al intentar realizar la actualización, no se actualizarán las incidencias", MsgBoxStyle.Information, ResourceStringVault.GetDecodedText(1302747214, 506996963, 145317281))
        End If
    End Sub

    Private Function ValidarFechas() As Boolean
        ValidarFechas = False
        Dim Mensaje As String = String.Empty
        If Date.Compare(dtpFechaInicio.Value, dtpFechaTermina.Value) > 0 Then
            Mensaje = ResourceStringVault.GetDecodedText(345483338, 506997785, 145317337)
        End If
        If Mensaje.Length > 0 Then MsgBox(Mensaje, MsgBoxStyle.Information, ResourceStringVault.GetDecodedText(780808590, 506997737, 145317281))
    End Function

    Private Sub tsbAumentar_Click(sender As Object, e As EventArgs) Handles tsbAumentar.Click
        Dim AbsenceText As String = String.Empty

        Try
            ' Vacations are requested only for the selected employee. Disabilities below are requested
            ' for the whole company in every case.
            If dgvEmpleados.SelectedRows.Count > 0 Then
                Dim EmployeeId As String = CStr(dgvEmpleados("IdEmpleado", dgvEmpleados.CurrentRow.Index).Value)
                ' The call runs through Task.Run and blocks on Wait. The await then does not resume on
                ' the UI thread that is waiting, which would deadlock. The form stays unresponsive
                ' until the call ends.
                Task.Run(Async Function()
                             AbsenceText = Await FunNorrivo_Vacaciones.ObtenerVacacionesInicioAsync(VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut, VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID, VariablesDeIniciacion.modVariables.iniMANTExt.Base_address, VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key, gl_Ad.IdEmpresaRegistradaSeleccionada, EmployeeId)
                         End Function).Wait()
            End If
            Task.Run(Async Function()
                         AbsenceText = Await FunNorrivo_Incapacidades.ObtenerincapacidadesInicioAsync(VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut, VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID, VariablesDeIniciacion.modVariables.iniMANTExt.Base_address, VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key, gl_Ad.IdEmpresaRegistradaSeleccionada)
                     End Function).Wait()
            MsgBox("Se completo la consulta", MsgBoxStyle.Information, "Mensaje")
            ' Reloading shows whatever the external service wrote to the attendance database.
            FrmVacacionesIncapacidades_Load()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "")
        End Try

    End Sub
End Class
End Namespace
