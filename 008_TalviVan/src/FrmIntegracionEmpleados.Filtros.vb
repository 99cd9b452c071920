' Handles the employee integration form's actions: activating an employee against a licensed
' limit, reloading the list, building the full-name text, opening the filter dialog from clickable
' labels, and opening schedule, credential and badge dialogs for the grid's current row. Filter
' state moves both ways between the form and FrmFiltraEmpleados: LanzarFiltro copies every label
' text into the dialog, shows it modally, copies the texts back, then applies its strFiltro to the
' shared _filteredView and rebinds the grid. After changing data, the handlers repeat
' RefrescaDataSet, ApplyFilterStateToControls, EnfocarEmpleadoEnGrid and ColorearGRILLA in that
' order, so the grid is repositioned and recolored only after the reload. The larger handlers send
' exceptions to LanzarFormaDeExcepciones instead of letting them propagate.
Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Activates the selected employee only when LblStatusEmpleado reads "ACTIVO" (trimmed,
    ''' case-insensitive) and the active count is below the licensed number; it records the request,
    ''' optionally sends the employee to devices, then reloads and refocuses the grid.
    ''' </summary>
    Private Sub tsbActivar_Click(sender As Object, e As EventArgs) Handles tsbActivar.Click
        Do
        Loop Until True

        ' The Do...Loop Until True body runs once; each Exit Try jumps past End Try to the loop's
        ' end, so an early exit skips the remaining steps without raising an exception.
        Do
            Try
                ' Cleared before any check, so a rejected activation still leaves _currentFilter
                ' empty.
                _currentFilter = String.Empty

                '--------------------------------------------------------------------------------------
                'VALIDAR CANTIDAD DE EMPLEADOS ACTIVOS DESDE TABLA (CLIENTE)
                '--------------------------------------------------------------------------------------

                If LblStatusEmpleado.Text.Trim.ToUpper = "ACTIVO" Then
                    ' The count is read from row 0, column 0 of table 2. With LicNoUsuarios "50"
                    ' and a count of 50, 50 >= 50 shows the limit message and nothing is inserted.
                    ' A non-numeric LicNoUsuarios makes CInt throw, and the Catch handles it.
                    If CInt(_employeeDataSet.Tables(2).Rows(0).Item(0)) >= CInt(ini_Ad.LicNoUsuarios) Then
                        MsgBox("Se Alcanzo el Limite de Empleados Activos Autorizados: " & ini_Ad.LicNoUsuarios & vbNewLine & "Desactiva Otro Empleado o Liberalo a COLABORADOR ", MsgBoxStyle.Exclamation, "Tempo-Impulse")
                        Exit Try
                    End If


                    Dim renglon As Integer

                    ' With no current row, row 0 is used, so an empty grid makes the next Item
                    ' lookup throw into the Catch.
                    renglon = If(dgvEmpleadosSegunFiltro.CurrentRow Is Nothing, 0, dgvEmpleadosSegunFiltro.CurrentRow.Index)

                    ' claveEmpleado is read once here and used in both branches for the device
                    ' transfer and for refocusing after the refresh.
                    Dim claveEmpleado As Integer = CInt(dgvEmpleadosSegunFiltro.Item("CvEmpleado", renglon).Value)

                    ' The branches read different columns: this one looks up by id_Empleado and
                    ' inserts CvEmpleado, while the Else branch looks up by No and inserts
                    ' id_empleado.
                    If Not gl_Ad.PerteneceAContpaq Then
                        ' Or evaluates both operands (it is not OrElse), so
                        ' DesplegarEmpleadoDeNominas always runs. Its result decides whether the
                        ' activation row is inserted.
                        If DesplegarEmpleadoDeNominas(CInt(dgvEmpleadosSegunFiltro.Item("id_Empleado", renglon).Value), -1, True) Or gl_Ad.PerteneceAContpaq Then
                            modLMDs.Ejecutar_Afectacion(CStr("Insert INTO _etalviVan_ActivacionDesactivacionEmpleados (status,registro,empresa,cliente) values ( 'ACTIVAR','" & dgvEmpleadosSegunFiltro.Item("CvEmpleado", renglon).Value), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLibrary.GetDecodedText(858578413, 757907336, 1511038849), True)
                            '--------------------------------------------------------------------------------------
                            'ENVIAR EMPELADO A DISPOSITIVOS BIOMÉTICOS
                            '--------------------------------------------------------------------------------------
                            If _employeeDataSet.Tables(9).Rows.Count > 0 Then
                                ' Offered only when table 9 has rows. Choosing No skips the
                                ' transfer, but the activation row is already inserted.
                                Select Case MessageBox.Show("¿Desea actualizar Huellas de Empleado Hacia Relojes?", "Tempo-Impulse", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                    Case Windows.Forms.DialogResult.Yes
                                        Call TransferirEmpleadoHaciaDispositivoBiometrico(0, claveEmpleado, True)
                                End Select
                            End If
                        End If

                        ' In this branch the refresh runs even when DesplegarEmpleadoDeNominas
                        ' returned False. In the Else branch it runs only inside the If.
                        RefrescaDataSet()
                        ApplyFilterStateToControls()
                        EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, claveEmpleado)
                        ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)

                        Exit Try
                    Else
                        ' This branch runs when gl_Ad.PerteneceAContpaq is set, so the Or is True
                        ' regardless of the lookup result and the insert always happens.
                        If DesplegarEmpleadoDeNominas(CInt(dgvEmpleadosSegunFiltro.Item("No", renglon).Value), -1, True) Or gl_Ad.PerteneceAContpaq Then
                            modLMDs.Ejecutar_Afectacion(CStr("Insert INTO _etalviVan_ActivacionDesactivacionEmpleados (status,registro,empresa,cliente) values ( 'ACTIVAR','" & dgvEmpleadosSegunFiltro.Item("id_empleado", renglon).Value), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLibrary.GetDecodedText(1540537018, 757905420, 1511038849), True)
                            '--------------------------------------------------------------------------------------
                            'ENVIAR EMPELADO A DISPOSITIVOS BIOMÉTICOS
                            '--------------------------------------------------------------------------------------
                            If _employeeDataSet.Tables(9).Rows.Count > 0 Then
                                Select Case MessageBox.Show("¿Desea actualizar Huellas de Empleado Hacia Relojes?", "Tempo-Impulse", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                                    Case Windows.Forms.DialogResult.Yes
                                        Call TransferirEmpleadoHaciaDispositivoBiometrico(0, claveEmpleado, True)
                                End Select
                            End If

                            ' The grid is refocused on claveEmpleado, which comes from CvEmpleado,
                            ' even though this branch inserted the id_empleado value.
                            RefrescaDataSet()
                            ApplyFilterStateToControls()
                            EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, claveEmpleado)
                            ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                        End If

                        Exit Try
                    End If
                Else

                    ' Any status text other than "ACTIVO", including an empty one, gets this
                    ' message and no database change.
                    MsgBox("No se Puede Activar Este Empleado, Solo Puede Hacerlo Desde: " & ini_Ad.NombreDelSistemaDeNominas, MsgBoxStyle.Information, "Tempo-Impulse")
                    Exit Try

                End If

            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1855418650, 757906014, 1511038853))
            End Try
        Loop Until True
    End Sub

    ''' <summary>
    ''' Cancels editing: clears the filter, makes the fields read-only, reloads the data, and
    ''' restores the selection to _selectedEmployeeId along with its details.
    ''' </summary>
    Private Sub ReloadEmployeeList(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        Do
        Loop Until True

        Do
            Try
                _currentFilter = String.Empty
                ' Runs before RefrescaDataSet, so the text boxes and combos are reset before the
                ' data they show is reloaded.
                Call EstadoTextBoxYCombosORO()

                RefrescaDataSet()

                SetEmployeeFieldsEditable(False)
                EstadoFrm(False)
                txtStatusEmpleadoMnemonico.Text = String.Empty

                ' Focusing, loading and coloring need at least one row, so they are skipped when
                ' the refreshed grid is empty.
                If dgvEmpleadosSegunFiltro.RowCount > 0 Then
                    EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, _selectedEmployeeId)
                    LoadSelectedEmployee()
                    ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                End If
                '--------------------------------------------------------------------------------------
                ApplyNorrivoMode()
                ' The caption is set after ApplyNorrivoMode, so any caption that call sets is
                ' overwritten here.
                Text = "Integración de Empleados (RUBROS)"
                '--------------------------------------------------------------------------------------

                Exit Sub
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(2130562792, 757906930, 1511038853))
            End Try
        Loop Until True
    End Sub

    ''' <summary>
    ''' Rebuilds the long name on every keystroke in any of the three boxes, in the order paternal,
    ''' maternal, given name, each trimmed and upper-cased. For example " ruiz ", "" and "ana" give
    ''' "RUIZ  ANA", because an empty middle part still leaves both separating spaces.
    ''' </summary>
    Private Sub UpdateFullNameText(sender As Object, e As EventArgs) Handles txtApellidoPaterno.TextChanged, txtApellidoMaterno.TextChanged, txtNombre.TextChanged
        Do
        Loop Until True

        Do
            txtNombreLargo.Text = txtApellidoPaterno.Text.Trim.ToUpper + " " + txtApellidoMaterno.Text.Trim.ToUpper + " " & txtNombre.Text.Trim.ToUpper
        Loop Until True
    End Sub

    Private Sub OnOpenFilterClick(sender As Object, e As EventArgs) Handles tsbFiltro.Click
        Do
        Loop Until True

        Do
            ' Opens the filter dialog with no field chosen by a label; the focus field comes from
            ' the resource text.
            LanzarFiltro(ResourceStringLibrary.GetDecodedText(1227234236, 757906854, 1511038855))
        Loop Until True
    End Sub

    Private Sub LblTipoPeriodoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTipoPeriodoSeleccionado.Click
        Do
        Loop Until True

        Do
            ' A label acts as a link only when its ForeColor is not black, so a black label is
            ' treated as inactive and the click is ignored. sender is Object, so ForeColor is
            ' resolved by late binding at run time.
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("tipoperiodo")
            End If
        Loop Until True
    End Sub

    ''' <summary>
    ''' Also handles btnBusquedaNombreF4, whose own ForeColor decides the same way whether the
    ''' puesto filter opens.
    ''' </summary>
    Private Sub LblPuestoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblPuestoSeleccionado.Click, btnBusquedaNombreF4.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("puesto")
            End If
        Loop Until True
    End Sub

    Private Sub LblDepartamentoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblDepartamentoSeleccionado.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("departamento")
            End If
        Loop Until True
    End Sub

    Private Sub LblTiposDeHorarioSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTiposDeHorarioSeleccionado.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("tiposdehorario")
            End If
        Loop Until True
    End Sub

    Private Sub LblHorarioSeleccionado_Click(sender As Object, e As EventArgs) Handles LblHorarioSeleccionado.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("horario")
            End If
        Loop Until True
    End Sub

    Private Sub LblTipoEmpleadoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTipoEmpleadoSeleccionado.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("tipoempleado")
            End If
        Loop Until True
    End Sub

    Private Sub LblEstadoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblEstadoSeleccionado.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("EstadoEmpleado")
            End If
        Loop Until True
    End Sub

    Private Sub LblAreaSeleccionada_Click(sender As Object, e As EventArgs) Handles LblAreaSeleccionada.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("area")
            End If
        Loop Until True
    End Sub

    Private Sub LblCentroCostoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblCentroCostoSeleccionado.Click
        Do
        Loop Until True

        Do
            If CType(sender.ForeColor, Color) <> Color.Black Then
                LanzarFiltro("CentroCosto")
            End If
        Loop Until True
    End Sub

    ''' <summary>
    ''' pCampoDelFoco tells the dialog which field to focus. All nine label texts go in and come
    ''' back, so the labels always show the dialog's final selection.
    ''' </summary>
    Public Sub LanzarFiltro(pCampoDelFoco As String)
        Do
        Loop Until True

        Do

            Dim frmFL As FrmFiltraEmpleados = Nothing
            Try

                Cursor = Cursors.WaitCursor
                Dim filtro As String = String.Empty

                ' Lets the wait cursor paint before the dialog is built.
                My.Application.DoEvents()

                '-------------------------------------------------------------------------------
                'BLOQUE PARA FILTROS
                '-------------------------------------------------------------------------------
                frmFL = New FrmFiltraEmpleados
                With frmFL

                    .strCampoDelFoco = pCampoDelFoco

                    .strTipoPeriodo = LblTipoPeriodoSeleccionado.Text
                    .strArea = LblAreaSeleccionada.Text
                    .strCentroCosto = LblCentroCostoSeleccionado.Text


                    .strDepartamento = LblDepartamentoSeleccionado.Text
                    .strPuesto = LblPuestoSeleccionado.Text
                    .strTipoEmpleado = LblTipoEmpleadoSeleccionado.Text

                    .strTiposDeHorario = LblTiposDeHorarioSeleccionado.Text
                    .strHorario = LblHorarioSeleccionado.Text

                    .strEstado = LblEstadoSeleccionado.Text

                    ' IniciarForma runs after every str property is assigned, so the dialog starts
                    ' from the labels' current values.
                    .IniciarForma()
                    My.Application.DoEvents()
                    .ShowDialog(Me)
                    ' The texts are copied back however the dialog closed, even when strFiltro
                    ' later sends control to Liberar.
                    LblTipoPeriodoSeleccionado.Text = .strTipoPeriodo
                    LblAreaSeleccionada.Text = .strArea
                    LblCentroCostoSeleccionado.Text = .strCentroCosto
                    LblDepartamentoSeleccionado.Text = .strDepartamento
                    LblPuestoSeleccionado.Text = .strPuesto
                    LblTipoEmpleadoSeleccionado.Text = .strTipoEmpleado
                    LblTiposDeHorarioSeleccionado.Text = .strTiposDeHorario
                    LblHorarioSeleccionado.Text = .strHorario
                    LblEstadoSeleccionado.Text = .strEstado



                    ' "-1" clears both RowFilter and filtro; an empty
                    ' result jumps to Liberar without rebinding the grid.
                    If .strFiltro = "-1" Then
                        filtro = String.Empty
                        _filteredView.RowFilter = filtro
                    Else
                        If .strFiltro.Length > 0 Then
                            filtro = .strFiltro
                            _filteredView.RowFilter = filtro
                        Else

                            GoTo Liberar

                        End If
                    End If


                    'MODIFICAR NOMBRES DE COLUMNAS DE DATAGRID EN EL EVENTO DATAGRID

                    dgvEmpleadosSegunFiltro.DataSource = _filteredView

                    ' Runs after rebinding, so the column setup applies to the view that was just
                    ' assigned.
                    Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosSegunFiltro, Text)

                    ' The "n" format adds grouping and two decimals, so 1234 rows shows as
                    ' "1,234.00" in an en-US culture.
                    tsslNumeroDeRegistros.Text = Format(dgvEmpleadosSegunFiltro.Rows.Count, "n")
                    dgvEmpleadosSegunFiltro.Refresh()
                    dgvEmpleadosSegunFiltro.Update()

                    LoadSelectedEmployee()

                    If dgvEmpleadosSegunFiltro.RowCount > 0 Then
                        ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                        ' Focuses the employee in the first filtered row, read from the "No.Empl."
                        ' column.
                        EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, CInt(dgvEmpleadosSegunFiltro.Item("No.Empl.", 0).Value))
                    End If

                    ApplyFilterStateToControls()

                End With

' Reached both after a successful rebind and when strFiltro is empty. Either way the dialog is
' disposed and the cursor is restored.
Liberar:
                frmFL.Dispose()
                Cursor = Cursors.Default
                Exit Sub
            Catch ex As Exception
                ' frmFL is still Nothing if the exception came before the dialog was created, so
                ' Dispose is called only when it exists.
                If frmFL IsNot Nothing Then frmFL.Dispose()
                Cursor = Cursors.Default
                LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1113488595, 757891700, 1511038853))
            End Try
        Loop Until True
    End Sub

    Private Sub FocusScheduleCombo(sender As Object, e As EventArgs) Handles txtHorarioEmpleado1.GotFocus
        Do
        Loop Until True

        Do
            ' The text box forwards focus to its combo while the combo is visible, so keyboard
            ' entry goes to the combo.
            If cmbHorarioEmpleado1.Visible Then cmbHorarioEmpleado1.Focus()
        Loop Until True
    End Sub

    Private Sub FocusPrivilegeCombo(sender As Object, e As EventArgs) Handles txtPrivilegio1.GotFocus
        Do
            ' Same forwarding as the schedule field, for the privilege combo.
            If cmbPrivilegio1.Visible Then cmbPrivilegio1.Focus()
        Loop Until True
    End Sub

    Private Sub AllowDigitsOnlyKeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPasswordPersonalizado.KeyPress
        Do
        Loop Until True

        Do
            ' Backspace and the digits 0 to 9 pass; marking any other key as handled stops it from
            ' reaching the text box.
            If Not (e.KeyChar = ControlChars.Back) AndAlso Not (e.KeyChar >= "0"c And e.KeyChar <= "9"c) Then
                e.Handled = True
            End If
        Loop Until True
    End Sub

    Private Sub SearchAndFocusEmployee(pBuscar As String)
        Do

            ' ConsultaF3F4F5 returns the employee key to focus, or -999 when there is nothing to
            ' focus.
            Dim resultado As Integer = modFunciones.ConsultaF3F4F5(Me, pBuscar, True, ResourceStringLibrary.GetDecodedText(842303848, 757891642, 1511038853))

            If resultado <> -999 Then 'Valido el resultado del anterior método

                EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, resultado)

            End If

        Loop Until True
    End Sub

    Private Sub SearchEmployeeByTelegra()
        Do
        Loop Until True

        Do
            ' Runs the shared search with the "Telegra" criterion. The Puesto and Departamento
            ' wrappers below differ only in the criterion text.
            Call SearchAndFocusEmployee("Telegra")
        Loop Until True
    End Sub

    Private Sub SearchEmployeeByPuesto()
        Call SearchAndFocusEmployee("Puesto")
    End Sub

    Private Sub SearchEmployeeByDepartamento()
        Call SearchAndFocusEmployee("Departamento")
    End Sub

    Private Sub FocusEmployeeGrid(sender As Object, e As EventArgs)
        Do
        Loop Until True

        Do
            ' Moves focus to the grid only when it has rows.
            If dgvEmpleadosSegunFiltro.RowCount > 0 Then dgvEmpleadosSegunFiltro.Focus()
        Loop Until True
    End Sub


    Public Sub HorariosMaestro()
        Do
        Loop Until True

        Do

            Try
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor



                ' With no current row, index 0 is used, so the grid then needs at least one row;
                ' otherwise the Catch runs.
                Dim renglon As Integer = 0
                If dgvEmpleadosSegunFiltro.CurrentRow IsNot Nothing Then renglon = dgvEmpleadosSegunFiltro.CurrentRow.Index

                Dim frmHM As New FrmHorariosMaestro
                ' The employee key comes from the CvEmpleado column of the chosen row.
                frmHM.IniciarForma(CInt(dgvEmpleadosSegunFiltro.Item("CvEmpleado", renglon).Value))
                frmHM.ShowDialog()
                ' The dialog is disposed right after ShowDialog returns, because a modal form is
                ' not disposed when it closes.
                frmHM.Dispose()
                Cursor = Cursors.Default
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1241951806, 757891638, 1511038853))
            End Try
        Loop Until True
    End Sub

    ''' <summary>
    ''' Uses CurrentRow.Index directly, so with no current row the property access throws and the
    ''' Catch handles it.
    ''' </summary>
    Public Sub Credencial()
        Do
        Loop Until True

        Do

            Try
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor

                Dim frmRC As New FrmCredencial

                frmRC.IniciarForma(btnFotografia.BackgroundImage, CStr(dgvEmpleadosSegunFiltro.Item("Registro", dgvEmpleadosSegunFiltro.CurrentRow.Index).Value),
                                   CStr(dgvEmpleadosSegunFiltro.Item("No.Empl.", dgvEmpleadosSegunFiltro.CurrentRow.Index).Value), txtNombreLargo.Text, txtDepartamentoEmpleado1.Text, txtPuestoEmpleado1.Text,
                                   txtPasswordPersonalizado.Text)


                ' The dialog is shown only if IniciarForma gave pbEmpresa an image. Otherwise the
                ' user is told the company logo is missing.
                If IsNothing(frmRC.pbEmpresa.Image) Then
                    MsgBox("Falta Configurar Logotipo de Empresa para Poder Imprimir la Credencial en Tempo-Admin", MsgBoxStyle.Information, "Tempo-Impulse")
                Else
                    frmRC.ShowDialog()
                End If
                ' Disposed on both the message path and the shown path.
                frmRC.Dispose()

                Cursor = Cursors.Default


            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1952979768, 757891606, 1511038853))
            End Try

        Loop Until True
    End Sub

    ''' <summary>
    ''' Follows the same steps as Credencial, with FrmGafete and the same values from the current
    ''' row and fields.
    ''' </summary>
    Public Sub Gafete()
        Do
        Loop Until True

        Do

            Try
                My.Application.DoEvents()
                Cursor = Cursors.WaitCursor

                Dim frmRH As New FrmGafete

                frmRH.IniciarForma(btnFotografia.BackgroundImage, CStr(dgvEmpleadosSegunFiltro.Item("Registro", dgvEmpleadosSegunFiltro.CurrentRow.Index).Value),
                                   CStr(dgvEmpleadosSegunFiltro.Item("No.Empl.", dgvEmpleadosSegunFiltro.CurrentRow.Index).Value), txtNombreLargo.Text, txtDepartamentoEmpleado1.Text, txtPuestoEmpleado1.Text,
                                   txtPasswordPersonalizado.Text)

                ' Missing company image means only the message is shown, never the badge dialog.
                If IsNothing(frmRH.pbEmpresa.Image) Then
                    MsgBox("Falta Configurar Logotipo de Empresa para Poder Imprimir el Gafete en Tempo-Admin", MsgBoxStyle.Information, "Tempo-Impulse")
                Else
                    frmRH.ShowDialog()
                End If
                frmRH.Dispose()


                Cursor = Cursors.Default
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1158070569, 757891924, 1511038853))
            End Try
        Loop Until True
    End Sub
End Class
End Namespace
