Imports Tempo_API_Contpaq.Norrivo

Namespace TalviVan
Public Class FunNorrivo_Empresas
    ''' <summary>
    ''' Fetches the company list from the Norrivo API, validates and deserializes the JSON, and
    ''' turns each company into an IF EXISTS / UPDATE / ELSE / INSERT block keyed on InstanceID, so
    ''' EmpresasNorrivo is upserted in one batch. It returns the string from
    ''' Ejecutar_AfectacionDevuelveString, Nothing on an empty response, or an empty string when
    ''' validation fails.
    ''' </summary>
    Public Async Function ObtenerEmpresas(tokenAut As String, baseURL As String, keySuscription As String) As Task(Of String)

        Dim respuestaString As String = ""
        Dim respuesta As String = Await Tempo_API_Contpaq.Norrivo.Empresas.ObtenerEmpresasAsync(tokenAut, baseURL, keySuscription)

        Dim resultadoValidacion As String = ""

        Dim listaEmpresas As List(Of Model_Empresas_API)

        ' An empty or missing response stops here with a warning box and returns Nothing, before
        ' any validation or database work.
        If respuesta = String.Empty Or respuesta = Nothing Then
            MsgBox(Alert_NoResponse, vbExclamation, Error_Response)
            listaEmpresas = Nothing
            Return Nothing
        End If
        Dim funR As New Funciones_Norrivo

        resultadoValidacion = funR.Validar_JsonToClass(Of Model_Empresas_API)(respuesta)

        ' Only a response that Validar_JsonToClass reports as ValidacionSuccess is deserialized.
        ' Any other result goes to ControlErrores_Respuesta and leaves the list as Nothing, which
        ' skips the SQL step and returns an empty string.
        If resultadoValidacion = ValidacionSuccess Then
            listaEmpresas = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Model_Empresas_API))(respuesta)

            respuesta = respuesta.Replace("Id", "InstanceID")
        Else
            funR.ControlErrores_Respuesta(respuesta)
            listaEmpresas = Nothing
        End If


        Dim consulta As String = ""
        ' A valid but empty JSON array still gets here, so the loop adds nothing and an empty
        ' batch is sent to the execute call.
        If Not listaEmpresas Is Nothing Then
            For Each empresa In listaEmpresas


                ' The existence check converts the stored InstanceID to NVARCHAR(100) before
                ' comparing it with the quoted value. Every company's block is appended to the
                ' same string, so the batch grows by one IF/ELSE block per company.
                consulta = consulta & "If(EXISTS(SELECT InstanceID FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.EmpresasNorrivo WHERE CONVERT(NVARCHAR(100),InstanceID)='" &
                         EscaparSql(empresa.InstanceID) & "'))"
                consulta = consulta & "BEGIN "
                consulta = consulta & "UPDATE " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.EmpresasNorrivo SET"
                consulta = consulta + " InstanceID = '" & EscaparSql(empresa.InstanceID) & "'"
                consulta = consulta + ", Name = '" & EscaparSql(empresa.Name) & "'"
                consulta = consulta + ", Aliass = '" & EscaparSql(empresa.Aliass) & "'"
                consulta = consulta + ", RFC = '" & EscaparSql(empresa.RFC) & "'"
                consulta = consulta + ", StreetAddress = '" & EscaparSql(empresa.StreetAddress) & "'"
                consulta = consulta + ", Municipality = '" & EscaparSql(empresa.Municipality) & "'"
                consulta = consulta + ", ZipCode = '" & EscaparSql(empresa.ZipCode) & "'"
                consulta = consulta + ", FederalEntity = '" & EscaparSql(empresa.FederalEntity) & "'"
                consulta = consulta + ", Suburb = '" & EscaparSql(empresa.Suburb) & "'"

                ' Every company in the response is marked Active=1 on both update and insert, and
                ' this method never clears the flag for companies absent from the response.
                consulta = consulta + ", Active=1  "
                consulta = consulta + "WHERE InstanceID='" & EscaparSql(empresa.InstanceID) & "'"
                consulta = consulta & "END "
                consulta = consulta & "ELSE "
                consulta = consulta & "BEGIN "

                consulta = consulta & "INSERT INTO " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.EmpresasNorrivo("
                consulta = consulta & "InstanceID"
                consulta = consulta & ",Name"
                consulta = consulta & ",Aliass"
                consulta = consulta & ",RFC"
                consulta = consulta & ",StreetAddress"
                consulta = consulta & ",Municipality"
                consulta = consulta & ",ZipCode"
                consulta = consulta & ",FederalEntity"
                consulta = consulta & ",Suburb"
                consulta = consulta & ",Active "
                consulta = consulta & ")"
                consulta = consulta + "VALUES ("
                consulta = consulta & "'" & EscaparSql(empresa.InstanceID) & "'"
                consulta = consulta & ",'" & EscaparSql(empresa.Name) & "'"
                consulta = consulta & ",'" & EscaparSql(empresa.Aliass) & "'"
                consulta = consulta & ",'" & EscaparSql(empresa.RFC) & "'"
                consulta = consulta & ",'" & EscaparSql(empresa.StreetAddress) & "'"
                consulta = consulta & ",'" & EscaparSql(empresa.Municipality) & "'"
                consulta = consulta + ",'" & EscaparSql(empresa.ZipCode) & "'"
                consulta = consulta + ",'" & EscaparSql(empresa.FederalEntity) & "'"
                consulta = consulta + ",'" & EscaparSql(empresa.Suburb) & "'"

                consulta = consulta & ",1 )"


                consulta = consulta & "END "


            Next
            ' The whole batch goes out in a single call after the loop, so nothing is written
            ' until every company has been appended.
            respuestaString = Ejecutar_AfectacionDevuelveString(consulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Name_GetEmpresas)
        End If
        Return respuestaString

    End Function

    ''' <summary>
    ''' Doubles each apostrophe so a value can sit inside a single-quoted SQL literal; for example,
    ''' ab'c becomes ab''c. Nothing is returned unchanged, and VB concatenation then treats it as an
    ''' empty string, giving ''.
    ''' </summary>
    Private Shared Function EscaparSql(valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

End Class
End Namespace
