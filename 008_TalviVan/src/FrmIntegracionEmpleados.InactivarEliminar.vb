' Handles one toolbar button that serves two actions, and the action is chosen by reading a
' three-level property chain from the sender through late binding. The first action confirms with
' the user and runs a statement per employee through modLMDs.Ejecutar_Afectacion, and it can
' optionally send the employee to the biometric device. When a cloud client is loaded, it also
' deactivates the matching cloud user and that user's mobile access. The second action asks for
' two confirmations, then runs a longer composed statement. Both actions reload the data set,
' restore the filter controls and recolour the grid.
Imports TalviVan.ModeloCompletoAPI

Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table index 9 of this data set is used only as a guard: the biometric-device prompt appears
    ''' only when that table has rows.
    ''' </summary>
    Private _employeeDataSet As DataSet
    ''' <summary>
    ''' Filtered by employee id after CargarEmpeladosNUBE runs; the handler reads the matched row's
    ''' columns at ordinals 21 and 23.
    ''' </summary>
    Private _employeeTable As DataTable

    ''' <summary>
    ''' All work runs inside Try, so any exception, including bad grid lookups, goes to
    ''' LanzarFormaDeExcepciones, and Finally always restores the cursor.
    ''' </summary>
    Private Sub tsbInactivarEliminar_Click(sender As Object, e As EventArgs) Handles tsbInactivarEliminar.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' CallByName walks three properties of the sender at run time and compares the end
            ' value with a text; a mismatch falls through to the ElseIf.
            If CallByName(CallByName(CallByName(sender, ResourceStringLibrary.GetDecodedText(394959353, 757905990, 1511038861), CallType.Get),
                                     ResourceStringLibrary.GetDecodedText(420041432, 757905998, 1511038861), CallType.Get),
                          ResourceStringLibrary.GetDecodedText(1459336915, 757906044, 1511038859), CallType.Get) = ResourceStringLibrary.GetDecodedText(1190376186, 757906024, 1511038865) Then
                Dim filaActual As Object
                ' Without a current row the code falls back to row 0; on an empty grid the cell
                ' lookup on the next line then throws and is reported by the Catch.
                If dgvEmpleadosSegunFiltro.CurrentRow Is Nothing Then
                    filaActual = 0
                Else
                    filaActual = dgvEmpleadosSegunFiltro.CurrentRow.Index
                End If
                Dim idEmpleado As Integer = CInt(dgvEmpleadosSegunFiltro(ResourceStringLibrary.GetDecodedText(1470245712, 757906096, 1511038893), CInt(filaActual)).Value)

                ' DefaultButton2 makes No the default, so pressing Enter does not confirm; the
                ' Boolean result also gates the cloud step below.
                Dim confirmado As Boolean = MsgBox(ResourceStringLibrary.GetDecodedText(592711315, 757904714, 1511038783), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceStringLibrary.GetDecodedText(841803075, 757904740, 1511038871)) = MsgBoxResult.Yes
                If confirmado Then
                    ' The non-Contpaq statement includes the current time, formatted as text,
                    ' along with the row's cell value; the Contpaq statement uses only the cell
                    ' value.
                    If Not modVariables.gl_Ad.PerteneceAContpaq Then
                        modLMDs.Ejecutar_Afectacion(ResourceStringLibrary.GetDecodedText(532703182, 757904888, 1511038969) & DateTime.Now.ToString(ResourceStringLibrary.GetDecodedText(1633215013, 757904872, 1511038869)) & ResourceStringLibrary.GetDecodedText(1243331278, 757904424, 1511038917) & dgvEmpleadosSegunFiltro(ResourceStringLibrary.GetDecodedText(1349146325, 757904496, 1511038893), CInt(filaActual)).Value,
                                                    modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLibrary.GetDecodedText(1979744294, 757904508, 1511038849), True)
                        ' AndAlso means the question is shown only when table 9 has rows; the
                        ' transfer is called with 0 and False for this employee.
                        If _employeeDataSet.Tables(9).Rows.Count > 0 AndAlso MessageBox.Show(ResourceStringLibrary.GetDecodedText(21881270, 757904630, 1511038975), ResourceStringLibrary.GetDecodedText(2089347260, 757904608, 1511038871), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            modZK_Funciones.TransferirEmpleadoHaciaDispositivoBiometrico(0, idEmpleado, False)
                        End If
                    Else
                        modLMDs.Ejecutar_Afectacion(ResourceStringLibrary.GetDecodedText(1280131715, 757905306, 1511038751) & dgvEmpleadosSegunFiltro(ResourceStringLibrary.GetDecodedText(1052575749, 757905314, 1511038893), CInt(filaActual)).Value,
                                                    modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLibrary.GetDecodedText(1673617974, 757905326, 1511038849), True)
                        If _employeeDataSet.Tables(9).Rows.Count > 0 AndAlso MessageBox.Show(ResourceStringLibrary.GetDecodedText(337596763, 757904928, 1511038975), ResourceStringLibrary.GetDecodedText(1462160450, 757904978, 1511038871), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                            modZK_Funciones.TransferirEmpleadoHaciaDispositivoBiometrico(0, idEmpleado, False)
                        End If
                    End If
                End If

                ' Cloud access is handled only when confirmed and a cloud client is loaded.
                If confirmado AndAlso modVariables.Api_Resources.model_Cliente_Dto IsNot Nothing Then
                    ' The cloud employee table is loaded first so that the Select on the next line
                    ' sees current data.
                    CargarEmpeladosNUBE()
                    Dim filasEmpleado As DataRow() = _employeeTable.Select(ResourceStringLibrary.GetDecodedText(1249057393, 757904966, 1511038857) & CStr(idEmpleado))
                    ' Mobile accesses are fetched before the match check, so this call runs even
                    ' when no cloud user matches.
                    Dim accesosMoviles As Object = _mobileAccessService.ObtenerAccMovil_TalviVan(modVariables.Api_Resources.jwtoken, modVariables.Api_Resources.model_Cliente_Dto.id, modVariables.Api_Resources.model_TCSerie_Dto.id)
                    ' Short-circuiting keeps the order safe: GetUsuarios runs only if a row
                    ' matched, and model_Usuario is read only after GetUsuarios returns True.
                    If filasEmpleado.Length > 0 AndAlso _userFunctions.GetUsuarios(modVariables.Api_Resources.jwtoken, Nothing, CStr(filasEmpleado(0)(21)), 0) AndAlso _userFunctions.model_Usuario.estatus = ResourceStringLibrary.GetDecodedText(1592248578, 757904962, 1511038849) Then
                        MessageBox.Show(ResourceStringLibrary.GetDecodedText(2077827310, 757903638, 1511038761))
                        ' The message is shown first, then the user is deactivated, the access
                        ' detail from column 23 is released, mobile access is updated and the
                        ' employee record is modified, in that order.
                        _userFunctions.InAcUsuario(modVariables.Api_Resources.jwtoken, _userFunctions.model_Usuario.id)
                        LiberarDetAccMovil(CInt(filasEmpleado(0)(23)))
                        UpdateMobileAccess(accesosMoviles)
                        ActivarInactivar_Modificar_Empleado_AccMovil(filasEmpleado)
                    End If
                End If
                ' These refresh steps run even when the user declined. Refocusing by id rather
                ' than by row index keeps the same employee selected after the reload.
                RefrescaDataSet()
                ApplyFilterStateToControls()
                modFunciones.EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, idEmpleado)
                modFunciones.ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
            ElseIf CallByName(CallByName(CallByName(sender, ResourceStringLibrary.GetDecodedText(1181055679, 757903646, 1511038861), CallType.Get),
                                         ResourceStringLibrary.GetDecodedText(139064503, 757903622, 1511038861), CallType.Get),
                              ResourceStringLibrary.GetDecodedText(769193012, 757903668, 1511038859), CallType.Get) = ResourceStringLibrary.GetDecodedText(1902508537, 757903654, 1511038871) Then
                ' Both prompts default to No, and AndAlso shows the second prompt only after a Yes
                ' to the first.
                If MsgBox(ResourceStringLibrary.GetDecodedText(337040405, 757903830, 1511038741), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceStringLibrary.GetDecodedText(1621867601, 757903808, 1511038871)) = MsgBoxResult.Yes AndAlso
                   MsgBox(ResourceStringLibrary.GetDecodedText(1034706771, 757904148, 1511038633), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceStringLibrary.GetDecodedText(909219563, 757904134, 1511038871)) = MsgBoxResult.Yes Then
                    ' Unlike the first action, this reads CurrentRow.Index with no fallback, so a
                    ' current row must exist or the Catch reports the error.
                    modLMDs.Ejecutar_Afectacion(CStr(String.Empty + ResourceStringLibrary.GetDecodedText(845951418, 757904178, 1511038865) + ResourceStringLibrary.GetDecodedText(346278108, 757904216, 1511038883) +
                                                     (ResourceStringLibrary.GetDecodedText(170258349, 757904346, 1511038727) & dgvEmpleadosSegunFiltro(ResourceStringLibrary.GetDecodedText(2079868841, 757904354, 1511038893), dgvEmpleadosSegunFiltro.CurrentRow.Index).Value)) +
                                                ResourceStringLibrary.GetDecodedText(515733232, 757904360, 1511038851) +
                                                ResourceStringLibrary.GetDecodedText(323876141, 757903920, 1511038893) +
                                                ResourceStringLibrary.GetDecodedText(1960702049, 757903904, 1511038869) +
                                                ResourceStringLibrary.GetDecodedText(422180013, 757903960, 1511038877) +
                                                ResourceStringLibrary.GetDecodedText(962814210, 757903980, 1511038889) +
                                                ResourceStringLibrary.GetDecodedText(1078346125, 757904024, 1511038865),
                                                modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLibrary.GetDecodedText(1264500507, 757904004, 1511038849), True)
                    ' This statement runs only when PerteneceANorrivo equals 1.
                    If modVariables.gl_Ad.PerteneceANorrivo = 1 Then
                        modLMDs.Ejecutar_Afectacion(ResourceStringLibrary.GetDecodedText(121604440, 757902608, 1511038961) & dgvEmpleadosSegunFiltro(ResourceStringLibrary.GetDecodedText(63717540, 757902648, 1511038893), dgvEmpleadosSegunFiltro.CurrentRow.Index).Value,
                                                    modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLibrary.GetDecodedText(2109779859, 757902628, 1511038849), True)
                    End If
                    ' The reload, filter restore and recolour here happen only after both
                    ' confirmations, and the information message is shown last.
                    RefrescaDataSet()
                    ApplyFilterStateToControls()
                    modFunciones.ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
                    MsgBox(ResourceStringLibrary.GetDecodedText(508931785, 757902732, 1511038957), MsgBoxStyle.Information, ResourceStringLibrary.GetDecodedText(1162030487, 757902782, 1511038871))
                End If
                ' This runs whether or not the user confirmed, and it selects a fixed column in
                ' row 0 whenever the grid has any rows.
                If dgvEmpleadosSegunFiltro.RowCount > 0 Then
                    dgvEmpleadosSegunFiltro.CurrentCell = dgvEmpleadosSegunFiltro(ResourceStringLibrary.GetDecodedText(1232243314, 757902766, 1511038869), 0)
                End If
            End If
        Catch ex As Exception
            ' A fixed text is passed along with the exception to the shared error form.
            modFunciones.LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(114362853, 757902766, 1511038853))
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
End Namespace
