Namespace TalviVan
''' <summary>
''' Shows a caller-supplied image in a picture box, positions itself on the primary screen when
''' loaded, and closes on Escape.
''' </summary>
Public Class FrmImagenAmpliada

    Public Sub IniciarForma(ByVal pImagen As Image)
        pbImagenAmpliada.Image = pImagen
    End Sub

    Private Sub FrmImagenAmpliada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Overrides CenterScreen and sits 28 pixels below centre; working height 1040, form 260
        ' gives (1040+28-260+28)/2 = 418.
        Me.Top = CInt(((Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height) + 28) / 2)
        ' Centres horizontally in the working area; width 1920 and form 400 give (1920-400)/2 =
        ' 760.
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
    End Sub

    Private Sub FrmImagenAmpliada_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Keys other than Escape are ignored.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
