' Re-runs the shared grid colouring routine with white and lavender each time the employees grid
' finishes sorting.
Namespace TalviVan
Partial Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

    Private Sub HandleEmployeesGridSorted() Handles dgvEmpleados.Sorted
        modFunciones.ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
    End Sub
End Class
End Namespace
