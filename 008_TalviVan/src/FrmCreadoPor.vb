' Splash-style window that centers itself on the primary screen's working area each time it gains
' focus. It hides its exit button on load and swaps that button's door image on hover.
Namespace TalviVan
Public Class FrmCreadoPor

    Private Sub FrmCreadoPor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        ' Example: a working height of 1040 and a form height of 300 give (1040 + 27 − 300 + 27) /
        ' 2 = 397. The result is converted to Integer on assignment.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub FrmCreadoPor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.tsbSalir.Visible = False

    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click

        Me.Close()

    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove

        ' MouseLeave switches the image back, giving a hover effect.
        Me.tsbSalir.Image = My.Resources.door_open

    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave

        Me.tsbSalir.Image = My.Resources.door

    End Sub
End Class
End Namespace
