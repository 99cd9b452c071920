' Two-stage sign-in for a form. ValidarDatos requires both text boxes to be filled. LogIn first
' gets a token from fixed credentials and uses it to load client, series and user data into
' Api_Resources. It then signs in again with the user's email and a password built from a base
' value plus the client token. Both sign-ins share the appLogin object.
Namespace TalviVan
Public Class FrmVirtualLogIn

    ''' <summary>
    ''' The user box is checked first, so if both are empty only the user prompt shows and focus
    ''' goes there.
    ''' </summary>
    Public Function ValidarDatos() As Boolean
        If TextBox_Usuario.TextLength = 0 Then
            MsgBox("Ingrese Usuario", MsgBoxStyle.Information, "TEMPO")
            Me.TextBox_Usuario.Focus()
            Return False
        ElseIf TextBox_Contraseña.TextLength = 0 Then
            MsgBox("Ingrese Contraseña", MsgBoxStyle.Information, "TEMPO")
            Me.TextBox_Contraseña.Focus()
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' LogIn uses this helper for both token requests, the second for client data and the third for
    ''' the user lookup.
    ''' </summary>
    Dim objTempoVirtual As New TCC_FuncionesGenerales_V1
    Dim objTempoClientes As New TCC_FuncionesGenerales_V2
    Dim objTempoUsuarios As New Funciones_Usuarios
    Dim appLogin As New C_AppLogin
    Dim v_email As String = String.Empty
    Dim v_password As String = String.Empty
    Public jwt_token As String = String.Empty

    Dim AppLicenciaTalviVan As String = ini_Ad.LicNS_TalviVan
    Dim token_CteTC As String = String.Empty
    Dim idcliente_tc As Integer = 0
    ''' <summary>
    ''' Read once when the form is created; the base password is later joined with the client token.
    ''' </summary>
    Dim appUsuarioPassword_Base As String = NoticeTextReader.ReadNoticeText(799062493, 191412869, 506402139)    'Constante
    Dim appUsuarioEmail As String = NoticeTextReader.ReadNoticeText(540367901, 191412575, 506402157)      'Constante
    Dim appUsuarioPassword_Final As String = NoticeTextReader.ReadNoticeText(1426018620, 191412515, 506402163)    'Constante

    Dim jwtokenTCC As String = String.Empty
    Dim appUsuarioEmailJwt As String = String.Empty
    Dim appUsuarioPassword_Cliente As String = String.Empty
    Public Function LogIn() As Boolean
        Me.Cursor = Cursors.WaitCursor

        'Log In Inicial
        appLogin.email = appUsuarioEmail
        appLogin.password = appUsuarioPassword_Final
        ' This first token authorizes the client and user queries that follow.
        jwtokenTCC = objTempoVirtual.LogInToken(appLogin)
        ' On failure nothing is copied into Api_Resources.
        If objTempoClientes.ObtenerModelos_GeneralClienteTC(jwtokenTCC, ini_Ad.LicNS_TalviVan) = False Then
            Return False
        End If

        Api_Resources.model_Cliente_Dto = objTempoClientes.model_Cliente_Dto
        Api_Resources.model_TCSerie_Dto = objTempoClientes.model_TCSerie_Dto


        idcliente_tc = Api_Resources.model_Cliente_Dto.id
        token_CteTC = Api_Resources.model_TCSerie_Dto.tokenCliente
        'Obtener datos del usuario
        If objTempoUsuarios.GetUsuarios(jwtokenTCC, AppLicenciaTalviVan, Nothing, 0) Then
            appUsuarioEmailJwt = objTempoUsuarios.model_Usuario.email
            Api_Resources.model_Usuario_Seg = objTempoUsuarios.model_Usuario
        End If
        'LogIn con identificación de empresa
        appUsuarioPassword_Cliente = String.Concat(appUsuarioPassword_Base, token_CteTC)
        ' Reuses appLogin, overwriting the first-stage credentials.
        appLogin.email = appUsuarioEmailJwt
        appLogin.password = appUsuarioPassword_Cliente
        Api_Resources.jwtoken = objTempoVirtual.LogInToken(appLogin)

        ' Success needs a token that is not Nothing and differs from a fixed value read like the
        ' constants above.
        If Api_Resources.jwtoken IsNot Nothing AndAlso Api_Resources.jwtoken <> NoticeTextReader.ReadNoticeText(419059473, 191412515, 506402135) Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button_LogIn.Click

    End Sub
End Class
End Namespace
