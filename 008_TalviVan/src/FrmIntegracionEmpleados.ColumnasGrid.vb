Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados

    ' Columns of dgvEmpleadosSegunFiltro, which is bound to the employee view: each one is the
    ' column of the data field it is named after.
    Private ReadOnly Property col_idempleado As DataGridViewColumn
        Get
            Return dgvEmpleadosSegunFiltro.Columns("idempleado")
        End Get
    End Property

    Private ReadOnly Property col_idEmpresa As DataGridViewColumn
        Get
            Return dgvEmpleadosSegunFiltro.Columns("idEmpresa")
        End Get
    End Property

    Private ReadOnly Property col_contpaqidempleado As DataGridViewColumn
        Get
            Return dgvEmpleadosSegunFiltro.Columns("contpaqidempleado")
        End Get
    End Property

    Private ReadOnly Property col_Falta As DataGridViewColumn
        Get
            Return dgvEmpleadosSegunFiltro.Columns("Falta")
        End Get
    End Property

    Private ReadOnly Property col_codigo As DataGridViewColumn
        Get
            Return dgvEmpleadosSegunFiltro.Columns("codigo")
        End Get
    End Property

End Class
End Namespace
