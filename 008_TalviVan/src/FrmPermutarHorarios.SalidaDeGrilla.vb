' Clears the swap grid's selected cells whenever keyboard focus leaves that grid.
Namespace TalviVan
Partial Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

    Private Sub dgvPermutas_Leave(sender As Object, e As EventArgs) Handles dgvPermutas.Leave
        dgvPermutas.ClearSelection()
    End Sub
End Class
End Namespace
