' Confirms schedule adjustments for the selected employee and shift. ConfirmarAjustes checks the
' data, then opens a modal dialog initialised with the schedule table, the current shift and an
' employee label. On OK, it gathers the shift IDs the user selected and picks either one employee
' or all of them. It then validates the adjustments against five tables of _ajustesDataSet and
' saves only when that validation passes.
Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits Form

    Friend WithEvents dgvEmpleadosRegistrados As DataGridView
    Friend WithEvents dgvTurnos As DataGridView

    Dim _grabarSegunNivelForm As FrmGrabarSegunNivel
    ''' <summary>
    ''' Its tables are read by position (3, 5, 7, 8, 9), so changing the order of tables breaks the
    ''' validation call.
    ''' </summary>
    Dim _ajustesDataSet As DataSet
    Dim _horariosTable As DataTable

    ''' <summary>
    ''' Both grids must have a current row, since CurrentRow is read without a Nothing check.
    ''' </summary>
    Private Sub ConfirmarAjustes(sender As Object, e As EventArgs) 'GRABAR
        My.Application.DoEvents()
        If Not DatosValidos(ResourceTextDecoder3.FetchEmbeddedText(275694116, 1578533954, 1293714809), CInt(dgvEmpleadosRegistrados.CurrentRow.Cells("IDVarDerTraEmp").Value)) Then Exit Sub

        ' The dialog instance is reused across clicks and recreated only when it was never built
        ' or has been disposed.
        If _grabarSegunNivelForm Is Nothing OrElse _grabarSegunNivelForm.IsDisposed Then
            _grabarSegunNivelForm = New FrmGrabarSegunNivel
        Else
            _grabarSegunNivelForm.BringToFront()
        End If

        _grabarSegunNivelForm.IniciarForma(_horariosTable, CInt(dgvTurnos("IndVarWorTurno", dgvTurnos.CurrentRow.Index).Value),
                         CStr(dgvEmpleadosRegistrados("Nombres", dgvEmpleadosRegistrados.CurrentRow.Index).Value & ", " & dgvEmpleadosRegistrados("ApellidoPaterno", dgvEmpleadosRegistrados.CurrentRow.Index).Value & " | " & dgvEmpleadosRegistrados("fzz", dgvEmpleadosRegistrados.CurrentRow.Index).Value & ResourceTextDecoder3.FetchEmbeddedText(100603734, 1578535908, 1293714791)))

        _grabarSegunNivelForm.ShowDialog(Me)

        My.Application.DoEvents()
        If _grabarSegunNivelForm.DialogResult = DialogResult.OK Then
            ' The array starts with one slot and grows by one per selected row, so index 0 stays 0
            ' and the IDs begin at index 1; two selected rows give {0, id1, id2}.
            Dim fIDVarTurnosSeleccionados(0) As Integer
            For Each row As DataGridViewRow In _grabarSegunNivelForm.dgvSeleccionarTurnos.SelectedRows

                ReDim Preserve fIDVarTurnosSeleccionados(fIDVarTurnosSeleccionados.GetLength(0))
                fIDVarTurnosSeleccionados(fIDVarTurnosSeleccionados.GetLength(0) - 1) = CInt(_grabarSegunNivelForm.dgvSeleccionarTurnos("IndVarWorTurno", row.Index).Value)
            Next

            'AL VALIDAR LOS AJUSTES LE PASO EL fEmpleadoActual = -1 PARA QUE REVISE TODOS LOS EMPLEADOS
            Dim fEmpleadoActual As Integer = -1
            '(EN EL FORM DE GRABAR AJUSTES ESTE VALOR QUE LE MANDO ME SIRVE PARA CAMBIAR EL STATUS DE LO QUE NO APLICA AL EMPLEADO ACTUAL A 0)
            If _grabarSegunNivelForm.rbEmpleadoActual.Checked Then fEmpleadoActual = CInt(dgvEmpleadosRegistrados("IDVarDerTraEmp", dgvEmpleadosRegistrados.CurrentRow.Index).Value)

            Dim fValidarAjustes As Boolean = True
            Dim fSoloBorrar As Boolean = False
            ' The dialog's caption selects delete mode, so the check depends on that exact text.
            If _grabarSegunNivelForm.Text = "Borrar ajustes" Then
                fValidarAjustes = False
                fSoloBorrar = True
            End If

            ' In delete mode AjustesValidos still runs with fSoloBorrar True, but its result is
            ' not used to save below.
            Dim fValidos As Boolean = AjustesValidos(fEmpleadoActual, fSoloBorrar, fIDVarTurnosSeleccionados,
                                                     _ajustesDataSet.Tables(3), _ajustesDataSet.Tables(5), _ajustesDataSet.Tables(7), _ajustesDataSet.Tables(8), _ajustesDataSet.Tables(9))

            'Desabilito para que no se confirmen los ajustes si en las validaciones se indica que no debe de guardarse cambios
            If fValidarAjustes Then
                If fValidos Then
                    Grabar_Ajustes(fIDVarTurnosSeleccionados, fEmpleadoActual)
                Else
                    ' Exit Sub leaves unsaved adjustments in place so the user can resolve the
                    ' differences and retry.
                    MsgBox("No se pueden confirmar los ajustes porque existen diferencias que no se resolvieron.", MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1506418378, 1578535660, 1293714805))
                    Exit Sub
                End If
            End If

        ElseIf _grabarSegunNivelForm.DialogResult = DialogResult.Cancel Then
            ' A dialog result other than OK or Cancel falls through with no message.
            MsgBox(ResourceTextDecoder3.FetchEmbeddedText(907383386, 1578535516, 1293714741), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1321798940, 1578535500, 1293714805))
        End If
    End Sub

End Class
End Namespace
