Imports Newtonsoft.Json
Imports Tempo_API_Contpaq.Norrivo

Namespace TalviVan
''' <summary>
''' Pulls the list of shifts from the remote API, writes every shift into the local database as one
''' batch, and then checks the company's stored shifts against that same list. It follows the same
''' flow as the period-type module.
''' </summary>
Module FunNorrivo_Turnos
    ''' <summary>
    ''' Doubles single quotes so a value cannot end a quoted SQL literal; for example, a'b becomes
    ''' a''b. It is declared Friend here, while the period-type module keeps its own Private copy.
    ''' </summary>
    Friend Function TextoSQL(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' For each stored shift of the company whose ID is absent from mdl, appends statements built
    ''' from that row's shift-type value and the company ID. The stored shift ID itself is not part
    ''' of that text. Everything appended runs as one batch.
    ''' </summary>
    Private Sub ActualizarTurnosSQL(mdl As List(Of Model_Turnos), idEmpresa As String)
        Dim strSQL As String = String.Empty
        Dim strUpdates As String = String.Empty
        ' Only rows for the escaped company ID are returned, and only the first table is read.
        Dim dtsRes As DataSet = modLMDs.Obtener_dsDeSQL(HelpTextReader3.ReadHelpText(70697579, 2109019564, 120839871), HelpTextReader3.ReadHelpText(1023094796, 2109019564, 120839931), HelpTextReader3.ReadHelpText(719307488, 2109019530, 120839905) & TextoSQL(idEmpresa), HelpTextReader3.ReadHelpText(1698723162, 2109019530, 120839931),
                                                        ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        For Each dr As DataRow In dtsRes.Tables(0).Rows
            Dim isInBD As Boolean = False
            ' A DBNull in either column makes CStr throw, which aborts the whole pass.
            Dim IdTurno As String = CStr(dr(HelpTextReader3.ReadHelpText(159017350, 2109019534, 120839935)))
            Dim IdTurnTypeShift As String = CStr(dr.Item(HelpTextReader3.ReadHelpText(1217594257, 2109019544, 120839925)))
            ' Stored IDs are compared with = against every entry, with no early exit. The row
            ' counts as present if any entry matches.
            For Each row In mdl
                If row.ID = IdTurno Then
                    isInBD = True
                End If
            Next
            ' For example, if the stored shifts are A, B and C and the API returned A and C, only
            ' B gets statements appended.
            If Not isInBD Then
                strSQL &= HelpTextReader3.ReadHelpText(765697798, 2109019514, 120839909)
                strSQL &= HelpTextReader3.ReadHelpText(288867449, 2109019462, 120839911)
                strSQL &= HelpTextReader3.ReadHelpText(110031411, 2109019450, 120839903) & TextoSQL(IdTurnTypeShift) & HelpTextReader3.ReadHelpText(1244490562, 2109019416, 120839897) & TextoSQL(idEmpresa) & HelpTextReader3.ReadHelpText(504547934, 2109019408, 120839923)
            End If
        Next
        ' No call is made when every stored shift appeared in the API list.
        If strSQL.Length > 0 Then
            modLMDs.Ejecutar_AfectacionDevuelveString(strSQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, HelpTextReader3.ReadHelpText(207055551, 2109019412, 120839935))
        End If
    End Sub
    ''' <summary>
    ''' Fetch, validate, deserialize, batch-write, then reconcile with ActualizarTurnosSQL. It
    ''' returns the execution's string result, or an empty string when no list was obtained.
    ''' </summary>
    Public Async Function ObtenerturnosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim JsonRespuestaAPI As String = Await Turnos.ObtenerTurnosAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim IdUltimoRegistro As String = String.Empty
        Dim ObjFunciones As New Funciones_Norrivo
        Dim mdl As List(Of Model_Turnos)

        ' An empty response shows a warning and leaves mdl as Nothing, so nothing is written and
        ' an empty string is returned.
        If JsonRespuestaAPI = String.Empty Or JsonRespuestaAPI = Nothing Then
            MsgBox(ResourceStringDecoderTen.DecodeResourceString(782089571, 1643012125, 1426685645), MsgBoxStyle.Exclamation, ResourceStringDecoderTen.DecodeResourceString(1579282299, 1643012109, 1426685639))
            mdl = Nothing
        Else
            ' Only a validator result equal to the decoded marker leads to deserialization. Any
            ' other result sends the raw text to ControlErrores_Respuesta.
            If ObjFunciones.Validar_JsonToClass(Of Model_Turnos)(JsonRespuestaAPI) = ResourceStringDecoderTen.DecodeResourceString(710172981, 1643012103, 1426685661) Then
                mdl = JsonConvert.DeserializeObject(Of List(Of Model_Turnos))(JsonRespuestaAPI)
            Else
                ObjFunciones.ControlErrores_Respuesta(JsonRespuestaAPI)
                mdl = Nothing
            End If
        End If

        If mdl IsNot Nothing Then
            ' Each shift adds a fixed sequence of fragments to this header, and the whole batch is
            ' sent in one call.
            Dim strSQL As String = ResourceStringDecoderTen.DecodeResourceString(1754156971, 1643014049, 1426685581)
            For Each turno In mdl
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(900539593, 1643013929, 1426685615) & TextoSQL(idEmpresaRegistrada) & ResourceStringDecoderTen.DecodeResourceString(456507095, 1643013919, 1426685633) & TextoSQL(turno.ID) & ResourceStringDecoderTen.DecodeResourceString(26132731, 1643013889, 1426685637)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(18360648, 1643013705, 1426685551)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(2138090055, 1643013711, 1426685649)
                ' ID, Name, ShiftWorkingDayType, Hours and the company ID are all escaped before
                ' being spliced into the text.
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(977245787, 1643013697, 1426685653) & TextoSQL(turno.ID) & ResourceStringDecoderTen.DecodeResourceString(1450190312, 1643013703, 1426685649) & TextoSQL(turno.Name) & ResourceStringDecoderTen.DecodeResourceString(507502759, 1643013693, 1426685649) & TextoSQL(turno.ShiftWorkingDayType) & ResourceStringDecoderTen.DecodeResourceString(1955325939, 1643013685, 1426685663) & TextoSQL(turno.Hours) & ResourceStringDecoderTen.DecodeResourceString(2025917301, 1643013673, 1426685651) & TextoSQL(idEmpresaRegistrada)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(1330053616, 1643013665, 1426685663)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(573893291, 1643013635, 1426685685)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(160807966, 1643013525, 1426685605) & TextoSQL(idEmpresaRegistrada) & ResourceStringDecoderTen.DecodeResourceString(1023855516, 1643013499, 1426685633) & TextoSQL(turno.ID) & ResourceStringDecoderTen.DecodeResourceString(1772975074, 1643013489, 1426685649)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(44533601, 1643013373, 1426685611)
                ' Name, ShiftWorkingDayType and Hours are written again in this later fragment,
                ' together with the company ID.
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(178217175, 1643013283, 1426685569) & TextoSQL(turno.Name) & ResourceStringDecoderTen.DecodeResourceString(1697989537, 1643013241, 1426685681) & TextoSQL(turno.ShiftWorkingDayType) & ResourceStringDecoderTen.DecodeResourceString(640387865, 1643013217, 1426685647) & TextoSQL(turno.Hours) & ResourceStringDecoderTen.DecodeResourceString(340831843, 1643013139, 1426685573) & TextoSQL(idEmpresaRegistrada) & ResourceStringDecoderTen.DecodeResourceString(1497526218, 1643013143, 1426685651)
                strSQL &= ResourceStringDecoderTen.DecodeResourceString(1315128610, 1643013123, 1426685659)
            Next
            IdUltimoRegistro = modLMDs.Ejecutar_AfectacionDevuelveString(strSQL, ini_Ad.NombreDelSistemaChecador,
                                                                         ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoderTen.DecodeResourceString(450612527, 1643013127, 1426685651))

            ' This runs after the batch, using the same API list as the reference for which stored
            ' shifts are present.
            ActualizarTurnosSQL(mdl, idEmpresaRegistrada)
        End If

        Return IdUltimoRegistro
    End Function

End Module
End Namespace
