Imports System.Globalization
Imports Tempo_API_Contpaq.Norrivo
Namespace TalviVan
Module FunNorrivo_Incapacidades
    ''' <summary>
    ''' Refreshes one registered company's incapacities by fetching them for instanceID from the
    ''' Norrivo API. On a valid response it deletes that company's Incapacidades and
    ''' IncapacidadesPago rows and re-inserts one Incapacidades row per item in a single batch. It
    ''' returns the string from Ejecutar_AfectacionDevuelveString, or Nothing on an empty response.
    ''' </summary>
    Public Async Function ObtenerincapacidadesInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)

        Dim resultadoDiasPagados As String = ""
        Dim consulta As String = ""
        Dim resultadoValidacion As String = ""
        Dim respuesta As String = Await Tempo_API_Contpaq.Norrivo.Incapacidades.ObtenerIncapacidadesAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim ListaIncapacidades As List(Of Model_Incapacidades)


        ' An empty response returns Nothing and leaves the tables untouched. A failed validation
        ' is different: it falls through to the delete in the Else branch.
        If respuesta = String.Empty Or respuesta = Nothing Then
            MsgBox(Alert_NoResponse, vbExclamation, Error_Response)
            ListaIncapacidades = Nothing
            Return Nothing
        End If

        Dim funR As New Funciones_Norrivo
        resultadoValidacion = funR.Validar_JsonToClass(Of Model_Incapacidades)(respuesta)

        If resultadoValidacion = ValidacionSuccess Then
            ListaIncapacidades = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Model_Incapacidades))(respuesta)
        Else
            funR.ControlErrores_Respuesta(respuesta)
            ListaIncapacidades = Nothing
        End If

        If (Not ListaIncapacidades Is Nothing) Then

            ' The deletes lead the batch, so this company's existing rows are cleared ahead of the
            ' inserts in the same string. The sync therefore replaces rows rather than merging
            ' them.
            consulta = "DELETE FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.Incapacidades WHERE IdEmpresaRegistrada='" & EscaparSql(idEmpresaRegistrada) & "';" &
            " DELETE FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.IncapacidadesPago WHERE IdEmpresaRegistrada='" & EscaparSql(idEmpresaRegistrada) & "';"
            For Each inc As Model_Incapacidades In ListaIncapacidades

                ' InitialDate must be exactly yyyy-MM-dd, or a FormatException is thrown; a
                ' non-numeric AuthorizedDays also throws. Because the batch runs only after the
                ' loop, no delete or insert is sent in either case.
                Dim dt_Inicio As Date = Date.ParseExact(inc.InitialDate, "yyyy-MM-dd", CultureInfo.InvariantCulture)
                ' The start day counts as the first authorized day. A start on the 10th with 3
                ' days ends on the 10th + 2 = the 12th, and 1 day ends on the start date itself.
                Dim dt_Final As Date = dt_Inicio.AddDays(Double.Parse(inc.AuthorizedDays) - 1)


                consulta = consulta & "INSERT INTO " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.Incapacidades("
                consulta = consulta & "IdEmpresaRegistrada"
                consulta = consulta + ", IdTempo"
                consulta = consulta + ", InstanceID"
                consulta = consulta + ", CodigoEmpleado"
                consulta = consulta + ", IdTipoIncidencia"
                consulta = consulta + ", TipoIncidencia"

                consulta = consulta + ", IdEmpleado"
                consulta = consulta + ",IdReg_Pago"
                consulta = consulta + ",Inicio"
                consulta = consulta + ",Termino"
                consulta = consulta & ") "
                consulta = consulta + "VALUES ("
                consulta = consulta + "'" & EscaparSql(idEmpresaRegistrada) & "'"
                consulta = consulta + ", NULL"
                consulta = consulta + ", '" & EscaparSql(inc.ID) & "'"
                consulta = consulta + ", '" & EscaparSql(inc.EmployeeID) & "'"
                consulta = consulta + ", '" & EscaparSql(inc.IncidentTypeID) & "'"

                ' The type name and the employee's IdTempo and IdReg_Pago are resolved inside SQL
                ' from TipoIncidenciasNorrivo and EmpleadosNorrivo, so those tables need filling
                ' first. With no match a subquery yields NULL, and if several rows match, TOP 1
                ' takes one of them.
                consulta = consulta + ", (SELECT TOP 1 IdRef FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.TipoIncidenciasNorrivo  WHERE ID='" & EscaparSql(inc.IncidentTypeID) & "')"
                ' Only active employees of the same registered company match, keyed by the API
                ' EmployeeID stored as InstanceID.
                consulta = consulta + ", (SELECT TOP 1 IDTempo FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.EmpleadosNorrivo WHERE Active=1 AND InstanceID='" & EscaparSql(inc.EmployeeID) & "' and IdEmpresaRegistrada='" & EscaparSql(idEmpresaRegistrada) & "')"
                consulta = consulta + ",(SELECT TOP 1 P.IdReg_Pago FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.EmpleadosNorrivo  as P WHERE Active=1 AND InstanceID='" & EscaparSql(inc.EmployeeID) & "' and IdEmpresaRegistrada='" & EscaparSql(idEmpresaRegistrada) & "')"
                ' Dates are written in invariant yyyy-MM-dd form and converted by SQL Server, so
                ' the machine's culture does not affect them.
                consulta = consulta + ",CONVERT(date,'" & dt_Inicio.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'),CONVERT(DATE,'" & dt_Final.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "')"
                consulta = consulta + ")"

            Next

            resultadoDiasPagados = Ejecutar_AfectacionDevuelveString(consulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Name_GetListIncapacidades)

        Else
            ' When validation fails, the company's Incapacidades rows are still deleted, while
            ' this branch leaves IncapacidadesPago as it is.
            Dim consultaIncapacidades As String = ""
            consultaIncapacidades = "DELETE FROM " & ini_Ad.BaseDatosInstanciaTalviVan & ".dbo.Incapacidades WHERE IdEmpresaRegistrada='" & EscaparSql(idEmpresaRegistrada) & "';"
            resultadoDiasPagados = Ejecutar_AfectacionDevuelveString(consultaIncapacidades, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Name_GetListIncapacidades)
        End If

        Return resultadoDiasPagados
    End Function

    ''' <summary>
    ''' Doubles apostrophes for single-quoted SQL literals. Nothing passes through unchanged and is
    ''' concatenated as an empty string.
    ''' </summary>
    Private Function EscaparSql(valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("'", "''")
    End Function

End Module
End Namespace
