' Loads a selected permission record from the employee's permission grid into the edit controls so
' it can be modified. It also reapplies colors to the employee grid after sorting, swaps the exit
' button image on hover, closes the form and resets the capture fields when the date changes.
Namespace TalviVan
Partial Public Class FrmPermisos
    Inherits System.Windows.Forms.Form

    Public Sub DisponerDeCapturaParaSuModificacion()
        ' Each value is read by column name from the current row, so a row must be selected first;
        ' otherwise CurrentRow is Nothing and the lookup fails.
        cmbEvento.Text = dgvPermisosPorEmpleado.Item("Motivo", dgvPermisosPorEmpleado.CurrentRow.Index).Value

        dtpInicia.Value = dgvPermisosPorEmpleado.Item("Fecha Inicia", dgvPermisosPorEmpleado.CurrentRow.Index).Value
        dtpTermina.Value = dgvPermisosPorEmpleado.Item("Fecha Termina", dgvPermisosPorEmpleado.CurrentRow.Index).Value
        txtObservaciones.Text = dgvPermisosPorEmpleado.Item("Observaciones", dgvPermisosPorEmpleado.CurrentRow.Index).Value
        ' Both the short and the long observation boxes get the same value.
        txtObservacionLarga.Text = dgvPermisosPorEmpleado.Item("Observaciones", dgvPermisosPorEmpleado.CurrentRow.Index).Value

        lblOtorgante.Text = "Autorizó: " & dgvPermisosPorEmpleado.Item("Autorizó", dgvPermisosPorEmpleado.CurrentRow.Index).Value.ToString.Trim
    End Sub

    Private Sub ApplyGridColors(sender As Object, e As EventArgs) Handles dgvEmpleados.Sorted
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click

    End Sub

    Private Sub OnExitButtonMouseEnter(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' This runs on every mouse move over the button, not only on entry; MouseLeave puts the
        ' closed-door image back.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub OnExitButtonMouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub OnExitButtonClick(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub dtpFecha_ValueChanged(sender As Object, e As EventArgs) Handles dtpFecha.ValueChanged
        ' ValueChanged also fires when code sets the value, so any such change resets the capture
        ' fields.
        ResetCaptureFields()
    End Sub
End Class
End Namespace
