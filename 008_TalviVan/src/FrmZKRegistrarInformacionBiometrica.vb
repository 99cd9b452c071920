' Lets an operator enroll fingerprints on a ZK terminal for employees picked on another form, one
' finger at a time. IniciarParametros must run first: it copies the selected employee rows into a
' local grid and keeps the terminal grid and the shared biometric DataView. Picking an employee
' ticks the fingers that already have a stored template. The capture lists let the operator pick a
' finger, and ContarSeleccionChecks turns that choice into bEnrolling flags and iFingerprintPos.
' Enrolling starts capture on _device, EnrollingFt tracks the three capture results in
' iFingervein, and CancelaProceso resets that state.
Namespace TalviVan
Public Class FrmZKRegistrarInformacionBiometrica

    ''' <summary>
    ''' Local copy of the caller's employee table, cleared and refilled with only the rows selected
    ''' in the caller's grid.
    ''' </summary>
    Private dtEmpleados As DataTable
    Private dgvTerminal As DataGridView
    ''' <summary>
    ''' View shared with the caller; its RowFilter is rewritten on every selection change, so the
    ''' caller sees the same filter.
    ''' </summary>
    Private dvRegistrosBiometricos As DataView
    Private objConfigGrid As Object
    Public _device As New zkemkeeper.CZKEM
    ''' <summary>
    ''' Number of capture results received for the current finger, from 0 to 3; it picks which of
    ''' the three picture boxes shows the result.
    ''' </summary>
    Private iFingervein As Integer
    Private TFTSupportsFingerprint As Boolean
    ''' <summary>
    ''' Per-finger enroll flags, indexed by finger position: left-hand items from 0, right-hand
    ''' items offset by 5.
    ''' </summary>
    Private bEnrolling() As Boolean
    ''' <summary>
    ''' Finger position to enroll; -1 means none chosen yet, and only then does
    ''' ContarSeleccionChecks fill it.
    ''' </summary>
    Private iFingerprintPos As Integer

    ''' <summary>
    ''' ObtenerEmpleados must run before Clear, because it creates dtEmpleados with the caller's
    ''' columns. Clear then keeps only the schema, and ImportRow copies in each selected row with
    ''' its values.
    ''' </summary>
    Public Sub IniciarParametros(ByVal pDgvEmpleados As DataGridView, ByVal pDgvTerminal As DataGridView, ByVal pDvRegistrosBiometricos As DataView)
        Me.tslTerminal.Text = pDgvTerminal.CurrentRow.Cells("sDescripcionEquipo").Value
        Me.dgvTerminal = pDgvTerminal
        Me.dvRegistrosBiometricos = pDvRegistrosBiometricos
        Call ObtenerEmpleados(pDgvEmpleados)
        Me.dtEmpleados.Clear()
        For Each objFila As DataGridViewRow In pDgvEmpleados.SelectedRows
            Dim objFilaTabla As DataRow
            objFilaTabla = TryCast(objFila.DataBoundItem, DataRowView).Row
            Me.dtEmpleados.ImportRow(objFilaTabla)
        Next
        Dim dsEmpleados As New DataSet
        dsEmpleados.Tables.Add(Me.dtEmpleados)
        dgvEmpleados.DataSource = dsEmpleados.Tables(0)
        Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, "Informacion Dactilar")
    End Sub

    Private Sub ObtenerEmpleados(ByVal pDgvEmpleados As DataGridView)
        ' The caller's grid must be bound to a DataView, or this cast fails. ToTable gives a
        ' separate table, so later edits leave the caller's data alone.
        Dim dvEmpleados As DataView = CType(pDgvEmpleados.DataSource, DataView)
        Me.dtEmpleados = dvEmpleados.ToTable
    End Sub

    Private Sub FrmZKRegistrarInformacionBiometrica_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Me._device.Disconnect()
    End Sub

    Private Sub dgvEmpleados_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEmpleados.Sorted
        Call ColorearGRILLA(Me.dgvEmpleados, Color.White, Color.Lavender)
    End Sub

    Private Sub ConteoEmpleados() Handles dgvEmpleados.RowsAdded, dgvEmpleados.RowsRemoved
        ' Refreshes the count shown in the status bar each time rows are added to or removed from
        ' the local grid.
        Me.tslEmpleadosConteo.Text = Me.dgvEmpleados.Rows.Count
    End Sub

    Private Sub tsbIniciar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbIniciar.Click
        If Me.ValidaSeleccion Then
            Call IniciarProceso()
        Else
            MsgBox("Seleccione que items desea registrar", vbInformation, Mensaje)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Calling ContarSeleccionChecks also fills bEnrolling and may set iFingerprintPos, so this
    ''' check changes state as well as testing it.
    ''' </summary>
    Function ValidaSeleccion() As Boolean
        ValidaSeleccion = False
        Dim iDedos As Integer = Me.ContarSeleccionChecks
        If iDedos > 0 Then ValidaSeleccion = True
    End Function

    Private Sub tsbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        Call CancelaProceso()
    End Sub

    Private Sub dgvEmpleados_SelectionChanged() Handles dgvEmpleados.SelectionChanged
        ' Acts only when the grid's AccessibleDescription holds this text, the same text passed to
        ' ConfiguraDgv.
        If dgvEmpleados.AccessibleDescription = "Informacion Dactilar" Then
            ' Filters the shared view to the current employee. Only the first matching row is
            ' read, and a non-empty template column ticks its finger, from index 0 for the little
            ' finger to 4 for the thumb.
            Me.dvRegistrosBiometricos.RowFilter = "iIDEmpleado=" & Me.dgvEmpleados.CurrentRow.Cells("iIDEmpleado").Value
            If Me.dvRegistrosBiometricos.Count > 0 Then
                Dim drw As DataRowView = Me.dvRegistrosBiometricos.Item(0)
                If drw("sHuellaDactilarMeniqueIzq").ToString().Length > 0 Then
                    Me.chkManoIzq.SetItemChecked(0, True)
                Else
                    Me.chkManoIzq.SetItemChecked(0, False)
                End If
                If drw("sHuellaDactilarAnularIzq").ToString().Length > 0 Then
                    Me.chkManoIzq.SetItemChecked(1, True)
                Else
                    Me.chkManoIzq.SetItemChecked(1, False)
                End If
                If drw("sHuellaDactilarMedioIzq").ToString().Length > 0 Then
                    Me.chkManoIzq.SetItemChecked(2, True)
                Else
                    Me.chkManoIzq.SetItemChecked(2, False)
                End If
                If drw("sHuellaDactilarIndiceIzq").ToString().Length > 0 Then
                    Me.chkManoIzq.SetItemChecked(3, True)
                Else
                    Me.chkManoIzq.SetItemChecked(3, False)
                End If
                If drw("sHuellaDactilarPulgarIzq").ToString().Length > 0 Then
                    Me.chkManoIzq.SetItemChecked(4, True)
                Else
                    Me.chkManoIzq.SetItemChecked(4, False)
                End If
                If drw("sHuellaDactilarMeniqueDer").ToString().Length > 0 Then
                    Me.chkManoDer.SetItemChecked(0, True)
                Else
                    Me.chkManoDer.SetItemChecked(0, False)
                End If
                If drw("sHuellaDactilarAnularDer").ToString().Length > 0 Then
                    Me.chkManoDer.SetItemChecked(1, True)
                Else
                    Me.chkManoDer.SetItemChecked(1, False)
                End If
                If drw("sHuellaDactilarMedioDer").ToString().Length > 0 Then
                    Me.chkManoDer.SetItemChecked(2, True)
                Else
                    Me.chkManoDer.SetItemChecked(2, False)
                End If
                If drw("sHuellaDactilarIndiceDer").ToString().Length > 0 Then
                    Me.chkManoDer.SetItemChecked(3, True)
                Else
                    Me.chkManoDer.SetItemChecked(3, False)
                End If
                If drw("sHuellaDactilarPulgarDer").ToString().Length > 0 Then
                    Me.chkManoDer.SetItemChecked(4, True)
                Else
                    Me.chkManoDer.SetItemChecked(4, False)
                End If
            Else
                ' With no stored record, every finger is unticked on both hands. The loop length
                ' comes from the left list, so both lists are assumed to have the same number of
                ' items.
                For i_counter As Integer = 0 To chkManoIzq.Items.Count - 1
                    Me.chkManoIzq.SetItemChecked(i_counter, False)
                    Me.chkManoDer.SetItemChecked(i_counter, False)
                Next
            End If
        End If
    End Sub

    Private Sub chkManoIzqCaptuar_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkManoIzqCaptuar.SelectedValueChanged
        ' SelectedIndex is -1 while ClearSelected runs from the other list's handler, so this exit
        ' stops the two handlers from clearing each other in a loop.
        If Me.chkManoIzqCaptuar.SelectedIndex = -1 Then Exit Sub
        For i_ei As Integer = 0 To chkManoIzqCaptuar.Items.Count - 1
            ' GetItemText given the integer returns its digits, so this compares each index with
            ' the selected index. Only the selected finger stays ticked, and the right list is
            ' cleared, so one finger is chosen across both hands.
            If CDbl(chkManoIzqCaptuar.GetItemText(i_ei)) <> chkManoIzqCaptuar.SelectedIndex Then
                Me.chkManoIzqCaptuar.SetItemChecked(i_ei, False)
            Else
                Me.chkManoIzqCaptuar.SetItemChecked(i_ei, True)
            End If
        Next
        For i_ed As Integer = 0 To chkManoDerCaptuar.Items.Count - 1
            Me.chkManoDerCaptuar.SetItemChecked(i_ed, False)
        Next
        Me.chkManoDerCaptuar.ClearSelected()
    End Sub

    Private Sub chkManoDerCaptuar_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkManoDerCaptuar.SelectedValueChanged
        If Me.chkManoDerCaptuar.SelectedIndex = -1 Then Exit Sub
        For i_ed As Integer = 0 To Me.chkManoDerCaptuar.Items.Count - 1
            ' Mirrors the left-hand handler: keeps only the selected right-hand finger ticked and
            ' clears the left list.
            If CDbl(Me.chkManoDerCaptuar.GetItemText(i_ed)) <> Me.chkManoDerCaptuar.SelectedIndex Then
                Me.chkManoDerCaptuar.SetItemChecked(i_ed, False)
            Else
                Me.chkManoDerCaptuar.SetItemChecked(i_ed, True)
            End If
        Next
        For i_ei As Integer = 0 To Me.chkManoIzqCaptuar.Items.Count - 1
            Me.chkManoIzqCaptuar.SetItemChecked(i_ei, False)
        Next
        Me.chkManoIzqCaptuar.ClearSelected()
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim rTempoAyuda As New RutasTempoAyuda()
        rTempoAyuda.ruta_tempoayuda(System.Windows.Forms.Application.StartupPath, TempoAyudaAyudasTempoWebMelvorix)
    End Sub

    Private Sub IniciarProceso()
        Me.pbCaptura1.Image = My.Resources.Resources.Captura1
        Me.pbCaptura2.Image = My.Resources.Resources.Captura2
        Me.pbCaptura3.Image = My.Resources.Resources.Captura3
        Me.tsbIniciar.Enabled = False
        Me.tsbCancelar.Enabled = True
        ' CancelOperation stops any capture still running on the terminal before a new enrollment
        ' starts.
        If Me.ContarSeleccionChecks() > 0 Then
            Me._device.CancelOperation()
            Call Enrolling()
        End If
    End Sub

    Private Sub CancelaProceso()
        Me._device.CancelOperation()

        Me.tsbIniciar.Enabled = True
        Me.tsbCancelar.Enabled = False
        ' Resetting the counter to 0 and the position to -1 lets the next ContarSeleccionChecks
        ' take the first ticked finger again.
        Me.iFingervein = 0
        Me.iFingerprintPos = -1
        Me.pbCaptura1.Image = My.Resources.Resources.Captura1
        Me.pbCaptura2.Image = My.Resources.Resources.Captura2
        Me.pbCaptura3.Image = My.Resources.Resources.Captura3
    End Sub

    Private Sub Enrolling()
        Dim iLastError As Integer
        ' Starts capture only if the chosen position is flagged. StartEnrollEx gets the current
        ' employee's id, the finger position and a flag of 1. On failure the terminal's last error
        ' code is shown and the process is reset.
        If Me.bEnrolling(Me.iFingerprintPos) Then
            If Me._device.StartEnrollEx(Me.dgvEmpleados.CurrentRow.Cells("iIDEmpleado").Value, Me.iFingerprintPos, 1) Then
                Me._device.StartIdentify()
                Exit Sub
            End If
            Me._device.GetLastError(iLastError)
            MsgBox("Operation failed,ErrorCode=" & CStr(iLastError), MsgBoxStyle.Exclamation, "TalviVan")
            Me.CancelaProceso()
        End If
    End Sub

    Private Function ContarSeleccionChecks() As Integer
        Dim iDedos As Integer = 0
        For i_ei As Integer = 0 To Me.chkManoIzqCaptuar.Items.Count - 1
            If Me.chkManoIzqCaptuar.GetItemChecked(i_ei) Then
                Me.bEnrolling(i_ei) = True
                iDedos += 1
                If Me.iFingerprintPos = -1 Then
                    Me.iFingerprintPos = i_ei
                End If
            Else
                Me.bEnrolling(i_ei) = False
            End If
        Next
        ' Right-hand positions are offset by 5, so right item 1 becomes position 6. Example:
        ' ticking left item 3 and right item 1 sets bEnrolling(3) and bEnrolling(6), returns 2,
        ' and sets iFingerprintPos to 3 if it was -1.
        For i_ed As Integer = 5 To Me.chkManoDerCaptuar.Items.Count - 1 + 5
            If Me.chkManoDerCaptuar.GetItemChecked(i_ed - 5) Then
                Me.bEnrolling(i_ed) = True
                iDedos += 1
                If Me.iFingerprintPos = -1 Then
                    Me.iFingerprintPos = i_ed
                End If
            Else
                Me.bEnrolling(i_ed) = False
            End If
        Next
        Return iDedos
    End Function

    ''' <summary>
    ''' Takes one capture score. A score above 30 marks the current capture as good, and after the
    ''' third good capture enrollment is restarted for the same finger before the state is reset.
    ''' </summary>
    Private Sub EnrollingFt(ByVal iScore As Integer)
        Me.iFingervein += 1
        ' Example: scores 80, 0, 75, 90 set the counter to 1 with box 1 OK, then 2 with box 2
        ' cancelled and back to 1, then 2 with box 2 OK, then 3 with box 3 OK.
        If (iScore = 100 Or iScore > 30) Then
            If Me.iFingervein = 1 Then
                Me.pbCaptura1.Image = My.Resources.Resources.button_ok
                Exit Sub
            ElseIf Me.iFingervein = 2 Then
                Me.pbCaptura2.Image = My.Resources.Resources.button_ok
                Exit Sub
            ElseIf Me.iFingervein = 3 Then
                Me.pbCaptura3.Image = My.Resources.Resources.button_ok
                ' Waits 2.5 seconds on the UI thread, which blocks the form, before the next
                ' StartEnrollEx.
                Threading.Thread.Sleep(2500)
                If Me._device.StartEnrollEx(Me.dgvEmpleados.CurrentRow.Cells("iIDEmpleado").Value, iFingerprintPos, 1) Then
                    Me._device.StartIdentify()
                    Me.CancelaProceso()
                    MsgBox("Empleado registrado exitosmente", MsgBoxStyle.Exclamation, "TalviVan")
                    Me.iFingerprintPos = -1
                    Exit Sub
                Else
                    Me.CancelaProceso()
                    MsgBox("Operacion terminada", MsgBoxStyle.Information, "TalviVan")
                    Me.iFingervein = 0
                    Me.iFingerprintPos = -1
                    Exit Sub
                End If
            End If
        ElseIf iScore = 0 Then
            ' A failed first or second capture is shown and the counter is stepped back, so the
            ' next score retries the same box. A failed third capture resets the counter and ends
            ' the attempt.
            If Me.iFingervein = 1 Then
                Me.pbCaptura1.Image = My.Resources.Resources.button_cancel
            ElseIf Me.iFingervein = 2 Then
                Me.pbCaptura2.Image = My.Resources.Resources.button_cancel
            ElseIf Me.iFingervein = 3 Then
                Me.pbCaptura3.Image = My.Resources.Resources.button_cancel
                Me.iFingervein = 0
                MsgBox("Operacion no terminada correctementetementet", MsgBoxStyle.Exclamation, "TalviVan")
                Exit Sub
            End If
            Me.iFingervein -= 1
        End If
    End Sub
End Class
End Namespace
