Namespace TalviVan
Public Class FrmVisorDeConsultas
    ''' <summary>
    ''' Floating window with the enlarged photo; Aumentar creates it on first use or after it has
    ''' been closed, and CellEnter keeps its picture in step with the current row.
    ''' </summary>
    Dim mFrmImagenAmpliada As FrmImagenAmpliada
    ''' <summary>
    ''' Rows shown in the grid and the table every filter is applied to; if the caller fills it
    ''' before IniciaForma, no query is run, and because it is the same object, the caller's table
    ''' is disposed when the form closes.
    ''' </summary>
    Public dtConsulta As DataTable
    ''' <summary>
    ''' Value the caller reads after closing; initialised to "-999", so a caller that still sees
    ''' that text knows no row was chosen.
    ''' </summary>
    Public ParametroDeRetorno As String
    Public NombreEmpleadoRetorno As String
    Public strNombreDeLaConsulta As String
    Public strTipoExtraccionSELECT As String
    Public TipoFiltro As String
    Public strFiltroSELECT As String
    Public strSortSELECT As String
    ''' <summary>
    ''' Index of the column that receives focus in row 0 when the form gets focus; -1 leaves the
    ''' current cell alone.
    ''' </summary>
    Public intColumnaDelFoco As Integer
    ''' <summary>
    ''' Name of the column that holds image bytes; it must be a string, since its Length is read,
    ''' and an empty string hides every photo control.
    ''' </summary>
    Public strColumnaImagen As String
    ''' <summary>
    ''' Name of the view that PerfilUsuario_EmpleadosVistaSimple checks;
    ''' PerfilUsuario_NuevoEmpleadosVistaSimple overwrites it with VISTA_SIMPLE_USUARIOS.
    ''' </summary>
    Public strVistaSimple As String
    Private dsNominas As DataSet
    ''' <summary>
    ''' Table of payroll employees to be added: its columns are laid out by
    ''' CrearEstructuraTablaEmpleadosParaGrabar and its rows are filled by
    ''' LlenarEstructuraTablaEmpleadosParaGrabar.
    ''' </summary>
    Private dtTablaParaGrabarEmpleadosTempo As DataTable
    ''' <summary>
    ''' Employees that already exist, as supplied by the caller; a payroll row whose ClaveEmp and
    ''' company appear here is skipped.
    ''' </summary>
    Private dtEmpleadosYaEnTempo As DataTable
    Private CantidadEmpleadosTempoActivos As Integer
    Private Columna_ClaveEmp As Integer
    Private Columna_Nombre As Integer
    ''' <summary>
    ''' When False, the select hint is hidden, and Enter or a double-click neither sets return
    ''' values nor closes the form.
    ''' </summary>
    Public blnRetornaId As Boolean
    ''' <summary>
    ''' When True, Enter or a double-click on a row opens the editor for that row's schedule.
    ''' </summary>
    Public blnConsultaHorario As Boolean
    ''' <summary>
    ''' Only versalarios sets this, and only to True, so once granted it stays granted for the life
    ''' of the form.
    ''' </summary>
    Private blnVerSalarios As Boolean

    ''' <summary>
    ''' Runs each time the form gets focus: it shows or hides the photo controls depending on
    ''' whether strColumnaImagen is set, then moves the current cell to intColumnaDelFoco in row 0
    ''' after pumping pending messages; any exception, such as an index out of range, is swallowed
    ''' so that focusing can never fail.
    ''' </summary>
    Private Sub FrmVisorDeConsultas_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Try
            tsbSalir.Visible = False
            If strColumnaImagen.Length = 0 Then
                tsbAumentar.Enabled = False
                tsbAumentar.Visible = False
                tsSeparatorAumentar.Visible = False
                btnImagenConsulta.Visible = False
            Else
                tsbAumentar.Enabled = True
                tsbAumentar.Visible = True
                tsSeparatorAumentar.Visible = True
                btnImagenConsulta.Visible = True
            End If
            dgvConsulta.Focus()

            If intColumnaDelFoco <> -1 Then
                If dgvConsulta.RowCount > 0 Then
                    My.Application.DoEvents()
                    dgvConsulta.CurrentCell = dgvConsulta.Item(intColumnaDelFoco, 0)
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Disposes dtConsulta after ClearMemory, so callers must copy anything they need from the
    ''' table before the form closes; the string return fields stay readable.
    ''' </summary>
    Private Sub FrmVisorDeConsultas_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Call ClearMemory()
        dtConsulta.Dispose()
    End Sub

    ''' <summary>
    ''' Returns True when the current user id has at least one row in the named view, and False
    ''' without running a query for any other view name; for user 7 and VISTA_SIMPLE_ADMIN it runs
    ''' SELECT * FROM VISTA_SIMPLE_ADMIN WHERE IdUsuarios = 7. The parameter hides the field of the
    ''' same name.
    ''' </summary>
    Public Function PerfilUsuario_EmpleadosVistaSimple(ByVal strVistaSimple As String) As Boolean

        Dim strSql As String
        If strVistaSimple = "VISTA_SIMPLE_ADMIN" Then
            strSql = "SELECT * FROM " & strVistaSimple & " WHERE IdUsuarios = " & gl_Ad.idUsuario
        ElseIf strVistaSimple = "VISTA_SIMPLE_USUARIOS" Then
            strSql = "SELECT * FROM " & strVistaSimple & " WHERE IdUsuarios = " & gl_Ad.idUsuario
        Else
            Return False
        End If
        Dim dvEmpleados As DataView
        dvEmpleados = New DataView(Obtener_dsDeSQL(strSql, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", System.Data.DataViewRowState.CurrentRows)
        If dvEmpleados.Count > 0 Then
            ' Tiene Permiso
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Declared without a return type, so it returns a boxed Boolean that callers test directly; it
    ''' also overwrites the strVistaSimple field, so a later call to
    ''' PerfilUsuario_EmpleadosVistaSimple(strVistaSimple) checks VISTA_SIMPLE_USUARIOS.
    ''' </summary>
    Public Function PerfilUsuario_NuevoEmpleadosVistaSimple()
        strVistaSimple = "VISTA_SIMPLE_USUARIOS"

        Dim strSql As String
        strSql = "SELECT * FROM " & strVistaSimple & " WHERE IdUsuarios = " & gl_Ad.idUsuario

        Dim dvEmpleados As DataView
        dvEmpleados = New DataView(Obtener_dsDeSQL(strSql, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", System.Data.DataViewRowState.CurrentRows)
        If dvEmpleados.Count > 0 Then
            ' Tiene Permiso
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Loads and shows the query: it binds dtConsulta, querying Consulta_Empleados with the SELECT,
    ''' filter and sort fields only when no table was preset, applies the optional grid layout, and
    ''' resets the counter, filters and return value; the form closes at once if it has neither a
    ''' SELECT nor a preset table.
    ''' </summary>
    Public Sub IniciaForma(ByVal pNombreDelSistema As String, ByVal pBaseDeDatos As String, Optional ByVal pRetornaId As Boolean = True, Optional ByVal pConfiguraDGV As String = "")
        blnRetornaId = pRetornaId
        If blnRetornaId = False Then
            tsslSeleccionar.Visible = False
            tsslSeparacionSeleccionar.Visible = False
        End If

        ' The SELECT text must not be Nothing, because And evaluates both sides, so its Length is
        ' read even when a table was supplied.
        If strTipoExtraccionSELECT.Length = 0 And dtConsulta Is Nothing Then
            MsgBox("No se ha definido la orden SELECT a ejecutar.", MsgBoxStyle.Critical, "Tempo")
            Me.Close()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor

        If dtConsulta Is Nothing Then
            dtConsulta = Obtener_dsDeSQL("Consulta_Empleados", strTipoExtraccionSELECT, strFiltroSELECT, strSortSELECT, pNombreDelSistema, pBaseDeDatos, True).Tables(0)
        End If

        dgvConsulta.DataSource = dtConsulta

        ' Layout and simple-view hiding happen only when a layout name is given; the hidden
        ' columns must exist by these names in that layout, otherwise the Columns lookup fails.
        If pConfiguraDGV.Length > 0 Then

            ConfiguraDgv(pNombreDelSistema, dgvConsulta, pConfiguraDGV)
            If PerfilUsuario_EmpleadosVistaSimple(strVistaSimple) = True Then
                ' Columnas a ocultar en la vista simple
                dgvConsulta.Columns("NSS").Visible = False
                dgvConsulta.Columns("RFC").Visible = False
                dgvConsulta.Columns("Direccion").Visible = False
                dgvConsulta.Columns("Telefonos").Visible = False
                dgvConsulta.Columns("Celular").Visible = False
            End If
        End If

        LlenaCombo()

        ' Pads the row count to five digits, so 42 rows show as 00042.
        tsslNumeroDeRegistros.Text = Format(dgvConsulta.Rows.Count, "00000")
        ' Column 0 holds the id that Enter returns under Consulta_Empleados; it is hidden but
        ' still readable through Item(0, row).
        dgvConsulta.Columns(0).Visible = False

        dgvConsulta.Focus()
        If dgvConsulta.Rows.Count > 0 Then
            ' Down then Up moves the current cell away from the first row and back while the grid
            ' has focus, so CellEnter, which acts only when the grid is focused, fills txtCampo
            ' and the type label for the starting cell.
            System.Windows.Forms.SendKeys.Send("{DOWN}")
            System.Windows.Forms.SendKeys.Send("{UP}")
        End If

        LblTipoDeDatoDelCampo.Text = String.Empty
        ' The implicit conversion stores the text "-999", which is the no-selection marker.
        ParametroDeRetorno = -999
        Me.Text = "Tempo Consultas - " & strNombreDeLaConsulta
        lvwFiltros.Items.Clear()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Grants salary visibility when the current user has any row in VerSalariosPorDefecto; finding
    ''' no row leaves the flag unchanged rather than setting it to False.
    ''' </summary>
    Public Sub versalarios()
        Dim strSql As String
        strSql = "SELECT * FROM VerSalariosPorDefecto WHERE IdUsuario = " & gl_Ad.idUsuario
        Dim dvEmpleados As DataView
        dvEmpleados = New DataView(Obtener_dsDeSQL(strSql, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", System.Data.DataViewRowState.CurrentRows)
        If dvEmpleados.Count > 0 Then
            blnVerSalarios = True
        End If

    End Sub

    ''' <summary>
    ''' Shows payroll employees that are not yet registered: the three calls must run in this order,
    ''' because the table needs its columns before rows can be added and the rows come from the
    ''' freshly queried dsNominas. When dtConsulta was Nothing, the fill step points it at the new
    ''' table, so the binding below shows those rows.
    ''' </summary>
    Public Sub IniciarformaNuevoEmpleado(ByVal pDtEmpleadosTempo As DataTable, ByVal pCantidadEmpActivosTempo As Integer, ByVal pArHorarios As System.Array, Optional ByVal pRetornaId As Boolean = True)

        blnRetornaId = pRetornaId
        If blnRetornaId = False Then
            tsslSeleccionar.Visible = False
            tsslSeparacionSeleccionar.Visible = False
        End If

        dtEmpleadosYaEnTempo = pDtEmpleadosTempo
        CantidadEmpleadosTempoActivos = pCantidadEmpActivosTempo
        CrearEstructuraTablaEmpleadosParaGrabar()
        RefrescaDataSet_Nominas()
        LlenarEstructuraTablaEmpleadosParaGrabar()


        Me.Cursor = Cursors.WaitCursor

        dgvConsulta.DataSource = dtConsulta

        LlenaCombo()

        tsslNumeroDeRegistros.Text = Format(dgvConsulta.Rows.Count, "00000")

        Call versalarios()

        dgvConsulta.Columns(0).Visible = False

        ' Ocultando Columnas de Resultados
        ' tenemos que checar que el usuario (q es de vista avanzada) tenga permiso para ver los salarios
        ' si tiene permiso no ocultamos la columna salarios, si no tiene permiso la ocultamos
        If blnVerSalarios = False Then
            ' Indexes 23 and 24 are salario_base and salario_diario_integrado in the column order
            ' set by CrearEstructuraTablaEmpleadosParaGrabar, so adding or moving a column before
            ' them changes which columns get hidden.
            dgvConsulta.Columns(23).Visible = False
            dgvConsulta.Columns(24).Visible = False
        End If


        ' Simple-view users see only name, key, position and schedule data; every name listed must
        ' exist as a column in the bound table.
        If PerfilUsuario_NuevoEmpleadosVistaSimple() Then
            dgvConsulta.Columns("Id").Visible = False
            dgvConsulta.Columns("IdEmpresaRegistrada").Visible = False
            dgvConsulta.Columns("IdEmpresaConector").Visible = False
            dgvConsulta.Columns("Id_Tarjeta").Visible = False
            dgvConsulta.Columns("ClaveEmpTempo").Visible = False
            dgvConsulta.Columns("IdTarjetaTempo").Visible = False
            dgvConsulta.Columns("fecha_nacimiento").Visible = False
            dgvConsulta.Columns("SSN").Visible = False
            dgvConsulta.Columns("IdSexo").Visible = False
            dgvConsulta.Columns("CURP").Visible = False
            dgvConsulta.Columns("lugar_nacimiento").Visible = False
            dgvConsulta.Columns("IdEstadoCivil").Visible = False
            dgvConsulta.Columns("direccion").Visible = False
            dgvConsulta.Columns("telefonos").Visible = False
            dgvConsulta.Columns("salario_base").Visible = False
            dgvConsulta.Columns("salario_diario_integrado").Visible = False
            dgvConsulta.Columns("Celular").Visible = False
            dgvConsulta.Columns("email").Visible = False
            dgvConsulta.Columns("Pension_FechaDeCambio").Visible = False
            dgvConsulta.Columns("IdCuentaBanco").Visible = False
        End If

        dgvConsulta.Focus()
        If dgvConsulta.Rows.Count > 0 Then
            System.Windows.Forms.SendKeys.Send("{DOWN}")
            System.Windows.Forms.SendKeys.Send("{UP}")
        End If

        LblTipoDeDatoDelCampo.Text = String.Empty
        ParametroDeRetorno = -999
        Me.Text = "Tempo Consultas - " & strNombreDeLaConsulta
        lvwFiltros.Items.Clear()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Form-level shortcuts: Escape removes every filter by applying an empty RowFilter, Alt+B is
    ''' marked handled, F7 toggles incremental search and restarts the criterion, and F11 toggles
    ''' the enlarged photo when that button is enabled.
    ''' </summary>
    Private Sub FrmVisorDeConsultas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            LblAdicionarFiltro.Visible = False
            lvwFiltros.Items.Clear()
            LblCadenaDeFiltros.Text = String.Empty
            EjecutarFiltro("")
            dgvConsulta.Focus()
        End If
        If e.Alt And e.KeyCode = Keys.B Then
            e.Handled = True
        End If

        If e.KeyCode = Keys.F7 Then
            chkBusquedaIncremental.Checked = Not (chkBusquedaIncremental.Checked)
            txtCriterio.Text = String.Empty
            txtCriterio.Focus()
        End If

        If e.KeyCode = Keys.F11 Then
            If tsbAumentar.Enabled = True Then
                Call Aumentar()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The texts and their order must match the comparisons in ObtenerFiltro, which reads the
    ''' operator by SelectedIndex; index 0 makes "=" the default.
    ''' </summary>
    Sub LlenaCombo()
        cmbOperador.Items.Clear()
        cmbOperador.Items.Add("=")
        cmbOperador.Items.Add(">")
        cmbOperador.Items.Add(">=")
        cmbOperador.Items.Add("<")
        cmbOperador.Items.Add("<=")
        cmbOperador.Items.Add("<>")
        cmbOperador.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' A visible LblAdicionarFiltro is what makes ObtenerFiltro append the next condition with AND
    ''' instead of replacing the current filter.
    ''' </summary>
    Private Sub tsbAgregarFiltro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAgregarFiltro.Click
        LblAdicionarFiltro.Visible = True

    End Sub

    ''' <summary>
    ''' txtCampo only displays the column name set by CellEnter, so focus is passed on to the
    ''' criterion box.
    ''' </summary>
    Private Sub txtCampo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCampo.GotFocus
        txtCriterio.Focus()
    End Sub

    Private Sub dgvConsulta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvConsulta.GotFocus

        tsslAyudaAlContexto.Text = "ESC Deshabilita Cualquier Filtro."
        ' Clearing the criterion raises TextChanged, but ActualizaConsulta ignores empty text, so
        ' the current filter is kept.
        txtCriterio.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Records the name and data type of the entered column; DatosValidos, txtCriterio_GotFocus and
    ''' ObtenerFiltro all choose their behaviour from this type text, for example System.Int32.
    ''' </summary>
    Private Sub dgvConsulta_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvConsulta.CellEnter

        ' Display column type of selected column

        If dgvConsulta.Focused = True Then
            txtCampo.Text = dgvConsulta.Columns(dgvConsulta.CurrentCell.ColumnIndex).Name
            LblTipoDeDatoDelCampo.Text = dgvConsulta.Columns(dgvConsulta.CurrentCell.ColumnIndex).ValueType.ToString

            ' >>>>>>>>>>>>>>>> Pegamos la imagen del registro seleccionado En el VISOR DE CONSULTAS en la flotante
            If strColumnaImagen.Length > 0 Then
                ' The previous image is disposed only after the button and the floating window
                ' hold the new one, so no control is left showing a disposed image; a DBNull cell
                ' gets the question-mark placeholder.
                Dim imgAnterior As Image = btnImagenConsulta.BackgroundImage
                If System.DBNull.Value.Equals(dgvConsulta.Item(strColumnaImagen, dgvConsulta.CurrentRow.Index).Value) = False Then
                    btnImagenConsulta.BackgroundImage = BytesHaciaImagen(dgvConsulta.Item(strColumnaImagen, dgvConsulta.CurrentRow.Index).Value)
                Else
                    btnImagenConsulta.BackgroundImage = My.Resources.InterrogacionAzul
                End If
                If mFrmImagenAmpliada IsNot Nothing AndAlso mFrmImagenAmpliada.IsHandleCreated Then
                    mFrmImagenAmpliada.pbImagenAmpliada.Image = btnImagenConsulta.BackgroundImage
                End If
                If imgAnterior IsNot Nothing Then imgAnterior.Dispose()
            End If
            ' <<<<<<<<<<<<<<<<< Pegamos la imagen del registro seleccionado En el VISOR DE CONSULTAS en la flotante
        End If

    End Sub

    ''' <summary>
    ''' PreviewKeyDown handles the same Enter key before this handler and, outside CATALOGO mode,
    ''' also sets the return values.
    ''' </summary>
    Private Sub dgvConsulta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvConsulta.KeyDown
        ' In CATALOGO mode the id comes from column 0 and the name from column 2, except that
        ' Consulta_Clasificaciones returns no name; in other modes it comes from column 3 and the
        ' name from column 6, while Consulta_Empleados returns only column 0 with spaces trimmed.
        ' These positions depend on the column order of each query.
        If e.KeyCode = Keys.Enter Then
            If dgvConsulta.RowCount > 0 Then
                If TipoFiltro.ToString.Trim = "CATALOGO" Then
                    If blnRetornaId Then ' El valor de blnRetornaId debe ser verdadero siempre cuando la forma herede del Visor de Consulta (Ej. Catálogo Puestos) en los demás no importa el parámetro (ej. Buscar Empleado)
                        If strNombreDeLaConsulta = "Consulta_Empleados" Then
                            ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString.Trim
                        Else
                            ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString() 'Selecciona el Campo Id de EMPLEADO ó SOCIO SINDICAL
                            If strNombreDeLaConsulta <> "Consulta_Clasificaciones" Then
                                NombreEmpleadoRetorno = dgvConsulta.Item(2, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Nomnbre
                            End If
                        End If
                        Me.Close()

                    End If
                Else
                    If blnRetornaId Then
                        If strNombreDeLaConsulta = "Consulta_Empleados" Then
                            ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString.Trim
                        Else
                            ParametroDeRetorno = dgvConsulta.Item(3, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Id_Tarjeta de EMPLEADO ó SOCIO SINDICAL
                            If strNombreDeLaConsulta <> "Consulta_Empleados" Then
                                NombreEmpleadoRetorno = dgvConsulta.Item(6, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Nomnbre
                            End If
                        End If
                        Me.Close()
                    End If
                End If

                ' The schedule kind chooses the editor: NORMAL uses IdHorarioTiempoExtra, ROTATIVO
                ' adds IdHorarioTiempoExtra2, HORARIO ABIERTO and POR HORAS use IdHorarioEspecial,
                ' and any other value opens nothing; the open-schedule dialog is modal and is
                ' disposed once it closes.
                If blnConsultaHorario Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim horariosMaestro As New FrmHorariosMaestro
                    Select Case dgvConsulta.CurrentRow.Cells("TipoDeHorario").Value
                        Case "NORMAL"
                            horariosMaestro.LanzarHorariosNormal("Horario", dgvConsulta.CurrentRow.Cells("IdHorarioTiempoExtra").Value)
                        Case "ROTATIVO"
                            horariosMaestro.LanzarHorariosRotativos("Horario", dgvConsulta.CurrentRow.Cells("IdHorarioTiempoExtra").Value, dgvConsulta.CurrentRow.Cells("IdHorarioTiempoExtra2").Value)
                        Case "HORARIO ABIERTO"
                            Dim HorarioAbierto As New FrmHorarioAbierto("Horario Abierto", dgvConsulta.CurrentRow.Cells("IdHorarioEspecial").Value)
                            HorarioAbierto.ShowDialog()
                            HorarioAbierto.Dispose()
                        Case "POR HORAS"
                            horariosMaestro.LanzarHorariosPorHoras("Horario", dgvConsulta.CurrentRow.Cells("IdHorarioEspecial").Value)
                    End Select

                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the lowercase a shows the add-filter label; an uppercase A does not.
    ''' </summary>
    Private Sub dgvConsulta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvConsulta.KeyPress

        If e.KeyChar = "a" Then
            LblAdicionarFiltro.Visible = True
        End If

    End Sub

    Private Sub dgvConsulta_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvConsulta.CellDoubleClick
        ' evento simulador de seleccionar el empleado en la grid, casi identico al evento del dgvConsulta_KeyDown
        If dgvConsulta.RowCount > 0 Then
            ' Both indexes are zero or more only for a data cell; the branches below handle clicks
            ' on headers, and they pick column 1 rather than 0 because column 0 is hidden and a
            ' hidden cell cannot become the current cell.
            If e.ColumnIndex <> -1 And e.RowIndex <> -1 Then
                If TipoFiltro.ToString.Trim = "CATALOGO" Then
                    If blnRetornaId Then ' El valor de blnRetornaId debe ser verdadero siempre cuando la forma herede del Visor de Consulta (Ej. Catálogo Puestos) en los demás no importa el parámetro (ej. Buscar Empleado)
                        If strNombreDeLaConsulta = "Consulta_Empleados" Then
                            ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString.Trim
                        Else
                            ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString() 'Selecciona el Campo Id de EMPLEADO ó SOCIO SINDICAL
                            If strNombreDeLaConsulta <> "Consulta_Clasificaciones" Then
                                NombreEmpleadoRetorno = dgvConsulta.Item(2, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Nomnbre
                            End If
                        End If
                        Me.Close()

                    End If
                Else
                    If blnRetornaId Then
                        If strNombreDeLaConsulta = "Consulta_Empleados" Then
                            ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString.Trim
                        Else
                            ParametroDeRetorno = dgvConsulta.Item(3, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Id_Tarjeta de EMPLEADO ó SOCIO SINDICAL
                            If strNombreDeLaConsulta <> "Consulta_Empleados" Then
                                NombreEmpleadoRetorno = dgvConsulta.Item(6, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Nomnbre
                            End If
                        End If
                        Me.Close()
                    End If
                End If

                If blnConsultaHorario Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim horariosMaestro As New FrmHorariosMaestro
                    Select Case dgvConsulta.CurrentRow.Cells("TipoDeHorario").Value
                        Case "NORMAL"
                            horariosMaestro.LanzarHorariosNormal("Horario", dgvConsulta.CurrentRow.Cells("IdHorarioTiempoExtra").Value)
                        Case "ROTATIVO"
                            horariosMaestro.LanzarHorariosRotativos("Horario", dgvConsulta.CurrentRow.Cells("IdHorarioTiempoExtra").Value, dgvConsulta.CurrentRow.Cells("IdHorarioTiempoExtra2").Value)
                        Case "HORARIO ABIERTO"
                            Dim HorarioAbierto As New FrmHorarioAbierto("Horario Abierto", dgvConsulta.CurrentRow.Cells("IdHorarioEspecial").Value)
                            HorarioAbierto.ShowDialog()
                            HorarioAbierto.Dispose()
                        Case "POR HORAS"
                            horariosMaestro.LanzarHorariosPorHoras("Horario", dgvConsulta.CurrentRow.Cells("IdHorarioEspecial").Value)
                    End Select

                    Me.Cursor = Cursors.Default
                End If

            ElseIf e.ColumnIndex = -1 And e.RowIndex = -1 Then
                ' A double-click on the top-left corner goes to the first visible cell of the
                ' first row.
                dgvConsulta.CurrentCell = dgvConsulta.Item(1, 0)
            ElseIf e.ColumnIndex = -1 Then
                ' A double-click on a row header goes to column 1 of that row.
                dgvConsulta.CurrentCell = dgvConsulta.Item(1, e.RowIndex)
            ElseIf e.RowIndex = -1 Then
                ' A double-click on a column header goes to that column in row 0.
                dgvConsulta.CurrentCell = dgvConsulta.Item(e.ColumnIndex, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs before KeyDown: outside CATALOGO mode Enter sets the return values and closes here.
    ''' Space copies the current cell into the criterion, or highlights the criterion box when the
    ''' cell is blank, and a digit or letter key starts a new criterion with that character.
    ''' </summary>
    Private Sub dgvConsulta_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles dgvConsulta.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            If blnRetornaId AndAlso Trim(TipoFiltro) <> "CATALOGO" Then
                If dgvConsulta.RowCount > 0 Then
                    If strNombreDeLaConsulta = "Consulta_Empleados" Then
                        ParametroDeRetorno = dgvConsulta.Item(0, dgvConsulta.CurrentRow.Index).Value.ToString.Trim
                    Else
                        ParametroDeRetorno = dgvConsulta.Item(3, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Id_Tarjeta de EMPLEADO ó SOCIO SINDICAL
                        If strNombreDeLaConsulta <> "Consulta_Empleados" Then
                            NombreEmpleadoRetorno = dgvConsulta.Item(6, dgvConsulta.CurrentRow.Index).Value.ToString 'Selecciona el Campo Nomnbre
                        End If
                    End If

                    Me.Close()

                End If
            End If
        End If
        If e.KeyCode = Keys.Space Then
            ' Space on a cell with a Nothing value would fail on ToString, so this assumes the
            ' cell holds a value or DBNull.
            If dgvConsulta.CurrentCell.Value.ToString.Trim.Length = 0 Then
                txtCriterio.BackColor = Color.Yellow
                ErrorProvider.SetError(txtCriterio, "El cliente no puede quedar sin teléfono.")
            Else
                txtCriterio.Focus()
                txtCriterio.Text = dgvConsulta.CurrentCell.Value
                ' Moving the caret right after focusing clears the selection of the copied value,
                ' so further typing is added after it instead of replacing it.
                System.Windows.Forms.SendKeys.Send("{RIGHT}")
                System.Windows.Forms.SendKeys.Send("{RIGHT}")

            End If
        ElseIf e.Alt And e.KeyCode = Keys.B Then
        Else
            Select Case e.KeyCode
                ' 48–57 are the top-row digits, 96–105 the numeric keypad and 65–90 the letters;
                ' keypad codes are shifted down by 48 to their characters, so NumPad7 (103)
                ' becomes 55, which is "7", and letters always arrive in upper case, since Keys.A
                ' is 65.
                Case 48 To 57, 96 To 105, 65 To 90
                    txtCriterio.Focus()
                    txtCriterio.Text = ChrW(If(e.KeyCode >= Keys.NumPad0, CInt(e.KeyCode) - 48, CInt(e.KeyCode)))
                    System.Windows.Forms.SendKeys.Send("{RIGHT}")
                Case Else
                    txtCriterio.Text = String.Empty
            End Select
        End If
    End Sub

    Private Sub txtCriterio_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterio.GotFocus
        ' A non-zero Length converts to True, so this only runs after a column has been chosen.
        If LblTipoDeDatoDelCampo.Text.Trim.Length Then

            Select Case LblTipoDeDatoDelCampo.Text.ToUpper
                Case "SYSTEM.STRING"
                    tsslAyudaAlContexto.Text = "Sólo Letras y Números"
                Case "SYSTEM.INT32"
                    tsslAyudaAlContexto.Text = "Sólo Números Enteros"
                Case "SYSTEM.DATETIME"
                    tsslAyudaAlContexto.Text = "Sólo Fechas SQL 'aaaa-mm-dd hh:mm:ss" & " ó " & "Tempo 'dddddmm' (EJ. '12402)"
                Case "SYSTEM.DECIMAL"
                    tsslAyudaAlContexto.Text = "Sólo Números"
                Case "SYSTEM.BOOLEAN"
                    tsslAyudaAlContexto.Text = "Sólo 1 (Verdadero) ó 0 (Falso)"
            End Select

            ' In incremental mode every return of focus adds a new filter line, which
            ' ObtenerFiltro then writes into as its last item.
            If chkBusquedaIncremental.Checked Then
                AgregarLineaEnFiltros()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a row of four cells, the text plus three empty sub-items, and adds a fifth cell only
    ''' when the operator is Y (AND) or O (OR); ObtenerFiltro later fills cell 1 of the last row
    ''' added, so a line must exist before any filter is built.
    ''' </summary>
    Public Sub AgregarLineaEnFiltros(Optional ByVal pOperadorUsuario As String = "(NINGUNO)")
        Dim lvwItem As New ListViewItem("")
        lvwItem.SubItems.Add(String.Empty)
        lvwItem.SubItems.Add(String.Empty)
        lvwItem.SubItems.Add(String.Empty)

        If pOperadorUsuario.Trim.ToUpper = "Y" Then lvwItem.SubItems.Add("AND")
        If pOperadorUsuario.Trim.ToUpper = "O" Then lvwItem.SubItems.Add("OR")

        lvwFiltros.Items.Add(lvwItem).Checked = True
    End Sub

    Private Sub txtCriterio_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterio.LostFocus
        txtCriterio.BackColor = System.Drawing.SystemColors.Window
        ErrorProvider.Clear()
        ' Hiding the label ends AND-accumulation; on Enter the filter is built in KeyDown while
        ' the box still has focus, and the label is hidden only when KeyPress then moves focus to
        ' the grid.
        LblAdicionarFiltro.Visible = False
    End Sub

    Private Sub txtCriterio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriterio.TextChanged
        ActualizaConsulta()
    End Sub

    ''' <summary>
    ''' Re-filters on every change only in incremental mode and only for valid, non-empty text; And
    ''' calls DatosValidos even when the text is empty, and DatosValidos clearing bad text raises
    ''' TextChanged again, which comes back here with empty text and does nothing.
    ''' </summary>
    Public Sub ActualizaConsulta()

        txtCriterio.BackColor = System.Drawing.SystemColors.Window
        ErrorProvider.Clear()

        If chkBusquedaIncremental.Checked AndAlso (DatosValidos() And txtCriterio.TextLength > 0) Then
            EjecutarFiltro(ObtenerFiltro("AND"))
            My.Application.DoEvents()
        End If

    End Sub

    Private Sub txtCriterio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCriterio.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' With empty text DatosValidos returns True, so Enter in normal mode adds a line and
            ' ObtenerFiltro returns an empty filter, which shows all rows again.
            If DatosValidos() And chkBusquedaIncremental.Checked = False Then
                AgregarLineaEnFiltros()
                EjecutarFiltro(ObtenerFiltro())
            End If
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' For every payroll row, RowFilter looks up the same ClaveEmp, with quotes doubled, under the
    ''' selected company in the existing employees, and only rows with no match are copied into the
    ''' table to be saved. The grid is then bound to that table and laid out with
    ''' Consulta_DtEmpleadosIniciales.
    ''' </summary>
    Public Sub LlenarEstructuraTablaEmpleadosParaGrabar()
        Dim dvEmpleados As DataView
        Dim drFila As DataRow
        dvEmpleados = New DataView(dtEmpleadosYaEnTempo, "", "", System.Data.DataViewRowState.CurrentRows)
        Dim registros As Integer
        registros = CantidadEmpleadosTempoActivos
        dtTablaParaGrabarEmpleadosTempo.Rows.Clear()
        Dim drFilas As DataRow
        For Each drFilas In dsNominas.Tables(0).Rows
            ' Si el empleado no existe aún en Tempo lo agregamos
            dvEmpleados.RowFilter = Nothing
            dvEmpleados.RowFilter = "ClaveEmp='" & drFilas("ClaveEmp").ToString.Replace("'", "''") & "' AND IdEmpresaRegistrada = " & gl_Ad.IdEmpresaSeleccionada
            If dvEmpleados.Count = 0 Then
                drFila = dtTablaParaGrabarEmpleadosTempo.NewRow()
                drFila("Id") = 0
                drFila("IdEmpresaRegistrada") = gl_Ad.IdEmpresaSeleccionada
                drFila("IdEmpresaConector") = gl_Ad.IdEmpresaRegistradaSeleccionada
                drFila("Id_Tarjeta") = drFilas("Id_Tarjeta")
                drFila("ClaveEmp") = drFilas("ClaveEmp")
                drFila("Nombre") = drFilas("Nombre")
                drFila("ApellidoPaterno") = drFilas("ApellidoPaterno")
                drFila("ApellidoMaterno") = drFilas("ApellidoMaterno")
                drFila("FechaAltaTexto") = drFilas("FechaAltaTexto")
                drFila("Puesto") = drFilas("Puesto")
                drFila("Plaza") = drFilas("Plaza")
                drFila("Departamento") = drFilas("Departamento")
                drFila("IdTarjetaTempo") = drFilas("IdTarjetaTempo")
                drFila("SSN") = drFilas("SSN")
                drFila("IdSexo") = drFilas("IdSexo")
                drFila("fecha_nacimiento") = drFilas("fecha_nacimiento")
                drFila("CURP") = drFilas("CURP")
                ' The key is built only when ClaveEmp, FechaAltaTexto and Plaza are all present:
                ' the source ClaveEmpTempo, the last two digits of the year, then month and day
                ' padded to two digits, then Plaza; with "A", month 3, day 7 and Plaza "5" it is
                ' "A" + year digits + "0307" + "5".
                If drFilas("ClaveEmp").ToString.Length > 0 And drFilas("FechaAltaTexto").ToString.Length > 0 And drFilas("Plaza").ToString.Length > 0 Then
                    Dim fecha As Date
                    ' The text is converted to a Date using the current culture, and text that is
                    ' not a date raises an exception.
                    fecha = drFilas("FechaAltaTexto")
                    drFila("ClaveEmpTempo") = drFilas("ClaveEmpTempo") & Mid(fecha.Year, 3, 2) & fecha.Month.ToString.PadLeft(2, "0"c) & fecha.Day.ToString.PadLeft(2, "0"c) & drFilas("Plaza")
                Else
                    drFila("ClaveEmpTempo") = ""
                End If

                drFila("Horario") = drFilas("Horario")
                drFila("lugar_nacimiento") = drFilas("lugar_nacimiento")
                drFila("fecha_inicio") = drFilas("fecha_inicio")
                drFila("fecha_termino") = drFilas("fecha_termino")
                drFila("IdEstadoCivil") = drFilas("IdEstadoCivil")
                drFila("direccion") = drFilas("direccion")
                drFila("telefonos") = drFilas("telefonos")
                drFila("salario_base") = drFilas("salario_base")
                drFila("salario_diario_integrado") = drFilas("salario_diario_integrado")
                drFila("Celular") = drFilas("Celular")
                drFila("email") = drFilas("email")
                drFila("IdCuentaBanco") = drFilas("IdCuentaBanco")
                dtTablaParaGrabarEmpleadosTempo.Rows.Add(drFila)

            End If
        Next
        ' dtConsulta takes this table only when it was empty, so a table the caller supplied stays
        ' the one that filters work on, even though the grid shows this one.
        If dtConsulta Is Nothing Then
            dtConsulta = dtTablaParaGrabarEmpleadosTempo
        End If
        dgvConsulta.DataSource = dtTablaParaGrabarEmpleadosTempo
        ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, dgvConsulta, "Consulta_DtEmpleadosIniciales")
        tsslNumeroDeRegistros.Text = dgvConsulta.RowCount
    End Sub

    ''' <summary>
    ''' Replaces dsNominas with a new query whose first table
    ''' LlenarEstructuraTablaEmpleadosParaGrabar walks, so it has to run first.
    ''' </summary>
    Public Sub RefrescaDataSet_Nominas()    ' Borramos todas las tablas que hubiese y volvemos a consultar
        dsNominas = Nothing
        dsNominas = Obtener_dsDeSQL("Consulta_empleados_IdTarjeta_IdcveEmp_DesctoInfonavit_Y_Fonacot", "Consulta_DtEmpleados_Inicial", "Consulta_DtEmpleados_Inicial", "Id", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True)
    End Sub

    ''' <summary>
    ''' Sets the column order that the grid uses; positions 23 and 24 are the salary columns that
    ''' IniciarformaNuevoEmpleado hides by index. ClaveEmpTempo is Object so it can hold either the
    ''' built key or an empty string, and the date columns accept DBNull copied from the source.
    ''' </summary>
    Public Sub CrearEstructuraTablaEmpleadosParaGrabar()    ' Crear Tabla SQL
        'Inicializar Datatable
        dtTablaParaGrabarEmpleadosTempo.Columns.Clear()
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Id", GetType(Integer)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("IdEmpresaRegistrada", GetType(Integer)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("IdEmpresaConector", GetType(Integer)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Id_Tarjeta", GetType(Integer)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("ClaveEmpTempo", GetType(Object)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("ClaveEmp", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Nombre", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("ApellidoPaterno", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("ApellidoMaterno", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("FechaAltaTexto", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Puesto", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Plaza", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Departamento", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("IdTarjetaTempo", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("fecha_nacimiento", GetType(Date)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("SSN", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("IdSexo", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("CURP", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Horario", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("lugar_nacimiento", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("IdEstadoCivil", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("direccion", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("telefonos", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("salario_base", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("salario_diario_integrado", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("fecha_inicio", GetType(Date)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Celular", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("email", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("fecha_termino", GetType(Date)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("Pension_FechaDeCambio", GetType(Date)))
        dtTablaParaGrabarEmpleadosTempo.Columns.Add(New DataColumn("IdCuentaBanco", GetType(String)))
        dtTablaParaGrabarEmpleadosTempo.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the grid after KeyDown has already applied the filter, and a lowercase
    ''' a is swallowed and shows the add-filter label, so that letter can never be typed into the
    ''' criterion.
    ''' </summary>
    Private Sub txtCriterio_KeyPressInstruccionDelEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCriterio.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            dgvConsulta.Focus()
            e.Handled = True
        End If

        If e.KeyChar = "a" Then
            dgvConsulta.Focus()
            LblAdicionarFiltro.Visible = True
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the criterion against the chosen column's type: empty text counts as valid, strings
    ''' always pass, numeric types need IsNumeric, dates need IsDate and booleans must be exactly 1
    ''' or 0. Failing text is cleared, highlighted and reported, and the result is False; with no
    ''' column type known it also returns False.
    ''' </summary>
    Public Function DatosValidos() As Boolean
        DatosValidos = False
        If txtCriterio.TextLength = 0 Then Return True

        If LblTipoDeDatoDelCampo.Text.Trim.Length Then

            Select Case LblTipoDeDatoDelCampo.Text.ToUpper
                Case "SYSTEM.STRING"
                Case "SYSTEM.INT32"
                    If Not IsNumeric(txtCriterio.Text) Then
                        txtCriterio.Text = String.Empty
                        GoTo MuestraError
                    End If
                Case "SYSTEM.DATETIME"
                    If Not IsDate(txtCriterio.Text) Then
                        txtCriterio.Text = String.Empty
                        GoTo MuestraError
                    End If
                Case "SYSTEM.DECIMAL"
                    If Not IsNumeric(txtCriterio.Text) Then
                        txtCriterio.Text = String.Empty
                        GoTo MuestraError
                    End If
                Case "SYSTEM.BOOLEAN"
                    If txtCriterio.Text <> "1" And txtCriterio.Text <> "0" Then
                        txtCriterio.Text = String.Empty
                        GoTo MuestraError
                    End If
            End Select

            Return True
        End If

        Exit Function

' Reached only by GoTo; the function keeps the False assigned at its start.
MuestraError: 'El txtCriterio presenta un error
        txtCriterio.BackColor = Color.Yellow
        ErrorProvider.SetError(txtCriterio, "Los Datos no son Válidos para este componente.")
    End Function

    ''' <summary>
    ''' Returns a DataView RowFilter expression and records it in the last filter line and in
    ''' LblCadenaDeFiltros; empty criterion text gives an empty string. Requires lvwFiltros to hold
    ''' at least one item and cmbOperador to have a selection.
    ''' </summary>
    Public Function ObtenerFiltro(Optional ByVal pAccion As String = "(NINGUNA)") As String
        ' Transforma los datos del filtro en la parte inferior del visor de consultas 
        ' en un criterio con el cual podemos actualizar la grid
        Dim Filtro As String
        Filtro = String.Empty
        Dim strOperador As String
        strOperador = cmbOperador.Items(cmbOperador.SelectedIndex)

        Dim CadenaDeFiltros As String
        CadenaDeFiltros = String.Empty
        If txtCriterio.Text.Trim.Length > 0 Then
            Select Case LblTipoDeDatoDelCampo.Text.ToUpper
                Case "SYSTEM.STRING"
                    ' Strings default to a prefix LIKE; for field Nombre and text Ana, "=" gives
                    ' Nombre = 'Ana', ">" gives Nombre > 'Ana', and "<>" keeps the wildcard,
                    ' giving Nombre NOT LIKE 'Ana%'.
                    CadenaDeFiltros = txtCampo.Text & " LIKE '" & txtCriterio.Text.Trim.Replace("'", "''") & "%'"
                    If strOperador = "=" Then CadenaDeFiltros = CadenaDeFiltros.Replace("%'", "'").Replace(" LIKE ", " = ")
                    If strOperador = ">" Then CadenaDeFiltros = CadenaDeFiltros.Replace("%'", "'").Replace(" LIKE ", " > ")
                    If strOperador = ">=" Then CadenaDeFiltros = CadenaDeFiltros.Replace("%'", "'").Replace(" LIKE ", " >= ")
                    If strOperador = "<" Then CadenaDeFiltros = CadenaDeFiltros.Replace("%'", "'").Replace(" LIKE ", " < ")
                    If strOperador = "<=" Then CadenaDeFiltros = CadenaDeFiltros.Replace("%'", "'").Replace(" LIKE ", " <= ")
                    If strOperador = "<>" Then CadenaDeFiltros = CadenaDeFiltros.Replace(" LIKE ", " NOT LIKE ")
                Case "SYSTEM.INT32"
                    ' Integers are converted to text for prefix matching, so "=" with 12 compares
                    ' CONVERT(Id, 'System.String') = '12', while the range operators compare
                    ' numbers directly, as in Id > 12.
                    CadenaDeFiltros = "CONVERT(" & txtCampo.Text & ", 'System.String') LIKE '" & txtCriterio.Text.Trim & "%'"
                    If strOperador = "=" Then CadenaDeFiltros = CadenaDeFiltros.Replace("%'", "'").Replace(" LIKE ", " = ")
                    If strOperador = ">" Then CadenaDeFiltros = txtCampo.Text & " > " & txtCriterio.Text.Trim
                    If strOperador = ">=" Then CadenaDeFiltros = txtCampo.Text & " >= " & txtCriterio.Text.Trim
                    If strOperador = "<" Then CadenaDeFiltros = txtCampo.Text & " < " & txtCriterio.Text.Trim
                    If strOperador = "<=" Then CadenaDeFiltros = txtCampo.Text & " <= " & txtCriterio.Text.Trim
                    If strOperador = "<>" Then CadenaDeFiltros = CadenaDeFiltros.Replace(" LIKE ", " NOT LIKE ")
                Case "SYSTEM.DATETIME"
                    ' Dates are always compared for equality whatever the operator, written in
                    ' invariant MM/dd/yyyy HH:mm:ss form between # signs, as the RowFilter syntax
                    ' expects.
                    CadenaDeFiltros = txtCampo.Text & " = #" & CDate(txtCriterio.Text.Trim).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#"
                Case "SYSTEM.DECIMAL"
                    CadenaDeFiltros = txtCampo.Text & " = " & txtCriterio.Text.Trim
                Case "SYSTEM.BOOLEAN"
                    If txtCriterio.Text = "1" Then CadenaDeFiltros = txtCampo.Text & " = TRUE"
                    If txtCriterio.Text = "0" Then CadenaDeFiltros = txtCampo.Text & " = FALSE"
            End Select

            lvwFiltros.Items(lvwFiltros.Items.Count - 1).SubItems(1).Text = CadenaDeFiltros

            ' When the add-filter label is showing, the new condition is ANDed onto the text
            ' already shown; otherwise it replaces it.
            If LblAdicionarFiltro.Text.Length > 0 And LblAdicionarFiltro.Visible Then
                LblCadenaDeFiltros.Text = LblCadenaDeFiltros.Text & " AND " & CadenaDeFiltros
            Else
                LblCadenaDeFiltros.Text = CadenaDeFiltros
            End If

            Filtro = LblCadenaDeFiltros.Text
            ' In normal mode the criterion is cleared for the next condition; this raises
            ' TextChanged, which does nothing while incremental search is off.
            If chkBusquedaIncremental.Checked = False Then txtCriterio.Text = String.Empty
        End If

        Return Filtro

    End Function

    ''' <summary>
    ''' Applies the expression to dtConsulta.DefaultView, so an empty string shows every row; with
    ''' no rows left focus goes back to the criterion, otherwise row 0 of the column named in
    ''' txtCampo becomes current, and that name must be a grid column.
    ''' </summary>
    Public Sub EjecutarFiltro(ByVal pFiltro As String)
        Dim NombreColumnaFoco As String
        Me.Cursor = Cursors.WaitCursor
        NombreColumnaFoco = txtCampo.Text.Trim
        dtConsulta.DefaultView.RowFilter = pFiltro
        dgvConsulta.DataSource = dtConsulta
        tsslNumeroDeRegistros.Text = Format(dgvConsulta.Rows.Count, "00000")

        If dgvConsulta.Rows.Count = 0 Then
            txtCriterio.Focus()
        Else
            If chkBusquedaIncremental.Checked = False Then dgvConsulta.Focus()
            dgvConsulta.CurrentCell = dgvConsulta.Item(NombreColumnaFoco, 0)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub chkBusquedaIncremental_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBusquedaIncremental.CheckedChanged
        txtCriterio.Text = String.Empty
        txtCriterio.Focus()
    End Sub
    ''' <summary>
    ''' Handling this event, even with an empty body, stops the grid from showing its default error
    ''' dialog for cell values it cannot format.
    ''' </summary>
    Private Sub dgvConsulta_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvConsulta.DataError

    End Sub

    Private Sub FrmVisorDeConsultas_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub tsbAumentar_Click(sender As System.Object, e As System.EventArgs) Handles tsbAumentar.Click

    End Sub

    ''' <summary>
    ''' The button text doubles as the toggle state. Expanding creates a new window when none exists
    ''' or the last one was closed, since closing a window shown with Show disposes it; it
    ''' initialises the window only before its handle exists and shows it owned by this form.
    ''' Collapsing closes it.
    ''' </summary>
    Public Sub Aumentar()
        My.Application.DoEvents()
        If tsbAumentar.Text.ToUpper = "AUMENTAR MI FOTO" Then
            tsbAumentar.Text = "ACHICAR MI FOTO"

            If mFrmImagenAmpliada Is Nothing OrElse mFrmImagenAmpliada.IsDisposed Then mFrmImagenAmpliada = New FrmImagenAmpliada Else mFrmImagenAmpliada.BringToFront()
            If mFrmImagenAmpliada.IsHandleCreated = False Then
                Me.Cursor = Cursors.WaitCursor
                mFrmImagenAmpliada.IniciarForma(btnImagenConsulta.BackgroundImage)
                Me.Cursor = Cursors.Default
            End If
            mFrmImagenAmpliada.WindowState = FormWindowState.Normal
            mFrmImagenAmpliada.Show(Me)

        ElseIf tsbAumentar.Text.ToUpper = "ACHICAR MI FOTO" Then
            tsbAumentar.Text = "AUMENTAR MI FOTO"
            mFrmImagenAmpliada.Close()
        End If
        dgvConsulta.Focus()

    End Sub
    ''' <summary>
    ''' Opens the help page for the current query name; any name not listed opens nothing.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim objRuta As New RutasTempoAyuda
        Select Case strNombreDeLaConsulta
            Case "Consulta_Incidencias"
                objRuta.ruta_tempoayuda("Incidencias", "forms/faltas/catalogo_faltas.htm")
            Case "Consulta_Departamentos"
                objRuta.ruta_tempoayuda("Departamentos", "forms/catalogos/catalogo_de_departamentos.htm")
            Case "Consulta_PuestosGIS"
                objRuta.ruta_tempoayuda("Puestos GIS", "forms/catalogos/catalogo_de_puestos_gis.htm")
            Case "Consulta_Sindicatos"
                objRuta.ruta_tempoayuda("Sindicatos", "forms/catalogos/catalogo_de_sindicatos.htm")
            Case "Consulta_Vacaciones"
                objRuta.ruta_tempoayuda("Bonos de Vacaciones", "forms/catalogos/bonos_de_vacaciones.htm")
            Case "Consulta_Empleados"
                objRuta.ruta_tempoayuda("Buscar Socio", "forms/ambiente/buscar_socio.htm")
            Case "Consulta_Cuentas"
                objRuta.ruta_tempoayuda("Buscar Cuenta", "forms/catalogos/buscar_cuenta.htm")
            Case "Consulta_Menu_Aplicaciones"
                objRuta.ruta_tempoayuda("Listado de Aplicaciones", "forms/observaciones/listado_de_aplicacines.htm")

        End Select
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hovering over either the exit or the add-filter button changes the exit button's image.
    ''' </summary>
    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove, tsbAgregarFiltro.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave, tsbAgregarFiltro.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    ''' <summary>
    ''' Re-running the incremental filter makes a new operator take effect without retyping the
    ''' criterion.
    ''' </summary>
    Private Sub cmbOperador_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbOperador.SelectedValueChanged
        ActualizaConsulta()
    End Sub

End Class
End Namespace
