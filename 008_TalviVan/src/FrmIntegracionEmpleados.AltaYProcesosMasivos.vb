Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

#Region "Declaraciones"

#End Region

#Region "Eventos de Botones y menu"
    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        ' The loop runs once. It lets each early exit use Exit While, and the Exit While after the
        ' Try ends the single pass.
        While True
            Try
                _currentFilter = "TODOS"

                My.Application.DoEvents()

                ' The current row's IdEmpleado is stored before any dialog or refresh changes the
                ' grid. The cancel path below calls LoadSelectedEmployee.
                If dgvEmpleadosSegunFiltro.RowCount > 0 Then
                    If dgvEmpleadosSegunFiltro.CurrentRow IsNot Nothing Then
                        _selectedEmployeeId = dgvEmpleadosSegunFiltro.Item("IdEmpleado", dgvEmpleadosSegunFiltro.CurrentRow.Index).Value
                    End If
                End If

                ' The first cell of table 2 is compared with the licensed limit. For example, a
                ' value of 50 with LicNoUsuarios of 50 blocks the new employee, while 49 lets it
                ' through.
                If CInt(_employeeDataSet.Tables(2).Rows(0).Item(0)) >= CInt(ini_Ad.LicNoUsuarios) Then

                    MsgBox("No está permitido agregar mas de " & ini_Ad.LicNoUsuarios & " EMPLEADOS. Contacte a soporte técnico.", MsgBoxStyle.Exclamation, "Integración de Empleados")

                    Exit While
                End If

                ' The branches depend on the Contpaq and Norrivo flags. Any other combination,
                ' such as Contpaq True with Norrivo 1, matches no branch and does nothing.
                If gl_Ad.PerteneceAContpaq = True And gl_Ad.PerteneceANorrivo = 0 Then

                    Dim frmConsulta As New FrmVisorDeConsultas
                    My.Application.DoEvents()

                    Me.Cursor = Cursors.WaitCursor

                    frmConsulta.strColumnaImagen = "FotoGrid"

                    ' The dialog receives table 3, the same table-2 value and the schedules. The
                    ' grid row count is checked before the dialog is shown, so an empty result
                    ' never opens a window.
                    frmConsulta.IniciarformaNuevoEmpleado(_employeeDataSet.Tables(3), _employeeDataSet.Tables(2).Rows(0).Item(0), _schedules, True)

                    Me.Cursor = Cursors.Default

                    frmConsulta.WindowState = FormWindowState.Normal

                    If frmConsulta.dgvConsulta.RowCount = 0 Then

                        MsgBox("No hay Empleados para Integrar ", MsgBoxStyle.Information, "Integración de Empleados")

                        frmConsulta.Dispose()

                        Exit While

                    Else

                        frmConsulta.ShowIcon = False
                        frmConsulta.ShowInTaskbar = False
                        frmConsulta.MinimizeBox = False

                        frmConsulta.ShowDialog()

                        frmConsulta.Dispose()

                        ' ParametroDeRetorno is treated as a selected id only when it is greater
                        ' than zero. Zero or a negative value leaves the screen as it was.
                        Dim IdEmpleadoContpaq As Integer = -1

                        IdEmpleadoContpaq = frmConsulta.ParametroDeRetorno

                        If IdEmpleadoContpaq > 0 Then

                            ' If SeEncontroEnEmpleadosRegistrados returns True for this id and
                            ' company, the new employee is abandoned and the previously selected
                            ' employee is loaded again.
                            If SeEncontroEnEmpleadosRegistrados("El Id Empleado de Contpaq '" & IdEmpleadoContpaq & "' ya existe en la Empresa '" & gl_Ad.IdEmpresaSeleccionada) = True Then

                                MsgBox("Se cancela el alta actual del Empleado", MsgBoxStyle.Information, "Integración de Empleados")

                                LoadSelectedEmployee()

                                Exit While
                            End If

                            ' The data set is refreshed before edit mode starts. The Contpaq
                            ' record is then displayed with -1 and False as its other arguments.
                            RefrescaDataSet()

                            EditarEmpleado("Iniciando Edición")

                            DesplegarEmpleadoDeNominas(IdEmpleadoContpaq, -1, False)

                            LblStatusEmpleado.Visible = False
                            LblStatusEmpleadoPic.Visible = False
                            LblStatusEmpleado.Text = String.Empty

                        End If

                    End If

                ElseIf gl_Ad.PerteneceAContpaq = False And gl_Ad.PerteneceANorrivo = 0 Then

                    ' Day and month are both 1, so the string gives the same date whichever
                    ' day/month order the culture uses.
                    dtpFechaNac.Value = "01/01/1900"

                    PreparaEdicionEmpleado()

                    ' Fields are cleared after PreparaEdicionEmpleado and before the controls are
                    ' unlocked. The user starts from a blank record with status cstr_SE_ALTA and
                    ' the first privilege selected.
                    LimpiaCamposEmpleado()

                    ApplyFilterStateToControls()

                    ' True here unlocks the fields for typing the new employee; see the note on
                    ' SetEmployeeFieldsEditable.
                    SetEmployeeFieldsEditable(True)

                    UpdateMobileAccess(True)

                    txtStatusEmpleadoMnemonico.Text = cstr_SE_ALTA

                    cmbPrivilegio1.SelectedIndex = 0

                    txtCodigoEmpleado.Focus()

                ElseIf gl_Ad.PerteneceAContpaq = False And gl_Ad.PerteneceANorrivo = 1 Then

                    dtpFechaNac.Value = "01/01/1900"

                    PreparaEdicionEmpleado()

                    ' Norrivo records cannot be modified from this screen. The same rule is
                    ' applied again after the dialog.
                    tsbModificar.Enabled = False

                    ' Unlike the Contpaq dialog, this one is shown without first checking its row
                    ' count.
                    Dim frmNorrivo As New FrmIntegracionEmpleadosExt
                    My.Application.DoEvents()

                    Me.Cursor = Cursors.WaitCursor

                    frmNorrivo.Iniciarforma(_employeeDataSet.Tables(3), _employeeDataSet.Tables(2).Rows(0).Item(0), _schedules)

                    Me.Cursor = Cursors.Default

                    frmNorrivo.WindowState = FormWindowState.Normal

                    frmNorrivo.ShowDialog()
                    frmNorrivo.Dispose()

                    ' After the Norrivo dialog, the data is reloaded and the Norrivo and filter
                    ' states are applied again, so the toolbar matches the new data.
                    RefrescaDataSet()
                    ApplyNorrivoMode()
                    ApplyFilterStateToControls()

                End If

            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "Integración de Empleados")
            End Try

            Exit While
        End While
    End Sub

    Private Sub ApplyFilterStateToControls()
        Dim blnHabilita As Boolean = False

        If _currentFilter = "NUEVO" Or _currentFilter = "EDITAR" Then
            StatusDeFiltro(DE_EDICION)

            blnHabilita = True

            ' In Norrivo mode, edit mode still leaves Save and Cancel disabled and the browse
            ' buttons enabled.
            If gl_Ad.PerteneceANorrivo = 1 Then blnHabilita = False
        Else
            StatusDeFiltro(SIN_FILTRO)

            Me.Text = "Integración de Empleados"

        End If

        ' With rows, every listed item follows blnHabilita. With an empty grid, only Nuevo and
        ' bulk integration do, and the rest are disabled because they act on existing employees.
        ' The three bulk inactivation, activation and elimination items are set only in the rows
        ' branch.
        If dgvEmpleadosSegunFiltro.RowCount > 0 Then
            tsbNuevo.Enabled = Not blnHabilita
            tsbModificar.Enabled = Not blnHabilita
            tsbInactivarEliminar.Enabled = Not blnHabilita
            tsbActivar.Enabled = Not blnHabilita
            tsbFiltro.Enabled = Not blnHabilita
            tsmiIrAlHorario.Enabled = Not blnHabilita
            tsmiCambioMasivoDeHorarios.Enabled = Not blnHabilita
            tsmiIntegracionMasivaEmpleados.Enabled = Not blnHabilita
            tsmiActualizar.Enabled = Not blnHabilita
            tsmiCambiarPins.Enabled = Not blnHabilita
            tsmiImprimirCredenciales.Enabled = Not blnHabilita
            tsmiImprimirGafetes.Enabled = Not blnHabilita

            InactivaciónMasivaDeEmpleadosToolStripMenuItem.Enabled = Not blnHabilita
            ActivaciónMasivaDeEmpleadosToolStripMenuItem.Enabled = Not blnHabilita
            EliminaciónMasivaDeEmpleadosToolStripMenuItem.Enabled = Not blnHabilita
        Else
            tsbNuevo.Enabled = Not blnHabilita
            tsbModificar.Enabled = False
            tsbInactivarEliminar.Enabled = False
            tsbActivar.Enabled = False
            tsbFiltro.Enabled = False
            tsmiIrAlHorario.Enabled = False
            tsmiCambioMasivoDeHorarios.Enabled = False
            tsmiIntegracionMasivaEmpleados.Enabled = Not blnHabilita
            tsmiActualizar.Enabled = False
            tsmiCambiarPins.Enabled = False
            tsmiImprimirCredenciales.Enabled = False
            tsmiImprimirGafetes.Enabled = False
        End If
        ' privilegios runs after the row-based settings, and Save and Cancel are set after it.
        privilegios()

        tsbGrabar.Enabled = blnHabilita
        tsbCancelar.Enabled = blnHabilita

        HabilitaBotonesSegunFiltro()
        ' This runs last, so in Norrivo mode Modificar ends up disabled whatever the lines above
        ' set.
        ApplyNorrivoMode()

    End Sub

    Private Sub ApplyNorrivoMode()
        ' When the flag is not 1 nothing is changed. This method never hides
        ' tsbActualizarDesdeNorrivo or re-enables Modificar.
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbModificar.Enabled = False
            tsbActualizarDesdeNorrivo.Visible = True
        End If
    End Sub

    Private Sub UpdateFilterLabels()
        ' Filter values other than "NUEVO" and "EDITAR" leave the label and title text unchanged.
        Select Case _currentFilter

            Case "NUEVO"
                LblDgvBack.Text = "AGREGAR EMPLEADO"
                Me.Text = "Integración de Empleados [Nuevo]"

            Case "EDITAR"
                LblDgvBack.Text = "EDITAR EMPLEADO"
                Me.Text = "Integración de Empleados"
        End Select

        ' The grid is always swapped for the label here, whatever the filter. Callers that need
        ' the grid back must set its visibility again afterwards, as SetEmployeeFieldsEditable
        ' does.
        dgvEmpleadosSegunFiltro.Visible = False
        LblDgvBack.Visible = True
    End Sub

    ''' <summary>
    ''' True makes the fields editable: ReadOnly is set to Not pModo, so True
    ''' unlocks the text boxes and photo buttons and False locks them. The grid is shown only when
    ''' pModo is False.
    ''' </summary>
    Private Sub SetEmployeeFieldsEditable(ByVal pModo As Boolean)

        UpdateFilterLabels()

        dgvEmpleadosSegunFiltro.Visible = Not pModo

        LblDgvBack.Visible = pModo

        ' Only direct children of the two tab pages are visited, because Controls is not
        ' recursive. Text boxes inside nested containers keep their current ReadOnly state.
        For Each ctrl As Control In tpDatosEmpresa.Controls

            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).ReadOnly = Not pModo

            If TypeOf ctrl Is TextBox And ctrl.Name.Contains("cmb") Then CType(ctrl, TextBox).Enabled = Not pModo

        Next

        For Each ctrl As Control In tpDatosPersonal.Controls

            If TypeOf ctrl Is TextBox Then CType(ctrl, TextBox).ReadOnly = Not pModo

            If TypeOf ctrl Is TextBox And ctrl.Name.Contains("cmb") Then CType(ctrl, TextBox).Enabled = Not pModo

        Next

        mtxtTelefono.ReadOnly = Not pModo
        mtxtCelular.ReadOnly = Not pModo
        ' The birth date stays disabled for Contpaq companies even in edit mode. For example,
        ' pModo True with PerteneceAContpaq True gives False.
        dtpFechaNac.Enabled = pModo And Not gl_Ad.PerteneceAContpaq

        btnAsignarFoto.Enabled = pModo
        btnEliminarFoto.Enabled = pModo

    End Sub

    Private Sub OnIntegrateEmployeesClick(sender As Object, e As EventArgs) Handles tsmiIntegracionMasivaEmpleados.Click
        LanzarIntegracionDeEmpleados()
    End Sub

    ''' <summary>
    ''' The dialog is filled from _dataSetEmpleadosExtra table 0, the filter from
    ''' ObtenerFiltroEmpleados and the table-2 value. The grid is reloaded only if
    ''' intCantidadInactivaciones is above zero.
    ''' </summary>
    Public Sub LanzarInactivacionMasiva()

        Dim frmInactivacionEmpleados As FrmInactivacionMasivaDeEmpleados = Nothing

        Try

            My.Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor

            frmInactivacionEmpleados = New FrmInactivacionMasivaDeEmpleados
            frmInactivacionEmpleados.IniciaForma(_dataSetEmpleadosExtra.Tables(0), ObtenerFiltroEmpleados, "F_RadioBtnEmpleadosConAltaSinBaja", DataViewRowState.CurrentRows, (_employeeDataSet.Tables(2).Rows(0).Item(0)))

            If frmInactivacionEmpleados.dgvInactivarEmpleados.RowCount = 0 Then
                MsgBox("No hay Empleados para Inactivar ", MsgBoxStyle.Information, "Inactivación de Empleados")

            Else

                frmInactivacionEmpleados.ShowDialog()

                If frmInactivacionEmpleados.intCantidadInactivaciones > 0 Then
                    RefrescaDataSet()
                End If

                frmInactivacionEmpleados.Dispose()

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Inactivación de Empleados")
        Finally
            ' Finally runs on the normal, empty and exception paths, so the cursor returns to
            ' default and the form is released in each case.
            If frmInactivacionEmpleados IsNot Nothing Then frmInactivacionEmpleados.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Works like LanzarInactivacionMasiva, but uses _dataSetEmpleadosAuxiliar table 0 and a
    ''' different option string. It refreshes only when intCantidadEliminaciones is above zero.
    ''' </summary>
    Public Sub LanzarEliminacionMasiva()

        Dim frmEliminacionEmpleados As FrmEliminacionMasivaDeEmpleados = Nothing

        Try

            My.Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor

            frmEliminacionEmpleados = New FrmEliminacionMasivaDeEmpleados
            frmEliminacionEmpleados.IniciaForma(_dataSetEmpleadosAuxiliar.Tables(0), ObtenerFiltroEmpleados, "F_RadioBtnEmpleadosInactivosConCanastillo", DataViewRowState.CurrentRows, (_employeeDataSet.Tables(2).Rows(0).Item(0)))

            If frmEliminacionEmpleados.dgvEliminarEmpleados.RowCount = 0 Then
                MsgBox("No hay Empleados para Eliminar ", MsgBoxStyle.Information, "Eliminación de Empleados")

            Else

                frmEliminacionEmpleados.ShowDialog()

                If frmEliminacionEmpleados.intCantidadEliminaciones > 0 Then
                    RefrescaDataSet()
                End If

                frmEliminacionEmpleados.Dispose()

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Eliminación de Empleados")
        Finally
            If frmEliminacionEmpleados IsNot Nothing Then frmEliminacionEmpleados.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the elimination launcher on the same auxiliary table, but with its own
    ''' option string. It refreshes only when intCantidadActivaciones is above zero.
    ''' </summary>
    Public Sub LanzarActivacionMasiva()

        Dim frmActivacionEmpleados As FrmActivacionMasivaDeEmpleados = Nothing

        Try

            My.Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor

            frmActivacionEmpleados = New FrmActivacionMasivaDeEmpleados
            frmActivacionEmpleados.IniciaForma(_dataSetEmpleadosAuxiliar.Tables(0), ObtenerFiltroEmpleados, "F_RadioBtnEmpleadosInactivosConBaja", DataViewRowState.CurrentRows, (_employeeDataSet.Tables(2).Rows(0).Item(0)))

            If frmActivacionEmpleados.dgvActivarEmpleados.RowCount = 0 Then
                MsgBox("No hay Empleados para Activar ", MsgBoxStyle.Information, "Activación de Empleados")

            Else

                frmActivacionEmpleados.ShowDialog()

                If frmActivacionEmpleados.intCantidadActivaciones > 0 Then
                    RefrescaDataSet()
                End If

                frmActivacionEmpleados.Dispose()

            End If

            Me.Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Activación de Empleados")
        Finally
            If frmActivacionEmpleados IsNot Nothing Then frmActivacionEmpleados.Dispose()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub LanzarIntegracionDeEmpleados()
        While True
            Dim frmIntegracionEmpleados As FrmIntegracionMasivaDeEmpleados = Nothing
            Try

                My.Application.DoEvents()

                Me.Cursor = Cursors.WaitCursor

                frmIntegracionEmpleados = New FrmIntegracionMasivaDeEmpleados
                frmIntegracionEmpleados.Iniciarforma(_employeeDataSet.Tables(3), _employeeDataSet.Tables(2).Rows(0).Item(0), _schedules)

                If frmIntegracionEmpleados.dgvIntegrarEmpleados.RowCount = 0 Then
                    MsgBox("No hay Empleados para Integrar ", MsgBoxStyle.Information, "Integración de Empleados")

                Else

                    frmIntegracionEmpleados.ShowDialog()

                    ' Success is detected only by the dialog label reading exactly "Realizada.".
                    ' Any other text, including a closed or cancelled dialog, skips the refresh.
                    If frmIntegracionEmpleados.lblIntegracionRealizada.Text = "Realizada." Then
                        RefrescaDataSet()

                        ' After a successful integration with rows present, EnfocarEmpleadoEnGrid
                        ' is called with 1, that employee is loaded, and the grid gets focus and
                        ' its White/Lavender colouring again.
                        If dgvEmpleadosSegunFiltro.RowCount > 0 Then
                            EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, 1)
                            LoadSelectedEmployee()
                            dgvEmpleadosSegunFiltro.Focus()
                            ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                        End If
                    End If

                    frmIntegracionEmpleados.Dispose()

                End If

                Me.Cursor = Cursors.Default

            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "Integración de Empleados")
            Finally
                If frmIntegracionEmpleados IsNot Nothing Then frmIntegracionEmpleados.Dispose()
                Me.Cursor = Cursors.Default
            End Try

            Exit While
        End While
    End Sub

    Private Sub InitializeEmployeeView()
        While True
            Try

                ' "EDITAR" puts ApplyFilterStateToControls into edit mode, with Save and Cancel on
                ' and browsing off, unless Norrivo mode overrides it. It also gives the label
                ' "EDITAR EMPLEADO".
                _currentFilter = "EDITAR"

                If dgvEmpleadosSegunFiltro.RowCount > 0 Then

                    ' The inner Try ignores a failed read, for example when CurrentRow is Nothing,
                    ' so _selectedEmployeeId keeps its earlier value and setup continues.
                    Try
                        _selectedEmployeeId = dgvEmpleadosSegunFiltro.Item("IdEmpleado", dgvEmpleadosSegunFiltro.CurrentRow.Index).Value
                    Catch ex As Exception

                    End Try
                End If

                ' Contpaq companies edit through the combo overlay instead of
                ' SetEmployeeFieldsEditable. Their tab text boxes keep their current ReadOnly
                ' state, and only the overlaid combos, Afore, Celular, the password and the photo
                ' buttons change.
                If gl_Ad.PerteneceAContpaq = True Then

                    UpdateFilterLabels()

                    ApplyFilterStateToControls()

                    SetComboOverlayMode(True)

                    txtStatusEmpleadoMnemonico.Text = cstr_SE_MODIFICAR

                Else

                    SetEmployeeFieldsEditable(True)

                    ApplyFilterStateToControls()

                    UpdateMobileAccess(True)

                    txtStatusEmpleadoMnemonico.Text = cstr_SE_MODIFICAR

                End If

            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "Integración de Empleados")
            End Try

            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Each combo is placed exactly over its matching text box by copying Location and Width. It
    ''' takes that box's current text, so it opens showing the stored value.
    ''' </summary>
    Private Sub SetComboOverlayMode(ByVal pModo As Boolean)

        cmbHorarioEmpleado1.Location = txtHorarioEmpleado1.Location
        cmbHorarioEmpleado1.Width = txtHorarioEmpleado1.Width
        cmbHorarioEmpleado1.Visible = pModo
        cmbHorarioEmpleado1.Text = txtHorarioEmpleado1.Text

        cmbPrivilegio1.Location = txtPrivilegio1.Location
        cmbPrivilegio1.Width = txtPrivilegio1.Width
        cmbPrivilegio1.Visible = pModo
        cmbPrivilegio1.Text = txtPrivilegio1.Text

        cmbArea1.Location = txtArea1.Location
        cmbArea1.Width = txtArea1.Width
        cmbArea1.Visible = pModo
        cmbArea1.Text = txtArea1.Text

        cmbCentroCostos1.Location = txtCentroCostos1.Location
        cmbCentroCostos1.Width = txtCentroCostos1.Width
        cmbCentroCostos1.Visible = pModo
        cmbCentroCostos1.Text = txtCentroCostos1.Text


        ' Besides the combos, only Afore, Celular and the custom password are unlocked here, and
        ' the grid is hidden in favour of the label while pModo is True.
        txtAfore.ReadOnly = Not pModo
        mtxtCelular.ReadOnly = Not pModo
        txtPasswordPersonalizado.ReadOnly = Not pModo
        dgvEmpleadosSegunFiltro.Visible = Not pModo
        btnAsignarFoto.Enabled = pModo
        btnEliminarFoto.Enabled = pModo

        LblDgvBack.Visible = pModo

    End Sub

#End Region

End Class
End Namespace
