Imports Tempo_API_Contpaq
Imports Newtonsoft.Json
Namespace TalviVan
Module FunNorrivo_Periodos
    '**************************************************************   PERIODOS   ***********************************************************************************************

    Public Async Function ObtenerPeriodosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        ' Fetches the period list as JSON from the remote API. Every later step depends only on
        ' this string.
        Dim jsonPeriodos As String = Await Norrivo.Periodos.ObtenerPeriodosAsync(tokenAut, instanceID, baseURL, keySuscription)
        ' Stays empty when the response is empty or fails validation, so the caller receives an
        ' empty string and no SQL is run.
        Dim respuestAeAfectacion As String = String.Empty

        Dim fun_norrivo As New Funciones_Norrivo
        Dim info_result_periodosNorrivo As List(Of Model_Periodo)

        'VALIDAR PARA PODER CONVERTIR A CLASE DE PERiODOS

        If jsonPeriodos = String.Empty Or jsonPeriodos = Nothing Then
            ' With VB string comparison, = Nothing is true for an empty string as well, so both
            ' tests in the condition catch the same empty response.
            MsgBox("Error: Respuesta vacia....", MsgBoxStyle.Exclamation, "Error de conexión")
            info_result_periodosNorrivo = Nothing
        Else
            ' The JSON is deserialized only when the validator answers with the literal type name
            ' "Model_Periodo". Any other answer passes the raw JSON to the error handler and
            ' leaves the list Nothing, which skips the database step.
            Dim respValida As String = fun_norrivo.Validar_JsonToClass(Of Model_Periodo)(jsonPeriodos)

            If respValida = "Model_Periodo" Then
                info_result_periodosNorrivo = JsonConvert.DeserializeObject(Of List(Of Model_Periodo))(jsonPeriodos)
            Else
                fun_norrivo.ControlErrores_Respuesta(jsonPeriodos)
                info_result_periodosNorrivo = Nothing
            End If
        End If

        'PONDREMOS EN EL PROCESO DE OBTENER PERIODOS LA AFECTACIÓN DE PERIODOS PARA VER SI VA EL DIA SEPTIMO 
        If info_result_periodosNorrivo IsNot Nothing Then

            ' Builds a single T-SQL batch covering every period, sent in one call after the loop.
            Dim stringAfectacionPeriodos As String = ""

            For Each itemper In info_result_periodosNorrivo
                ' In T-SQL the If exists guards only the Delete that follows, so the Insert always
                ' runs. When a row with this type and PeriodID exists for the company, the rows
                ' matching Number, FiscalYear and both dates are removed first and then
                ' re-inserted. For example, PeriodTypeId=2, PeriodID=5 and company 10 check for
                ' that pair under IdEmpresaRegistrada=10.
                stringAfectacionPeriodos += "If exists (Select * from cmx_Norrivo_PeriodoPago Where PeriodTypeId=" & itemper.PeriodTypeId & " and IdEmpresaRegistrada=" & idEmpresaRegistrada & vbNewLine
                stringAfectacionPeriodos += "and PeriodID in (Select PeriodID from cmx_Norrivo_PeriodoPago Where IdEmpresaRegistrada=" & idEmpresaRegistrada & " and PeriodID=" & itemper.PeriodID & "))" & vbNewLine
                stringAfectacionPeriodos += "Delete from cmx_Norrivo_PeriodoPago" & vbNewLine
                stringAfectacionPeriodos += "Where IdEmpresaRegistrada="
                ' The dates are compared as quoted text, so they must match the stored form
                ' exactly for the Delete to hit.
                stringAfectacionPeriodos += idEmpresaRegistrada & " and Number=" & itemper.Number & " and FiscalYear=" & itemper.PeriodFiscalYear & " and InitialDate='" & TextoSql(itemper.InitialDate) & "' and FinalDate='" & TextoSql(itemper.FinalDate) & "'" & vbNewLine
                stringAfectacionPeriodos += "Insert into cmx_Norrivo_PeriodoPago (" & vbNewLine
                stringAfectacionPeriodos += "PeriodID,PeriodTypeId,PeriodTypeDescription,PeriodName" & vbNewLine
                stringAfectacionPeriodos += ",Number,FiscalYear,PeriodMonth,InitialDate,FinalDate" & vbNewLine
                stringAfectacionPeriodos += ",PaymentDate,PeriodStatus,StatusName,IsActualPeriod" & vbNewLine
                stringAfectacionPeriodos += ",SeventhDayPosition,PaymentDays,IdEmpresaRegistrada" & vbNewLine
                stringAfectacionPeriodos += ")" & vbNewLine
                stringAfectacionPeriodos += "Values" & vbNewLine
                ' Numeric fields go in unquoted and text fields quoted through TextoSql. The value
                ' order must follow the column list above.
                stringAfectacionPeriodos += "(" & itemper.PeriodID & "," & itemper.PeriodTypeId & ",'" & TextoSql(itemper.PeriodTypeDescription) & "','" & TextoSql(itemper.PeriodName) & "'" & vbNewLine
                stringAfectacionPeriodos += "," & itemper.Number & "," & itemper.PeriodFiscalYear & "," & itemper.PeriodMonth & ",'" & TextoSql(itemper.InitialDate) & "','" & TextoSql(itemper.FinalDate) & "'" & vbNewLine
                stringAfectacionPeriodos += ",'" & TextoSql(itemper.PaymentDate) & "','" & TextoSql(itemper.PeriodStatus) & "','" & TextoSql(itemper.StatusName) & "','" & TextoSql(itemper.IsActualPeriod) & "'" & vbNewLine
                stringAfectacionPeriodos += "," & itemper.SeventhDayPosition & "," & itemper.PaymentDays & "," & idEmpresaRegistrada & vbNewLine
                stringAfectacionPeriodos += ")"
                stringAfectacionPeriodos += ";" & vbNewLine
            Next
            ' The last argument is the message text passed to the executor. Its returned string
            ' becomes the function's result.
            respuestAeAfectacion = modLMDs.Ejecutar_AfectacionDevuelveString(stringAfectacionPeriodos, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Se registró Periodos Norrivo:")
        End If
        Return respuestAeAfectacion
    End Function

    ''' <summary>
    ''' Doubles each single quote so that a value like O'Neil becomes O''Neil and stays inside its
    ''' SQL string literal.
    ''' </summary>
    Private Function TextoSql(valor As String) As String
        Return Replace(valor, "'", "''")
    End Function


#Region "FUNCIONESNORRIVO_PERIODOS"


#End Region

End Module
End Namespace
