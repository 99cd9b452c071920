Namespace TalviVan
''' <summary>
''' Mail the program sends itself: the support request of the error viewer and the body of the
''' mobile access password mail.
''' </summary>
Public Module modWebMail

    ''' <summary>
    ''' Sends a support request through the program's SMTP account (Get_SMTPClient) to that same
    ''' account, with pCorreoDeContacto as reply address. The body lists the thirteen data fields
    ''' that are not empty, then the description, comment, exception and SQL. A failure is shown
    ''' in a message box.
    ''' </summary>
    Public Sub EnviarSolicitud(ByVal pTipo As String,
                               ByVal pDato1 As String, ByVal pDato2 As String, ByVal pDato3 As String,
                               ByVal pDato4 As String, ByVal pDato5 As String, ByVal pDato6 As String,
                               ByVal pDato7 As String, ByVal pDato8 As String, ByVal pDato9 As String,
                               ByVal pDato10 As String, ByVal pDato11 As String, ByVal pDato12 As String,
                               ByVal pDato13 As String,
                               ByVal pDescripcion As String, ByVal pComentario As String,
                               ByVal pExcepcion As String, ByVal pSQL As String,
                               ByVal pCorreoDeContacto As String)
        Dim lSmtp As ClassSMTPClient = Get_SMTPClient()
        If Not MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(lSmtp) Then
            MsgBox("Debe establecer primero un servidor SMTP válido", MsgBoxStyle.Information, cTTActualizacion)
            Exit Sub
        End If

        Dim lCuerpo As New Text.StringBuilder
        For Each lDato In {pDato1, pDato2, pDato3, pDato4, pDato5, pDato6, pDato7, pDato8, pDato9, pDato10, pDato11, pDato12, pDato13}
            If Not String.IsNullOrWhiteSpace(lDato) Then lCuerpo.AppendLine(lDato)
        Next
        lCuerpo.AppendLine("Descripción: " & pDescripcion)
        lCuerpo.AppendLine("Comentario: " & pComentario)
        lCuerpo.AppendLine("Excepción: " & pExcepcion)
        lCuerpo.AppendLine("SQL: " & pSQL)
        lCuerpo.AppendLine("Correo: " & pCorreoDeContacto)

        Try
            Using lMensaje As New Net.Mail.MailMessage(New Net.Mail.MailAddress(lSmtp.Correo, lSmtp.Nombre), New Net.Mail.MailAddress(lSmtp.Correo))
                lMensaje.Subject = pTipo & " - " & ini_Ad.NombreDelSistemaChecador
                lMensaje.Body = lCuerpo.ToString
                lMensaje.BodyEncoding = Text.Encoding.UTF8
                If Not String.IsNullOrWhiteSpace(pCorreoDeContacto) Then lMensaje.ReplyToList.Add(pCorreoDeContacto.Trim)
                Using lCliente As New Net.Mail.SmtpClient(lSmtp.SMTP_Server.Trim, CInt(lSmtp.SMTP_Port))
                    lCliente.EnableSsl = True
                    lCliente.UseDefaultCredentials = False
                    lCliente.Credentials = New Net.NetworkCredential(lSmtp.Correo, lSmtp.Contrasena)
                    lCliente.Send(lMensaje)
                End Using
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, cTTActualizacion)
        End Try
    End Sub

    ''' <summary>
    ''' HTML part of the mobile access mail with the user (the e-mail address) and the password.
    ''' </summary>
    Public Function Create_MailPassword(ByVal pCorreo As String, ByVal pContrasena As String) As String
        Return "<p>Usuario: " & Net.WebUtility.HtmlEncode(pCorreo) & "</p>" &
               "<p>Contraseña: " & Net.WebUtility.HtmlEncode(pContrasena) & "</p>"
    End Function

End Module
End Namespace
