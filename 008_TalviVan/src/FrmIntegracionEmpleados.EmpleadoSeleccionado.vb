' Fills the employee form from the grid's selected row and handles the save button.
' LoadSelectedEmployee reads each cell under a column key returned by
' ResourceStringLibrary.GetDecodedText and writes it into a control. It then stores the photo cell
' in _photoBytes before starting a new thread on LoadPhotoFromBytes, so that thread begins with
' the value just set. The row's status cell chooses the status label, image and toolbar state.
' tsbGrabar_Click passes a mode label chosen from _currentFilter to GrabacionExitosa, and reloads
' the list only when that returns True.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Threading.Thread
Imports VB = Microsoft.VisualBasic
Imports Tempo_API_Contpaq.wsTempo

Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the most recently started photo-loading thread. Each call to LoadSelectedEmployee
    ''' assigns a new thread here, and this code never joins the earlier one.
    ''' </summary>
    Dim _loadThread As Thread

    ''' <summary>
    ''' This runs when the grid's current cell changes and after each reload. It copies the fields
    ''' of the grid's current row into the form, sets the status display and toolbar, then starts
    ''' the photo load on a separate thread. With no current row, it blanks every field instead.
    ''' </summary>
    Private Sub LoadSelectedEmployee()

        ''--------------- RECUPERAMOS LOS DATOS DEL EMPLEADO SELECCIONADO EN EL DATAGRIDVIEW S.Q.L
        If dgvEmpleadosSegunFiltro.CurrentRow IsNot Nothing And dgvEmpleadosSegunFiltro.RowCount > 0 Then
            ' Reached only when a current row exists and RowCount is above zero. Every cell below
            ' is fetched from this one row by a decoded key, and Cells.Item throws
            ' ArgumentException for a key that names no column of the grid.
            Dim dgvFila As DataGridViewRow
            dgvFila = dgvEmpleadosSegunFiltro.CurrentRow
            lblIdEmpleadoRegistrado.Text = CStr(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(683081132, 757913236, 1511038893)).Value)
            ' These assignments convert the cell's Object to String implicitly, and a DBNull cell
            ' raises InvalidCastException here. The e-mail and photo cells are tested against
            ' DBNull before use further down.
            txtIdEmpleado.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(668620288, 757913216, 1511038865)).Value
            txtCodigoEmpleado.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(344076858, 757913268, 1511038857)).Value
            txtNombre.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(309018330, 757913272, 1511038857)).Value
            txtApellidoPaterno.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1915330234, 757913310, 1511038875)).Value
            txtApellidoMaterno.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(190639607, 757913340, 1511038875)).Value
            txtNombreLargo.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(382835549, 757913324, 1511038869)).Value
            txtTipoPeriodoEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1266061840, 757911834, 1511038867)).Value
            txtArea1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(325485133, 757911810, 1511038861)).Value
            txtCentroCostos1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1753009133, 757911864, 1511038867)).Value
            txtDepartamentoEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1451465697, 757911888, 1511038877)).Value
            txtPuestoEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1568491778, 757911876, 1511038857)).Value
            txtTipoDeEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(246179224, 757911910, 1511038887)).Value
            txtTipoDeSueldoEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1927312801, 757911938, 1511038881)).Value
            txtSueldoDiario.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(604999873, 757911994, 1511038877)).Value
            txtSueldoIntegrado.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(149875760, 757912024, 1511038875)).Value
            txtRegistroPatronal.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(749455450, 757912056, 1511038885)).Value
            txtZonaSalarial1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1930921385, 757911568, 1511038877)).Value
            txtIdHorarioMaestro.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1432362101, 757911600, 1511038885)).Value
            txtHorarioEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(174007198, 757911590, 1511038859)).Value
            cmbHorarioEmpleado1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(96851708, 757911636, 1511038859)).Value
            ' Trim keeps surrounding spaces out of the text box. The blank test near the end of
            ' the method trims again before checking the length.
            txtPasswordPersonalizado.Text = Trim(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(500732736, 757911678, 1511038895)).Value)
            '------INICIO AGREGADOS NUEVOS REFERENTE A PRIVILEGIO
            cmbPrivilegio1.SelectedIndex = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1887810292, 757911696, 1511038879)).Value
            ' The preceding line uses a cell value directly as SelectedIndex, so it must fall
            ' within the combo's item range or the setter throws. Here the cell is turned into
            ' text and trimmed before CInt, so " 0 " picks the first decoded text and any other
            ' integer the second. IIf decodes both texts before choosing.
            txtPrivilegio1.Text = IIf(CInt(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(46760152, 757911690, 1511038879)).Value.ToString.Trim) = 0, ResourceStringLibrary.GetDecodedText(1343474658, 757911736, 1511038859), ResourceStringLibrary.GetDecodedText(1243231679, 757911762, 1511038879))
            ' ToUpper applies only to the result of VB.Format, not to the decoded prefix joined in
            ' front of it. Only letters produced by formatting the date cell come out in capitals.
            tsslFechaAltaEnTempo.Text = ResourceStringLibrary.GetDecodedText(1234974362, 757911758, 1511038865) & VB.Format(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1643826958, 757911790, 1511038885)).Value, ResourceStringLibrary.GetDecodedText(285041631, 757912346, 1511038865)).ToUpper
            txtStatusEmpleadoMnemonico.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(2059483322, 757912334, 1511038857)).Value
            ' _huellaDigital has no control of its own. In this method it is used only for the blank
            ' test that decides lblAplicaEnChecador's visibility.
            _huellaDigital = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1573621371, 757912360, 1511038887)).Value
            txtEmpresaDelEmpleado.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(811584853, 757912386, 1511038879)).Value
            txtSueldoDiario.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(416868551, 757912442, 1511038877)).Value
            txtInicialesRFC.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1693638729, 757912472, 1511038875)).Value
            ' The RFC date part goes through VB.Format with a decoded pattern, so the box shows
            ' that layout rather than the cell's default string form. The CURP date below is
            ' handled the same way.
            txtRFCFecha.Text = VB.Format(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1792733560, 757912510, 1511038875)).Value, ResourceStringLibrary.GetDecodedText(1013259931, 757912482, 1511038857))
            txtHomoClave.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(608933021, 757912540, 1511038871)).Value
            txtInicialesCurp.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1225684278, 757912562, 1511038875)).Value
            txtCURPFecha.Text = VB.Format(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1140625890, 757912080, 1511038875)).Value, ResourceStringLibrary.GetDecodedText(1057421994, 757912068, 1511038857))
            txtCurpF.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(22011097, 757912078, 1511038863)).Value
            txtNSS.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(901090107, 757912116, 1511038851)).Value
            txtAfore.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(940463900, 757912126, 1511038863)).Value
            txtDireccion.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(751920889, 757912104, 1511038871)).Value
            ' When the postal-code cell equals one decoded text, a second decoded text is shown
            ' instead; otherwise the cell value is copied. IIf evaluates all three arguments, so
            ' the cell lookup in the last one runs even when the replacement is chosen.
            txtCodigoPostal.Text = IIf(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(786101495, 757912128, 1511038877)).Value = ResourceStringLibrary.GetDecodedText(589237885, 757912130, 1511038855), ResourceStringLibrary.GetDecodedText(703893863, 757912130, 1511038853), dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(376388255, 757912186, 1511038877)).Value)
            txtPoblacion.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1038768577, 757912212, 1511038871)).Value

            ' The cell is converted implicitly to Date. DateTimePicker.Value raises
            ' ArgumentOutOfRangeException for a date outside the picker's MinDate to MaxDate
            ' range.
            dtpFechaNac.Value = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1124832567, 757912202, 1511038875)).Value
            txtEstadoCivil1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(2033000113, 757912224, 1511038867)).Value
            txtLugarNacimiento.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1873639163, 757912262, 1511038875)).Value
            txtSexo1.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1043424440, 757912270, 1511038861)).Value

            mtxtTelefono.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(772714776, 757912318, 1511038869)).Value
            mtxtCelular.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(427323953, 757912300, 1511038859)).Value
            txtNombrePadre.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(532825630, 757910810, 1511038867)).Value
            txtNombreMadre.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1603198354, 757910832, 1511038867)).Value
            ' A DBNull e-mail cell becomes an empty string instead of reaching the implicit
            ' conversion.
            If DBNull.Value.Equals(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(882851790, 757910866, 1511038887)).Value) Then
                TextBox_CorreoElectronico.Text = String.Empty
            Else
                TextBox_CorreoElectronico.Text = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1730681627, 757910908, 1511038887)).Value
            End If

            ' A DBNull photo leaves _photoBytes as Nothing. That is the same state the no-row
            ' branch sets before it starts its own thread.
            If DBNull.Value.Equals(dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(978814870, 757910888, 1511038865)).Value) Then
                _photoBytes = Nothing
            Else
                _photoBytes = dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(1309966248, 757910916, 1511038865)).Value
            End If
            ' The thread is created only after _photoBytes is assigned, so LoadPhotoFromBytes
            ' starts with this row's photo. A later selection overwrites both the field and
            ' _loadThread.
            _loadThread = New Thread(AddressOf LoadPhotoFromBytes)
            _loadThread.Start()
            '------FIN AGREGADOS NUEVOS REFERENTE A PRIVILEGIO

            If dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(334417709, 757910968, 1511038873)).Value = ResourceStringLibrary.GetDecodedText(92124741, 757910956, 1511038857) Then
                ' First status code: the label gets the accept image, and Modificar and the
                ' inactivate button are enabled. The inactivate button carries the decline image,
                ' and Activar is disabled and hidden.
                LblStatusEmpleado.Text = ResourceStringLibrary.GetDecodedText(1462125136, 757910992, 1511038857)
                LblStatusEmpleadoPic.Image = My.Resources.accept
                tsbModificar.Enabled = True
                tsbInactivarEliminar.Enabled = True
                tsbInactivarEliminar.Text = ResourceStringLibrary.GetDecodedText(278714844, 757910988, 1511038865)
                tsbInactivarEliminar.Image = My.Resources.decline
                tsbActivar.Enabled = False
                tsbActivar.Visible = False
            ElseIf dgvFila.Cells.Item(ResourceStringLibrary.GetDecodedText(2033182703, 757911008, 1511038873)).Value = ResourceStringLibrary.GetDecodedText(80470153, 757910544, 1511038869) Then
                ' Second status code: the inactivate button switches to the delete image, and
                ' Activar is enabled and shown. A status cell matching neither code leaves the
                ' label, image and buttons as the previous selection set them.
                LblStatusEmpleado.Text = ResourceStringLibrary.GetDecodedText(1020424182, 757910528, 1511038869)
                LblStatusEmpleadoPic.Image = My.Resources.decline
                tsbModificar.Enabled = True
                tsbInactivarEliminar.Enabled = True
                tsbInactivarEliminar.Text = ResourceStringLibrary.GetDecodedText(211683126, 757910578, 1511038871)
                tsbInactivarEliminar.Image = My.Resources.delete
                tsbActivar.Enabled = True
                tsbActivar.Visible = True
            End If

            ' And binds tighter than Or, so the test reads (password blank And _huellaDigital blank)
            ' Or (status text matches). The label is hidden only when that whole test is False,
            ' meaning one of the two values is present and the status differs. Nothing in this
            ' method makes it visible again, so it stays hidden for later selections.
            If (txtPasswordPersonalizado.Text.Trim.Length = 0 And _huellaDigital.Trim.Length = 0 Or (LblStatusEmpleado.Text.Trim.ToUpper = ResourceStringLibrary.GetDecodedText(1571504537, 757910562, 1511038869))) = False Then
                lblAplicaEnChecador.Visible = False

            End If


            '----------------- LIBERAMOS MEMORIA Y ASIGNAMOS NOTHING A LAS VARIABLES USADAS
            ClearMemory()
            ' ClearMemory runs while the local still refers to the row. Setting dgvFila to Nothing
            ' drops only this reference, and the row itself stays in the grid.
            dgvFila = Nothing

        Else

            ' No current row: every field is emptied. cmbPrivilegio1 returns to index 0, which
            ' needs the combo to hold at least one item, or the setter throws.
            lblIdEmpleadoRegistrado.Text = String.Empty
            txtIdEmpleado.Text = String.Empty
            txtCodigoEmpleado.Text = String.Empty
            txtNombre.Text = String.Empty
            txtApellidoPaterno.Text = String.Empty
            txtApellidoMaterno.Text = String.Empty
            txtNombreLargo.Text = String.Empty
            txtTipoPeriodoEmpleado1.Text = String.Empty
            txtArea1.Text = String.Empty
            txtCentroCostos1.Text = String.Empty
            txtDepartamentoEmpleado1.Text = String.Empty
            txtPuestoEmpleado1.Text = String.Empty
            txtTipoDeEmpleado1.Text = String.Empty
            txtTipoDeSueldoEmpleado1.Text = String.Empty
            txtSueldoDiario.Text = String.Empty
            txtSueldoIntegrado.Text = String.Empty
            txtRegistroPatronal.Text = String.Empty
            txtZonaSalarial1.Text = String.Empty
            txtIdHorarioMaestro.Text = String.Empty
            txtHorarioEmpleado1.Text = String.Empty
            cmbHorarioEmpleado1.Text = String.Empty
            txtPasswordPersonalizado.Text = String.Empty
            cmbPrivilegio1.SelectedIndex = 0
            txtPrivilegio1.Text = String.Empty
            tsslFechaAltaEnTempo.Text = String.Empty
            txtStatusEmpleadoMnemonico.Text = String.Empty
            _huellaDigital = String.Empty
            txtEmpresaDelEmpleado.Text = String.Empty
            txtSueldoDiario.Text = String.Empty
            txtInicialesRFC.Text = String.Empty
            txtRFCFecha.Text = String.Empty
            txtHomoClave.Text = String.Empty
            txtInicialesCurp.Text = String.Empty
            txtCURPFecha.Text = String.Empty
            txtCurpF.Text = String.Empty
            txtNSS.Text = String.Empty
            txtAfore.Text = String.Empty
            txtDireccion.Text = String.Empty
            txtCodigoPostal.Text = String.Empty
            txtPoblacion.Text = String.Empty
            ' A DateTimePicker cannot hold a blank value, so it gets a decoded text converted
            ' implicitly to Date. That text must parse as a date inside the picker's range.
            dtpFechaNac.Value = ResourceStringLibrary.GetDecodedText(1470884478, 757910622, 1511038865)
            txtEstadoCivil1.Text = String.Empty
            txtLugarNacimiento.Text = String.Empty
            txtSexo1.Text = String.Empty
            mtxtTelefono.Text = String.Empty
            mtxtCelular.Text = String.Empty
            txtNombrePadre.Text = String.Empty
            txtNombreMadre.Text = String.Empty
            TextBox_CorreoElectronico.Text = String.Empty
            _photoBytes = Nothing
            ' A photo thread is still started with _photoBytes set to Nothing, so the photo load
            ' also runs for the empty selection.
            _loadThread = New Thread(AddressOf LoadPhotoFromBytes)
            _loadThread.Start()
            ClearMemory()
        End If

    End Sub

    ''' <summary>
    ''' Save writes the employee being captured (a new one while NUEVO, otherwise a change) and,
    ''' once it is written, returns to browsing with the list reloaded, as Cancel does.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        ' The label is "Nuevo empleado" only when _currentFilter equals "NUEVO", and "Modificar
        ' empleado" for any other value. When GrabacionExitosa returns False, ReloadEmployeeList
        ' is skipped and the form keeps its current contents. The original sender and event args
        ' are forwarded to ReloadEmployeeList.
        If GrabacionExitosa(If(_currentFilter = "NUEVO", "Nuevo empleado", "Modificar empleado")) Then ReloadEmployeeList(sender, e)
    End Sub


End Class
End Namespace
