' Wraps several REST endpoints behind one class. Each call builds a URL from the urlPaths
' instance, passes it through the ASCII stripper, sends it on a new HttpClient with a Bearer
' token, and stores the parsed reply in a list or model field. Most replies come inside a
' C_Respuesta envelope whose Result is turned back into JSON text and parsed into DTOs; the
' attendance and terminal calls parse a bare array instead. The lookup methods search l_Clientes,
' so it must first be filled by ObtenerClientes_TalviVan, which the Obtener wrappers do
' synchronously before searching. Every request overwrites the shared response field.
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace TalviVan
Public Class TCC_FuncionesGenerales_V2

    ''' <summary>
    ''' Holds the base URLs and route segments. The attendance and terminal calls and PutDetAccMovil
    ''' use urlBase, the license call uses url_SadLic, and the other calls use url_SadCli.
    ''' </summary>
    Public path As New urlPaths
    ''' <summary>
    ''' Last reply received by any method on this instance. Overlapping calls on the same object
    ''' replace each other's value.
    ''' </summary>
    Public response As HttpResponseMessage
    ''' <summary>
    ''' Bearer token for ObtenerLicencias_ClaveActivacion, which takes no token argument, so this
    ''' must be assigned before that call.
    ''' </summary>
    Public jwtoken As String
    Private tokenCliente As String
    ''' <summary>
    ''' Sent as the tokenMobil query value when the client list is requested.
    ''' </summary>
    Private tokenMobil As String
    Private tokenReservado As String
    ''' <summary>
    ''' Starts as an empty list, so a lookup run before any fetch loops over nothing and returns 0
    ''' or False. It is replaced only when a client response reports success and carries a Result.
    ''' </summary>
    Private l_Clientes As IList(Of ClienteDto) = New List(Of ClienteDto)()
    Public l_Terminales As IList(Of CTCTerminales)
    ''' <summary>
    ''' Shared scratch list: ObtenerSeries stores the full series list here, but each lookup loop
    ''' overwrites it with the series of the client it is examining.
    ''' </summary>
    Private l_TCSerieDto As IList(Of TCSerieDto)

    ''' <summary>
    ''' Blocks until the client list is fetched, then returns the tokenCliente of the first client
    ''' whose id matches, or String.Empty if none matches. If the fetch returns a non-200 status,
    ''' the search runs over whatever l_Clientes already held.
    ''' </summary>
    Public Function ObtenerTokenCliente(jwtoken_sent As String, idCliente As Integer) As String
        tokenCliente = String.Empty
        'Obtenemos los clientes con tokens activos y buscamos por el id del cliente, si NO se encuentra retorna String.Empty
        Task.Run(Async Function() Await ObtenerClientes_TalviVan(jwtoken_sent)).Wait()
        Dim cliente As ClienteDto = l_Clientes.FirstOrDefault(Function(fi) fi.id = idCliente)
        If Not IsNothing(cliente) Then
            tokenCliente = cliente.tokenCliente
        End If
        Return tokenCliente
    End Function

    ''' <summary>
    ''' Replaces l_Clientes only when IsSuccess is True and Result is present; otherwise the
    ''' previous list stays. DeserializeToList drops elements that fail to convert instead of
    ''' failing the whole list.
    ''' </summary>
    Private Sub PrivateDeserializeClientes(jsonUsuarios As String)
        Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(jsonUsuarios)
        Dim listaElementosJson As String

        If responseDeserialized.IsSuccess = True AndAlso Not IsNothing(responseDeserialized.Result) Then
            listaElementosJson = responseDeserialized.Result.ToString()
            l_Clientes = DeserializeToList(Of ClienteDto)(listaElementosJson)
        End If
    End Sub

    'Cliente Dto
    Public Function ObtenerIdCliente(jwtoken_sent As String, numeroSerieTC As String) As Integer
        'Obtenemos los clientes con tokens activos y buscamos por el numeroSerie del TC, si NO se encuentra retorna 0
        Task.Run(Async Function() Await ObtenerClientes_TalviVan(jwtoken_sent)).Wait()
        ' Returns 0 when no client owns a series with that number.
        Return BuscarCliente_IdCliente(numeroSerieTC)
    End Function

    ''' <summary>
    ''' Walks the clients in list order and, within each, takes the first series whose trimmed
    ''' NumeroSerie equals the argument exactly (case-sensitive, argument not trimmed). For example,
    ''' a stored " AB12 " matches "AB12" but not " AB12". The first hit wins, and its id comes from
    ''' the series record's clienteId.
    ''' </summary>
    Public Function BuscarCliente_IdCliente(numeroSerieTC As String) As Integer
        Dim IdCliente As Integer = 0
        For Each cliente As ClienteDto In l_Clientes
            l_TCSerieDto = cliente.seriesDto
            ' Each client's seriesDto must be non-null, since FirstOrDefault throws on a null
            ' source. The result stays in model_TCSerie_Dto after the loop ends.
            Me.model_TCSerie_Dto = l_TCSerieDto.FirstOrDefault(Function(f) f.NumeroSerie.Trim() = numeroSerieTC)
            If Not (IsNothing(Me.model_TCSerie_Dto)) Then
                IdCliente = Me.model_TCSerie_Dto.clienteId
                Exit For
            End If
        Next

        Return IdCliente
    End Function

    ''' <summary>
    ''' These two fields hold the match from the latest lookup and are read by callers after a True
    ''' result.
    ''' </summary>
    Public model_TCSerie_Dto As TCSerieDto
    Public model_Cliente_Dto As ClienteDto

    'Cliente e idTCSerie e idTalviVan
    Public Function ObtenerModelos_GeneralClienteTC(jwtoken_sent As String, numeroSerieTC As String) As Boolean
        'Buscamos por el numeroSerie del TC, si NO se encuentra retorna False
        Task.Run(Async Function() Await ObtenerClientes_TalviVan(jwtoken_sent)).Wait()
        Return BuscarGeneralClienteTC(numeroSerieTC)
    End Function

    ''' <summary>
    ''' Uses the same matching as BuscarCliente_IdCliente but records both the series and its owning
    ''' client. On False, model_Cliente_Dto keeps whatever it held before. If l_Clientes is empty,
    ''' model_TCSerie_Dto is also left unchanged.
    ''' </summary>
    Public Function BuscarGeneralClienteTC(numeroSerieTC As String) As Boolean

        For Each cliente As ClienteDto In l_Clientes
            l_TCSerieDto = cliente.seriesDto
            ' Cleared on each client so that a failed search ends with Nothing rather than an
            ' earlier client's series.
            Me.model_TCSerie_Dto = Nothing

            Me.model_TCSerie_Dto = l_TCSerieDto.FirstOrDefault(Function(f) f.NumeroSerie.Trim() = numeroSerieTC)
            If Not (IsNothing(Me.model_TCSerie_Dto)) Then
                Me.model_Cliente_Dto = cliente
                Return True
            End If
        Next

        Return False
    End Function
    'TCSerieDto
    Private Sub PrivateDeserializeTC_Serie(json As String)
        Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(json)
        Dim listaElementosJson As String

        If responseDeserialized.IsSuccess = True Then
            listaElementosJson = responseDeserialized.Result.ToString()
            l_TCSerieDto = DeserializeToList(Of TCSerieDto)(listaElementosJson)
        End If
    End Sub

    'C_LicenciaDto
    Private l_LicenciaDto As IList(Of C_LicenciaDto)

    ''' <summary>
    ''' l_LicenciaDto starts as Nothing, so ObtenerLicencias_ClaveActivacion must have succeeded
    ''' with IsSuccess before this count is taken.
    ''' </summary>
    Public Function ObtenerTotal_Licencias() As Integer
        Return l_LicenciaDto.Count
    End Function

    ''' <summary>
    ''' Returns the first license whose claveActivacion is exactly equal to the argument, or
    ''' Nothing. The New instance created first is discarded because FirstOrDefault replaces it.
    ''' </summary>
    Public Function ObtenerLicenciaPorClaveActicacion(claveActivacion As String) As C_LicenciaDto
        Dim licenciaClave As New C_LicenciaDto()
        Dim licenciaDto As C_LicenciaDto = Nothing

        licenciaClave = l_LicenciaDto.FirstOrDefault(Function(fi) fi.claveActivacion = claveActivacion)
        If Not (IsNothing(licenciaClave)) Then
            licenciaDto = licenciaClave
        End If
        Return licenciaDto
    End Function

    'Funciones Genericas================================================================================================================================================================
    Public Shared InvalidJsonElements As List(Of String)

    ''' <summary>
    ''' The input must be a top-level JSON array, since JArray.Parse throws otherwise. Each element
    ''' is converted separately, so for three elements where the middle one cannot become T, the
    ''' result holds two objects and the failing element's text goes to InvalidJsonElements.
    ''' </summary>
    Public Shared Function DeserializeToList(Of T)(jsonString As String) As IList(Of T)
        InvalidJsonElements = Nothing
        Dim jsonArray As JArray = JArray.Parse(jsonString)
        Dim objectList As IList(Of T) = New List(Of T)()

        For Each item As JToken In jsonArray
            Try
                objectList.Add(item.ToObject(Of T)())
            Catch ex As Exception
                ' The item could not be converted, so add the item
                ' to a list of invalid Json values.
                InvalidJsonElements = If(InvalidJsonElements, New List(Of String)())
                InvalidJsonElements.Add(item.ToString())
            End Try
        Next

        Return objectList
    End Function

    ''' <summary>
    ''' Converts the UTF-8 bytes to ASCII with an empty-string replacement fallback, so every
    ''' non-ASCII character is removed rather than replaced or percent-encoded. For example,
    ''' "/v2/Año" becomes "/v2/Ao". Every request URL in this class passes through here.
    ''' </summary>
    Public Function StripUnicodeCharactersFromString(inputValue As String) As String
        Return Encoding.ASCII.GetString(Encoding.Convert(Encoding.UTF8, Encoding.GetEncoding(Encoding.ASCII.EncodingName, New EncoderReplacementFallback(String.Empty), New DecoderExceptionFallback()), Encoding.UTF8.GetBytes(inputValue)))
    End Function

    Private l_RegTerminal As IList(Of CTCRegistrosTerminales)

#Region "Asistencias"
    ''' <summary>
    ''' Requests urlBase + V2_Asistencias +
    ''' "/v2/asistencias/{idTerminal}/{fechaInicio}/{fechaFinal}", inserting the date strings as
    ''' given. Returns the list on 200. On 500, 404 or 503 it shows a message box and returns
    ''' Nothing; other statuses return Nothing silently, and any exception shows a message and
    ''' returns Nothing.
    ''' </summary>
    Public Async Function GetAsistencias(jwtoken As String, idTerminal As Integer, fechaInicio As String, fechaFinal As String) As Task(Of List(Of CTCRegistrosTerminales))
        Try
            'C_EmpleadosDto
            Dim httpAsistencias = New HttpClient()

            Dim httpRequest = "/v2/asistencias/" & idTerminal & "/" & fechaInicio & "/" & fechaFinal
            Dim uri As String = path.urlBase & path.V2_Asistencias & httpRequest
            Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
            httpAsistencias.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
            response = Await httpAsistencias.GetAsync(urlCodificada)
            ' Statuses not listed here return Nothing.
            Select Case Me.response.StatusCode

                Case HttpStatusCode.OK
                    Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync
                    ' The body is a bare JSON array with no C_Respuesta envelope. JsonConvert
                    ' builds a List for an IList target, which lets the CType below succeed.
                    l_RegTerminal = JsonConvert.DeserializeObject(Of IList(Of CTCRegistrosTerminales))(responseJason.Result)
                    Return CType(l_RegTerminal, List(Of CTCRegistrosTerminales))
                Case HttpStatusCode.InternalServerError
                    MsgBox("Error 500: Internal Server Error - Respuesta api: " & response.StatusCode, MsgBoxStyle.Critical, "API NPM")
                    Return Nothing
                Case HttpStatusCode.NotFound
                    MsgBox("Error 404: Objeto no encontrado - Respuesta api: " & response.StatusCode, MsgBoxStyle.Exclamation, "API NPM")
                    Return Nothing
                Case HttpStatusCode.ServiceUnavailable
                    MsgBox("Servicio no disponible - Respuesta api: " & response.StatusCode, MsgBoxStyle.Exclamation, "API NPM")
                    Return Nothing
            End Select
            Return Nothing
        Catch ex As Exception
            MsgBox(Msg_Excepcion & "en el método GetAsistencias. y el usuario debe ingresar nuevamente al sistema", MsgBoxStyle.Critical, "API NPM")
            Return Nothing
        End Try
    End Function

#End Region

#Region "Terminales"

    ''' <summary>
    ''' Any 2xx status gives True. Network exceptions are not caught and reach the caller.
    ''' </summary>
    Public Async Function DeleteAsistencias(jwtoken As String, idAsistencia As Integer) As Task(Of Boolean)
        Dim HttpAsistencias = New HttpClient()
        Dim uri As String = path.urlBase & path.V2_Asistencias & "/" & idAsistencia
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpAsistencias.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpAsistencias.DeleteAsync(urlCodificada)
        If response.IsSuccessStatusCode Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds the query from the optional filters and chooses "?" or "&amp;" by whether clienteId
    ''' was added. For example, (5, "abc") gives "?clienteId=5&amp;seriesTokenCliente=abc", and (0,
    ''' "abc") gives "?seriesTokenCliente=abc".
    ''' </summary>
    Public Async Function ObtenerTerminales(jwtoken As String, Optional idCliente As Integer = 0, Optional seriesTokenCliente As String = Nothing) As Task(Of Boolean)
        Dim HttpTerminalDto = New HttpClient()
        Dim uri, iclienteAplicador As String
        uri = path.urlBase & path.V2_Terminales
        If idCliente > 0 Then
            iclienteAplicador = "?clienteId=" & idCliente
            uri += iclienteAplicador
        End If

        If Not IsNothing(seriesTokenCliente) Then
            Dim seriesAplicador = If(idCliente > 0, "&", "?") & "seriesTokenCliente=" & seriesTokenCliente
            uri += seriesAplicador
        End If

        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        Try
            HttpTerminalDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
            response = Await HttpTerminalDto.GetAsync(urlCodificada)

            ' Only 200 replaces l_Terminales; any other status or an exception returns False and
            ' leaves the previous list.
            Select Case Me.response.StatusCode
                Case HttpStatusCode.OK
                    Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync
                    l_Terminales = JsonConvert.DeserializeObject(Of IList(Of CTCTerminales))(responseJason.Result)
                    Return True
                Case Else
            End Select
            Return False
        Catch ex As Exception

            MsgBox(Msg_Excepcion & "en el método ObtenerTerminales. " & ex.Message, MsgBoxStyle.OkOnly, "API NPM")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' PUTs the serialized view model to the terminal's id route. Only 204 No Content counts as
    ''' success, so a 200 reply returns False.
    ''' </summary>
    Public Async Function ModificarTerminal(jwtoken As String, ActualizarTerminalViewModel As CActualizarTerminalViewModel) As Task(Of Boolean)
        Dim HttpTerminalDto = New HttpClient()

        Dim uri As String = path.urlBase & path.V2_Terminales & "/" & ActualizarTerminalViewModel.id
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        Dim json As String = JsonConvert.SerializeObject(ActualizarTerminalViewModel)
        Dim stringContent As New StringContent(json, Encoding.UTF8, "application/json")
        HttpTerminalDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpTerminalDto.PutAsync(urlCodificada, stringContent)

        If Me.response.StatusCode = HttpStatusCode.NoContent Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' Always sends Id=2 in the query, whatever the caller passes, with the tokenMobil field and
    ''' the supplied token. On 200 it refreshes l_Clientes; any other status returns False and keeps
    ''' the old list.
    ''' </summary>
    Public Async Function ObtenerClientes_TalviVan(jwtoken_Sent As String) As Task(Of Boolean)
        Dim idCliente As Integer = 2
        Dim HttpClienteDto = New HttpClient()
        Dim itelefono = "?Id=" & idCliente & "&tokenMobil=" & tokenMobil

        Dim uri As String = path.url_SadCli & path.V2_Clientes & itelefono
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpClienteDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken_Sent)
        response = Await HttpClienteDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync
                Dim respuesta As String = responseJason.Result
                PrivateDeserializeClientes(respuesta)
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' The clienteId filter is added only when it is greater than 0; otherwise every series is
    ''' requested. A 200 reply refreshes l_TCSerieDto through the envelope.
    ''' </summary>
    Public Async Function ObtenerSeries(jwtoken As String, Optional clienteId As Integer = 0) As Task(Of Boolean)
        Dim HttpTCSerieDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_TCSeries
        If clienteId > 0 Then
            uri = uri & "?clienteId=" & clienteId
        End If
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpTCSerieDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpTCSerieDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync
                Dim respuesta As String = responseJason.Result
                PrivateDeserializeTC_Serie(respuesta)
                Return True
            Case Else
                Return False
        End Select
    End Function

#Region "CRUD de Acceso Monitoreo"
    ''' <summary>
    ''' Always sends clienteId, so the default produces "?clienteId=0". IsSuccess is not consulted,
    ''' and Result is parsed with JsonConvert directly, so one malformed element makes the whole
    ''' call throw.
    ''' </summary>
    Public Async Function ObtenerAccMovil(jwtoken As String, Optional clienteId As Integer = 0) As Task(Of Boolean)
        Dim HttpAccMovilDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_AccMovil & "?clienteId=" & clienteId
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpAccMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpAccMovilDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync()
                Dim respuesta As String = responseJason.Result

                Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(respuesta)
                Dim listaElementosJson As String

                listaElementosJson = responseDeserialized.Result.ToString()
                l_AccMovil = JsonConvert.DeserializeObject(Of IList(Of AccMovilDto))(listaElementosJson)
                Return True

            Case Else
                Return False
        End Select
    End Function

    Public l_AccMovil As IList(Of AccMovilDto)

    ''' <summary>
    ''' PUTs the DTO to its id route. Unlike ModificarTerminal, success here requires 200 exactly.
    ''' </summary>
    Public Async Function ModificarAccMovil(jwtoken As String, dtoAccMovil As AccMovilDto) As Task(Of Boolean)
        Dim HttpAccMovilDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_AccMovil & "/" & dtoAccMovil.id
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        Dim json As String = JsonConvert.SerializeObject(dtoAccMovil)
        Dim stringContent As New StringContent(json, Encoding.UTF8, "application/json")
        HttpAccMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpAccMovilDto.PutAsync(urlCodificada, stringContent)
        If Me.response.StatusCode = HttpStatusCode.OK Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region


#Region "CRUD de Detalle del Acceso Monitoreo"
    ''' <summary>
    ''' accMovilId is always sent and empleadoId only when positive. For example, (7, 0) gives
    ''' "?accMovilId=7" and (7, 3) gives "?accMovilId=7&amp;empleadoId=3".
    ''' </summary>
    Public Async Function ObtenerDetAccMovil(jwtoken As String, Optional accMovilId As Integer = 0, Optional empleadoId As Integer = 0) As Task(Of Boolean)
        Dim HttpDetAccMovilDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_DetAccMovil & "?accMovilId=" & accMovilId
        If (empleadoId > 0) Then
            uri = uri & "&empleadoId=" & empleadoId
        End If

        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpDetAccMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpDetAccMovilDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync()
                Dim respuesta As String = responseJason.Result

                Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(respuesta)
                Dim listaElementosJson As String

                listaElementosJson = responseDeserialized.Result.ToString()
                l_DetAccMovil = JsonConvert.DeserializeObject(Of IList(Of DetAccMovilDto))(listaElementosJson)
                Return True

            Case Else
                Return False
        End Select
    End Function

    Public l_DetAccMovil As IList(Of DetAccMovilDto)

    ''' <summary>
    ''' EnsureSuccessStatusCode throws HttpRequestException on a non-2xx reply, so the caller sees
    ''' an exception rather than an empty DTO. On success it returns the record parsed from the
    ''' envelope's Result, not the object that was sent.
    ''' </summary>
    Public Async Function PostDetAccMovil(jwtoken As String, modeloDetAccMovil As DetAccMovilDto) As Task(Of DetAccMovilDto)
        Dim HttpMovilDto = New HttpClient()

        Dim modeloDetAccMovilRetornado As DetAccMovilDto
        Dim uri As String = path.url_SadCli & path.V2_DetAccMovil
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)

        Dim json = JsonConvert.SerializeObject(modeloDetAccMovil)
        Dim stringContent As StringContent = New StringContent(json, Encoding.UTF8, "application/json")
        HttpMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpMovilDto.PostAsync(urlCodificada, stringContent)
        response.EnsureSuccessStatusCode()

        modeloDetAccMovilRetornado = New DetAccMovilDto
        If response.IsSuccessStatusCode Then
            modeloDetAccMovilRetornado = JsonConvert.DeserializeObject(Of DetAccMovilDto)(JsonConvert.DeserializeObject(Of C_Respuesta)(response.Content.ReadAsStringAsync.Result).Result.ToString())
        End If
        Return modeloDetAccMovilRetornado
    End Function

    ''' <summary>
    ''' Deletes by path id; any 2xx status gives True, and exceptions propagate.
    ''' </summary>
    Public Async Function DeleteDetAccesoMovil(jwtoken As String, idDetAccMovil As Integer) As Task(Of Boolean)
        Dim HttpMovilDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_DetAccMovil & "/" & idDetAccMovil
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)

        HttpMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpMovilDto.DeleteAsync(urlCodificada)
        If response.IsSuccessStatusCode Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Single record filled by ObtenerDetAccMovilEmpleado.
    ''' </summary>
    Public DetAccMovil As DetAccMovilDto
    ''' <summary>
    ''' Puts the accMovilId argument in the route path. Result must be a JSON object, because the
    ''' cast to JObject throws if it is an array or a scalar.
    ''' </summary>
    Public Async Function ObtenerDetAccMovilEmpleado(jwtoken As String, accMovilId As Integer) As Task(Of Boolean)
        Dim HttpDetAccMovilDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_DetAccMovil & "/" & accMovilId
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpDetAccMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpDetAccMovilDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim respuesta As String = Await response.Content.ReadAsStringAsync()
                Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(respuesta)
                DetAccMovil = CType(responseDeserialized.Result, JObject).ToObject(Of DetAccMovilDto)()

                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Targets urlBase, while the other DetAccMovil calls use url_SadCli. Success requires exactly
    ''' 200.
    ''' </summary>
    Public Async Function PutDetAccMovil(jwtoken As String, idDetAccMovil As Integer, modeloDetAccMovil As DetAccMovilDto) As Task(Of Boolean)
        Dim HttpMovilDto = New HttpClient()

        Dim uri As String = path.urlBase & path.V2_DetAccMovil & "/" & idDetAccMovil
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        Dim json As String = JsonConvert.SerializeObject(modeloDetAccMovil)
        Dim stringContent As New StringContent(json, Encoding.UTF8, "application/json")
        HttpMovilDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpMovilDto.PutAsync(urlCodificada, stringContent)
        If response.StatusCode = HttpStatusCode.OK Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "CRUD UbicaGPS TC_API_GPS"
    Public l_UbiGPS As IList(Of UbicaGPSDto)

    ''' <summary>
    ''' Like PostDetAccMovil: a non-2xx reply throws, and a success returns the record parsed from
    ''' the envelope's Result.
    ''' </summary>
    Public Async Function PostUbicaGPS(jwtoken As String, modeloUbiGPS As UbicaGPSDto) As Task(Of UbicaGPSDto)
        Dim HttpGPSDto = New HttpClient()
        Dim uri As String = path.url_SadCli & path.V2_UbicaGPS
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)

        Dim json As String = JsonConvert.SerializeObject(modeloUbiGPS)
        Dim stringContent As StringContent = New StringContent(json, Encoding.UTF8, "application/json")
        HttpGPSDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpGPSDto.PostAsync(urlCodificada, stringContent)
        response.EnsureSuccessStatusCode()

        Dim modeloUbiGPSRetornado As New UbicaGPSDto
        If response.IsSuccessStatusCode Then
            modeloUbiGPSRetornado = JsonConvert.DeserializeObject(Of UbicaGPSDto)(JsonConvert.DeserializeObject(Of C_Respuesta)(response.Content.ReadAsStringAsync.Result).Result.ToString())
        End If

        Return modeloUbiGPSRetornado
    End Function

    ''' <summary>
    ''' idTCSerie is always sent, even at its default of 0, and idDetAccMovil is added only when
    ''' positive.
    ''' </summary>
    Public Async Function ObtenerUbiGps(jwtoken As String, Optional idTCSerie As Integer = 0, Optional idDetAccMovil As Integer = 0) As Task(Of Boolean)
        Dim HttpUGPSDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_UbicaGPS & "?idTCSerie=" & idTCSerie
        If (idDetAccMovil > 0) Then
            uri = uri & "&idDetAccMovil=" & idDetAccMovil
        End If

        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpUGPSDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpUGPSDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync()
                Dim respuesta As String = responseJason.Result

                Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(respuesta)
                Dim listaElementosJson As String

                listaElementosJson = responseDeserialized.Result.ToString()
                l_UbiGPS = JsonConvert.DeserializeObject(Of IList(Of UbicaGPSDto))(listaElementosJson)
                Return True

            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' The id travels as an "?Id=" query value, not as a path segment.
    ''' </summary>
    Public Async Function DeleteUbiGps(jwtoken As String, idUbiGPS As Integer) As Task(Of Boolean)
        Dim HttpGPSDto = New HttpClient()
        Dim uri As String = path.url_SadCli & path.V2_UbicaGPS & "?Id=" & idUbiGPS
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpGPSDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpGPSDto.DeleteAsync(urlCodificada)
        If response.IsSuccessStatusCode Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' PUTs to the collection route with no id in the URL, so the record is identified only by the
    ''' serialized body. Any 2xx status gives True.
    ''' </summary>
    Public Async Function UpdateUbiGPS(jwtoken As String, modeloUbiGPS As UbicaGPSDto) As Task(Of Boolean)
        Dim HttpClientGPSDto = New HttpClient()

        Dim uri As String = path.url_SadCli & path.V2_UbicaGPS
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)

        Dim json = JsonConvert.SerializeObject(modeloUbiGPS)
        Dim stringContent As StringContent = New StringContent(json, Encoding.UTF8, "application/json")
        HttpClientGPSDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpClientGPSDto.PutAsync(urlCodificada, stringContent)
        If response.IsSuccessStatusCode Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "NPM_Licencias"

    ''' <summary>
    ''' Uses the jwtoken field and puts the activation key in the path. It returns True on any 200,
    ''' even when IsSuccess is False, in which case l_LicenciaDto keeps its previous value, possibly
    ''' Nothing.
    ''' </summary>
    Public Async Function ObtenerLicencias_ClaveActivacion(claveActivacion As String) As Task(Of Boolean)
        Dim HttpClienteDto = New HttpClient()

        Dim uri As String = path.url_SadLic & path.V2_Licencias & "/" & claveActivacion
        Dim urlCodificada As String = StripUnicodeCharactersFromString(uri)
        HttpClienteDto.DefaultRequestHeaders.Add("Authorization", "Bearer " + jwtoken)
        response = Await HttpClienteDto.GetAsync(urlCodificada)

        Select Case Me.response.StatusCode
            Case HttpStatusCode.OK
                Dim responseJason As Task(Of String) = response.Content.ReadAsStringAsync
                Dim responseDeserialized As C_Respuesta = JsonConvert.DeserializeObject(Of C_Respuesta)(responseJason.Result)
                Dim listaElementosJson As String

                If responseDeserialized.IsSuccess = True Then
                    listaElementosJson = responseDeserialized.Result.ToString()
                    l_LicenciaDto = JsonConvert.DeserializeObject(Of IList(Of C_LicenciaDto))(listaElementosJson)
                End If
                Return True
            Case Else
                Return False
        End Select
    End Function
#End Region
End Class
End Namespace
