' Modal dialog offering two radio-button options that reports acceptance through DialogResult. The
' accept button sets the caption before closing, and the closing handler turns that caption into
' OK or Cancel.
Namespace TalviVan
Public Class FrmDescansosRotativos_Reemplazar
    Private Sub FrmDescansosRotativos_Reemplazar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The two +28 terms add 56 before halving, so the form sits 28 pixels below true vertical
        ' centre: a working height of 1000 and a form height of 400 give 328, not 300.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

    End Sub

    Private Sub FrmDescansosRotativos_Reemplazar_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Resets the default choice on every showing.
        rbConservar.Checked = True
        rbConservar.Focus()
    End Sub

    Private Sub FrmDescansosRotativos_Reemplazar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The caption doubles as the accept flag, so Escape, Cancel and the close box all give
        ' Cancel.
        If Me.Text = "Aceptar" Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub FrmDescansosRotativos_Reemplazar_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub btnGrabar_Click(sender As Object, e As EventArgs) Handles btnGrabar.Click
        Me.Text = "Aceptar"
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub rbConservar_KeyDown(sender As Object, e As KeyEventArgs) Handles rbConservar.KeyDown, rbReemplazar.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only moves focus to the accept button, so a second Enter confirms.
            btnGrabar.Focus()

        End If
    End Sub
End Class
End Namespace
