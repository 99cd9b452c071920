' Backs an hours-and-settings form with input handling, status text and employee lookups. Key
' presses on certain text boxes are limited to digits, and leaving a box fills an empty value with
' a default and caps it at 99999. A checkbox enables or disables the overtime controls as a group.
' Employee searches return an id that EnfocarEmpleadoEnGrid uses to select a row in
' dgvEmpleadosRegistrados, and clicks on dgvTurnos or a confirmed prompt open
' DesplegarFormularioPorIdEmpleadoRegistrado. None of the handlers has a Handles clause, so each
' runs only once it has been attached to a control event.
Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form

        #Region "TopAndRightOfDobleClick"

    ''' <summary>
    ''' Asks a Yes/No question before opening DesplegarFormularioPorIdEmpleadoRegistrado; the dialog
    ''' title comes from ResourceTextDecoder3.FetchEmbeddedText.
    ''' </summary>
    Private Sub ConfirmOpenRegisteredEmployee(sender As Object, e As EventArgs)
            ' vbDefaultButton2 makes No the default, so pressing Enter cancels; only an explicit
            ' Yes continues.
            If MsgBox("Desea ir a enviar correo?", vbYesNo + vbQuestion + vbDefaultButton2, ResourceTextDecoder3.FetchEmbeddedText(1483285205, 1578512226, 1293714807)) = MsgBoxResult.Yes Then
                DesplegarFormularioPorIdEmpleadoRegistrado()
            End If

    End Sub

        #End Region

        #Region "TextBox"
    ''' <summary>
    ''' KeyPress filter that restricts input to digits, but only for senders whose property value
    ''' matches one of a fixed set of texts; other senders accept any key.
    ''' </summary>
    Private Sub FilterNumericKeyPress(sender As Object, e As KeyPressEventArgs)
        Dim pCaracter As Char = e.KeyChar
        ' CallByName reads a property from sender by late binding, using a name supplied by
        ' FetchEmbeddedText, then upper-cases the value and compares it with each of the 19
        ' fetched texts. With Or rather than OrElse every comparison runs, so the property is read
        ' 19 times per key press, and a sender that lacks the property makes CallByName throw.
        If CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(884433468, 1578511288, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(832313554, 1578511354, 1293714727) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(557120321, 1578511346, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(660917992, 1578511154, 1293714725) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1415250444, 1578511146, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(168446233, 1578511212, 1293714727) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1058582521, 1578511204, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(766616424, 1578511064, 1293714721) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1036915147, 1578511056, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1683049851, 1578510870, 1293714723) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1827453225, 1578510862, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(814754275, 1578510914, 1293714721) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(391089372, 1578510970, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(328370571, 1578510946, 1293714813) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1259204632, 1578510746, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1761790825, 1578510776, 1293714811) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1600036395, 1578510768, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(770926539, 1578510808, 1293714813) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(702251214, 1578510800, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(528352853, 1578510846, 1293714811) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1117261251, 1578510838, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1926189698, 1578510622, 1293714813) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(571223850, 1578510614, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1431647651, 1578510644, 1293714811) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(931028933, 1578510636, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1553942300, 1578510494, 1293714743) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1365132104, 1578510486, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1239634132, 1578510542, 1293714733) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(590052403, 1578510534, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1277552108, 1578510394, 1293714721) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1302705185, 1578510386, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(178303389, 1578510444, 1293714735) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(640867508, 1578510436, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(837494320, 1578512298, 1293714771) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(133711024, 1578512290, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1269324724, 1578512352, 1293714779) Or
            CallByName(sender, ResourceTextDecoder3.FetchEmbeddedText(1122059905, 1578512152, 1293714797), CallType.Get).ToString.ToUpper = ResourceTextDecoder3.FetchEmbeddedText(1965816301, 1578512190, 1293714755) Then
            ' Backspace (Chr(Keys.Back), character 8) always passes so the user can delete. Any
            ' other character outside "0" to "9" sets Handled so the box never receives it,
            ' including control characters other than backspace. For example, "7" is accepted
            ' while "a" and "-" are swallowed.
            If e.KeyChar <> Chr(Keys.Back) Then If Not ((e.KeyChar >= "0" And e.KeyChar <= "9")) Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leave handler that normalizes the box's text in place and discards the returned string. The
    ''' CType cast throws if sender is not a TextBox.
    ''' </summary>
    Private Sub ValidateTextBoxOnLeave(sender As Object, e As EventArgs)
        TextoSinVaciosNiMayoresQue(CType(sender, TextBox))
    End Sub

    ''' <summary>
    ''' Rewrites the box's own Text and returns the result. An empty box first gets a fetched
    ''' default text, then any value above 99999 is replaced by "99999". For example, "123456"
    ''' becomes "99999" and "42" stays "42".
    ''' </summary>
    Public Function TextoSinVaciosNiMayoresQue(pText As TextBox) As String
        ' TextLength 0 is the only case treated as empty; a box holding just spaces keeps its text
        ' and goes on to the CInt step.
        pText.Text = IIf(pText.TextLength = 0, ResourceTextDecoder3.FetchEmbeddedText(1905188362, 1578511246, 1293714791), pText.Text)
        ' IIf evaluates both branches, but neither branch has side effects here. CInt needs the
        ' text to parse as an integer, a condition the digit filter supports for the boxes it
        ' matches.
        pText.Text = IIf(CInt(pText.Text) > 99999, "99999", pText.Text)
        Return pText.Text
    End Function

        #End Region

        #Region "Mensajes Sombra Text"

    ''' <summary>
    ''' Each status handler overwrites tsslMensaje.Text with one fetched string and keeps no other
    ''' state, so whichever event fires last decides the visible message.
    ''' </summary>
    Private Sub ShowStatusLoading(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1140679377, 1578511244, 1293714917)
    End Sub

    Private Sub ShowStatusReady(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(291856005, 1578509324, 1293714723)
    End Sub

    Private Sub ShowStatusSaved(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1615402082, 1578509610, 1293714943)
    End Sub

    Private Sub ShowStatusEdited(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1775468658, 1578509696, 1293714691)
    End Sub

    Private Sub ShowStatusDeleted(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1885688737, 1578509866, 1293714925)
    End Sub

    Private Sub ShowStatusCancelled(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1769992698, 1578510002, 1293714701)
    End Sub

    Private Sub ShowStatusSearching(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1867671963, 1578510170, 1293714925)
    End Sub

    Private Sub ShowStatusFiltered(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(88031258, 1578510242, 1293714741)
    End Sub

    Private Sub ShowStatusSelectionChanged(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(428634288, 1578508402, 1293714933)
    End Sub

    Private Sub ShowStatusRowAdded(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1658621846, 1578508482, 1293714921)
    End Sub

    Private Sub ShowStatusRowRemoved(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1311933223, 1578508630, 1293714913)
    End Sub

    Private Sub ShowStatusValidationFailed(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(418918601, 1578508754, 1293714917)
    End Sub

    Private Sub ShowStatusHoursUpdated(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1067745492, 1578508882, 1293714925)
    End Sub

    Private Sub ShowStatusExportDone(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(597537486, 1578509018, 1293714913)
    End Sub

    Private Sub ShowStatusImportDone(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(652376307, 1578509094, 1293714899)
    End Sub

    Private Sub ShowStatusPrinted(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1760926822, 1578509200, 1293714925)
    End Sub

    Private Sub ShowStatusRecalculated(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(263538797, 1578621976, 1293714855)
    End Sub

    Private Sub ShowStatusRefreshed(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1669127671, 1578622246, 1293714889)
    End Sub

    Private Sub ShowStatusClosed(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(699578405, 1578622346, 1293714711)
    End Sub

    Private Sub ShowStatusReset(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1720423811, 1578622520, 1293714707)
    End Sub

    Private Sub ShowStatusOpened(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(783096226, 1578622642, 1293714747)
    End Sub

    Private Sub ShowStatusWarning(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1484605940, 1578622804, 1293714699)
    End Sub

    Private Sub ShowStatusInfo(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(525136594, 1578622918, 1293714703)
    End Sub

    Private Sub ShowStatusError(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(109099928, 1578621036, 1293714887)
    End Sub

    Private Sub ShowStatusConfirmed(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(435257900, 1578621130, 1293714893)
    End Sub

    Private Sub ShowStatusPending(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1446845280, 1578621234, 1293714931)
    End Sub

    Private Sub ShowStatusApproved(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1999447006, 1578621324, 1293714935)
    End Sub

    Private Sub ShowStatusRejected(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(14708266, 1578621466, 1293714893)
    End Sub

    Private Sub ShowStatusArchived(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(590830355, 1578621762, 1293714941)
    End Sub

    Private Sub ShowStatusRestored(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1637430534, 1578621914, 1293714915)
    End Sub

    Private Sub ShowStatusLocked(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1294913943, 1578619940, 1293714697)
    End Sub

    Private Sub ShowStatusUnlocked(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(654172502, 1578620104, 1293714709)
    End Sub

    Private Sub ShowStatusSubmitted(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(516311321, 1578620280, 1293714717)
    End Sub

    Private Sub ShowStatusDraft(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1459044143, 1578620400, 1293714717)
    End Sub

    Private Sub ShowStatusCopied(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(191309431, 1578620520, 1293714697)
    End Sub

    Private Sub ShowStatusPasted(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1454580883, 1578620444, 1293714719)
    End Sub

    Private Sub ShowStatusUndone(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(2040714293, 1578620562, 1293714929)
    End Sub

    Private Sub ShowStatusRedone(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1380142804, 1578620910, 1293714747)
    End Sub

    Private Sub ShowStatusSorted(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(302405400, 1578620800, 1293714699)
    End Sub

    ''' <summary>
    ''' Last of the status-text handlers; like the rest it replaces rather than appends, so an
    ''' earlier message is lost as soon as it runs.
    ''' </summary>
    Private Sub ShowStatusGridLoaded(sender As Object, e As EventArgs)
        tsslMensaje.Text = ResourceTextDecoder3.FetchEmbeddedText(1055308816, 1578618930, 1293714703)
    End Sub

        #End Region

        #Region "Funcion Chkbox"

    ''' <summary>
    ''' Switches the overtime inputs on or off as a group according to chkAplicarCriterios. The two
    ''' branches are not mirror images: enabling also shows chkHrExDiasInhabiles and resets
    ''' cbxTipoHE, while disabling also clears several checkboxes.
    ''' </summary>
    Private Sub ToggleHorasExtrasControls(sender As Object, e As EventArgs)
        If chkAplicarCriterios.Checked = True Then
            txtHrExSenDE.Enabled = True
            txtHrExSenHASTA.Enabled = True
            txtHrExDobDE.Enabled = True
            txtHrExDobHASTA.Enabled = True
            txtHrExTriDE.Enabled = True
            txtHrExTriHASTA.Enabled = True
            txtMaximoHorasExtrasEnUnDia.Enabled = True
            txtMaximoHorasExtrasEnUnPeriodo.Enabled = True
            cmbIncidenciaHorasExtrasExcedentes.Enabled = True
            txtMinsHE_Multiplos.Enabled = True
            chkHrExAntesHET.Enabled = True
            chkHrExDespuesHST.Enabled = True
            chkHrExComidaNoReg.Enabled = True
            chkHrExDiasInhabiles.Enabled = True
            chkCalcularHE2Desde.Enabled = True
            chkHrExDiasInhabiles.Visible = True
            chkHrExDiasDeDescanso.Enabled = True
            lblConsiderarHrsExtras.Visible = False
            ' Setting SelectedIndex to 0 needs cbxTipoHE to hold at least one item, otherwise it
            ' throws. The assignment also discards any earlier choice each time the criteria box
            ' is checked.
            cbxTipoHE.Enabled = True
            ' Changing SelectedIndex fires the combo's SelectedIndexChanged event, so any handler
            ' attached to it runs during this toggle.
            cbxTipoHE.SelectedIndex = 0
            cbxMinutosSobrantes.Enabled = True
        Else
            txtHrExSenDE.Enabled = False
            txtHrExSenHASTA.Enabled = False
            txtHrExDobDE.Enabled = False
            txtHrExDobHASTA.Enabled = False
            txtHrExTriDE.Enabled = False
            txtHrExTriHASTA.Enabled = False
            txtMaximoHorasExtrasEnUnDia.Enabled = False
            txtMaximoHorasExtrasEnUnPeriodo.Enabled = False
            cmbIncidenciaHorasExtrasExcedentes.Enabled = False
            txtMinsHE_Multiplos.Enabled = False
            chkHrExAntesHET.Enabled = False
            chkHrExDespuesHST.Enabled = False
            chkHrExComidaNoReg.Enabled = False
            chkHrExDiasInhabiles.Enabled = False
            chkCalcularHE2Desde.Enabled = False
            ' When the criteria are turned off, these checkboxes are unchecked as well as
            ' disabled, so turning the criteria back on does not restore their earlier state.
            chkHrExDiasInhabiles.Checked = False
            chkHrExDiasDeDescanso.Enabled = False
            chkHrExDiasDeDescanso.Checked = False
            cbxMinutosSobrantes.Enabled = False
            cbxMinutosSobrantes.Checked = False
            ' The label is shown only while the overtime controls are disabled and hidden again in
            ' the enabling branch.
            lblConsiderarHrsExtras.Visible = True
            cbxTipoHE.Enabled = False
        End If
    End Sub

        #End Region

        #Region "TextKeyPressConsultarEmpleado"
    ''' <summary>
    ''' Runs the ConsultaF3F4F5 lookup for "EmpleadoRegistrado" and moves the grid to the returned
    ''' id. A return of -999 skips focusing, and any other value goes to EnfocarEmpleadoEnGrid,
    ''' including 99999, which that method treats specially.
    ''' </summary>
    Private Sub SearchEmployeeAndFocus(sender As Object, e As EventArgs)
        Dim IdEmpleadoRegistrado As Integer = ConsultaF3F4F5(Me, "EmpleadoRegistrado", True, ResourceTextDecoder3.FetchEmbeddedText(1347723542, 1578619096, 1293714789))
        If IdEmpleadoRegistrado <> -999 Then
            EnfocarEmpleadoEnGrid(IdEmpleadoRegistrado)
        End If
    End Sub

        #End Region

        #Region "ConsultarEmpleadoRegistrado"

    ''' <summary>
    ''' Same lookup as the key-press handler with a different fetched text argument. The While True
    ''' block always runs exactly once because it ends with Exit While.
    ''' </summary>
    Private Sub SearchEmployeeFromMenu(sender As Object, e As EventArgs)
        While True
            Dim IdEmpleadoRegistrado As Integer = ConsultaF3F4F5(Me, "EmpleadoRegistrado", True, ResourceTextDecoder3.FetchEmbeddedText(1539046392, 1578619044, 1293714789))
            If IdEmpleadoRegistrado <> -999 Then
                'Para enfocar a un empleado distinto al que fué consultado en el grid de empleados.
                EnfocarEmpleadoEnGrid(IdEmpleadoRegistrado)
            End If
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Toolbar version of the same lookup, again inside a loop body that runs a single time.
    ''' </summary>
    Private Sub SearchEmployeeFromToolbar(sender As Object, e As EventArgs)
        While True
            Dim IdEmpleadoRegistrado As Integer = ConsultaF3F4F5(Me, "EmpleadoRegistrado", True, ResourceTextDecoder3.FetchEmbeddedText(1855193459, 1578619040, 1293714789))
            If IdEmpleadoRegistrado <> -999 Then
                'Para enfocar a un empleado distinto al que fué consultado en el grid de empleados.
                EnfocarEmpleadoEnGrid(IdEmpleadoRegistrado)
            End If
            Exit While
        End While
    End Sub
        #End Region

        #Region "ModificarEmpleadoEnGrid"
    ''' <summary>
    ''' Selects the grid row for an employee id and gives the grid focus; nothing happens when the
    ''' grid has no rows. The id 99999 is treated as a request for the row whose
    ''' ColIdEmpleadoRegistrado is largest rather than as a real id.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(pIdEmpleadoRegistrado As Integer)
        While True
            If dgvEmpleadosRegistrados.RowCount > 0 Then
                ' pEntrado records whether an exact match was found. pMayorIndiceEncontrado and
                ' pIndice track the running maximum and its row for the 99999 case.
                Dim pEntrado As Boolean = False
                Dim pMayorIndiceEncontrado As Integer = -1
                Dim pIndice As Integer = -1

                For g As Integer = 0 To dgvEmpleadosRegistrados.RowCount - 1
                    ' In the 99999 case every row is scanned. For ids 4, 9 and 7 the maximum goes
                    ' from -1 to 4 at row 0 and to 9 at row 1, then row 2 is skipped because 7 is
                    ' not above the stored value, so pIndice ends at 1.
                    If pIdEmpleadoRegistrado = 99999 Then
                        If dgvEmpleadosRegistrados("ColIdEmpleadoRegistrado", g).Value > pMayorIndiceEncontrado Then
                            ' The stored maximum is read from column index 0 while the comparison
                            ' uses the named column, so the scan depends on what column 0 holds.
                            pMayorIndiceEncontrado = dgvEmpleadosRegistrados(0, g).Value
                            pIndice = g
                        End If
                    Else
                        ' For a normal id the first matching row wins and the loop stops early.
                        ' Setting CurrentCell on ColRazonSocial both selects the row and scrolls
                        ' it into view.
                        If dgvEmpleadosRegistrados("ColIdEmpleadoRegistrado", g).Value = pIdEmpleadoRegistrado Then
                            pEntrado = True
                            dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados("ColRazonSocial", g)
                            Exit For
                        End If
                    End If
                Next

                If pIdEmpleadoRegistrado = 99999 Then
                    ' Assumes at least one row compared above -1. If pIndice stayed -1, this
                    ' indexer throws because the row index is out of range.
                    dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados("ColRazonSocial", pIndice)
                Else
                    ' An id with no visible row shows an information message and falls back to the
                    ' first row, so the grid never keeps a stale selection after a failed search.
                    If pEntrado = False Then
                        MsgBox("Ese empleado ya no se ve porque no tiene turno asignado, que no está vigente, o está dado de baja." & vbCr & "Por lo tanto, no se puede seleccionar.", vbInformation, "Información")
                        dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados("ColRazonSocial", 0)
                    End If
                End If

                ' Focus is given to the grid on every path that had rows, so keyboard navigation
                ' continues from the selected row.
                dgvEmpleadosRegistrados.Focus()
            End If
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Cell click on dgvTurnos that opens DesplegarFormularioPorIdEmpleadoRegistrado. Clicks are
    ''' ignored while the grid's AccessibleDescription is "Siguiente" or when no current cell
    ''' exists.
    ''' </summary>
    Private Sub OnTurnoCellClick(sender As Object, e As DataGridViewCellEventArgs)
        If dgvTurnos.AccessibleDescription <> "Siguiente" Then
            If dgvTurnos.CurrentCell IsNot Nothing Then
                DesplegarFormularioPorIdEmpleadoRegistrado()
            End If
        End If
    End Sub
        #End Region

End Class
End Namespace
