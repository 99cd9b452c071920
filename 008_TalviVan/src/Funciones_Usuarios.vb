' Wraps user operations on funcionesGenerales (lookup, registration, activation toggling and
' update) and makes each asynchronous call synchronous by running it on the thread pool and
' waiting on it. GetUsuarios fetches a list and keeps one chosen user in model_Usuario. PutUsuario
' later sends whatever model_Usuario holds, so a successful GetUsuarios, or an assignment to the
' public field, must come before it. The tipoUsuario and estatusUsuario fields also feed both the
' lookup filter and new registrations.
Namespace TalviVan
Public Class Funciones_Usuarios
    Private funcionesGenerales As TCC_FuncionesGenerales_V1

    Public Sub New()
        funcionesGenerales = New TCC_FuncionesGenerales_V1
    End Sub

    Public model_Usuario As C_UsuarioViewModel
    Private listaUsuarios As IList(Of C_UsuarioViewModel)
    Private tipoUsuario As Integer
    Public jwtoken As String
    Private estatusUsuario As String
    Private textoAuxiliar As String


    ''' <summary>
    ''' Returns True only when a user was chosen into model_Usuario. Which blank arguments are given
    ''' picks the rule. In VB, comparing a String to Nothing with = is true for both Nothing and "".
    ''' </summary>
    Public Function GetUsuarios(ByVal token As String, ByVal nsTC As String, ByVal email As String, ByVal idTipoUsuario As Integer) As Boolean

        ' Clearing first means a failed lookup can never leave an earlier user behind for
        ' PutUsuario.
        model_Usuario = Nothing

        ' Task.Run puts the await on the thread pool, so the blocking Wait does not need the
        ' caller's context to resume.
        Task.Run(
        Async Function() As Task
            Me.listaUsuarios = Await Me.funcionesGenerales.ObtenerUsuario_Api(token, nsTC, email)
        End Function).Wait()

        If Me.listaUsuarios Is Nothing Then
            Return False
        Else

            If email = Nothing And idTipoUsuario = 0 Then
                Me.model_Usuario = Me.listaUsuarios.FirstOrDefault()
            Else
                If nsTC = Nothing And idTipoUsuario = 0 Then
                    ' Reached only with a non-blank email. Upper-casing both sides makes the match
                    ' case-insensitive.
                    Me.model_Usuario = Me.listaUsuarios.FirstOrDefault(Function(x) x.email.ToUpper() = email.ToUpper())

                Else

                    If nsTC = Nothing And email = Nothing Then
                        ' A user must match the requested type id and also this instance's
                        ' tipoUsuario and estatusUsuario fields.
                        Me.model_Usuario = Me.listaUsuarios.FirstOrDefault(Function(x) x.idTipoUsuario = idTipoUsuario And x.tipoUsuario = Me.tipoUsuario And x.estatus = Me.estatusUsuario)

                    Else

                        ' This is the fallback when several filters were supplied. The first row
                        ' is taken only if it has an email, and an empty list leaves model_Usuario
                        ' Nothing.
                        If Me.listaUsuarios.Count > 0 AndAlso Me.listaUsuarios(0).email IsNot Nothing Then
                            Me.model_Usuario = Me.listaUsuarios.FirstOrDefault()
                        End If
                    End If
                End If
            End If

            If Me.model_Usuario IsNot Nothing Then
                Return True
            Else
                Return False
            End If

        End If

    End Function

    ' Procedimientos para ACCMovil
    Public Function RegistroUsuarioEmpleado_ACCMovil(ByVal jwtToken As String, ByVal email As String, ByVal password As String,
                                                     ByVal nombres As String, ByVal apellidos As String, ByVal idTipoUsuario As Integer) As Integer

        ' The email doubles as userName, the id is left empty, and the status starts as "1".
        Dim usuario As C_UsuarioViewModel = New C_UsuarioViewModel

        Dim resultado As Integer = 0

        usuario.id = String.Empty
        usuario.userName = email

        usuario.email = email

        usuario.password = password

        usuario.nombres = nombres
        usuario.apellidos = apellidos
        usuario.idTipoUsuario = idTipoUsuario
        usuario.tipoUsuario = Me.tipoUsuario

        usuario.comboTU = String.Empty

        usuario.estatus = "1"

        Task.Run(
        Async Function() As Task

            resultado = Await Me.funcionesGenerales.RegistrarUsuario_Api(jwtToken, usuario)

        End Function).Wait()

        ' This is the API's integer result, passed through unchanged for the caller to interpret.
        Return resultado

    End Function

    Public Function InAcUsuario(ByVal jwtToken As String, ByVal idUsuario As String) As Boolean

        Dim flg_respuesta As Boolean = False

        Dim intResultado As Integer = 0

        Task.Run(
        Async Function() As Task

            intResultado = Await Me.funcionesGenerales.AcInUsuario(jwtToken, idUsuario)

        End Function).Wait()

        ' Only USUARIO_OK yields True, and every other code, listed or not, gives False.
        Select Case intResultado
            Case Constantes.USUARIO_OK
                flg_respuesta = True
                Return flg_respuesta
            Case Constantes.USUARIO_BAD_REQUEST
                flg_respuesta = False
                Return flg_respuesta
            Case Constantes.USUARIO_FALTA_TOKEN
                flg_respuesta = False
                Return flg_respuesta
            Case Constantes.USUARIO_ERROR_SERVIDOR
                flg_respuesta = False
                Return flg_respuesta
            Case Else
                flg_respuesta = False
                Return flg_respuesta
        End Select

    End Function

    Public Function PutUsuario(ByVal jwtToken As String) As Boolean

        Dim flg_respuesta As Boolean = Nothing

        Dim cls_respuesta As New C_TCRespuesta
        Dim intStatusCode As Integer = 0

        cls_respuesta = Nothing

        Task.Run(
        Async Function() As Task

            cls_respuesta = Await Me.funcionesGenerales.PutUsuario(jwtToken, Me.model_Usuario)

        End Function).Wait()

        ' The response's Respuesta value is read as an HTTP status code.
        intStatusCode = cls_respuesta.Respuesta


        Select Case intStatusCode

            ' An update counts as successful only on 204 No Content, not on 200.
            Case Net.HttpStatusCode.NoContent
                flg_respuesta = True
                Return flg_respuesta
            Case Net.HttpStatusCode.BadRequest
                flg_respuesta = False
                Return flg_respuesta
            Case Net.HttpStatusCode.Unauthorized
                flg_respuesta = False
                Return flg_respuesta
            Case Net.HttpStatusCode.NotFound
                flg_respuesta = False
                Return flg_respuesta
            Case Net.HttpStatusCode.PaymentRequired
            Case Net.HttpStatusCode.Forbidden

        End Select

        ' Reached for 402, 403 and unlisted codes; flg_respuesta started as Nothing, which for a
        ' Boolean is False.
        Return flg_respuesta

    End Function

End Class
End Namespace
