' Form logic for swapping employee work schedules on a chosen date. ValidateSwap checks a proposed
' swap against the selected swap type, the Turnos table and the swaps already listed in
' dgvPermutas, and returns True only when every check passes. The remaining handlers switch the
' form between viewing and editing, and remove or recolor rows in the swap grid. Removing a row
' changes _permutasTable first and then refreshes the grid from it.
Namespace TalviVan
Partial Public Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

#Region "Variables disponibles: Toda la clase"

    '--- Variables para detectar cambios ---
    '--------------------------------------

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Returns False as soon as a check fails, after showing a message. Exit Function leaves the
    ''' Boolean at its default of False.
    ''' </summary>
    Private Function ValidateSwap() As Boolean

        Dim lContinuar As Boolean = False
        ' Each time becomes a number made from the hour followed by the two-digit minute. For
        ' example, 7:05 gives "705", which is stored as 705.0. This lets the times be compared as
        ' plain numbers.
        Dim lHoraDeEntrada1, lHoraDeSalida1, lHoraDeSalida2, lHoraDeEntrada2 As Double
        lHoraDeEntrada1 = CStr(_exitTime.Hour) & Format(_exitTime.Minute, "00")
        lHoraDeSalida1 = CStr(_breakTime.Hour) & Format(_breakTime.Minute, "00")
        lHoraDeEntrada2 = CStr(_entryTime.Hour) & Format(_entryTime.Minute, "00")
        lHoraDeSalida2 = CStr(_endDate.Hour) & Format(_endDate.Minute, "00")
        Dim lEnc As Integer = 0

        ' The Turnos lookup runs only for swap types other than "with another employee" and
        ' "extension". The selected key has its quotes doubled before it is put into the query.
        If rbConOtroEmpleado.Checked = False And rbExtension.Checked = False Then
            If Obtener_dsDeSQL("SELECT cveTurno,horaDeEntrada,horaDeSalida FROM Turnos WHere cveTurno ='" & cbHorarios.SelectedValue.ToString.Replace("'", "''") & "' ", "", "", "", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows.Count = 0 Then
                MsgBox("Imposible realizar la permuta debe existir el horario " & cbHorarios.Text & " para asignarlo", vbCritical, "Atención")
                Return lContinuar
            End If
        End If

        For Each lFila As DataGridViewRow In dgvEmpleado1.Rows
            ' For a simple swap, matching start and end pairs mean the schedule has no break to
            ' swap, so the swap is refused. The test does not depend on lFila, so it can fire on
            ' the first row.
            If lHoraDeEntrada2 = lHoraDeEntrada1 And lHoraDeSalida2 = lHoraDeSalida1 And rbSimple.Checked Then
                MsgBox("No es posible realizar la permuta ya que el horario " & dgvEmpleado1.Item("colNombre", dgvEmpleado1.CurrentRow.Index).Value & " no cuenta con descansos establecidos", vbCritical, "Aviso")
                lHoraDeEntrada1 = 0
                lHoraDeSalida2 = 0
                Exit Function
            End If
        Next

        ' A second employee who is the same as the first is rejected only when the swap type
        ' involves two people. This branch still falls through to return False.
        If dgvEmpleado1.Item("colNumeroEmpleado", dgvEmpleado1.CurrentRow.Index).Value = dgvEmpleado2.Item("colNumeroEmpleado2", dgvEmpleado2.CurrentRow.Index).Value And (rbConOtroEmpleado.Checked Or rbExtension.Checked) Then
            MsgBox("El empleado que se selecciono como segunda opción es el mismo que el principal", MsgBoxStyle.Information, "Atención")
        ElseIf txtHorarioEmpleado1.Text = cbHorarios.Text And rbSimple.Checked And _entryTime = _exitTime And _endDate = _breakTime Then
            MsgBox("No se actualizo el registro ya que el horario elegido en el empleado 1 no se modifico" & vbCrLf & "Intente cancelar la permuta y vuelva a indicar las permuta", MsgBoxStyle.Information, "Aviso")
        Else
            '-- Validar que el empleado no tenga los 2 turnos el de hoy y la noche 
            '-- haciendolo apoyo de la extension 
            For Each lFila As DataGridViewRow In dgvPermutas.Rows
                ' When swapping with another employee, either person already present in a listed
                ' swap, as the main employee or as a replacement, blocks the new one. The flagged
                ' cells on that grid row are reset to 0 before leaving.
                If (dgvEmpleado1.Item("colEmpleado1", dgvEmpleado1.CurrentRow.Index).Value = lFila.Cells("NumeroEmpleado1").Value And rbConOtroEmpleado.Checked = True) Or (dgvEmpleado1.Item("colEmpleado1", dgvEmpleado1.CurrentRow.Index).Value = lFila.Cells("NumeroEmpleado1REMP").Value And rbConOtroEmpleado.Checked = True) Then
                    MsgBox("El empleado " & dgvEmpleado1.Item("colNombre", dgvEmpleado1.CurrentRow.Index).Value & " ya cuenta con una permuta programada con otra persona en la fecha " & Format(dtpFechaPermuta.Value, "dd/MM/yyyy") & "", MsgBoxStyle.Information, "Atención")
                    lFila.Cells("jbc").Value = 0
                    lFila.Cells("jvx").Value = 0
                    Exit Function
                ElseIf (dgvEmpleado2.Item("colNumeroEmpleado2", dgvEmpleado2.CurrentRow.Index).Value = lFila.Cells("NumeroEmpleado2").Value And rbConOtroEmpleado.Checked = True) Or (dgvEmpleado2.Item("colNumeroEmpleado2", dgvEmpleado2.CurrentRow.Index).Value = lFila.Cells("NumeroEmpleado2REMP").Value And rbConOtroEmpleado.Checked = True) Then
                    MsgBox("El empleado " & dgvEmpleado2.Item("colNombre2", dgvEmpleado2.CurrentRow.Index).Value & " ya cuenta con una permuta programada con otra persona en la fecha " & Format(dtpFechaPermuta.Value, "dd/MM/yyyy") & "", MsgBoxStyle.Information, "Atención")
                    lFila.Cells("jbc1").Value = 0
                    lFila.Cells("jvx1").Value = 0
                    Exit Function
                End If
            Next

            ' Checked for every swap type: any listed swap that has employee 1 as its main
            ' employee blocks the new one.
            For Each lFila As DataGridViewRow In dgvPermutas.Rows
                If dgvEmpleado1.Item("colEmpleado1", dgvEmpleado1.CurrentRow.Index).Value = lFila.Cells("NumeroEmpleado1").Value Then
                    MsgBox("El empleado " & dgvEmpleado1.Item("colNombre", dgvEmpleado1.CurrentRow.Index).Value & " ya cuenta con una permuta programada en la fecha " & Format(dtpFechaPermuta.Value, "dd/MM/yyyy") & "", MsgBoxStyle.Information, "Atención")
                    Exit Function
                ElseIf dgvEmpleado1.Item("colEmpleado1", dgvEmpleado1.CurrentRow.Index).Value = lFila.Cells("NumeroEmpleado2REMP").Value Then
                    lEnc += 1
                    If lEnc > 1 Then
                        MsgBox("El empleado " & dgvEmpleado1.Item("colNombre", dgvEmpleado1.CurrentRow.Index).Value & " ya cuenta con una permuta programada en la fecha " & Format(dtpFechaPermuta.Value, "dd/MM/yyyy") & "", MsgBoxStyle.Information, "Atención")
                        Exit Function
                    End If
                End If
            Next

            lContinuar = True
        End If

        Return lContinuar
    End Function

#End Region

#Region "Procedimientos"

    ''' <summary>
    ''' Pressing Delete in the swap grid does the same as the remove button.
    ''' </summary>
    Private Sub OnGridKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvPermutas.KeyDown
        If e.KeyCode = Keys.Delete Then
            RemoveCurrentPermuta()
        End If
    End Sub

    Private Sub RemoveCurrentPermuta()
        If dgvPermutas.CurrentRow IsNot Nothing Then
            ' Finds the row by the primary key value held in the "jbg" cell of the current row, so
            ' _permutasTable must have a primary key defined. The grid is refreshed afterwards to
            ' show the change.
            _permutasTable.Rows.Remove(_permutasTable.Rows.Find(dgvPermutas.Item("jbg", dgvPermutas.CurrentRow.Index).Value))
            RefreshPermutas()
        End If
    End Sub

#Region "Pegados de procedimientos"

    Private Sub OnRemoveClick(ByVal sender As Object, ByVal e As EventArgs) Handles bBorrarPermuta.Click
        RemoveCurrentPermuta()
    End Sub

    ''' <summary>
    ''' Sorting moves the rows around, so the alternating white and lavender colors are applied
    ''' again after each sort.
    ''' </summary>
    Private Sub OnColorizeGridClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvPermutas.Sorted
        ColorearGRILLA(dgvPermutas, Color.White, Color.Lavender)
    End Sub

    Private Sub OnCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles tsbCancelar.Click
        ' Leaves edit mode, then rebuilds and redisplays the swap rows. This throws away changes
        ' made while editing.
        SetEditMode(False)
        RebuildPermutasRows()
        RefreshPermutas()
    End Sub

    Private Sub OnModifyClick(ByVal sender As Object, ByVal e As EventArgs) Handles tsbModificar.Click
        SetEditMode(True)
    End Sub

    ''' <summary>
    ''' The date group is enabled opposite to the editing controls, so the date can't be changed
    ''' while swaps are being edited. The Modify button is only available when not editing.
    ''' </summary>
    Private Sub SetEditMode(ByVal pModo As Boolean)

        gbFecha.Enabled = Not pModo
        gbTipoDePermuta.Enabled = pModo
        gbEmpleado1.Enabled = pModo
        gbEmpleado2.Enabled = pModo
        bAgregarPermuta.Enabled = pModo
        bBorrarPermuta.Enabled = pModo
        dgvPermutas.Enabled = pModo
        tsbModificar.Enabled = Not pModo
        tsbGrabar.Enabled = pModo
        tsbCancelar.Enabled = pModo

    End Sub

#End Region

#End Region

End Class
End Namespace
