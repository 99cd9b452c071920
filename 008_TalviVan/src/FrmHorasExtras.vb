Namespace TalviVan
''' <summary>
''' Where the overtime of the period comes from: the table of overtime entries that
''' FrmInterfazIncidencias computes for the period (TimeEntryTable), one row per entry, under the
''' period's long name.
''' </summary>
Public Class FrmHorasExtras

    Public Sub IniciaForma(ByVal pPeriodo As String, ByVal pDT As DataTable)
        lblPeriodo.Text = ("" & pPeriodo).Trim

        ' The table is shown as it is; the form is reused, so it is rebound on every call.
        dgvHorasExtras.DataSource = Nothing
        dgvHorasExtras.DataSource = pDT
        tsslNumeroDeRegistros.Text = Format(dgvHorasExtras.Rows.Count, "#,##0")
        ColorearGRILLA(dgvHorasExtras, Color.White, Color.Lavender)
    End Sub

    Private Sub dgvHorasExtras_Sorted(sender As Object, e As EventArgs) Handles dgvHorasExtras.Sorted
        ColorearGRILLA(dgvHorasExtras, Color.White, Color.Lavender)
    End Sub

End Class
End Namespace
