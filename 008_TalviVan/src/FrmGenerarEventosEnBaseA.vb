' A dialog that closes with OK only through its Generar button and with Cancel otherwise. The
' accept handler writes a marker into the form's title before closing, and the closing handler
' reads that title to choose the DialogResult, so the title doubles as the only shared state
' between them.
Namespace TalviVan
Public Class FrmGenerarEventosEnBaseA

    Private Sub FrmCommon_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Algebraically (H - h) / 2 + 28, so the form sits 28 pixels below vertical centre.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub
    Private Sub FrmCommon_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Me.rbActual.Checked = True
        Me.rbActual.Focus()
    End Sub

    Private Sub FrmCommon_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Cerrar formulario
        If Me.Text = My.Application.Mensaje7 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub FrmCommon_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Cuando se presiona la tecla Esc cerrar el formulario
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        'Cerrar formulario
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrabar.Click
        ' Must come before Close, since FormClosing reads the title to return OK.
        Me.Text = My.Application.Mensaje7
        Me.Close()
    End Sub

    Private Sub Common_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    rbRegistro.KeyDown, rbActual.KeyDown
        'Cuando se presione enter pasar al botón Generar
        If e.KeyCode = Keys.Enter Then
            ' Enter on either radio button only moves focus here and does not confirm.
            btnGrabar.Focus()
        End If
    End Sub

End Class
End Namespace
