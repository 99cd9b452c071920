' Edits the outgoing mail (SMTP) settings held in the shared ini_Ad object, saves them, and can
' send a test message. On load and after each save, Load_Inf reads ini_Ad into five private fields
' and shows them in the text boxes. Saving copies the text boxes into ini_Ad through SetIni, then
' back into the fields and into smtp_Class, then validates and saves. The test button builds
' smtp_Class from the fields, so it uses the last loaded settings rather than unsaved edits in the
' boxes.
Namespace TalviVan
Public Class FrmAdministradorCorreo_Cliente

    Public smtp_Class As New ClassSMTPClient
    Dim MailTC_FuncionesGenerales As MailTC_FuncionesGenerales

    Dim datos_Internos As DataTable

    Dim smtpServidor As String
    Dim smtpPuerto As String
    Dim nombreRemitente As String
    Dim correoRemitente As String
    Dim contrasenaCorreo As String

    Public Sub ValidarCampos()
        If TextBox_SMTPServer.TextLength > 0 AndAlso TextBox_SMTPPort.TextLength > 0 AndAlso TextBox_Nombre.TextLength > 0 AndAlso TextBox_Correo.TextLength > 0 AndAlso TextBox_Contrasena.TextLength > 0 Then

        End If

    End Sub

    ''' <summary>
    ''' Only a True argument re-extracts the settings before copying; with False the fields take
    ''' whatever ini_Ad holds at that moment.
    ''' </summary>
    Public Sub ObtenerConfiguracionSistema(ByVal actualizarDesdeDB As Boolean)

        If actualizarDesdeDB = True Then
            ExtraerVariables_Iniciacion()
        End If

        ' The numbered keys map as 001 password, 002 sender address, 003 sender name, 004 server
        ' and 005 port, and SetIni writes back with the same mapping.
        smtpServidor = ini_Ad.mailConf_004
        smtpPuerto = ini_Ad.mailconf_005
        nombreRemitente = ini_Ad.mailConf_003
        correoRemitente = ini_Ad.mailConf_002
        contrasenaCorreo = ini_Ad.mailConf_001

    End Sub

    Public Sub MostrarConfiguracionCorreo()
        TextBox_SMTPServer.Text = smtpServidor
        TextBox_SMTPPort.Text = smtpPuerto
        TextBox_Nombre.Text = nombreRemitente
        TextBox_Correo.Text = correoRemitente
        TextBox_Contrasena.Text = contrasenaCorreo
    End Sub

    ''' <summary>
    ''' Saves the ini_Ad entries under the "mailConf-" prefix. The flag only controls the success
    ''' message, and failures go to LanzarFormaDeExcepciones instead of reaching the caller.
    ''' </summary>
    Public Sub RegistroConfiguracionCorreo(ByVal mensajeActualizar As Boolean)
        Try
            csInicializacion.ActualizarConfiguracionesSistema("mailConf-", ini_Ad)

            If mensajeActualizar = True Then
                MsgBox("Se actualizó correctamente la configuración del servidor SMTP", vbInformation, Mensaje_emergente)
            End If

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "no se pudo actualizar la configuración del servidor SMTP")

        End Try

    End Sub


    Public Sub ExtraerVariables_Iniciacion()
        modFunciones.ExtraerVariables_Iniciacion()

    End Sub

    Public Sub SetIni()
        ' The password is stored untrimmed, so leading or trailing spaces stay part of it, while
        ' the other four values are trimmed.
        ini_Ad.mailConf_001 = TextBox_Contrasena.Text
        ini_Ad.mailConf_002 = TextBox_Correo.Text.Trim
        ini_Ad.mailConf_003 = TextBox_Nombre.Text.Trim
        ini_Ad.mailConf_004 = TextBox_SMTPServer.Text.Trim
        ini_Ad.mailconf_005 = TextBox_SMTPPort.Text.Trim
    End Sub

    Public Sub Load_Inf()
        ObtenerConfiguracionSistema(True)
        MostrarConfiguracionCorreo()
    End Sub

    'Servidor SMTP
    Public Sub DefinirSmtp_Cliente()
        'Cargar la información del correo electrónico en la variable que define la estructura su uso
        smtp_Class.SMTP_Server = smtpServidor
        ' The port is passed on as the text the user typed, with no numeric conversion here.
        smtp_Class.SMTP_Port = smtpPuerto
        smtp_Class.Nombre = nombreRemitente
        smtp_Class.Correo = correoRemitente
        smtp_Class.Contrasena = contrasenaCorreo
    End Sub

    Private Sub FrmAdministradorCorreo_Cliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_Inf()
    End Sub


    Private Sub Button_Actualizar_Click(sender As Object, e As EventArgs) Handles Button_Actualizar.Click

        ValidarCampos()
        ' Extraction runs before SetIni so that the edited mail values are written over freshly
        ' extracted data instead of being replaced by it afterwards.
        ExtraerVariables_Iniciacion()
        SetIni()
        ' False skips a second extraction, so the fields receive exactly the values SetIni just
        ' wrote.
        ObtenerConfiguracionSistema(False)

        DefinirSmtp_Cliente()
        ' Both branches save the settings; a failed validation only suppresses the confirmation
        ' message.
        If MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(smtp_Class) = True Then

            RegistroConfiguracionCorreo(True)
        Else
            'Si la configuracion es errónea
            RegistroConfiguracionCorreo(False)

        End If
        ' Reloads from the stored settings so the boxes show what was actually saved.
        Load_Inf()
    End Sub

    Private Sub Button_CorreoPrueba_Click(sender As Object, e As EventArgs) Handles Button_CorreoPrueba.Click
        Dim frmTestMail As New FrmTestMail

        ' Built from the fields, not the text boxes, so edits that have not been saved are not
        ' part of the test.
        DefinirSmtp_Cliente()
        If MailTC_FuncionesGenerales.ValidarConfiguracionCorreo(smtp_Class) = True Then
            ''Ir a comprobar el correo 
            frmTestMail.smtp_Class = smtp_Class

            frmTestMail.ShowDialog()
            frmTestMail.Close()
        Else
            MsgBox("Debe establecer primero un servidor SMTP válido", vbInformation, Mensaje_emergente)

        End If
        ' Dispose runs on both paths because the form is created before validation decides whether
        ' it is shown.
        frmTestMail.Dispose()

    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim abrir As New RutasTempoAyuda

        abrir.ruta_tempoayuda(carpeta_correo, archivo_corr)
    End Sub

End Class
End Namespace
