Imports Newtonsoft.Json
Imports Tempo_API_Contpaq.Norrivo

Namespace TalviVan
''' <summary>
''' Pulls the list of period types from the remote API, writes every entry into the local database
''' as one batch of statements, and then checks the rows already stored for the company against that
''' same list. Every value placed in SQL here first passes through TextoSQL.
''' </summary>
Module FunNorrivo_TiposPeriodo
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal without ending it
    ''' early. For example, O'Neil becomes O''Neil. Both methods below use this private copy.
    ''' </summary>
    Private Function TextoSQL(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Reads the company's stored rows and keeps those whose period ID matches no entry in mdl. For
    ''' each one it appends statements built from that row's period-type ID, its period ID and the
    ''' company ID. All the appended text runs as a single batch. It is called only after the main
    ''' batch, so it works from the fresh API list.
    ''' </summary>
    Private Sub ActualizarTipoPeriodoSQL(mdl As List(Of Model_PeriodosTipo), idEmpresa As String)
        Dim strSQL As String = String.Empty
        Dim strUpdates As String = String.Empty
        ' The filter text ends with the escaped company ID, so only that company's rows come back.
        ' Only the first table of the result is read.
        Dim dtsRes As DataSet = modLMDs.Obtener_dsDeSQL(ResourceStringDecoder7.DecodeResource(557136948, 203725457, 1066805697), ResourceStringDecoder7.DecodeResource(1142635510, 203725457, 1066805685), ResourceStringDecoder7.DecodeResource(1991529729, 203725483, 1066805679) & TextoSQL(idEmpresa), ResourceStringDecoder7.DecodeResource(911513181, 203725483, 1066805685),
                                                        ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        For Each dr As DataRow In dtsRes.Tables(0).Rows
            Dim isInBD As Boolean = False
            ' Both columns are read with CStr, so a DBNull in either one makes the conversion
            ' throw and stops the whole pass.
            Dim IdPeriodo As String = CStr(dr(ResourceStringDecoder7.DecodeResource(691531521, 203725495, 1066805681)))
            Dim IdTipoPeriodo As String = CStr(dr.Item(ResourceStringDecoder7.DecodeResource(1604803141, 203725413, 1066805659)))
            ' This is a full linear scan with no early exit. The flag becomes True if any entry's
            ' ID equals the stored ID, so duplicate IDs in mdl change nothing. The cost grows as
            ' stored rows times API entries.
            For Each row In mdl
                If row.ID = IdPeriodo Then
                    isInBD = True
                End If
            Next
            ' For example, if the stored period IDs are 1, 2 and 3 and the API returned 1 and 3,
            ' only row 2 gets statements appended here.
            If Not isInBD Then
                strSQL &= ResourceStringDecoder7.DecodeResource(1992623780, 203725345, 1066805745)
                strSQL &= ResourceStringDecoder7.DecodeResource(1751533093, 203725771, 1066805663)
                strSQL &= ResourceStringDecoder7.DecodeResource(284992276, 203725819, 1066805637) & TextoSQL(IdTipoPeriodo) & ResourceStringDecoder7.DecodeResource(2130869080, 203725745, 1066805635) & TextoSQL(idEmpresa) & ResourceStringDecoder7.DecodeResource(1329619801, 203725579, 1066805743) & TextoSQL(IdPeriodo) & ResourceStringDecoder7.DecodeResource(68141411, 203725623, 1066805649) & TextoSQL(idEmpresa) & ResourceStringDecoder7.DecodeResource(473314040, 203725631, 1066805693)
            End If
        Next
        ' When every stored row was found in the list, no batch is sent at all.
        If strSQL.Length > 0 Then
            modLMDs.Ejecutar_AfectacionDevuelveString(strSQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder7.DecodeResource(281388699, 203725627, 1066805681))
        End If
    End Sub

    ''' <summary>
    ''' Fetches the JSON, validates it and deserializes it into a list. It then builds one SQL batch
    ''' from the list and runs it. Finally it calls ActualizarTipoPeriodoSQL with the same list. It
    ''' returns the string the batch execution gives back, or an empty string when nothing was
    ''' written.
    ''' </summary>
    Public Async Function ObtenerTiposPeriodosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim JsonRespuestaAPI As String = Await TiposPeriodo.ObtenerTiposPeriodoAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim IdUltimoRegistro As String = String.Empty
        Dim ObjFunciones As New Funciones_Norrivo
        Dim mdl As List(Of Model_PeriodosTipo)

        ' An empty response shows a warning box and leaves mdl as Nothing. In that case no
        ' database work happens and the result is an empty string.
        If JsonRespuestaAPI = String.Empty Or JsonRespuestaAPI = Nothing Then
            MsgBox(ResourceStringsFour.ResolveFourthString(1568220549, 1672622207, 90601860), MsgBoxStyle.Exclamation, ResourceStringsFour.ResolveFourthString(1852697675, 1672622191, 90601870))
            mdl = Nothing
        Else
            ' The JSON is deserialized only when the validator's result equals the decoded marker.
            ' Any other result passes the raw response text to ControlErrores_Respuesta, and
            ' nothing is written.
            If ObjFunciones.Validar_JsonToClass(Of Model_PeriodosTipo)(JsonRespuestaAPI) = ResourceStringsFour.ResolveFourthString(1075656082, 1672622181, 90601876) Then
                ' If the JSON is the literal null, Json.NET returns Nothing here, and the write
                ' step is skipped just as it is for a failed validation.
                mdl = JsonConvert.DeserializeObject(Of List(Of Model_PeriodosTipo))(JsonRespuestaAPI)
            Else
                ObjFunciones.ControlErrores_Respuesta(JsonRespuestaAPI)
                mdl = Nothing
            End If
        End If

        If mdl IsNot Nothing Then
            ' The batch starts from this header fragment. Each entry then adds the same sequence
            ' of fragments, so the statement count grows linearly with the number of period types.
            ' All of them are sent in one execution call.
            Dim strSQL As String = ResourceStringsFour.ResolveFourthString(755665088, 1672622311, 90601952)
            For Each tipoDePeriodo In mdl
                ' The company ID and the entry ID go into this first fragment for each period
                ' type, ahead of the field values that follow.
                strSQL &= ResourceStringsFour.ResolveFourthString(965904655, 1672622435, 90601754) & TextoSQL(idEmpresaRegistrada) & ResourceStringsFour.ResolveFourthString(1031424991, 1672622413, 90601864) & TextoSQL(tipoDePeriodo.ID) & ResourceStringsFour.ResolveFourthString(614797632, 1672622395, 90601868)
                strSQL &= ResourceStringsFour.ResolveFourthString(715380073, 1672622699, 90601806)
                strSQL &= ResourceStringsFour.ResolveFourthString(1019760904, 1672622693, 90601880)
                strSQL &= TextoSQL(idEmpresaRegistrada) & ResourceStringsFour.ResolveFourthString(942701556, 1672622689, 90601882) & TextoSQL(tipoDePeriodo.Name) & ResourceStringsFour.ResolveFourthString(1633819264, 1672622685, 90601882) & TextoSQL(tipoDePeriodo.PeriodTotalDays) & ResourceStringsFour.ResolveFourthString(1376930297, 1672622671, 90601872)
                strSQL &= ResourceStringsFour.ResolveFourthString(2130597617, 1672622665, 90601880)
                strSQL &= ResourceStringsFour.ResolveFourthString(2010874054, 1672622603, 90601888)
                strSQL &= ResourceStringsFour.ResolveFourthString(800063069, 1672622919, 90601818)
                strSQL &= ResourceStringsFour.ResolveFourthString(219731177, 1672623035, 90601746)
                strSQL &= ResourceStringsFour.ResolveFourthString(218765549, 1672623029, 90601880)
                ' This fragment carries the full set of period fields: ID, Name, PaymentDays,
                ' PeriodTotalDays and SeventhDays. SeventhDayPosition and the company ID continue
                ' on the next line.
                strSQL &= ResourceStringsFour.ResolveFourthString(405159217, 1672623025, 90601882) & TextoSQL(tipoDePeriodo.ID) & ResourceStringsFour.ResolveFourthString(1195043896, 1672623019, 90601880) & TextoSQL(tipoDePeriodo.Name) & ResourceStringsFour.ResolveFourthString(308317419, 1672623013, 90601880) & TextoSQL(tipoDePeriodo.PaymentDays) & ResourceStringsFour.ResolveFourthString(423783085, 1672623005, 90601878) & TextoSQL(tipoDePeriodo.PeriodTotalDays) & ResourceStringsFour.ResolveFourthString(1829160683, 1672622997, 90601878) & TextoSQL(tipoDePeriodo.SeventhDays) & ResourceStringsFour.ResolveFourthString(524159349, 1672622991, 90601880)
                strSQL &= ResourceStringsFour.ResolveFourthString(882987162, 1672622987, 90601882) & TextoSQL(tipoDePeriodo.SeventhDayPosition) & ResourceStringsFour.ResolveFourthString(1175730996, 1672622983, 90601882) & TextoSQL(idEmpresaRegistrada) & ResourceStringsFour.ResolveFourthString(427255483, 1672623219, 90601866)
                strSQL &= ResourceStringsFour.ResolveFourthString(1280512851, 1672623211, 90601878)
                strSQL &= ResourceStringsFour.ResolveFourthString(533879554, 1672623177, 90601916)
                strSQL &= ResourceStringsFour.ResolveFourthString(1276837069, 1672623287, 90601740) & TextoSQL(tipoDePeriodo.ID) & ResourceStringsFour.ResolveFourthString(2036114766, 1672623281, 90601880)
                strSQL &= ResourceStringsFour.ResolveFourthString(37573140, 1672623393, 90601742)
                ' Name, PaymentDays and SeventhDays appear again in the following fragments, so
                ' one entry's values are written into several places within the same batch.
                strSQL &= ResourceStringsFour.ResolveFourthString(1910080180, 1672623551, 90601980) & TextoSQL(tipoDePeriodo.Name) & ResourceStringsFour.ResolveFourthString(578014137, 1672623521, 90601856) & TextoSQL(tipoDePeriodo.PaymentDays) & ResourceStringsFour.ResolveFourthString(1829261696, 1672623743, 90601916) & TextoSQL(tipoDePeriodo.SeventhDays) & ResourceStringsFour.ResolveFourthString(992102293, 1672623659, 90601930)
                strSQL &= ResourceStringsFour.ResolveFourthString(1996047170, 1672623821, 90601920) & TextoSQL(tipoDePeriodo.Name) & ResourceStringsFour.ResolveFourthString(471833945, 1672623781, 90601910) & TextoSQL(tipoDePeriodo.PaymentDays) & ResourceStringsFour.ResolveFourthString(184332264, 1672623973, 90601950)
                strSQL &= ResourceStringsFour.ResolveFourthString(31365298, 1672623873, 90601978) & TextoSQL(tipoDePeriodo.Name) & ResourceStringsFour.ResolveFourthString(96032048, 1672624017, 90601966) & TextoSQL(idEmpresaRegistrada)
                strSQL &= ResourceStringsFour.ResolveFourthString(1299074895, 1672624005, 90601874)
            Next
            ' The returned string becomes this method's result. Nothing else in the shown code
            ' inspects it.
            IdUltimoRegistro = modLMDs.Ejecutar_AfectacionDevuelveString(strSQL, ini_Ad.NombreDelSistemaChecador,
                                                                         ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringsFour.ResolveFourthString(305088388, 1672624001, 90601882))

            ' This runs only after the batch call returns, so the comparison sees the rows the
            ' batch just wrote.
            ActualizarTipoPeriodoSQL(mdl, idEmpresaRegistrada)
        End If

        Return IdUltimoRegistro
    End Function

End Module
End Namespace
