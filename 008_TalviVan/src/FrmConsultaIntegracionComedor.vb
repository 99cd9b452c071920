Namespace TalviVan
''' <summary>
''' Lists the canteen integration of the selected company: each employee with the canteen
''' schedules FrmIntegracionComedor assigned (tempoRegistrosComedor, with the schedule's name and
''' hours from ModuloDeHorariosMaestros and the employee's name from Empleados).
''' </summary>
Public Class FrmConsultaIntegracionComedor

    ''' <summary>
    ''' INNER JOIN drops registrations whose schedule id has no row in ModuloDeHorariosMaestros.
    ''' LEFT JOIN keeps registrations with no matching employee in the same company and leaves
    ''' Nombre null for them.
    ''' </summary>
    Private Const cConsulta As String =
        "SELECT RC.CodigoEmpleado AS Codigo, EMP.NombreLargo AS Nombre, HOR.Descripcion AS Horario," &
        " HOR.HoraInicial, HOR.HoraFinal, RC.Fecha" &
        " FROM tempoRegistrosComedor RC" &
        " INNER JOIN ModuloDeHorariosMaestros HOR ON HOR.idHorarioMaestro = RC.idHorarioMaestro" &
        " LEFT JOIN Empleados EMP ON EMP.Codigo = RC.CodigoEmpleado AND EMP.IdEmpresa = RC.IdEmpresaRegistrada" &
        " WHERE RC.IdEmpresaRegistrada = @IdEmpresaRegistrada" &
        " ORDER BY RC.CodigoEmpleado, HOR.Descripcion"

    Private Sub FrmConsultaIntegracionComedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RefrescaDataset()
    End Sub

    Public Sub RefrescaDataset()
        Me.Cursor = Cursors.WaitCursor
        ' The company id is passed as a parameter rather than joined into the SQL text. It is read
        ' at each refresh, so Actualizar after a company change lists the new company.
        Dim lParametros As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada)}
        Dim dsIntegracion As DataSet = EjecutaConsulta(cConsulta, lParametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        ' With no result table the grid is unbound instead of keeping the previous list.
        dgvIntegracionComedor.DataSource = If(dsIntegracion.Tables.Count > 0, dsIntegracion.Tables(0), Nothing)
        ' The #,##0 pattern groups thousands, so 1234 rows show as 1,234 under comma grouping.
        tsslNumeroDeRegistros.Text = Format(dgvIntegracionComedor.Rows.Count, "#,##0")
        ColorearGRILLA(dgvIntegracionComedor, Color.White, Color.Lavender)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tsbActualizar_Click(sender As Object, e As EventArgs) Handles tsbActualizar.Click
        RefrescaDataset()
    End Sub

    Private Sub dgvIntegracionComedor_Sorted(sender As Object, e As EventArgs) Handles dgvIntegracionComedor.Sorted
        ' A sort reorders the rows, so the alternating colours are applied again after each sort.
        ColorearGRILLA(dgvIntegracionComedor, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
