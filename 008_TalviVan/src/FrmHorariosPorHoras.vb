' Shows a status-bar hint whenever the entry-day combo box receives focus.
Namespace TalviVan
Partial Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    Private Sub ShowHintForEntryDay(sender As Object, e As EventArgs) Handles cmbDiaEntradaTurno.GotFocus
        ' Overwrites any previous status message with text fetched from ResourceDecoder13.
        tsslMensaje.Text = ResourceDecoder13.DecryptResource13(155377105, 968514822, 1468737110)
    End Sub
End Class
End Namespace
