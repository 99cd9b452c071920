' Whenever the notice closes, the "don't show again" choice is saved to user settings.
Namespace TalviVan
Public Class FrmAvisoCambios

    Private Sub FrmAvisoCambios_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.OcultarAviso = chkNoMostrar.Checked
        My.Settings.Save()
    End Sub
End Class
End Namespace
