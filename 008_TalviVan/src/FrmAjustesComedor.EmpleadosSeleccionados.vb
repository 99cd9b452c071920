Namespace TalviVan
Partial Public Class FrmAjustesComedor

    ''' <summary>
    ''' Number of registered employees selected in the employee grid. With an empty meal-schedule
    ''' grid, saving removes the selected employee's registration: with none selected there is
    ''' nothing to remove.
    ''' </summary>
    Private ReadOnly Property _registeredEmployeeCount As Integer
        Get
            Return dgvEmpleadosRegistrados.SelectedRows.Count
        End Get
    End Property

End Class
End Namespace
