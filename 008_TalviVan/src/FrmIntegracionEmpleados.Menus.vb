' Handles the employee-integration form's menu, toolbar and input events: syncing grid employees
' with the payroll system, printing credentials and badges, opening bulk schedule, PIN and
' activation dialogs, and managing the photo and masked input fields. Most grid actions read
' dgvEmpleadosSegunFiltro's current row and check its company id against
' gl_Ad.IdEmpresaRegistradaSeleccionada before acting. After a data-changing action,
' RefrescaDataSet reloads the grid and ColorearGRILLA repaints it, and any change of the grid's
' data source reloads the current employee through LoadSelectedEmployee. The last members wrap
' cloud API services, each passing the JWT held in Api_Resources.
Imports System.Runtime.CompilerServices
Imports TalviVan.csHamsterII
Imports ZKTecoTempo.ZKBioTempo

Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Photo bytes that LoadPhotoFromBytes decodes into the photo button's background image.
    ''' </summary>
    Dim _photoBytes() As Byte

    ''' <summary>
    ''' Re-reads every grid row of the session's company from payroll and saves it, or marks it as
    ''' unavailable. Example: two matching rows, one found and saved and one missing with Falta
    ''' blank, end with one refresh, a success message and a list holding the missing row's code.
    ''' </summary>
    Private Sub SyncSelectedEmployees(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiActualizar.Click
        Dim result As String = String.Empty
        Try
            If dgvEmpleadosSegunFiltro.RowCount > 0 Then
                ' The current employee id is kept so the same row can be focused again after the
                ' grid reloads.
                Dim idSeleccionado As Integer = dgvEmpleadosSegunFiltro.Item(col_idempleado.Index, dgvEmpleadosSegunFiltro.CurrentRow.Index).Value
                If MsgBox(ini_Ad.NombreDelSistemaChecador & " y " & ini_Ad.NombreDelSistemaDeNominas & vbNewLine & vbNewLine & "La actualización no afecta los procesos de " & ini_Ad.NombreDelSistemaChecador & "." & vbNewLine & vbNewLine & "Confirme si desea continuar", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Actualización de datos desde la nómina") = MsgBoxResult.Yes Then
                    My.Application.DoEvents()
                    Me.Cursor = Cursors.WaitCursor
                    Dim sTextoGral As String = ini_Ad.NombreDelSistemaChecador & " y " & ini_Ad.NombreDelSistemaDeNominas & " no comparten los siguientes empleados:" & vbNewLine & vbNewLine
                    Dim sEmpleadosNoDisponibles As String = String.Empty
                    Dim seGraboAlguno As Boolean = False
                    ' Loops over all rows, not just the current one; rows of other companies are
                    ' skipped by the next check.
                    For registo = 0 To dgvEmpleadosSegunFiltro.RowCount - 1
                        If dgvEmpleadosSegunFiltro.Item(col_idEmpresa.Index, registo).Value = gl_Ad.IdEmpresaRegistradaSeleccionada Then
                            ' A True result means the employee exists in payroll; its data is then
                            ' merged with TalviVan's own record and saved through
                            ' ActivarInactivar_Modificar_Empleado_code.
                            If DesplegarEmpleadoDeNominas(dgvEmpleadosSegunFiltro.Item(col_contpaqidempleado.Index, registo).Value, dgvEmpleadosSegunFiltro.Item(col_idempleado.Index, registo).Value, True) Then
                                ObtenerDatosEmpleadoPropiaDeTalviVan(dgvEmpleadosSegunFiltro.Item(col_idempleado.Index, registo).Value)
                                result = ActivarInactivar_Modificar_Empleado_code()
                                If GrabacionExitosa(result) Then seGraboAlguno = True
                            Else
                                ' Rows already flagged "A" are skipped, so repeated runs don't
                                ' list or update the same employee again.
                                If dgvEmpleadosSegunFiltro.Item(col_Falta.Index, registo).Value.ToString.Trim.ToUpper <> "A" Then
                                    sEmpleadosNoDisponibles += dgvEmpleadosSegunFiltro.Item(col_codigo.Index, registo).Value.ToString.Trim & vbNewLine
                                    Ejecutar_Afectacion("UPDATE MovMarcas SET Falta='A' WHERE IdEmpleado=" & CInt(dgvEmpleadosSegunFiltro.Item(col_idempleado.Index, registo).Value), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Marcar empleados no disponibles en la nómina", True)
                                End If
                            End If
                        End If
                    Next

                    ' Reload and refocus only when something was saved or flagged, so an unchanged
                    ' run keeps the grid as it was.
                    If seGraboAlguno Or sEmpleadosNoDisponibles.Length > 0 Then
                        RefrescaDataSet()
                        EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, idSeleccionado)
                        LoadSelectedEmployee()
                        dgvEmpleadosSegunFiltro.Focus()
                        ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                    End If

                    ' The cursor is restored before the result messages so they aren't shown under
                    ' a wait cursor.
                    Me.Cursor = Cursors.Default
                    If seGraboAlguno Then MsgBox("El/Los empleados fueron actualizados exitosamente", MsgBoxStyle.Information, "Aviso")
                    If sEmpleadosNoDisponibles.Length > 0 Then MsgBox(sTextoGral & sEmpleadosNoDisponibles, MsgBoxStyle.Information, "Aviso")
                End If
            Else
                MsgBox("No hay registros mostrados, valide el proceso", MsgBoxStyle.Information, "Aviso")
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Actualizar empleados desde la nómina")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the master schedules only when the grid has rows.
    ''' </summary>
    Private Sub OpenMasterSchedules(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiIrAlHorario.Click
        If dgvEmpleadosSegunFiltro.RowCount > 0 Then
            HorariosMaestro()
        End If
    End Sub

    ''' <summary>
    ''' Guards run in order (rows exist, the row's company matches the session, a PIN is loaded, a
    ''' photo is assigned) and the first failure stops with its message before Credencial runs.
    ''' </summary>
    Private Sub PrintCredentialClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiImprimirCredenciales.Click
        If dgvEmpleadosSegunFiltro.RowCount = 0 Then
            MsgBox("No hay datos por procesar", MsgBoxStyle.Information, "Validación de datos")
            Exit Sub
        End If

        If dgvEmpleadosSegunFiltro.Item(col_idEmpresa.Index, dgvEmpleadosSegunFiltro.CurrentRow.Index).Value <> gl_Ad.IdEmpresaRegistradaSeleccionada Then
            MsgBox("La credencial a imprimir debe ser de la unidad de negocio registrada en esta sesión de TalviVan", MsgBoxStyle.Information, "Medida preventiva")
            Exit Sub
        End If

        If txtPasswordPersonalizado.TextLength = 0 Then
            MsgBox("Es imposible obtener el PIN del empleado seleccionado", MsgBoxStyle.Information, "Medida preventiva")
            Exit Sub
        End If

        If IsNothing(btnFotografia.BackgroundImage) Then
            MsgBox("El empleado no cuenta con fotografía alguna", MsgBoxStyle.Information, "Medida preventiva")
            Exit Sub
        End If

        Credencial()
    End Sub

    ''' <summary>
    ''' Uses the same four guards as the credential print, in the same order, before calling Gafete.
    ''' </summary>
    Private Sub PrintBadgeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiImprimirGafetes.Click
        If dgvEmpleadosSegunFiltro.RowCount = 0 Then
            MsgBox("No hay datos por procesar", MsgBoxStyle.Information, "Validación de datos")
            Exit Sub
        End If

        If dgvEmpleadosSegunFiltro.Item(col_idEmpresa.Index, dgvEmpleadosSegunFiltro.CurrentRow.Index).Value <> gl_Ad.IdEmpresaRegistradaSeleccionada Then
            MsgBox("El gafete a imprimir debe ser de la unidad de negocio registrada en esta sesión de TalviVan", MsgBoxStyle.Information, "Medida preventiva")
            Exit Sub
        End If

        If txtPasswordPersonalizado.TextLength = 0 Then
            MsgBox("Es imposible obtener el PIN del empleado seleccionado", MsgBoxStyle.Information, "Medida preventiva")
            Exit Sub
        End If

        If IsNothing(btnFotografia.BackgroundImage) Then
            MsgBox("El empleado no cuenta con fotografía alguna", MsgBoxStyle.Information, "Medida preventiva")
            Exit Sub
        End If

        Gafete()
    End Sub

    Private Sub BulkScheduleChangeClick(sender As Object, e As EventArgs) Handles tsmiCambioMasivoDeHorarios.Click
        LanzarCambioMasivoDeHorarios()
    End Sub

    ''' <summary>
    ''' Prepares the bulk schedule form with _schedules and shows it only when its status label
    ''' reports a non-zero record count.
    ''' </summary>
    Sub LanzarCambioMasivoDeHorarios()
        Try
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            Using Forma As New FrmCambioMasivoHorarios
            Forma.Iniciarforma(_schedules)
            ' The count is parsed from the label text with CInt; non-numeric text throws and lands
            ' in the Catch below.
            If CInt(Forma.tsslNumeroDeRegistros.Text) = 0 Then
                MsgBox("El número de registros con los que se puede realizar el proceso de cambio de horarios es insuficiente.", MsgBoxStyle.Information, "Cambio masivo de horarios")
            Else
                Forma.ShowDialog()
                ' After the dialog closes the grid is reloaded and recolored, whatever the user
                ' did in the dialog.
                RefrescaDataSet()
                ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                Forma.Dispose()
            End If
            End Using

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Cambio de horarios de manera masiva")
        End Try
    End Sub

    ''' <summary>
    ''' Shows static help notes on selecting a record, exhaustive deletion and deactivation.
    ''' </summary>
    Private Sub ShowInfoMessage(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("Para cada uno de los procesos, el usuario deberá seleccionar el registro dado de alta con el que desea trabajar." & vbNewLine &
               "Cuando hablamos de borrado exhaustivo, nos referimos a que se dejará de tener una bitácora ó antecedente del registro seleccionado." & vbNewLine &
               "Cuando se realiza una inactivación, el registro seleccionado dejará de estar en operación en el sistema actual sin afectar los datos históricos.", MsgBoxStyle.Information, "Notas de ayuda")
    End Sub

    ''' <summary>
    ''' Opens help through RutasTempoAyuda with the PDF file name and its title.
    ''' </summary>
    Private Sub OpenHelp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim ArchivoLauncher As New RutasTempoAyuda
        ArchivoLauncher.ruta_tempoayuda("\133_Integracion_de_empleados_(Planillas_Timbre_500_empleados).pdf", "133 Integracion de empleados (Planillas Timbre 500 empleados")
    End Sub

    ''' <summary>
    ''' The sender is late-bound; any control whose text color is not black triggers the "Buscar
    ''' registros" filter.
    ''' </summary>
    Private Sub ApplyFilterByColor(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro("Buscar registros")
    End Sub


    ''' <summary>
    ''' Loads a user-chosen image file, resizes it to 320 by 240 with RedimensionarImagen and shows
    ''' it on the photo button, then calls ClearMemory.
    ''' </summary>
    Private Sub SelectPhoto(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAsignarFoto.Click
        Try
            Dim imgenSeleccionada As New OpenFileDialog
            imgenSeleccionada.Filter = "JPG|*.jpg|JPEG|*.jpeg|PNG|*.png|GIF|*.gif|TIFF|*.tif"
            Dim txtFiltro As String = imgenSeleccionada.Filter
            imgenSeleccionada.Title = "Imagen que corresponde al empleado seleccionado"
            If imgenSeleccionada.ShowDialog = DialogResult.OK Then
                btnFotografia.BackgroundImage = RedimensionarImagen(System.Drawing.Image.FromFile(imgenSeleccionada.FileName), 320, 240)
                ClearMemory()
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, btnAsignarFoto.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Removing the image makes the credential and badge guards reject the employee until a new
    ''' photo is set.
    ''' </summary>
    Private Sub ClearPhoto(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminarFoto.Click
        btnFotografia.BackgroundImage = Nothing
    End Sub

    ''' <summary>
    ''' The grid is reloaded only when the PIN dialog reports at least one affected record.
    ''' </summary>
    Private Sub ChangePinClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCambiarPins.Click
        Dim Forma As New FrmCambiarPINEmpleados
        Forma.ShowDialog()
        If Forma.intAfectacion > 0 Then
            RefrescaDataSet()
        End If

        Forma.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the birth date as yyMMdd into both the RFC and CURP date parts; 15 March 1990 gives
    ''' "900315".
    ''' </summary>
    Private Sub UpdateDateFields(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFechaNac.ValueChanged
        Me.txtRFCFecha.Text = Format(Me.dtpFechaNac.Value, "yyMMdd")
        Me.txtCURPFecha.Text = Format(Me.dtpFechaNac.Value, "yyMMdd")
    End Sub

    Private Sub ValidatePhoneClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtxtCelular.TextChanged, mtxtTelefono.TextChanged
        ValidaTelefono(sender)
    End Sub

    ''' <summary>
    ''' On leaving a salary box, text that IsNumeric rejects is cleared; "12.50" stays, "abc"
    ''' becomes empty.
    ''' </summary>
    Private Sub ClearNonNumericValue(sender As Object, e As EventArgs) Handles txtSueldoDiario.Leave, txtSueldoIntegrado.Leave
        If Not IsNumeric(sender.Text.ToString) Then sender.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Mirrors the RFC initials into the CURP initials as they are typed.
    ''' </summary>
    Private Sub SetCurpInitials(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInicialesRFC.TextChanged
        Me.txtInicialesCurp.Text = sender.Text
    End Sub


    ''' <summary>
    ''' Delegates mouse-down on the grid to SeleccionaClikDerecho with the grid itself.
    ''' </summary>
    Private Sub ShowContextMenu(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvEmpleadosSegunFiltro.MouseDown
        SeleccionaClikDerecho(sender, e, dgvEmpleadosSegunFiltro)
    End Sub

    Private Sub LoadPhotoFromBytes()
        If DBNull.Value.Equals(_photoBytes) Then
            btnFotografia.BackgroundImage = Nothing
        Else
            btnFotografia.BackgroundImage = BytesHaciaImagen(_photoBytes)
        End If
    End Sub

    ''' <summary>
    ''' Sends the employee whose id is parsed from lblIdEmpleadoRegistrado to the biometric device
    ''' and shows the returned text.
    ''' </summary>
    Private Sub SendToBiometricDevice(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MessageBox.Show(TransferirEmpleadoHaciaDispositivoBiometrico(0, CInt(Me.lblIdEmpleadoRegistrado.Text), True), "TalviVan", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The three bulk deactivate, delete and activate items each delegate to their own launcher.
    ''' </summary>
    Private Sub BulkDeactivateClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InactivaciónMasivaDeEmpleadosToolStripMenuItem.Click
        LanzarInactivacionMasiva()
    End Sub

    Private Sub BulkDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaciónMasivaDeEmpleadosToolStripMenuItem.Click
        LanzarEliminacionMasiva()
    End Sub

    Private Sub BulkActivateClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivaciónMasivaDeEmpleadosToolStripMenuItem.Click
        LanzarActivacionMasiva()
    End Sub

    ''' <summary>
    ''' Name and place fields accept letters (including accented ones), control keys such as
    ''' Backspace, and separators such as space; digits and punctuation are swallowed.
    ''' </summary>
    Private Sub FilterLettersKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress, txtApellidoPaterno.KeyPress, txtApellidoMaterno.KeyPress, txtPoblacion.KeyPress, txtNombrePadre.KeyPress, txtNombreMadre.KeyPress, txtLugarNacimiento.KeyPress
        If Char.IsLetter(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsSeparator(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Switches the phone box's mask between a bare ten-digit mask when empty and a dashed mask
    ''' once any digit is present.
    ''' </summary>
    Sub ValidaTelefono(ByVal sender As System.Windows.Forms.MaskedTextBox)
        ' The mask literals are stripped first, so a box showing only separators counts as empty.
        If sender.Text.Replace("-", String.Empty).Replace("/", String.Empty).Replace("(", String.Empty).Replace(")", String.Empty).Trim.Length = 0 Then
            sender.Mask = "0000000000"
        Else
            ' Setting the mask raises TextChanged again; this check stops the mask being
            ' reassigned on that second pass.
            If sender.Mask <> "000-000-00-00" Then
                sender.Mask = "000-000-00-00"
                ' Puts the caret at position 1, just after the first digit typed under the bare
                ' mask.
                sender.Select(1, 0)
            End If
        End If
    End Sub

    Private Sub ValidatePhoneOnChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mtxtCelular.TextChanged, mtxtTelefono.TextChanged
        ValidaTelefono(sender)
    End Sub

    ''' <summary>
    ''' The NSS box accepts only digits and control keys.
    ''' </summary>
    Private Sub FilterDigitsKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNSS.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
        ElseIf Char.IsControl(e.KeyChar) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Any rebinding of the grid reloads the current employee into the edit fields.
    ''' </summary>
    Private Sub dgvEmpleadosSegunFiltro_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvEmpleadosSegunFiltro.DataSourceChanged
        LoadSelectedEmployee()
    End Sub

    ''' <summary>
    ''' Runs the cloud sync on the thread pool and blocks the UI thread until it completes, then
    ''' shows the message and reloads the grid.
    ''' </summary>
    Private Sub CloudSyncClick(sender As Object, e As EventArgs) Handles tsbActualizarDesdeNorrivo.Click
        Dim Objeto = New BackgroundJob With {.SyncResult = String.Empty}
        Task.Run(New Func(Of Task)(AddressOf Objeto.RunSyncAsync)).Wait()
        MsgBox("Los empleados se han actualizado de manera exitosa", MsgBoxStyle.Information, "Aviso")
        RefrescaDataSet()
    End Sub
    ''' <summary>
    ''' Loads the client's employees from the cloud API into _employeeTable, using the client id and
    ''' JWT held in Api_Resources.
    ''' </summary>
    Sub CargarEmpeladosNUBE()
        Dim idcliente As Integer = Api_Resources.model_Cliente_Dto.id
        _employeeTable = _employeeFunctions.ObtenerEmpleados(Api_Resources.jwtoken, idcliente, 1)
    End Sub
    ''' <summary>
    ''' Returns the boolean result of deleting the mobile access detail with the given id.
    ''' </summary>
    Function LiberarDetAccMovil(idAccMovil As Integer) As Boolean
        Return _accessDetailService.EliminarDetAccMovil(Api_Resources.jwtoken, idAccMovil)
    End Function

    ''' <summary>
    ''' Decrements the model's current-uses count by one and returns the result of sending the model
    ''' to ActualizarAccMovil.
    ''' </summary>
    Private Function UpdateMobileAccess(modelo_AccMovil As Object) As Boolean
        Dim model_AccMovil = modelo_AccMovil
        model_AccMovil.usos_actuales -= 1
        Return _mobileAccessService.ActualizarAccMovil(Api_Resources.jwtoken, modelo_AccMovil)
    End Function
    ''' <summary>
    ''' Copies fields from the first row of the given table-like object into the shared employee
    ''' model: columns 0 to 4 give id, client, series, PIN and terminal, column 6 the name, and
    ''' columns 21 and 22 the credentials.
    ''' </summary>
    Public Function ActivarInactivar_Modificar_Empleado_AccMovil(ByVal modelo_Empleado As Object) As Boolean
        _employeeFunctions.modeloEmpleados.id = modelo_Empleado(0)(0)
        _employeeFunctions.modeloEmpleados.clienteId = modelo_Empleado(0)(1)
        _employeeFunctions.modeloEmpleados.serieId = modelo_Empleado(0)(2)
        _employeeFunctions.modeloEmpleados.pin = modelo_Empleado(0)(3)
        _employeeFunctions.modeloEmpleados.nsterminal = modelo_Empleado(0)(4)
        _employeeFunctions.modeloEmpleados.nombre = modelo_Empleado(0)(6)
        _employeeFunctions.modeloEmpleados.amusuario = modelo_Empleado(0)(21)
        _employeeFunctions.modeloEmpleados.ampassword = modelo_Empleado(0)(22)
        ' Mobile access is always switched off and its id set to 0 before the update is sent.
        _employeeFunctions.modeloEmpleados.accesoMovil = False
        _employeeFunctions.modeloEmpleados.idAccMovil = 0
        Return _employeeFunctions.ModificarEmpleado(Api_Resources.jwtoken)
    End Function
End Class
End Namespace
