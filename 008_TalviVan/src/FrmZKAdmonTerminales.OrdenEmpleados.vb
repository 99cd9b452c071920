' Recolors the employee grid with white and lavender each time its rows are re-sorted.
Namespace TalviVan
Partial Class FrmZKAdmonTerminales
    Inherits System.Windows.Forms.Form

    Private Sub dgvEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleados.Sorted
        ' Runs after each completed sort, so the coloring is redone for the new row order.
        modFunciones.ColorearGRILLA(dgvEmpleados, System.Drawing.Color.White, System.Drawing.Color.Lavender)
    End Sub
End Class
End Namespace
