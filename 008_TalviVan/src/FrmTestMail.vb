Namespace TalviVan
''' <summary>
''' Sends a test mail through the SMTP account set in FrmAdministradorCorreo_Cliente, which passes
''' it in smtp_Class. The mail goes out through NetMail_SMTP_MailSender.Send_CorreoPrueba, which
''' shows the wait window and reports the result when the server answers.
''' </summary>
Public Class FrmTestMail

    Public smtp_Class As ClassSMTPClient

    Private _mailSender As NetMail_SMTP_MailSender

    Private Sub FrmTestMail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If smtp_Class Is Nothing Then smtp_Class = Get_SMTPClient()

        lblServidor.Text = "Servidor SMTP: " & smtp_Class.SMTP_Server & ":" & smtp_Class.SMTP_Port
        lblRemitente.Text = "Remitente: " & smtp_Class.Nombre & " <" & smtp_Class.Correo & ">"
        ' The account's own address is the first recipient offered.
        If txtDestinatario.TextLength = 0 Then txtDestinatario.Text = ("" & smtp_Class.Correo).Trim
    End Sub

    Private Sub tsbEnviar_Click(sender As Object, e As EventArgs) Handles tsbEnviar.Click
        Dim sDestinatario As String = txtDestinatario.Text.Trim
        Try
            sDestinatario = New Net.Mail.MailAddress(sDestinatario).Address
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
            MsgBox("Indique un correo electrónico válido para la prueba.", MsgBoxStyle.Information, Me.Text)
            txtDestinatario.Focus()
            Exit Sub
        End Try

        ' The sender is kept in the form while the send completes in the background.
        _mailSender = New NetMail_SMTP_MailSender
        _mailSender.smtp_Class = smtp_Class
        _mailSender.Send_CorreoPrueba(sDestinatario)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
