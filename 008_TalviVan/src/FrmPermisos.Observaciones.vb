' When the observations box gains focus, it selects all its text and shows a status-bar message.
Namespace TalviVan
Partial Class FrmPermisos
    Inherits System.Windows.Forms.Form

    Private Sub SeleccionarObservaciones(sender As Object, e As EventArgs) Handles txtObservaciones.GotFocus
        ' Typing then replaces the existing text outright.
        txtObservaciones.SelectAll()
        tsslMensaje.Text = ResourceStringDecoderFive.Decode(1826501787, 101282276, 939171204)
    End Sub
End Class
End Namespace
