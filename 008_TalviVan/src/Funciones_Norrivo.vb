' Loads the external API settings from the database, builds and authenticates a client with them,
' and turns API error bodies into message boxes. CargarDesdeBD must run before
' IniciaClienteAPIAsync, because the client is built from the shared iniMANTExt settings it fills.
' Authentication runs in an Async Sub, so IniciaClienteAPIAsync returns before it finishes, and
' iniMANTExt.tokenAut is set later. ControlErrores_Respuesta checks an error body against two
' response shapes with Validar_JsonToClass. It deserializes only a shape whose property names all
' appear in the JSON.
Imports Tempo_API_Contpaq
Imports Microsoft.Identity.Client
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports VariablesDeIniciacion

Namespace TalviVan
Public Class Funciones_Norrivo

    Public Sub CargarDesdeBD()
        ' Only the first row of the configuration table is read, so an empty table makes Rows(0)
        ' throw.
        Dim Config As DataTable = modVariables.csInicializacion.Obtener_ConfiguracionesSistema_TempoAPI()

        ' Client_ID and Key_Secret are trimmed before decryption, while the other values are not.
        ' Scopes is stored as read, without decryption, because ObtenerAuth_Contpaqi later splits
        ' it on commas.
        With VariablesDeIniciacion.modVariables.iniMANTExt
            .Client_ID = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Client_ID").ToString.Trim)
            .Key_Secret = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Key_Secret").ToString.Trim)
            .Scopes = Config.Rows(0)("Scopes").ToString
            .Authority = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Authority").ToString)
            .Callback = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Callback").ToString)
            .Signin_Policy = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Signin_Policy").ToString)
            .Primary_key = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Primary_key").ToString)
            .Secondary_key = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Secondary_key").ToString)
            .Base_address = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Base_address").ToString)
            .Usuario_Norrivo = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Usuario_Norrivo").ToString)
            .Clave_Norrivo = modVariables.csFuncionesGenerales.Desencripta(Config.Rows(0)("Clave_Norrivo").ToString)
        End With
    End Sub

    Public Sub IniciaClienteAPIAsync()
        Dim ClientAuth As New ClientAuth_Contpaqi(
                               VariablesDeIniciacion.modVariables.iniMANTExt.Client_ID,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Key_Secret,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Scopes,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Authority,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Callback,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Signin_Policy,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Secondary_key,
                               VariablesDeIniciacion.modVariables.iniMANTExt.Base_address)

        ClientAuth.BuildClient()
        ' This call is not awaited, since the target is an Async Sub, so code that runs after this
        ' method cannot count on tokenAut being set yet.
        ObtenerAuth_Contpaqi(ClientAuth)
    End Sub

    Public Sub ControlErrores_Respuesta(ByRef data As String)

        ' Validamos sí contiene estructura para la clase de respuesta
        Dim Valida_Estructura As String = Validar_JsonToClass(Of Model_Response_V1)(json:=data)
        ' Only a single-object match is accepted here. An array of matching objects returns
        ' "OK_Array" and falls through to the next shape.
        If Valida_Estructura = "OK_Object" Then
            Dim result As Model_Response_V1 = JsonConvert.DeserializeObject(Of Model_Response_V1)(data)

            MsgBox("type: " + result.type + vbCrLf +
                   "title: " + result.title + vbCrLf +
                   "status: " + result.status + vbCrLf +
                   "detail: " + result.detail, MsgBoxStyle.Information, APINorrivo.Utilidades.ProgramName)
        Else
            ' Intentamos la clase alterna 2
            Valida_Estructura = Validar_JsonToClass(Of Model_Response_OtherUnknown)(json:=data)
            If Valida_Estructura = "OK_Object" Then
                Dim result As Model_Response_OtherUnknown = JsonConvert.DeserializeObject(Of Model_Response_OtherUnknown)(data)

                MsgBox("Codigo: " + result.statusCode.ToString() + vbCrLf +
                   "message: " + result.message, MsgBoxStyle.Information, APINorrivo.Utilidades.ProgramName)
            Else
                ' Reached for arrays and for text that matches neither shape, including text that is not JSON.
                MsgBox("Se encontró un error no controlado" & vbCrLf & data, MsgBoxStyle.Exclamation, APINorrivo.Utilidades.ProgramName)
            End If
        End If
    End Sub

    ' Valida la estrucutura del JSON
    Public Function Validar_JsonToClass(Of T)(ByRef json As String) As String
        ' A JSON array, or text that is not JSON, makes JObject.Parse throw JsonReaderException.
        ' It is swallowed here so the array attempt below can run.
        Try
            Dim jsonObj As JObject = JObject.Parse(json)
            If ValidaJsonStruct(Of T)(jsonObj) = True Then
                Return "OK_Object"
            End If
        Catch ex As JsonReaderException
        End Try

        Try
            Dim jsonArray As JArray = JArray.Parse(json)
            ' An empty array passes All. For example, "[]" returns "OK_Array" for any T.
            If jsonArray.All(Function(item) TypeOf item Is JObject AndAlso ValidaJsonStruct(Of T)(item)) Then
                Return "OK_Array"
            End If
        Catch ex As JsonReaderException
        End Try

        ' An empty string means the text is neither a matching object nor an array whose elements
        ' all match.
        Return ""
    End Function

    Private Function ValidaJsonStruct(Of T)(ByVal jsonObj As JToken) As Boolean
        ' Every public property name of T must exist as a key in the JSON, and the lookup is
        ' case-sensitive. Extra JSON keys are ignored, and a key whose value is JSON null still
        ' counts as present.
        Dim propertyNames As HashSet(Of String) = GetType(T).GetProperties().Select(Function(p) p.Name).ToHashSet()

        For Each propName As String In propertyNames
            If propName = "[Index]" Then
                propName = "Index"
            End If

            ' When jsonObj is an object, the indexer returns Nothing for a missing key, and that
            ' rejects the whole structure.
            If (jsonObj(propName) Is Nothing) Then
                Return False
            End If
        Next

        Return True
    End Function

    Private Async Sub ObtenerAuth_Contpaqi(ByVal cliente As ClientAuth_Contpaqi)
        Try
            Dim authContpaqi As AuthenticationResult
            Dim listScopes As List(Of String) = New List(Of String)()
            ' The scopes are split on commas without trimming. For example, "a, b" yields "a" and
            ' " b".
            Dim scopes() As String = iniMANTExt.Scopes.Split(","c)

            For Each s As String In scopes
                listScopes.Add(s)
            Next

            authContpaqi = Await cliente.DoAuthenticateAut(listScopes)
            Dim account As IAccount = authContpaqi.Account

            iniMANTExt.tokenAut = authContpaqi?.IdToken
        Catch ex As Exception
            ' Any failure, including one from authentication, is only shown in a message box and
            ' is not passed to the caller. In that case tokenAut keeps its previous value.
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation, APINorrivo.Utilidades.ProgramName)
        End Try
    End Sub

End Class
End Namespace
