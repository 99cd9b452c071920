Namespace TalviVan
''' <summary>
''' Bulk integration of payroll employees into TalviVan, from FrmIntegracionEmpleados: lists the
''' employees of the payroll company that are not in TalviVan yet (the same payroll query and the
''' same ClaveEmp comparison FrmVisorDeConsultas uses to add one), and saves the selected ones
''' with the chosen schedule through uspEmpleados_GrabarEmpleado, the procedure the employee
''' screen saves with. No more employees are integrated than the licence has room for.
''' lblIntegracionRealizada reads "Realizada." once employees were saved.
''' </summary>
Public Class FrmIntegracionMasivaDeEmpleados

    ''' <summary>
    ''' Assigned only after at least one employee was saved; CalcularLicenciasDisponibles puts the
    ''' prompt text back in the same label.
    ''' </summary>
    Private Const cIntegracionRealizada As String = "Realizada."

    ''' <summary>
    ''' Kept from Iniciarforma, where it is read once to build the list of employees still to
    ''' integrate.
    ''' </summary>
    Private _dtEmpleadosTempo As DataTable
    ''' <summary>
    ''' Subtracted from the licensed user count to get the free places.
    ''' </summary>
    Private _cantidadEmpActivosTempo As Integer
    ''' <summary>
    ''' Never negative because of Math.Max, and checked against the number of selected rows before
    ''' anything is saved.
    ''' </summary>
    Private _licenciasDisponibles As Integer
    ''' <summary>
    ''' Schedule id by the name shown in the (sorted) combo.
    ''' </summary>
    Private ReadOnly _horarios As New Dictionary(Of String, Integer)

    ''' <summary>
    ''' pDtEmpleadosTempo: the employees already in TalviVan (ClaveEmp, IdEmpresaRegistrada);
    ''' pCantidadEmpActivosTempo: the active ones the licence counts; pArHorarios: the schedules
    ''' (idHorario, DescripcionHorario) from index 1.
    ''' </summary>
    Public Sub Iniciarforma(ByVal pDtEmpleadosTempo As DataTable, ByVal pCantidadEmpActivosTempo As Integer, ByVal pArHorarios As Array)
        ' A failure here is reported and the rest of the loading is skipped, so the licence count
        ' may not be computed.
        Try
            _dtEmpleadosTempo = pDtEmpleadosTempo
            _cantidadEmpActivosTempo = pCantidadEmpActivosTempo

            ' The combo is filled before the query, so the schedules are in place even when the
            ' payroll query fails.
            LlenarCombo(pArHorarios)

            ' The payroll query runs against the payroll system and database chosen in this
            ' session; only its first table is used.
            Dim dsNominas As DataSet = Obtener_dsDeSQL("Consulta_empleados_IdTarjeta_IdcveEmp_DesctoInfonavit_Y_Fonacot", "Consulta_DtEmpleados_Inicial", "Consulta_DtEmpleados_Inicial", "Id", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True)
            ' The grid is bound to a filtered copy, keyed by the payroll company selected in the
            ' session.
            dgvIntegrarEmpleados.DataSource = EmpleadosPorIntegrar(dsNominas.Tables(0), _dtEmpleadosTempo, gl_Ad.IdEmpresaSeleccionada)

            ' This must run after binding, because it reads the grid's RowCount.
            CalcularLicenciasDisponibles()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmIntegracionMasivaDeEmpleados: Procedimiento 'Iniciarforma'")
        End Try
    End Sub

    Private Sub LlenarCombo(ByVal pArHorarios As Array)
        ' Both are cleared so that a second call does not add the same schedules again.
        cmbHorarioEmpleado.Items.Clear()
        _horarios.Clear()
        ' Entry 0 of the schedule array is never filled.
        For i As Integer = 1 To pArHorarios.GetLength(0) - 1
            ' Concatenating with an empty string turns a Nothing description into empty text
            ' before Trim.
            Dim sHorario As String = ("" & pArHorarios(i).DescripcionHorario).Trim
            ' Blank names are skipped, and for a repeated name the first id is kept. With two
            ' schedules named "Matutino" with ids 3 and 7, the combo maps to 3.
            If sHorario.Length > 0 AndAlso Not _horarios.ContainsKey(sHorario) Then
                _horarios.Add(sHorario, CInt(pArHorarios(i).idHorario))
                cmbHorarioEmpleado.Items.Add(sHorario)
            End If
        Next
        ' No schedule is preselected: the user picks the one the new employees get.
        cmbHorarioEmpleado.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' The payroll employees whose ClaveEmp no employee of company pIdEmpresa in TalviVan has.
    ''' </summary>
    Friend Shared Function EmpleadosPorIntegrar(ByVal pDtNominas As DataTable, ByVal pDtEmpleadosTempo As DataTable, ByVal pIdEmpresa As Integer) As DataTable
        ' Keys are compared trimmed and case-insensitively, so "e01 " in TalviVan hides "E01" from
        ' payroll.
        Dim lClavesEnTempo As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        If pDtEmpleadosTempo IsNot Nothing Then
            For Each drTempo As DataRow In pDtEmpleadosTempo.Rows
                ' Deleted rows are skipped because reading their current values throws.
                If drTempo.RowState = DataRowState.Deleted Then Continue For
                ' Rows with a null company, or with a company other than pIdEmpresa, add no key.
                If Not IsDBNull(drTempo("IdEmpresaRegistrada")) AndAlso CInt(drTempo("IdEmpresaRegistrada")) = pIdEmpresa Then
                    lClavesEnTempo.Add(drTempo("ClaveEmp").ToString.Trim)
                End If
            Next
        End If

        ' Clone copies the schema without rows, so the result has the same columns as the payroll
        ' table.
        Dim dtPorIntegrar As DataTable = pDtNominas.Clone
        For Each drNomina As DataRow In pDtNominas.Rows
            ' A payroll row is kept only when its trimmed ClaveEmp is missing from the set.
            If Not lClavesEnTempo.Contains(drNomina("ClaveEmp").ToString.Trim) Then dtPorIntegrar.ImportRow(drNomina)
        Next
        Return dtPorIntegrar
    End Function

    ''' <summary>
    ''' Free places = licensed users − active employees in TalviVan. Integrar stays off when there
    ''' are none or nobody is left to integrate.
    ''' </summary>
    Private Sub CalcularLicenciasDisponibles()
        ' The row count is shown with group separators, so 1234 becomes "1,234" under a culture
        ' that uses commas.
        tsslNumeroDeRegistros.Text = Format(dgvIntegrarEmpleados.RowCount, "#,##0")
        ' Val reads the leading number of the licence text, and non-numeric text counts as 0. With
        ' 500 licensed users and 480 active employees there are 20 free places; with 510 active
        ' there are 0, not -10.
        _licenciasDisponibles = Math.Max(0, CInt(Val(ini_Ad.LicNoUsuarios)) - _cantidadEmpActivosTempo)
        LblCantidadEmpleadosLicencia.Text = CStr(_licenciasDisponibles)
        ' Integrar stays enabled only when both a free place and a listed employee exist.
        tsbIntegrar.Enabled = _licenciasDisponibles > 0 AndAlso dgvIntegrarEmpleados.RowCount > 0
        lblIntegracionRealizada.Text = "Seleccione los empleados a integrar"
    End Sub

    Private Sub tsbIntegrar_Click(sender As Object, e As EventArgs) Handles tsbIntegrar.Click
        ' The checks run in order (schedule, then selection, then licence), and each one stops the
        ' click before any save.
        If cmbHorarioEmpleado.SelectedIndex = -1 Then
            MsgBox("Seleccione el horario que se asignará a los empleados a integrar.", MsgBoxStyle.Information, Me.Text)
            cmbHorarioEmpleado.Focus()
            Exit Sub
        End If
        If dgvIntegrarEmpleados.SelectedRows.Count = 0 Then
            MsgBox("Seleccione los empleados a integrar.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' The whole selection is rejected, not trimmed. With 20 free places and 25 rows selected,
        ' nothing is saved.
        If dgvIntegrarEmpleados.SelectedRows.Count > _licenciasDisponibles Then
            MsgBox("Sólo puede integrar " & CStr(_licenciasDisponibles) & " empleados más con su licencia.", MsgBoxStyle.Exclamation, "Límite de empleados permitido")
            Exit Sub
        End If

        ' Names are unique keys in _horarios, so the selected text maps to exactly one schedule
        ' id.
        Dim iIdHorario As Integer = _horarios(cmbHorarioEmpleado.SelectedItem.ToString)
        Dim iIntegrados As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Try
            ' One connection is opened for all the saves and closed by Using, even when a save
            ' throws.
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                cnn.Open()
                For Each dgvFila As DataGridViewRow In dgvIntegrarEmpleados.SelectedRows
                    ' The grid is bound to a DataTable, so each bound item is a DataRowView
                    ' wrapping the payroll row.
                    Dim drEmpleado As DataRow = CType(dgvFila.DataBoundItem, DataRowView).Row
                    ' The loop stops at the first failed save. Employees saved before it stay
                    ' saved, because no transaction wraps the loop.
                    If GrabarEmpleado(cnn, drEmpleado, iIdHorario) > 0 Then
                        iIntegrados += 1
                    Else
                        MsgBox("No se pudo integrar al empleado " & drEmpleado("ClaveEmp").ToString.Trim & ".", MsgBoxStyle.Exclamation, Me.Text)
                        Exit For
                    End If
                Next
            End Using
        Catch ex As Exception
            ' iIntegrados keeps the count reached before the exception, so the code below still
            ' reports those saves.
            LanzarFormaDeExcepciones(ex, "FrmIntegracionMasivaDeEmpleados: Procedimiento 'Integrar'")
        End Try
        ' This sits outside the Try, so the cursor is restored after both success and failure.
        Me.Cursor = Cursors.Default

        ' The form closes only when something was saved; with zero saves it stays open for another
        ' try.
        If iIntegrados > 0 Then
            lblIntegracionRealizada.Text = cIntegracionRealizada
            MsgBox("Se integraron " & CStr(iIntegrados) & " empleados.", MsgBoxStyle.Information, Me.Text)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves one payroll employee as a new TalviVan employee (@IdEmpleado -1) with the same
    ''' parameters the employee screen sends; what payroll does not give goes empty. Returns the
    ''' rows the procedure reports.
    ''' </summary>
    Private Function GrabarEmpleado(ByVal pConexion As SqlClient.SqlConnection, ByVal pEmpleado As DataRow, ByVal pIdHorario As Integer) As Integer
        Using cmd As New SqlClient.SqlCommand("uspEmpleados_GrabarEmpleado", pConexion)
            cmd.CommandType = CommandType.StoredProcedure
            ' A timeout of 0 lets the procedure run with no time limit.
            cmd.CommandTimeout = 0

            Dim sNombre As String = Texto(pEmpleado, "Nombre")
            Dim sApellidoPaterno As String = Texto(pEmpleado, "ApellidoPaterno")
            Dim sApellidoMaterno As String = Texto(pEmpleado, "ApellidoMaterno")
            Dim dFechaNacimiento As Date
            ' A missing or unparseable birth date becomes "19000101". 7 March 1990 becomes
            ' "19900307". Parsing follows the current culture.
            Dim sFechaNacimiento As String = If(Date.TryParse(Texto(pEmpleado, "fecha_nacimiento"), dFechaNacimiento), Format(dFechaNacimiento, "yyyyMMdd"), "19000101")

            With cmd.Parameters
                .AddWithValue("@IdEmpleado", -1)
                .AddWithValue("@IdEmpresa", gl_Ad.IdEmpresaSeleccionada)
                .AddWithValue("@IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada)
                .AddWithValue("@IdHorario", pIdHorario)
                .AddWithValue("@IdEmpleadoLargo", Texto(pEmpleado, "Id_Tarjeta"))
                .AddWithValue("@CodigoEmpleado", Texto(pEmpleado, "ClaveEmp"))
                .AddWithValue("@Nombre", sNombre)
                .AddWithValue("@ApellidoPaterno", sApellidoPaterno)
                .AddWithValue("@ApellidoMaterno", sApellidoMaterno)
                ' Empty parts are dropped so no double spaces appear; "Ana", "" and "Ruiz" give
                ' "Ana Ruiz".
                .AddWithValue("@NombreDelEmpleadoLargo", String.Join(" ", {sNombre, sApellidoPaterno, sApellidoMaterno}.Where(Function(s) s.Length > 0)))
                .AddWithValue("@Direccion", Texto(pEmpleado, "direccion"))
                .AddWithValue("@CP", "")
                .AddWithValue("@Poblacion", "")
                .AddWithValue("@CatalogoTipoPeriodoEmpleado", "")
                .AddWithValue("@Departamento", Texto(pEmpleado, "Departamento"))
                .AddWithValue("@Puesto", Texto(pEmpleado, "Puesto"))
                .AddWithValue("@Tipo", "")
                .AddWithValue("@TipoSueldo", "")
                ' Numero sends 0 when the column is missing or not numeric.
                .AddWithValue("@SalarioTabulado", Numero(pEmpleado, "salario_base"))
                .AddWithValue("@ExisteFoto", False)
                .AddWithValue("@PasswordPersonalizado", "")
                .AddWithValue("@Privilegio", 0)
                .AddWithValue("@HuellaDigital", "")
                .AddWithValue("@StatusMnemonico", "ALTA")
                .AddWithValue("@EmpresaRFCIniciales", "")
                .AddWithValue("@RFCIniciales", "")
                .AddWithValue("@FechaNac", sFechaNacimiento)
                .AddWithValue("@HomoClave", "")
                .AddWithValue("@CURPFinal", Texto(pEmpleado, "CURP"))
                .AddWithValue("@NSS", Texto(pEmpleado, "SSN"))
                .AddWithValue("@Sexo", Texto(pEmpleado, "IdSexo"))
                .AddWithValue("@LugarNacimiento", Texto(pEmpleado, "lugar_nacimiento"))
                .AddWithValue("@EstadoCivil", Texto(pEmpleado, "IdEstadoCivil"))
                .AddWithValue("@Telefono", SoloDigitos(Texto(pEmpleado, "telefonos")))
                .AddWithValue("@Celular", SoloDigitos(Texto(pEmpleado, "Celular")))
                .AddWithValue("@NombreDelPadre", "")
                .AddWithValue("@NombreDeLaMadre", "")
                .AddWithValue("@IMSS", Texto(pEmpleado, "email"))
                .AddWithValue("@IMSSsucursal", "")
                .AddWithValue("@Sucursal", "")
                .AddWithValue("@Afore", "")
                .AddWithValue("@AvecesEsRegistroPatronal", "")
                .AddWithValue("@SalarioIntegrado", Numero(pEmpleado, "salario_diario_integrado"))
                .AddWithValue("@ZonaSalarial", "")
                .AddWithValue("@PeriodoDePago", "No disponible")
                .AddWithValue("@Reloj", "No disponible")
                .AddWithValue("@ComedorHorario", "NO TIENE DEFINIDO UN HORARIO COMEDOR")
                .AddWithValue("@PerteneceAContpaq", gl_Ad.PerteneceAContpaq)
                .AddWithValue("@IdEmpleadoLargoGrabadoEnReloj", 0)
                ' These photo parameters are declared with an explicit Image type, so the null is
                ' sent with that type instead of one inferred from DBNull.
                .Add("@FotoEmpleado", SqlDbType.Image).Value = DBNull.Value
                .Add("@FotoHuella", SqlDbType.Image).Value = DBNull.Value
            End With

            ' ExecuteNonQuery returns the affected row count, or -1 when the procedure suppresses
            ' counts; the caller treats anything not above 0 as a failure.
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Shared Function Texto(ByVal pFila As DataRow, ByVal pColumna As String) As String
        ' A missing column or a DBNull gives empty text, so callers never receive Nothing.
        If Not pFila.Table.Columns.Contains(pColumna) OrElse IsDBNull(pFila(pColumna)) Then Return String.Empty
        Return pFila(pColumna).ToString.Trim
    End Function

    Private Shared Function Numero(ByVal pFila As DataRow, ByVal pColumna As String) As Decimal
        Dim dValor As Decimal
        ' "123.45" gives 123.45, and empty or non-numeric text gives 0; parsing follows the
        ' current culture.
        Return If(Decimal.TryParse(Texto(pFila, pColumna), dValor), dValor, 0D)
    End Function

    ''' <summary>
    ''' The phone as the employee screen sends it: without the mask's spaces, dashes and brackets.
    ''' </summary>
    Private Shared Function SoloDigitos(ByVal pTelefono As String) As String
        ' "(55) 1234-5678" becomes "5512345678". Other characters, such as slashes, are kept.
        Return pTelefono.Replace(" ", "").Replace("-", "").Replace("(", "").Replace(")", "")
    End Function

    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click
        ' The grid is given focus before every row is selected.
        dgvIntegrarEmpleados.Select()
        dgvIntegrarEmpleados.SelectAll()
    End Sub

    Private Sub dgvIntegrarEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvIntegrarEmpleados.Sorted
        ' Sorting reorders the rows, so the alternating colours are applied again.
        ColorearGRILLA(dgvIntegrarEmpleados, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
