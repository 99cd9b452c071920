Namespace TalviVan
Partial Public Class FrmPermisos
    Inherits System.Windows.Forms.Form


#Region "CAPTURA"
    ''' <summary>
    ''' Builds one SQL batch and runs it in a single call. The batch has a fixed head that uses the
    ''' selected employee's key and dtpFecha, then one group of statements for each row of
    ''' dgvPermisosPorEmpleado. The batch is built outside the Try, so an error while building it,
    ''' such as a missing current row or a short motive value, goes to the caller and is not handled
    ''' below.
    ''' </summary>
    Private Sub SavePermissions(sender As System.Object, e As System.EventArgs) Handles tsbGrabar.Click
        ' Needs a current row in dgvEmpleados, because with none CurrentRow is Nothing and this
        ' throws. The cell value is converted to Integer on assignment, so a value that cannot
        ' convert throws.
        Dim intConsec As Integer = dgvEmpleados(ResourceStringDecoderFive.Decode(1585663466, 101284648, 939171288), dgvEmpleados.CurrentRow.Index).Value
        Dim strDesIncapacidad As String = String.Empty
        Dim strSql As String = String.Empty

        strSql = strSql & ResourceStringDecoderFive.Decode(338825004, 101284700, 939171324)
        strSql = strSql & ResourceStringDecoderFive.Decode(2120460615, 101284678, 939171302)
        strSql = strSql & ResourceStringDecoderFive.Decode(250557199, 101284734, 939171320)
        strSql = strSql & ResourceStringDecoderFive.Decode(954456083, 101284706, 939171308)
        strSql = strSql & ResourceStringDecoderFive.Decode(654578157, 101284758, 939171324)
        ' The employee key is joined into the head here and again further down, so both parts of
        ' the head refer to the same employee.
        strSql = strSql & ResourceStringDecoderFive.Decode(1712125466, 101284774, 939171264) & intConsec
        ' dtpFecha is formatted twice with decoded patterns. Changing that date after capture
        ' changes what this head writes, which is why DesbloquearLineaDeCaptura locks dtpFecha
        ' while a capture is open.
        strSql = strSql & ResourceStringDecoderFive.Decode(886438695, 101284850, 939171268) & Format(dtpFecha.Value, ResourceStringDecoderFive.Decode(1579480549, 101284834, 939171296)) & ResourceStringDecoderFive.Decode(478513219, 101283890, 939171264) & Format(dtpFecha.Value, ResourceStringDecoderFive.Decode(1814363257, 101283874, 939171296)) & ResourceStringDecoderFive.Decode(1532307648, 101283910, 939171308)
        strSql = strSql & ResourceStringDecoderFive.Decode(1128019159, 101283904, 939171318)
        strSql = strSql & ResourceStringDecoderFive.Decode(1106065364, 101283956, 939171324)
        strSql = strSql & ResourceStringDecoderFive.Decode(1761142329, 101283978, 939171290)
        strSql = strSql & ResourceStringDecoderFive.Decode(1449072414, 101283970, 939171320)
        strSql = strSql & ResourceStringDecoderFive.Decode(2083855983, 101284006, 939171308)
        strSql = strSql & ResourceStringDecoderFive.Decode(257651733, 101284058, 939171324)
        strSql = strSql & ResourceStringDecoderFive.Decode(809670738, 101284074, 939171264) & intConsec
        strSql = strSql & ResourceStringDecoderFive.Decode(1554712573, 101284134, 939171252) & Format(dtpFecha.Value, ResourceStringDecoderFive.Decode(168420378, 101284182, 939171296)) & ResourceStringDecoderFive.Decode(1405706291, 101284168, 939171326) & Format(dtpFecha.Value, ResourceStringDecoderFive.Decode(1339492857, 101284216, 939171296)) & ResourceStringDecoderFive.Decode(885856746, 101284252, 939171308)
        strSql = strSql & ResourceStringDecoderFive.Decode(576113588, 101284264, 939171268)
        strSql = strSql & ResourceStringDecoderFive.Decode(2035498242, 101285438, 939171226)
        strSql = strSql & ResourceStringDecoderFive.Decode(127812415, 101285432, 939171318)

        ' Adds one group of statements for each grid row. With an empty grid the batch holds only
        ' the head.
        For Each fila As Object In dgvPermisosPorEmpleado.Rows
            ' Only the first three characters of this cell choose the description. A value shorter
            ' than three characters makes Substring throw, and a Nothing value throws on ToString.
            ' Any prefix not listed falls to Case Else.
            Select Case dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(1679197296, 101285420, 939171324), fila.Index).Value.ToString.Substring(0, 3)
                Case ResourceStringDecoderFive.Decode(1930518157, 101285468, 939171318)
                    strDesIncapacidad = ResourceStringDecoderFive.Decode(741207058, 101285532, 939171294)
                Case ResourceStringDecoderFive.Decode(130832230, 101285462, 939171318)
                    strDesIncapacidad = ResourceStringDecoderFive.Decode(1876748490, 101285544, 939171268)
                Case ResourceStringDecoderFive.Decode(1529863186, 101285456, 939171318)
                    strDesIncapacidad = ResourceStringDecoderFive.Decode(1890283802, 101285620, 939171268)
                Case ResourceStringDecoderFive.Decode(507374870, 101285450, 939171318)
                    strDesIncapacidad = ResourceStringDecoderFive.Decode(1161474945, 101285638, 939171294)
                Case Else
                    strDesIncapacidad = ResourceStringDecoderFive.Decode(1903672436, 101285666, 939171284)
            End Select

            strSql = strSql & ResourceStringDecoderFive.Decode(1414936657, 101284948, 939171070)
            ' The same three-character prefix is written again, so the description chosen above
            ' and the code stored here always come from one value.
            strSql = strSql & ResourceStringDecoderFive.Decode(27000184, 101284932, 939171296) & intConsec & ResourceStringDecoderFive.Decode(1540314162, 101284990, 939171318) & dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(57904797, 101284978, 939171324), fila.Index).Value.ToString.Substring(0, 3) & ResourceStringDecoderFive.Decode(1296486465, 101284960, 939171320) & Format(dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(629872655, 101285002, 939171302), fila.Index).Value, ResourceStringDecoderFive.Decode(172331370, 101285078, 939171290))
            ' Convert.ToString turns DBNull or Nothing into an empty string. Single quotes are
            ' doubled so the text stays inside its SQL string literal, so O'Brien is written as
            ' O''Brien. The current user's id is appended as the one recording the row.
            strSql += ResourceStringDecoderFive.Decode(1031997794, 101285070, 939171320) & Format(dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(1880263369, 101285116, 939171298), fila.Index).Value, ResourceStringDecoderFive.Decode(943766950, 101285128, 939171290)) & ResourceStringDecoderFive.Decode(205966728, 101285120, 939171320) & Convert.ToString(dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(1920901845, 101285158, 939171306), fila.Index).Value).Replace("'", "''") & ResourceStringDecoderFive.Decode(1986837746, 101285206, 939171318) & gl_Ad.idUsuario
            strSql = strSql & ResourceStringDecoderFive.Decode(112137236, 101285234, 939171284)
            ' strDesIncapacidad carries the description chosen for this same row in the Select
            ' Case above.
            strSql = strSql & ResourceStringDecoderFive.Decode(1286495975, 101285328, 939171218) & dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(2070756008, 101285316, 939171324), fila.Index).Value.ToString.Substring(0, 3) & ResourceStringDecoderFive.Decode(1426665989, 101282314, 939171264) & strDesIncapacidad & ResourceStringDecoderFive.Decode(1626287238, 101282368, 939171258) & Format(dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(2047569132, 101282410, 939171302), fila.Index).Value, ResourceStringDecoderFive.Decode(729590075, 101282486, 939171290))
            strSql = strSql & ResourceStringDecoderFive.Decode(572242532, 101282472, 939171326) & Format(dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(1241462313, 101282518, 939171298), fila.Index).Value, ResourceStringDecoderFive.Decode(364046305, 101282530, 939171290)) & ResourceStringDecoderFive.Decode(1201741463, 101282600, 939171274) & intConsec
            strSql = strSql & ResourceStringDecoderFive.Decode(551178914, 101282702, 939171242)
        Next

        Try
            ' The whole batch runs in one call. Only a positive affected-row count reloads the
            ' data through RefrescaDataSet and shows the confirmation, while a count of 0 skips
            ' both.
            If Ejecutar_Afectacion(strSql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "FrmPermisos/tsbGrabar_Click()", True) > 0 Then
                RefrescaDataSet()
                MsgBox(ResourceStringDecoderFive.Decode(2085026422, 101282756, 939171254), MsgBoxStyle.Information, ResourceStringDecoderFive.Decode(1406230654, 101282804, 939171296))
            End If

            ' This runs whether or not any rows were affected. "ModoClick" reads
            ' dgvEmpleados.CurrentRow, so that grid must still have a current row after the
            ' refresh.
            HabilitarMenuPermisos("ModoClick")
        Catch ex As Exception
            ' Handles errors from the execution, the refresh or the menu change.
            LanzarFormaDeExcepciones(ex, ResourceStringDecoderFive.Decode(33734524, 101282792, 939171312))
        End Try
    End Sub

    ''' <summary>
    ''' Runs whenever dtpFecha changes. Both capture dates go back to the last cut-off, and
    ''' SelectedIndex 0 requires cmbEvento to hold at least one item.
    ''' </summary>
    Private Sub ResetCaptureFields()
        cmbEvento.SelectedIndex = 0
        dtpInicia.Value = _fechaUltimoCorte
        dtpTermina.Value = _fechaUltimoCorte
        txtObservaciones.Text = String.Empty
        txtObservacionLarga.Text = String.Empty
        lblOtorgante.Text = String.Empty
        ' AccessibleDescription serves as a state flag. While it is not "Listo", the permit rows
        ' are reloaded from the server.
        If dgvPermisosPorEmpleado.AccessibleDescription <> "Listo" Then
            PoblarTablaDelServidor()
        End If
    End Sub

    ''' <summary>
    ''' dtpFecha is always enabled opposite to the capture controls. Because of that, the date,
    ''' whose change triggers ResetCaptureFields, cannot be edited while a line is open for capture.
    ''' </summary>
    Public Sub DesbloquearLineaDeCaptura(ByVal pAccion As Boolean)
        cmbEvento.Enabled = pAccion
        dtpFecha.Enabled = Not pAccion
        dtpInicia.Enabled = pAccion
        dtpTermina.Enabled = pAccion
        txtObservaciones.Enabled = pAccion
        If pAccion = True Then
            ' The long observation is cleared only when the line is unlocked. Locking the line
            ' keeps whatever it holds.
            txtObservacionLarga.Text = String.Empty
        End If
        cmbAplicar.Enabled = pAccion
    End Sub

    ''' <summary>
    ''' Sets the toolbar, the search buttons and the capture line from a mode string. A string that
    ''' matches no Case changes nothing.
    ''' </summary>
    Public Sub HabilitarMenuPermisos(pAccion As String)
        Select Case pAccion
            Case "Inicio"
                ' Modificar is enabled only when at least one employee is listed.
                If dgvEmpleados.RowCount > 0 Then
                    tsbModificar.Enabled = True
                Else
                    tsbModificar.Enabled = False
                End If
                LblBack.Visible = False
                LblBack.Text = String.Empty
                tsbGrabar.Enabled = False
                tsbCancelar.Enabled = False
                DesbloquearLineaDeCaptura(False)

                btnBusquedaCodigoF3.Visible = True
                btnBusquedaNombreF4.Visible = True
                btnBusquedaPinF5.Visible = True

                dgvEmpleados.Focus()

            ' Hides the employee list and the searches and opens the capture line for the selected
            ' employee.
            Case "ModoClick"
                dgvEmpleados.Visible = False
                btnBusquedaCodigoF3.Visible = False
                btnBusquedaNombreF4.Visible = False
                btnBusquedaPinF5.Visible = False

                LblBack.Visible = True
                ' Reads dgvEmpleados.CurrentRow, so the mode needs a selected employee or this
                ' throws.
                LblBack.Text = "Captura por Empleado: " & dgvEmpleados(ResourceStringDecoderFive.Decode(1196650133, 101284392, 939171296), dgvEmpleados.CurrentRow.Index).Value
                tsbModificar.Enabled = False
                tsbGrabar.Enabled = True
                tsbCancelar.Enabled = True
                DesbloquearLineaDeCaptura(True)

                cmbEvento.Focus()
                cmbEvento.Select()

            Case "ModoNormal"
                dgvEmpleados.Visible = True
                btnBusquedaCodigoF3.Visible = True
                btnBusquedaNombreF4.Visible = True
                btnBusquedaPinF5.Visible = True
                LblBack.Visible = False
                LblBack.Text = String.Empty
                ' "ModoNormal" shows the list again and then applies everything in "Inicio".
                HabilitarMenuPermisos("Inicio")
            Case "BusquedaEmpleado"
                dgvEmpleados.Visible = True
                btnBusquedaCodigoF3.Visible = True
                btnBusquedaNombreF4.Visible = True
                btnBusquedaPinF5.Visible = True
                LblBack.Visible = False
                LblBack.Text = String.Empty
                ' "BusquedaEmpleado" chains to "ModoNormal" and from there to "Inicio", so all
                ' three end in the "Inicio" state.
                HabilitarMenuPermisos("ModoNormal")
            ' Removes the current permit row and rebinds the grid from the rebuilt temporary
            ' table. AccessibleDescription holds one value during the rebuild and another
            ' afterwards. ResetCaptureFields reads this property to decide whether to reload rows
            ' from the server.
            Case ResourceStringDecoderFive.Decode(548600222, 101284494, 939171298)
                dgvPermisosPorEmpleado.AccessibleDescription = ResourceStringDecoderFive.Decode(1226945928, 101284536, 939171302)
                ' Rows.Remove needs a current row, and with none it throws.
                dgvPermisosPorEmpleado.Rows.Remove(dgvPermisosPorEmpleado.CurrentRow)
                PoblarTablaTemporalCapturada()
                RelacionarTablaConDGV()
                ' Moves the current cell to the first row only when rows remain after the removal.
                If dgvPermisosPorEmpleado.RowCount > 0 Then
                    dgvPermisosPorEmpleado.CurrentCell = dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(2117461891, 101284514, 939171302), 0)
                End If
                dgvPermisosPorEmpleado.AccessibleDescription = ResourceStringDecoderFive.Decode(1405822009, 101284514, 939171312)
                HabilitarMenuPermisos(ResourceStringDecoderFive.Decode(1607899741, 101284564, 939171326))
                ' The row count shown in the status bar is refreshed after each removal.
                tsslNumRegsEmpleadosConPermiso.Text = Format(dgvPermisosPorEmpleado.RowCount, ResourceStringDecoderFive.Decode(226377081, 101284560, 939171316))
            ' Same removal without touching AccessibleDescription. When the grid empties it is
            ' disabled, so focus cannot land on a grid with nothing to pick.
            Case ResourceStringDecoderFive.Decode(1279874242, 101284544, 939171296)
                dgvPermisosPorEmpleado.Rows.Remove(dgvPermisosPorEmpleado.CurrentRow)
                PoblarTablaTemporalCapturada()
                RelacionarTablaConDGV()
                If dgvPermisosPorEmpleado.RowCount > 0 Then
                    dgvPermisosPorEmpleado.CurrentCell = dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(1595909219, 101284586, 939171302), 0)
                Else
                    dgvPermisosPorEmpleado.Enabled = False
                End If
                cmbEvento.Focus()
                tsslNumRegsEmpleadosConPermiso.Text = Format(dgvPermisosPorEmpleado.RowCount, ResourceStringDecoderFive.Decode(398035560, 101284582, 939171316))
        End Select
    End Sub

#End Region

    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        HabilitarMenuPermisos("ModoClick")
    End Sub

    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        HabilitarMenuPermisos("ModoNormal")
    End Sub


    ''' <summary>
    ''' Keys in the permit grid while capturing. Ctrl+Up returns to the event box. Enter closes the
    ''' capture and returns to the employee search. Delete returns to normal mode.
    ''' </summary>
    Private Sub HandleEditKeyDown(sender As Object, e As KeyEventArgs) Handles dgvPermisosPorEmpleado.KeyDown

        If e.Control And e.KeyCode = Keys.Up Then
            e.Handled = True
            cmbEvento.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' dgvEmpleados is hidden only in capture mode, so Enter and Delete act only while a
            ' capture is open.
            If dgvEmpleados.Visible = False Then
                ' A user without the earlier-permit level cannot close the capture on a row dated
                ' before the last cut-off. For example, with the cut-off on the 15th, a row dated
                ' the 10th shows the message and the capture stays open.
                If blnPermisosAnteriores = False Then
                    ' CDate throws on a DBNull cell.
                    If CDate(dgvPermisosPorEmpleado(ResourceStringDecoderFive.Decode(595062082, 101270662, 939171302), dgvPermisosPorEmpleado.CurrentRow.Index).Value) < _fechaUltimoCorte Then
                        MsgBox(ResourceStringDecoderFive.Decode(926563960, 101270938, 939171100), MsgBoxStyle.Exclamation, ResourceStringDecoderFive.Decode(2056774390, 101270922, 939171296))
                        Exit Sub
                    End If
                End If
                HabilitarMenuPermisos("BusquedaEmpleado")
            End If


        End If

        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            If dgvEmpleados.Visible = False Then
                ' Only the screen mode changes here. Rows already in dgvPermisosPorEmpleado are
                ' left in place.
                HabilitarMenuPermisos("ModoNormal")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ctrl+Down moves from any capture field to the permit grid, and Ctrl+Up in that grid comes
    ''' back.
    ''' </summary>
    Private Sub HandleCtrlDownKey(sender As Object, e As KeyEventArgs) Handles dtpTermina.KeyDown, cmbEvento.KeyDown, txtObservaciones.KeyDown, dtpInicia.KeyDown
        If e.Control And e.KeyCode = Keys.Down Then
            e.Handled = True
            dgvPermisosPorEmpleado.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on cmbAplicar commits the line, but only if CapturaValida accepts it. An invalid line
    ''' leaves the key unhandled and the fields as they are.
    ''' </summary>
    Private Sub HandleCaptureEnterKey(sender As Object, e As KeyEventArgs) Handles cmbAplicar.KeyDown
        If e.KeyCode = Keys.Enter Then
            If CapturaValida() Then
                IntegrarFilaEnTablaTemporal()
                dgvPermisosPorEmpleado.Enabled = True
                LimpiarCaptura()
                ' The count is padded to four digits, so 7 rows show as 0007.
                tsslNumRegsEmpleadosConPermiso.Text = Format(dgvPermisosPorEmpleado.RowCount, "0000")

                e.Handled = True
                cmbEvento.Focus()
            End If
        End If

    End Sub


End Class
End Namespace
