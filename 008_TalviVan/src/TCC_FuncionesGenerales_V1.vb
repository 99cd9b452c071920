' Wraps calls to a REST service for logging in, users, mobile access, employees, evidence and
' terminal commands. Each call builds its URL from path.urlBase or path.url_Comandos plus a route
' and optional query, then passes it through StripUnicodeCharactersFromString. It adds the token
' header (Constantes.TOKEN_INFO followed by the token) to a new HttpClient, sends the request and
' maps the HTTP status to a list, DataTable, integer code, C_TCRespuesta or Boolean. LogInToken
' returns the JWT string, and the other methods take a token string as their first argument. Every
' request stores its reply in the shared response field, so concurrent calls on one instance
' overwrite each other's reply. LogInToken and ObtenerAccMoviles block the caller by running the
' async work with Task.Run(...).Wait().
Imports ExcelDataReader
Imports Microsoft.Identity.Client
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.ComponentModel
Imports System.Data.Common
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports TalviVan.modVariables
Namespace TalviVan
Public Class TCC_FuncionesGenerales_V1
    ''' <summary>
    ''' Supplies the base addresses (urlBase, url_Comandos) and the route suffixes that every method
    ''' concatenates into its URL.
    ''' </summary>
    Public path As New urlPaths

    ''' <summary>
    ''' Holds the reply of whichever request ran last on this instance; each method assigns it
    ''' before inspecting the status.
    ''' </summary>
    Public response As HttpResponseMessage

    ''' <summary>
    ''' Set by LogInToken from the login reply; LogInToken returns its JwtToken.
    ''' </summary>
    Public model_AuthUsuario As C_AuthUsuario

    Public model_Usuario As C_UsuarioViewModel

    Public model_LogIn As New C_AppLogin
    Private intAuxiliar As Integer
    ''' <summary>
    ''' Keeps the last list that GetComandos_Api deserialized, in addition to returning it.
    ''' </summary>
    Dim listaComandos As IList(Of CTCTerminalesCMD)
    Public jwtoken As String
    Dim strAuxiliar1 As String
    Dim strAuxiliar2 As String
    ''' <summary>
    ''' Keeps the last user list that ObtenerUsuario_Api deserialized, in addition to returning it.
    ''' </summary>
    Dim listaUsuarios As IList(Of C_UsuarioViewModel)
    Public Function LogInToken(logIn As C_AppLogin) As String
        ' Wait blocks until the lambda finishes, so model_AuthUsuario is assigned before the
        ' Return below reads it. Any exception inside, such as the one from
        ' EnsureSuccessStatusCode, reaches the caller wrapped in an AggregateException.
        Task.Run(
                Async Function() As Task
                    Dim client As HttpClient = New HttpClient()

                    Dim url As String = path.urlBase + path.V1_Usuarios_LogIn

                    ' model_LogIn is created with this object; its fields are overwritten, not the
                    ' object replaced.
                    model_LogIn.email = logIn.email
                    model_LogIn.password = logIn.password

                    Dim json As String = JsonConvert.SerializeObject(model_LogIn)

                    Dim content As StringContent =
                        New StringContent(
                            json,
                            Encoding.UTF8,
                            Constantes.TIPO_APPLICATION_JSON
                        )

                    response = Await client.PostAsync(url, content)

                    ' A non-2xx login reply throws here, so model_AuthUsuario is not reassigned
                    ' and the method exits through the exception instead of returning a token.
                    response.EnsureSuccessStatusCode()

                    Dim stringResponse As Task(Of String) = response.Content.ReadAsStringAsync()

                    model_AuthUsuario =
                        JsonConvert.DeserializeObject(Of C_AuthUsuario)(stringResponse.Result)

                End Function
        ).Wait()


        Return model_AuthUsuario.JwtToken

    End Function

    ''' <summary>
    ''' Synchronous wrapper over GetAccMoviles_Api. It returns whatever that method yields,
    ''' including Nothing when the status is not 200 OK.
    ''' </summary>
    Public Function ObtenerAccMoviles(jwtoken_sent As String, idCliente As Integer) As DataTable

        ' The empty table is only a starting value; the awaited result replaces it and may be
        ' Nothing.
        Dim dtAMoviles As New DataTable


        Task.Run(
            Async Function() As Task
                dtAMoviles = Await GetAccMoviles_Api(jwtoken_sent, idCliente)
            End Function
        ).Wait()

        ObtenerAccMoviles = dtAMoviles
    End Function

    ''' <summary>
    ''' Turns a JSON array into a list of T element by element, so one bad element does not discard
    ''' the rest. For example, if the second of three elements cannot be converted, the list holds
    ''' two objects and InvalidJsonElements holds one JSON string. Input that is not a JSON array
    ''' makes JArray.Parse throw, and that exception is not caught here.
    ''' </summary>
    Public Shared Function DeserializeToList(Of T)(jsonString As String) As IList(Of T)
        ' Reset at the start of each call, so the field stays Nothing when every element converts.
        InvalidJsonElements = Nothing
        Dim jsonArray As JArray = JArray.Parse(jsonString)
        Dim objectsList As IList(Of T) = New List(Of T)()

        For Each token As JToken In jsonArray
            Try
                objectsList.Add(token.ToObject(Of T)())
            Catch ex As Exception
                ' this catch-block handles exceptions thrown when input json is not valid
                ' and cannot be correctly deserialized 
                ' the invalid jToken element json is saved in a list for further inspection
                InvalidJsonElements = If(InvalidJsonElements, New List(Of String)())
                InvalidJsonElements.Add(token.ToString())
            End Try
        Next

        Return objectsList
    End Function

    ''' <summary>
    ''' Shared by all instances and threads; it reflects only the most recent DeserializeToList
    ''' call.
    ''' </summary>
    Public Shared InvalidJsonElements As List(Of String)

    ''' <summary>
    ''' Every character that is not ASCII is dropped, not replaced, because the replacement fallback
    ''' is an empty string. For example "José" becomes "Jos". This runs on the whole URL, including
    ''' query values such as nstc (email is escaped first), so a non-ASCII value reaches the server changed.
    ''' </summary>
    Public Function StripUnicodeCharactersFromString(inputValue As String) As String
        ' Encoding.Convert decodes the UTF-8 bytes and re-encodes them with the custom ASCII
        ' encoder, whose empty replacement fallback drops the unmappable characters.
        ' Encoding.ASCII.GetString then reads back bytes that are all ASCII.
        Return Encoding.ASCII.GetString(Encoding.Convert(Encoding.UTF8, Encoding.GetEncoding(Encoding.ASCII.EncodingName, New EncoderReplacementFallback(String.Empty), New DecoderExceptionFallback()), Encoding.UTF8.GetBytes(inputValue)))
    End Function

    Public Async Function ObtenerUsuario_Api(jwtoken_sent As String, Optional nstc As String = Nothing, Optional email As String = Nothing) As Task(Of IList(Of C_UsuarioViewModel))

        ' A new client per call keeps the token header from piling up across calls, since
        ' DefaultRequestHeaders.Add appends.
        Dim client As HttpClient = New HttpClient()

        Dim strKey As String
        Dim EscUrl As String

        ' In Visual Basic, comparing a string with Nothing treats Nothing as an empty string, so
        ' an empty nstc also leaves strKey empty.
        If nstc = Nothing Then
            strKey = ""
        Else
            strKey = Constantes.NSTC_PARA_API & nstc
        End If

        If email <> Nothing Then
            strKey = Constantes.EMAIL_PARA_API & Uri.EscapeDataString(email)
        End If

        Dim url As String = path.urlBase & path.V1_Usuarios & strKey
        EscUrl = StripUnicodeCharactersFromString(url)

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken_sent)

        response = Await client.GetAsync(EscUrl)

        ' Non-2xx replies throw here, so the Case Else below is reached only for other 2xx codes
        ' such as 204.
        response.EnsureSuccessStatusCode()

        Select Case response.StatusCode
            Case HttpStatusCode.OK
                Dim stringResponse As Task(Of String) = response.Content.ReadAsStringAsync

                listaUsuarios = JsonConvert.DeserializeObject(Of IList(Of C_UsuarioViewModel))(stringResponse.Result)


                Return listaUsuarios
            Case Else
                Return Nothing
        End Select

    End Function
    ''' <summary>
    ''' Returns one of the Constantes.USUARIO_* codes instead of throwing. The literal token "TOKEN"
    ''' counts as missing, and no request is sent.
    ''' </summary>
    Public Async Function RegistrarUsuario_Api(jwtoken_sent As String, usuario As C_UsuarioViewModel) As Task(Of Integer)

        Dim client As HttpClient = New HttpClient()

        If jwtoken_sent = "TOKEN" Then
            Return Constantes.USUARIO_FALTA_TOKEN
        End If

        Dim url As String = path.urlBase & path.V1_Usuarios_RegistroUsuario
        Dim EscUrl As String = StripUnicodeCharactersFromString(url)

        Dim json As String = JsonConvert.SerializeObject(usuario)

        Dim content As StringContent =
        New StringContent(
            json,
            Encoding.UTF8,
            Constantes.TIPO_APPLICATION_JSON
        )
        ' The header add is inside the Try as well, so a header value the client rejects also
        ' yields USUARIO_ERROR_SERVIDOR.
        Try
            client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken_sent)

            response = Await client.PostAsync(EscUrl, content)

            ' A non-2xx reply throws and is caught below as USUARIO_ERROR_SERVIDOR, so
            ' USUARIO_BAD_REQUEST comes back only for 2xx codes other than 200.
            response.EnsureSuccessStatusCode()

            If response.StatusCode = HttpStatusCode.OK Then
                Return Constantes.USUARIO_OK
            Else
                Return Constantes.USUARIO_BAD_REQUEST
            End If
        Catch ex As Exception
            Return Constantes.USUARIO_ERROR_SERVIDOR
        End Try

    End Function

    ''' <summary>
    ''' Sends a bodiless POST to the route with id appended. It returns USUARIO_OK only when the
    ''' reply is 204 NoContent, and the same code mapping as RegistrarUsuario_Api otherwise.
    ''' </summary>
    Public Async Function AcInUsuario(jwtoken_sent As String, id As String) As Task(Of Integer)

        Dim client As HttpClient = New HttpClient()

        If jwtoken_sent = "TOKEN" Then
            Return Constantes.USUARIO_FALTA_TOKEN
        End If

        ' Only Nothing is rejected; an empty id still produces a request to the bare route.
        If IsNothing(id) Then
            Return Constantes.USUARIO_BAD_REQUEST
        End If

        ' The empty literal adds nothing, so id is joined to the route with no separator. For
        ' example, route "x/" and id "15" give "x/15".
        Dim url As String = path.urlBase + path.v1_Usuarios_AcIn + "" + id
        Dim EscUrl As String = StripUnicodeCharactersFromString(url)

        Try
            client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken_sent)

            response = Await client.PostAsync(EscUrl, Nothing)

            response.EnsureSuccessStatusCode()

            If response.StatusCode = HttpStatusCode.NoContent Then
                Return Constantes.USUARIO_OK
            Else
                Return Constantes.USUARIO_BAD_REQUEST
            End If
        Catch ex As Exception
            Return Constantes.USUARIO_ERROR_SERVIDOR
        End Try
    End Function

    ''' <summary>
    ''' Reports the outcome in C_TCRespuesta: Respuesta holds a status number, Registros a count and
    ''' Tipo a message or body. The token is checked before usuario.id, so an empty token wins when
    ''' both are missing.
    ''' </summary>
    Public Async Function PutUsuario(jwtoken_sent As String, usuario As C_UsuarioViewModel) As Task(Of C_TCRespuesta)


        Dim client As HttpClient
        Dim response_i As C_TCRespuesta

        client = New HttpClient()

        response_i = New C_TCRespuesta

        Dim url As String = path.urlBase & path.V1_Usuarios
        Dim EscUrl As String = StripUnicodeCharactersFromString(url)

        If String.IsNullOrEmpty(jwtoken_sent) Then
            response_i.Respuesta = 400 'BadRequest
            response_i.Registros = 1
            response_i.Tipo = Constantes.TIPO_FALTA_TOKEN
            Return response_i
        End If

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken_sent)

        ' The header was already added, but this return happens before any request is sent.
        If String.IsNullOrEmpty(usuario.id) Then
            response_i.Respuesta = 400
            response_i.Registros = 1
            response_i.Tipo = Constantes.TIPO_BAD_REQUEST
            Return response_i
        End If

        Try
            Dim json As String = JsonConvert.SerializeObject(usuario)

            Dim content As StringContent =
                    New StringContent(
                        json,
                        Encoding.UTF8,
                        Constantes.TIPO_APPLICATION_JSON
                    )

            response = Await client.PutAsync(EscUrl, content)


            ' A non-2xx reply throws here and ends in the Catch, which reports 401 with the
            ' exception message. For example, a 404 reply comes back as Respuesta 401.
            response.EnsureSuccessStatusCode()

            Dim stringResponse As String = Await response.Content.ReadAsStringAsync

            ' On 204, Tipo receives the reply body, which is normally empty for that status.
            If response.StatusCode = HttpStatusCode.NoContent Then
                response_i.Respuesta = 204
                response_i.Registros = 1
                response_i.Tipo = stringResponse
                Return response_i
            End If

            If response.StatusCode = HttpStatusCode.Unauthorized Then
                response_i.Respuesta = 401
                response_i.Respuesta = 0
                response_i.Tipo = response.ReasonPhrase
                Return response_i
            End If
            If response.StatusCode = HttpStatusCode.NotFound Then
                response_i.Respuesta = 404
                response_i.Registros = 0
                response_i.Tipo = response.ReasonPhrase
                Return response_i
            End If

            ' Other 2xx replies, such as 200, return the object with the values C_TCRespuesta was
            ' constructed with.
            Return response_i

        Catch ex As Exception
            response_i.Respuesta = 401
            response_i.Registros = 0
            response_i.Tipo = ex.Message
            Return response_i
        End Try

    End Function

    ''' <summary>
    ''' There is no EnsureSuccessStatusCode here, so any status other than 200 returns Nothing
    ''' rather than throwing. idCliente is appended to the route with no separator.
    ''' </summary>
    Public Async Function GetAccMoviles_Api(jwtoken_sent As String, idCliente As Integer) As Task(Of DataTable)

        Dim client As HttpClient

        client = New HttpClient()

        Dim url As String = path.urlBase + path.V1_AccMoviles + "" + idCliente.ToString
        Dim EscUrl As String = StripUnicodeCharactersFromString(url)


        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken_sent)

        response = Await client.GetAsync(EscUrl)

        Select Case response.StatusCode
            Case HttpStatusCode.OK
                Dim stringResponse As Task(Of String) = response.Content.ReadAsStringAsync
                Dim dtDatos As DataTable
                ' Json.NET's DataTable conversion expects an array of flat objects and builds the
                ' columns from the properties it reads.
                dtDatos = Newtonsoft.Json.JsonConvert.DeserializeObject(Of DataTable)(stringResponse.Result)
                Return dtDatos

            Case Else
                Return Nothing
        End Select


    End Function


    ''' <summary>
    ''' Builds "?idCliente=&lt;id&gt;" and adds "&amp;accMovil=1" only when accMovil is 1; any other
    ''' value omits the filter. For example, idCliente 5 and accMovil 0 give "?idCliente=5".
    ''' </summary>
    Public Async Function GetEmpleados_Api(jwtoken As String, idCliente As Integer, accMovil As Integer) As Task(Of DataTable)

        Dim client As HttpClient
        Dim EscUrl As String
        Dim strKeyCliente As String = String.Empty

        client = New HttpClient()

        strKeyCliente = "?idCliente=" & idCliente.ToString
        If accMovil = 1 Then
            strKeyCliente = strKeyCliente & "&accMovil=" & accMovil.ToString
        End If


        Dim url As String = path.urlBase & path.V1_Empleados & strKeyCliente
        EscUrl = StripUnicodeCharactersFromString(url)

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

        response = Await client.GetAsync(EscUrl)

        Select Case response.StatusCode
            Case HttpStatusCode.OK

                Dim stringResponse As Task(Of String) = response.Content.ReadAsStringAsync()

                Dim empleados As IList(Of C_TCEmpleados) =
                    JsonConvert.DeserializeObject(Of IList(Of C_TCEmpleados))(
                        stringResponse.Result
                    )

                ' Keeps only employees whose serieId equals Api_Resources.model_TCSerie_Dto.id, so
                ' that object must be set before this call.
                Dim empFiltro As IList(Of C_TCEmpleados) =
                    empleados _
                    .Where(Function(e) e.serieId = Api_Resources.model_TCSerie_Dto.id) _
                    .ToList()

                ' ToList creates a List, so passing the IList where toDatatable expects a List
                ' succeeds at run time.
                Return toDatatable(empFiltro)

            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Posts the employee and returns the id from the reply, with any id of zero or below reported
    ''' as 0. A non-2xx reply throws from EnsureSuccessStatusCode.
    ''' </summary>
    Public Async Function PostEmpleados_Api(jwtoken As String, modeloEmpleado As C_TCEmpleados) As Task(Of Integer)

        Dim client As HttpClient
        Dim EscUrl As String

        client = New HttpClient()

        Dim url As String = path.urlBase & path.V1_Empleados
        EscUrl = StripUnicodeCharactersFromString(url)


        Dim json As String = JsonConvert.SerializeObject(modeloEmpleado)

        Dim content As StringContent =
            New StringContent(
                json,
                Encoding.UTF8,
                Constantes.TIPO_APPLICATION_JSON
            )

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

        response = Await client.PostAsync(EscUrl, content)


        response.EnsureSuccessStatusCode()
        Dim idEmp As C_idEmpleado = JsonConvert.DeserializeObject(Of C_idEmpleado)(response.Content.ReadAsStringAsync.Result)
        Return If(idEmp.Id > 0, idEmp.Id, 0)

    End Function

    ''' <summary>
    ''' Builds one column per public instance property of C_TCEmpleados and one row per employee.
    ''' The same props array fills both the columns and the row values, so they stay aligned
    ''' whatever order reflection returns. An empty list yields a table with columns and no rows.
    ''' </summary>
    Public Function toDatatable(ByVal list As List(Of C_TCEmpleados)) As DataTable

        Dim dt As New DataTable(GetType(C_TCEmpleados).Name)
        Dim props As Reflection.PropertyInfo() = GetType(C_TCEmpleados).GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)

        For Each prop As Reflection.PropertyInfo In props
            Dim PropType As Type = prop.PropertyType
            ' A DataColumn cannot have a Nullable(Of T) type, so for example Integer? becomes an
            ' Integer column.
            If (PropType.IsGenericType AndAlso PropType.GetGenericTypeDefinition().Equals(GetType(Nullable(Of )))) Then
                PropType = New NullableConverter(PropType).UnderlyingType
            End If
            dt.Columns.Add(prop.Name, PropType)
        Next

        For Each empleado As C_TCEmpleados In list
            Dim values(props.Length - 1) As Object
            For i As Integer = 0 To props.Length - 1
                values(i) = props(i).GetValue(empleado, Nothing)
            Next
            dt.Rows.Add(values)
        Next

        Return dt

    End Function
    ''' <summary>
    ''' Returns True only for 204 NoContent; every other status, including 200, returns False.
    ''' Network failures are not caught and propagate to the caller.
    ''' </summary>
    Public Async Function PutEmpleados(jwtoken As String, modelEmpleado As C_TCEmpleados) As Task(Of Boolean)

        Dim client As HttpClient = New HttpClient()

        Dim EscUrl As String

        Dim url As String = path.urlBase & path.V1_Empleados & "?idEmpleado=" & modelEmpleado.id
        EscUrl = StripUnicodeCharactersFromString(url)

        Dim json As String = JsonConvert.SerializeObject(modelEmpleado)

        Dim content As StringContent =
            New StringContent(
                json,
                Encoding.UTF8,
                Constantes.TIPO_APPLICATION_JSON
            )

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

        response = Await client.PutAsync(EscUrl, content)

        If response.StatusCode = HttpStatusCode.NoContent Then
            Return True
        End If

        Return False

    End Function


    ''' <summary>
    ''' Validates the token first and then the id, answering 400 with TIPO_FALTA_TOKEN or
    ''' TIPO_BAD_REQUEST without sending anything. Other 2xx codes besides 200 return the object
    ''' with its constructed values.
    ''' </summary>
    Public Async Function GetEvidencia(jwtoken_sent As String, id As Integer) As Task(Of C_TCRespuesta)

        Dim client As HttpClient
        Dim EscUrl As String
        Dim response_i As C_TCRespuesta

        client = New HttpClient()

        response_i = New C_TCRespuesta

        Dim Ev As New C_TCMEvidencia

        If String.IsNullOrEmpty(jwtoken_sent) Then
            response_i.Respuesta = 400
            response_i.Registros = 1
            response_i.Tipo = Constantes.TIPO_FALTA_TOKEN
            Return response_i
        End If

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken_sent)


        Dim url As String = path.urlBase & path.V1_Evidencias

        If id <= 0 Then
            response_i.Respuesta = 400
            response_i.Registros = 1
            response_i.Tipo = Constantes.TIPO_BAD_REQUEST
            Return response_i
        End If

        url = url & "?id=" & id.ToString
        EscUrl = StripUnicodeCharactersFromString(url)

        Try
            response = Await client.GetAsync(EscUrl)

            Dim stringResponse As String = Await response.Content.ReadAsStringAsync

            ' On failure, the status comes from the server's error JSON if it parses to an object,
            ' or else from the HTTP code. An empty body deserializes to Nothing and takes the HTTP
            ' code. A non-JSON body throws a JsonReaderException, which the HttpRequestException
            ' handler does not catch.
            If Not response.IsSuccessStatusCode Then

                Dim errorDelServidor As New C_HttpErrorViewModel
                errorDelServidor = JsonConvert.DeserializeObject(Of C_HttpErrorViewModel)(stringResponse)

                If errorDelServidor IsNot Nothing Then
                    response_i.Respuesta = errorDelServidor.status
                Else
                    response_i.Respuesta = CInt(response.StatusCode)
                End If
                response_i.Registros = 1
                response_i.Tipo = stringResponse

            Else
                If response.StatusCode = System.Net.HttpStatusCode.OK Then

                    Ev = JsonConvert.DeserializeObject(Of C_TCMEvidencia)(stringResponse)
                    response_i.Respuesta = 200
                    response_i.Registros = 1
                    response_i.Tipo = stringResponse
                End If
            End If

            Return response_i
        Catch ex As HttpRequestException
            response_i.Respuesta = 401
            response_i.Registros = 1
            response_i.Tipo = ex.Message
            Return response_i
        End Try


    End Function

    ''' <summary>
    ''' Sends to the command service (url_Comandos). It returns the raw reply body on success and
    ''' Constantes.ERROR_EN_SERVIDOR for any non-success status.
    ''' </summary>
    Public Async Function PostComandos_Api_BioDataPuntoAPunto(jwtoken As String, NSOrigen As String, NSDestino As String, BioTipo As Integer, Ids As List(Of Integer), ClienteId As Integer) As Task(Of String)
        Dim client As HttpClient
        Dim EscUrl As String

        client = New HttpClient()


        Dim url As String = path.url_Comandos & path.V1_Comando & V1_Comando_BioData_PuntoAPunto
        EscUrl = StripUnicodeCharactersFromString(url)

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

        ' The anonymous type fixes the JSON property names, so the Ids parameter is sent as
        ' EmpleadosIds.
        Dim classObj = New With {.NSOrigen = NSOrigen, .NSDestino = NSDestino, .BioTipo = BioTipo, .ClienteId = ClienteId, .EmpleadosIds = Ids}
        Dim json As String = JsonConvert.SerializeObject(classObj)

        Dim content As StringContent = New StringContent(json, Encoding.UTF8, Constantes.TIPO_APPLICATION_JSON)
        response = Await client.PostAsync(EscUrl, content)



        Return If(response.IsSuccessStatusCode, Await response.Content.ReadAsStringAsync(), Constantes.ERROR_EN_SERVIDOR)


    End Function

    ''' <summary>
    ''' Returns True only for 201 Created, so a 200 reply gives False. Any exception, including a
    ''' non-2xx reply thrown by EnsureSuccessStatusCode, shows a message box and returns False.
    ''' </summary>
    Public Async Function PostComandos_TalviVan(jwtoken As String, postComando As CTCPostComando) As Task(Of Boolean)

        Dim client As HttpClient
        Dim EscUrl As String
        Dim url As String

        client = New HttpClient()
        url = path.url_Comandos & path.V1_Comando

        Try
            EscUrl = StripUnicodeCharactersFromString(url)

            Dim json As String = JsonConvert.SerializeObject(postComando)

            Dim content As StringContent =
                New StringContent(
                    json,
                    Encoding.UTF8,
                    Constantes.TIPO_APPLICATION_JSON
                )

            client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

            response = Await client.PostAsync(EscUrl, content)
            response.EnsureSuccessStatusCode()

            Select Case response.StatusCode
                Case HttpStatusCode.Created
                    Return True
                Case Else
                    Return False
            End Select

        Catch ex As Exception
            MsgBox("No fue posible poner info en servidor en este momento.", MsgBoxStyle.Critical, Constantes.TITULO_APLICACION)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' The query takes the client id and terminal id joined by Constantes.SPLIT_CHAR_AND. The
    ''' result is also stored in listaComandos. Any exception shows a generic message box and
    ''' returns Nothing.
    ''' </summary>
    Public Async Function GetComandos_Api(jwtoken As String, idCliente As Integer, idTerminal As Integer, tipoGet As String) As Task(Of List(Of CTCTerminalesCMD))
        Dim client As HttpClient
        Dim EscUrl As String
        Dim url As String

        Try
            client = New HttpClient()

            url = Constantes.V1_COMANDOS_POR_IDCLIENTE_IDTERMINAL & idCliente & Constantes.SPLIT_CHAR_AND & Constantes.V1_CAMPO_ID_TERMINAL & idTerminal
            url = path.url_Comandos & path.V1_Comando & url

            EscUrl = StripUnicodeCharactersFromString(url)

            client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

            response = Await client.GetAsync(EscUrl)

            ' The entity mode is silent: any 2xx returns the list, and any other status falls past
            ' the End If, so the function returns Nothing without a message.
            If tipoGet = Constantes.TIPO_GET_ENTIDAD_COMANDO Then
                If response.IsSuccessStatusCode Then
                    Dim stringResponse As Task(Of String) = response.Content.ReadAsStringAsync()

                    listaComandos = JsonConvert.DeserializeObject(Of IList(Of CTCTerminalesCMD))(stringResponse.Result)
                    Return listaComandos

                End If
            Else

                ' Other modes accept only 200 and show a message box naming the status for 500,
                ' 404 and 503 before returning Nothing.
                Select Case response.StatusCode
                    Case HttpStatusCode.OK
                        Dim stringResponse As Task(Of String) = response.Content.ReadAsStringAsync()

                        listaComandos = JsonConvert.DeserializeObject(Of IList(Of CTCTerminalesCMD))(stringResponse.Result)
                        Return listaComandos
                    Case HttpStatusCode.InternalServerError
                        MsgBox(Constantes.MSGBOX_ERROR_DE_COMUNICACION & response.StatusCode, MsgBoxStyle.Critical, Constantes.TITULO_APLICACION)
                        Return Nothing
                    Case HttpStatusCode.NotFound
                        MsgBox(Constantes.MSGBOX_ERROR_DE_PARAMETROS & response.StatusCode, MsgBoxStyle.Exclamation, Constantes.TITULO_APLICACION)
                        Return Nothing
                    Case HttpStatusCode.ServiceUnavailable
                        MsgBox(Constantes.MSGBOX_NO_DISPONIBLE_EL_SERVICIO & response.StatusCode, MsgBoxStyle.Exclamation, Constantes.TITULO_APLICACION)
                        Return Nothing

                    ' Any other status returns Nothing.
                    Case Else
                        Return Nothing
                End Select
            End If

        Catch ex As Exception
            MsgBox("Error en la consulta de comandos.", MsgBoxStyle.Critical, Constantes.TITULO_APLICACION)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Appends idComando to the delete route and returns True for any 2xx reply. Network exceptions
    ''' are not caught.
    ''' </summary>
    Public Async Function DeleteComando_Api(jwtoken As String, idComando As Integer) As Task(Of Boolean)

        Dim client As HttpClient
        Dim EscUrl As String
        Dim url As String

        client = New HttpClient

        url = path.url_Comandos & path.V1_Comando & V1_Comando_BY_ID_COMANDO & idComando.ToString

        EscUrl = StripUnicodeCharactersFromString(url)

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

        response = Await client.DeleteAsync(EscUrl)


        If response.IsSuccessStatusCode Then
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Sends a bodiless PUT to the refresh route with idTerminal appended, and returns True for any
    ''' 2xx reply.
    ''' </summary>
    Public Async Function RefreshComando_Api(jwtoken As String, idTerminal As Integer) As Task(Of Boolean)

        Dim client As HttpClient
        Dim EscUrl As String
        Dim url As String

        client = New HttpClient

        url = path.url_Comandos & path.V1_Comando & V1_Comando_REFRESH_COMANDOS_BY_ID_TERMINAL & idTerminal.ToString
        EscUrl = StripUnicodeCharactersFromString(url)

        client.DefaultRequestHeaders.Add(Constantes.HEADER_TOKEN, Constantes.TOKEN_INFO & jwtoken)

        response = Await client.PutAsync(EscUrl, Nothing)

        If response.IsSuccessStatusCode Then
            Return True
        End If

        Return False
    End Function


End Class
End Namespace
