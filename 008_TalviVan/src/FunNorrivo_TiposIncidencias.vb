' Pulls the remote service's incidence (leave) types into the local norrivo_incidenciastipos
' table, and can first register a fixed catalogue of them on the service.
' CrearTiposIncidenciaAsync posts thirteen hard-coded types one after another, then calls
' ObtenerTiposIncidenciasInicioAsync. That method downloads the full list, validates and
' deserializes it, and writes every entry in a single multi-row INSERT IGNORE built as text. Every
' text value from the service, and the company id, passes through EscaparValorSQL before being
' concatenated into that statement. Both public methods take the same token, instance, base URL,
' subscription key and registered company id and pass them on unchanged.
Imports Newtonsoft.Json

Namespace TalviVan
    Module FunNorrivo_TiposIncidencias

        ''' <summary>
        ''' Prepares a value for embedding between single quotes in the generated SQL by doubling
        ''' each backslash and each single quote, so O'Neil\x becomes O''Neil\\x. Nothing is
        ''' returned unchanged, and the caller's &amp; concatenation then treats it as an empty
        ''' string, producing ''.
        ''' </summary>
        Private Function EscaparValorSQL(ByVal valor As String) As String
            If valor Is Nothing Then Return valor
            Return valor.Replace("\", "\\").Replace("'", "''")
        End Function

        ''' <summary>
        ''' Downloads the service's leave types and inserts them into norrivo_incidenciastipos.
        ''' Returns the text from the insert, or an empty string when nothing was downloaded or the
        ''' JSON failed validation.
        ''' </summary>
        Public Async Function ObtenerTiposIncidenciasInicioAsync(ByVal tokenAut As String,
                                                     ByVal instanceID As String,
                                                     ByVal baseURL As String,
                                                     ByVal keySuscription As String,
                                                     ByVal idEmpresaRegistrada As String) As Task(Of String)
            Dim mResp_TiposIncidencias As String = String.Empty

            Dim respJSON_TiposIncidencias As String
            ' One helper instance serves below both to validate the downloaded JSON and to handle
            ' a response that fails validation.
            Dim funNorrivo As New Funciones_Norrivo()
            ' The raw response body is awaited as text, and everything after this treats it as
            ' either empty or a JSON array of Model_IncidenciasTipos.
            respJSON_TiposIncidencias = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.ObtenerTiposIncidenciasAsync(tokenAut, instanceID, baseURL, keySuscription)
            Dim mListado_TiposIncidencias As List(Of Model_IncidenciasTipos) = Nothing
            ' For an empty or Nothing body (VB's = treats both alike for strings), a warning box
            ' is shown and the list stays Nothing. The method then returns String.Empty without
            ' touching the database.
            If respJSON_TiposIncidencias = String.Empty Or respJSON_TiposIncidencias = Nothing Then
                MsgBox("No hay registros.", vbExclamation, "Error de tipo de dato.")
                mListado_TiposIncidencias = Nothing
            Else
                ' Validar_JsonToClass reports success as the string "True". Any other result sends
                ' the body to ControlErrores_Respuesta and leaves the list Nothing, so nothing is
                ' inserted.
                If funNorrivo.Validar_JsonToClass(Of Model_IncidenciasTipos)(respJSON_TiposIncidencias) = "True" Then
                    mListado_TiposIncidencias = JsonConvert.DeserializeObject(Of List(Of Model_IncidenciasTipos))(respJSON_TiposIncidencias)
                Else
                    funNorrivo.ControlErrores_Respuesta(respJSON_TiposIncidencias)
                    mListado_TiposIncidencias = Nothing
                End If
            End If
            ' An empty list is skipped, so the statement is never run with only its prefix and no
            ' rows.
            If mListado_TiposIncidencias IsNot Nothing AndAlso mListado_TiposIncidencias.Count > 0 Then
                ' With INSERT IGNORE, rows whose keys already exist are skipped instead of failing
                ' the whole statement, so downloading again over a filled table does not abort. No
                ' column list is given, so each tuple must match the table's columns in count and
                ' order.
                Dim mSQL As String = "INSERT IGNORE INTO norrivo_incidenciastipos VALUES "
                ' Recomputed for every entry, so the initial value is overwritten in the first
                ' iteration.
                Dim dt_conPago As String = "Con pago"
                For Each infoValor As Model_IncidenciasTipos In mListado_TiposIncidencias

                    ' Only a typeOfIncidence exactly equal to "Incapacidad" is marked "Con pago";
                    ' any other value, including Nothing, gives "Sin pago". The label goes into
                    ' the SQL unescaped because it is always one of these two constants.
                    If infoValor.typeOfIncidence = "Incapacidad" Then
                        dt_conPago = "Con pago"
                    Else
                        dt_conPago = "Sin pago"
                    End If

                    ' Each entry appends one parenthesised tuple of 34 values. Counting this line
                    ' (2), the now() below (1), the next line (5), four now() (4), then 4, 3, 2
                    ' now(), 1, 5, 2 and 5 gives 34. Id, name, code, company id and the pay label
                    ' repeat at fixed positions, so moving any piece shifts every later column.
                    mSQL += "('" & EscaparValorSQL(idEmpresaRegistrada) & "','" & EscaparValorSQL(infoValor.id) & "',"
                    mSQL += "now(),"
                    ' Opens the quote that closes after the first value on the next line, since
                    ' the company id there has no leading quote of its own.
                    mSQL += "'"
                    mSQL += EscaparValorSQL(idEmpresaRegistrada) & "','" & EscaparValorSQL(infoValor.code) & "','" & EscaparValorSQL(infoValor.code) & "','" & EscaparValorSQL(infoValor.name) & "','" & dt_conPago & "',"
                    mSQL += "now(),"
                    mSQL += "now(),"
                    mSQL += "now(),"
                    mSQL += "now(),"
                    mSQL += "'" & EscaparValorSQL(infoValor.id) & "','" & EscaparValorSQL(infoValor.name) & "','" & EscaparValorSQL(infoValor.code) & "','" & EscaparValorSQL(infoValor.typeOfIncidence) & "',"
                    ' If the model gives Nothing for unitValue or instanceid, they end up as empty
                    ' quoted strings, not SQL NULL.
                    mSQL += "'" & EscaparValorSQL(infoValor.unitValue) & "','" & EscaparValorSQL(infoValor.instanceid) & "','" & EscaparValorSQL(idEmpresaRegistrada) & "',"
                    mSQL += "now(),"
                    mSQL += "now(),"
                    mSQL += "'" & EscaparValorSQL(infoValor.id) & "',"
                    mSQL += "'" & EscaparValorSQL(infoValor.name) & "','" & EscaparValorSQL(infoValor.code) & "','" & dt_conPago & "','" & EscaparValorSQL(infoValor.unitValue) & "','" & EscaparValorSQL(infoValor.instanceid) & "',"
                    mSQL += "'" & EscaparValorSQL(idEmpresaRegistrada) & "','" & EscaparValorSQL(infoValor.id) & "',"
                    ' Closes the tuple and adds a trailing comma, so tuples chain as (...),(...),.
                    ' The last comma is removed after the loop.
                    mSQL += "'" & EscaparValorSQL(infoValor.code) & "','" & EscaparValorSQL(infoValor.code) & "','" & EscaparValorSQL(infoValor.name) & "','" & dt_conPago & "','" & EscaparValorSQL(idEmpresaRegistrada) & "'),"
                    mSQL += ""
                Next
                ' Drops the final comma so the statement ends at the last ")"; for two entries,
                ' "VALUES (a),(b)," becomes "VALUES (a),(b)". The Count > 0 check above ensures at
                ' least one tuple precedes it.
                mSQL = mSQL.TrimEnd(","c)
                ' The whole batch runs as one statement against the configured system and instance
                ' database, with the last argument as the descriptive text for this operation.
                ' Whatever text the helper returns becomes this method's result.
                mResp_TiposIncidencias = Ejecutar_AfectacionDevuelveString(mSQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Obtener tipos de incidencias.")
            End If
            ' String.Empty when nothing was inserted; otherwise the text returned by the execute
            ' helper.
            Return mResp_TiposIncidencias
        End Function

        ''' <summary>
        ''' Registers thirteen fixed incidence types on the service, each as a separate awaited POST
        ''' in source order, then imports the service's full list into the local table. Each
        ''' response is deserialized into MDArm_Respuesta, which is overwritten every time, so only
        ''' the answer for the last type (APOHO) decides the returned text. A response that is not
        ''' valid JSON makes DeserializeObject throw, which stops the remaining posts and the
        ''' import.
        ''' </summary>
        Public Async Function CrearTiposIncidenciaAsync(ByVal tokenAut As String,
                                        ByVal instanceID As String,
                                        ByVal baseURL As String,
                                        ByVal keySuscription As String,
                                        ByVal idEmpresaRegistrada As String) As Task(Of String)
            Dim resp As String

            Dim MconsultaJSON As String = String.Empty
            Dim mEstadoRest_Norrivo As String = String.Empty
            Dim MDArm_Respuesta As Model_Response_V1

            Dim m_pIT As New Model_POST_IncidenciaTipo

            ' One empty array is shared by all thirteen payloads and is serialized as [] each
            ' time, so none of them declares accumulated types.
            Dim mArr_AT As String() = {}

            'Vacaciones
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "VAC"
            m_pIT.name = "VACACIONES"
            ' incidenceType is 3 for every type except CGMEC, CGMENP and PAT, which use 2.
            ' considerationType is always 1 and decreasesSeventhDay is always False.
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            ' getsSalary is True only for VAC, ENG, CGMEC, CGMENP, PAT and PGS. The rest are sent as
            ' unpaid.
            m_pIT.getsSalary = True
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            ' The payload is serialized with Json.NET's default settings and posted. The call is
            ' awaited before the next type is built, so the types are created strictly in this
            ' order.
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'enfermedad general PAGADO
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "ENG"
            m_pIT.name = "ENFERMEDAD GENERAL"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = True
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'gtw pagado
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "CGMEC"
            m_pIT.name = "CUIDADOS DE GUARDERÍA O MÉDICOS ESPECIALES POR CCT"
            m_pIT.incidenceType = 2
            m_pIT.considerationType = 1
            m_pIT.getsSalary = True
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'gtw no pagado
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "CGMENP"
            m_pIT.name = "CUIDADOS DE GUARDERÍA O MÉDICOS ESPECIALES POR NO PRESTACIONES SOCIALES (NOTA)"
            m_pIT.incidenceType = 2
            m_pIT.considerationType = 1
            m_pIT.getsSalary = True
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'ss accidente
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "SSA"
            m_pIT.name = "SEGURIDAD SOCIAL ACCIDENTE"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'paternidad
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "PAT"
            m_pIT.name = "PERMISO DE PATERNIDAD"
            m_pIT.incidenceType = 2
            m_pIT.considerationType = 1
            m_pIT.getsSalary = True
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'PCS
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "PCS"
            m_pIT.name = "PERMISO CONTADO SIN GOCE DE SUELDO (NO AFECTA SS)"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'PCS - PGS
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "PGS"
            m_pIT.name = "PERMISO CON GOCE SUELDO"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = True
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'INC R1
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "INRT1"
            m_pIT.name = "INCAPACIDAD RT CLASE 1"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'INC R2
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "INRT2"
            m_pIT.name = "INCAPACIDAD RT CLASE 2"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'INC R3
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "INRT3"
            m_pIT.name = "INCAPACIDAD RT CLASE 3"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'VaInH
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "VAINH"
            m_pIT.name = "VACACIONES INACTIVAS POR HONORARIOS"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'APOHO
            m_pIT = New Model_POST_IncidenciaTipo
            m_pIT.id = Guid.NewGuid.ToString
            m_pIT.code = "APOHO"
            m_pIT.name = "APOYO HONORARIOS"
            m_pIT.incidenceType = 3
            m_pIT.considerationType = 1
            m_pIT.getsSalary = False
            m_pIT.decreasesSeventhDay = False
            m_pIT.accummulatedTypes = mArr_AT
            MconsultaJSON = Await Tempo_API_Contpaq.Norrivo.TiposIncidencias.CrearTiposIncidenciaAsync(JsonConvert.SerializeObject(m_pIT), True, tokenAut, instanceID, baseURL, keySuscription)
            MDArm_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(MconsultaJSON)
            'INTEGRACION DE INCIDENCIAS
            resp = Await ObtenerTiposIncidenciasInicioAsync(tokenAut, instanceID, baseURL, keySuscription, idEmpresaRegistrada)
            ' DeserializeObject yields Nothing for an empty response body. In that case an empty
            ' string is returned.
            Return If(MDArm_Respuesta Is Nothing, String.Empty, MDArm_Respuesta.ToString())
        End Function

    End Module
End Namespace
