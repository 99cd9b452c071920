Imports System.Data.SqlClient
Imports System.Net
Imports System.Web
Imports System.Net.Mail
Imports System.Text
Imports System.Security.Cryptography
Imports VB = Microsoft.VisualBasic

Namespace TalviVan
''' <summary>
''' Sends HTML mail through a shared System.Net.Mail SmtpClient, taking server, port, sender
''' address, display name and password from smtp_Class, and records the outcome in estado_Envio.
''' Each send method first calls SetSMTP_Server to copy host and port onto the client, then builds
''' and queues the message with SendAsync. Send_CorreoPrueba returns at once, while
''' Send_CorreoContrasena blocks until SendCompletedCallback sets flag_EnvioTerminado. The callback
''' turns the completion event into a status code and, unless es_masivo is set, shows a message box.
''' Both send methods reuse the same NetMail client and the same employee record.
''' </summary>
Public Class NetMail_SMTP_MailSender


    ''' <summary>
    ''' Supplies the host, port, sender address, display name and password read by SetSMTP_Server
    ''' and by both send methods on every call.
    ''' </summary>
    Public smtp_Class As New ClassSMTPClient
    ''' <summary>
    ''' Holds the pin, address and password of the last employee passed to Send_CorreoContrasena;
    ''' ENVIO_DE_CORREO_CONTRASENA_EXITOSO builds its statements from these values.
    ''' </summary>
    Dim OdtEmpleadoMail As New ClassEmpleadoMail

    ''' <summary>
    ''' One client for every send, so host, port, credentials and SendCompleted subscriptions carry
    ''' over from call to call.
    ''' </summary>
    Dim NetMail As New SmtpClient


    ''' <summary>
    ''' Set to False before a password send and to True at the end of SendCompletedCallback; the
    ''' polling loop in Send_CorreoContrasena waits on it.
    ''' </summary>
    Public flag_EnvioTerminado As Boolean = False

    ''' <summary>
    ''' Holds one of the four codes below; its starting value of 0 equals ENVIANDO.
    ''' </summary>
    Public estado_Envio As Integer = 0

    ''' <summary>
    ''' Status codes for estado_Envio: 0 sending, 1 sent, 2 cancelled, 3 completion reported an
    ''' error.
    ''' </summary>
    Dim ENVIANDO As Int32 = 0
    Dim ENVIADO As Int32 = 1
    Dim ENVIO_CANCELADO As Int32 = 2
    Dim ENVIO_INTERRUPDIDO_EXCEPCION As Int32 = 3


    ''' <summary>
    ''' Text is set before each send and is shown by ENVIO_DE_CORREO_EXITOSO when delivery succeeds.
    ''' </summary>
    Dim resultado_envio As String = String.Empty

    ''' <summary>
    ''' When True, the completion messages are suppressed and Send_CorreoContrasena neither opens
    ''' nor closes the progress window.
    ''' </summary>
    Dim es_masivo As Boolean = False
    ''' <summary>
    ''' Test send that returns as soon as SendAsync is queued; the result arrives later in
    ''' SendCompletedCallback, which also closes the progress window opened here.
    ''' </summary>
    Public Sub Send_CorreoPrueba(ByVal correoDestinatario As String)

        ' This setting is process-wide, so it also applies to every later connection made through
        ' ServicePointManager.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        NetMail.EnableSsl = True
        NetMail.UseDefaultCredentials = False


        Try

            ' Host and port are re-read from smtp_Class on every call, so changes there apply to
            ' the next send.
            SetSMTP_Server()

            HabilitarShowWindow(DecifradoLocal.Decifrar1("261127A27$"), Color.White, Color.Blue, False, DecifradoLocal.Decifrar2("SENVÍO DE CORREO", True))


            Dim sender_mail_address As String = smtp_Class.Correo
            Dim displayName As String = smtp_Class.Nombre
            Dim contrasena_user As String = smtp_Class.Contrasena


            Dim objsender As MailAddress
            Dim objReceiver As MailAddress

            ' A malformed address makes the MailAddress constructor throw, which lands in the
            ' Catch below before anything is sent.
            objsender = New MailAddress(sender_mail_address, displayName, Encoding.UTF8)
            objReceiver = New MailAddress(correoDestinatario)


            NetMail.Credentials = New NetworkCredential(sender_mail_address, contrasena_user)
            NetMail.Timeout = 30


            Dim objMessage As MailMessage
            objMessage = New MailMessage(objsender, objReceiver)

            ' Only under a debugger is a blind copy recipient added.
            If Debugger.IsAttached Then objMessage.Bcc.Add(DecifradoLocal.Decifrar1("2785A5E91424"))

            objMessage.Priority = MailPriority.High
            objMessage.IsBodyHtml = True
            objMessage.BodyEncoding = Encoding.UTF8


            objMessage.Body += DecifradoLocal.Decifrar1("22BA3FB5262149FA8C0AC879D8878B7C2380AF07CB0E6045B406DF1F59D24E32")

            objMessage.Subject = DecifradoLocal.Decifrar1("2746C43DC39B")

            resultado_envio = DecifradoLocal.Decifrar1("2E204846F2C824F0B5517F20F70E0A661F0799A5")
            ' The outcome is reported in SendCompletedCallback; the display name passed to
            ' SendAsync comes back as e.UserState.
            AddHandler NetMail.SendCompleted, New SendCompletedEventHandler(AddressOf SendCompletedCallback)
            NetMail.SendAsync(objMessage, displayName)


        Catch exs As Exception
            ' Only errors raised while preparing or queuing the send reach this handler; delivery
            ' failures arrive in the callback as e.Error.
            LanzarFormaDeExcepciones(exs, DecifradoLocal.Decifrar1("201572DD2319F1C39EA690145F2213A780F7F1E32C"))
        End Try

    End Sub


    ''' <summary>
    ''' Sends the password mail and blocks the caller until the completion callback has run, so
    ''' estado_Envio holds the final status when it returns.
    ''' </summary>
    Public Sub Send_CorreoContrasena(ByVal pinEmpleado As Integer, ByVal correoDestinatario As String, ByVal contrasenaEmpleado As String, ByVal esMasivo As Boolean)

        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        NetMail.EnableSsl = True
        NetMail.UseDefaultCredentials = False

        Try

            SetSMTP_Server()

            estado_Envio = ENVIANDO

            ' The flag is stored in a field because the callbacks read it after this method has
            ' queued the send.
            es_masivo = esMasivo
            OdtEmpleadoMail.Contrasena = contrasenaEmpleado
            OdtEmpleadoMail.Correo = correoDestinatario
            OdtEmpleadoMail.Pin = pinEmpleado

            If Not es_masivo Then
                HabilitarShowWindow(DecifradoLocal.Decifrar1("2961A41431A1"), Color.White, Color.Blue, False, DecifradoLocal.Decifrar2("SENVÍO DE CORREO", True))
            End If
            Dim sender_mail_address As String = smtp_Class.Correo
            Dim displayName As String = smtp_Class.Nombre
            Dim contrasena_user As String = smtp_Class.Contrasena

            Dim objsender As MailAddress
            Dim objReceiver As MailAddress

            objsender = New MailAddress(sender_mail_address, displayName, Encoding.UTF8)
            objReceiver = New MailAddress(correoDestinatario)


            NetMail.Credentials = New NetworkCredential(sender_mail_address, contrasena_user)
            NetMail.Timeout = 30


            Dim objMessage As MailMessage
            objMessage = New MailMessage(objsender, objReceiver)

            If Debugger.IsAttached Then objMessage.Bcc.Add(DecifradoLocal.Decifrar1("27BEA45A5BB6"))

            objMessage.Priority = MailPriority.High
            objMessage.IsBodyHtml = True
            objMessage.BodyEncoding = Encoding.UTF8


            ' Body starts empty, so the append just sets it to the HTML from Create_MailPassword.
            objMessage.Body += Create_MailPassword(OdtEmpleadoMail.Correo, OdtEmpleadoMail.Contrasena)

            objMessage.Subject = DecifradoLocal.Decifrar1("297C35DE36BA")

            resultado_envio = DecifradoLocal.Decifrar1("3116A4DDD53C275CA444BE72510C372BD52B6EC4AEFB47E1CB80C039F")

            ' Reset before starting, otherwise True left by an earlier send would end the wait
            ' loop at once.
            flag_EnvioTerminado = False

            Task.Run(
                Async Function()
                    ' Removing before adding leaves exactly one subscription for this method,
                    ' because VB matches the new delegate to the earlier one by target and method.
                    RemoveHandler NetMail.SendCompleted, New SendCompletedEventHandler(AddressOf SendCompletedCallback)
                    AddHandler NetMail.SendCompleted, New SendCompletedEventHandler(AddressOf SendCompletedCallback)
                    NetMail.SendAsync(objMessage, displayName)
                    ' Polls every 100 ms; Wait() keeps the calling thread blocked until the
                    ' callback sets the flag.
                    Do While Not flag_EnvioTerminado
                        Await Task.Delay(100)
                    Loop
                End Function).Wait()
            ' Disposed only after completion, since SendAsync uses the message until the callback
            ' fires.
            objMessage.Dispose()

            If Not es_masivo Then InhabilitarShowWindow()


        Catch ex As Exception
            ' Exceptions thrown inside the task reach here wrapped in an AggregateException by
            ' Wait().
            LanzarFormaDeExcepciones(ex, DecifradoLocal.Decifrar1("344169E3B8D09B1EAAEEB8DB46DCB84E074924CAA1065C0CC002EBE7F8D052A22"))
        End Try

    End Sub


    ''' <summary>
    ''' Cancellation is checked before errors, so exactly one branch runs; for example e.Cancelled
    ''' False with e.Error set gives estado_Envio 3. Every branch closes the progress window.
    ''' </summary>
    Public Sub SendCompletedCallback(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim mailData As String = CStr(e.UserState)
        If e.Cancelled Then

            estado_Envio = ENVIO_CANCELADO

            ENVIO_DE_CORREO_CANCELADO()

            InhabilitarShowWindow()
        ElseIf e.Error IsNot Nothing Then
            estado_Envio = ENVIO_INTERRUPDIDO_EXCEPCION

            ERROR_ENVIO_DE_MAIL()

            InhabilitarShowWindow()
        Else
            estado_Envio = ENVIADO

            ENVIO_DE_CORREO_EXITOSO()

            InhabilitarShowWindow()
        End If

        ' Set last so the waiting loop resumes only after the status and message box are done.
        flag_EnvioTerminado = True

    End Sub

    Public Sub SetSMTP_Server()
        NetMail.Host = smtp_Class.SMTP_Server
        ' Non-numeric text makes Convert throw, and the Long is narrowed to the Integer Port,
        ' whose setter rejects values outside 1 to 65535.
        NetMail.Port = Convert.ToInt64(smtp_Class.SMTP_Port)
    End Sub

    Private Sub ENVIO_DE_CORREO_CANCELADO()
        If Not es_masivo Then
            MsgBox(DecifradoLocal.Decifrar1("34B07439A03F"), vbCritical, DecifradoLocal.Decifrar2("ERROR", True))
        End If
    End Sub

    Private Sub ERROR_ENVIO_DE_MAIL()
        If Not es_masivo Then
            MsgBox(DecifradoLocal.Decifrar1("4072BAF398CA8A0692F51CEE0E54C3AC6D7CFEECE6CF4ABCA19D573D"), vbCritical, DecifradoLocal.Decifrar2("ERROR", True))
        End If
    End Sub

    Private Sub ENVIO_DE_CORREO_EXITOSO()
        If Not es_masivo Then
            ' Shows whichever resultado_envio text the most recent send set.
            MsgBox(resultado_envio, vbInformation + vbOKOnly, DecifradoLocal.Decifrar2("NOTIFICACIÓN", True))
        End If
    End Sub

    ''' <summary>
    ''' Records a password mail in the database: when the first Ejecutar_Afectacion call, keyed by
    ''' pin, returns 0, it runs a statement with pin, address, password and eMessage; otherwise it
    ''' runs a second statement with those values keyed by pin.
    ''' </summary>
    Private Sub ENVIO_DE_CORREO_CONTRASENA_EXITOSO(ByVal eMessage As String)

        If Ejecutar_Afectacion(DecifradoLocal.Decifrar1("5E3BDD158F2D11152AE1D5F34248D4020C8CD0624A76C2503870D01127266301B55DD3AC34D498585DAA012684A9DCAC") _
                               & OdtEmpleadoMail.Pin &
                               DecifradoLocal.Decifrar1("7681825954E0BDEC7E3C54963BA283CCA360C46A") _
                               , ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan,
                               DecifradoLocal.Decifrar1("091D7A6EB7C21CC63C61B1B3EC9E96B2D2FF3EC8"), False) = 0 Then

            Ejecutar_Afectacion(DecifradoLocal.Decifrar1("015CD61D8EB5FFFC0A6C3D8C3FBFD41E0D4E4D103AF90BD9ADDB7F399D54B8C6") _
                               & DecifradoLocal.Decifrar1("B74F11096D102AA80F7A8E5DDBFCBB0E732718EE") _
                               & DecifradoLocal.Decifrar1("EC4916A6FFC141B30deE31A2FB27E876B4ED0A40EBF1FADD9EF2FE5DA9528AE1") _
                               & DecifradoLocal.Decifrar1("20514AB43C3088E45291E3101887985419FFA19C") _
                               & DecifradoLocal.Decifrar1("22415AF4E9D0BA492F629CF7BB1EA6FCB2340BE0B3A53CF807F8B177706A3DCC") _
                               & DecifradoLocal.Decifrar1("CA302BD326BCAE1BF094624A10FF6DEC1AAB0AE9") _
                               & DecifradoLocal.Decifrar1("8F2E293AC4D117C4323CDA05CDC71695FF7B6A8E") _
                               & DecifradoLocal.Decifrar1("7681825954E0BDEC7E3C54963BA283CCA360C46A") _
                               & OdtEmpleadoMail.Pin _
                               & DecifradoLocal.Decifrar1("F67F80D2FD3B8349E898D99214E582D06D70F5F9") _
                               & OdtEmpleadoMail.Correo _
                               & DecifradoLocal.Decifrar1("0EC3D78A4AC3AFB394D7B5A1A908C45FAC1843F7") _
                               & DecifradoLocal.Decifrar1("FCB4C08A081138DB12E19E1690670FA6713863B3") _
                               & OdtEmpleadoMail.Contrasena _
                               & DecifradoLocal.Decifrar1("0EC3D78A4AC3AFB394D7B5A1A908C45FAC1843F7") _
                               & DecifradoLocal.Decifrar1("58F978CA5CDCA1EE382DD5A44046F307CA4F3ACC") _
                               & eMessage _
                               & DecifradoLocal.Decifrar1("0EC3D78A4AC3AFB394D7B5A1A908C45FAC1843F7") _
                               & DecifradoLocal.Decifrar1("8E9FC6C0CBF534D3E896D31400846AE670027922"), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, DecifradoLocal.Decifrar1("A50555569C85A8101E4019BBD9896C587F52C45B"), True)
        Else
            Ejecutar_Afectacion(DecifradoLocal.Decifrar1("080E590CF1BD561581DDCC47AA759D78A324AE4B2AA59D820A5CB61A184B9B07") _
                                & DecifradoLocal.Decifrar1("B29920B74C287DE4134BF7FCC4B6EFFB4CC0FD28") _
                                & OdtEmpleadoMail.Correo _
                                & DecifradoLocal.Decifrar1("2E3FDB27F7E553F07291A5DE62ED2936CC33F574A16101A944AF42254759895C") _
                                & DecifradoLocal.Decifrar1("95624FD1DBD13FC198F8DE7FBD832D7943452668") _
                                & OdtEmpleadoMail.Contrasena _
                                & DecifradoLocal.Decifrar1("2E3FDB27F7E553F07291A5DE62ED2936CC33F574A16101A944AF42254759895C") _
                                & DecifradoLocal.Decifrar1("005991963FA5549B39BBE7CC1201CF89D1F4F160D2C916C55EEBE756E250B4B9BC0CA765BCA4FE64D4E001659CF493CD5C19AEB67F41A1E2E73B") _
                                & eMessage _
                                & DecifradoLocal.Decifrar1("2E3FDB27F7E553F07291A5DE62ED2936CC33F574A16101A944AF42254759895C") _
                                & DecifradoLocal.Decifrar1("734894BA6AF1228495F7660C4BB7ADBC4FE8AA2D9206816E5C7EF0E480BDD2A1") _
                                & DecifradoLocal.Decifrar1("71B5AB") _
                                & OdtEmpleadoMail.Pin, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, DecifradoLocal.Decifrar1("B9AC40AD2DF4838CFA5EF724E6264034B3B8822E75B20B194446DB70E3C8C1114AE9F54A50849B478471BE3900EDCB38"), True)
        End If


    End Sub
End Class

End Namespace
