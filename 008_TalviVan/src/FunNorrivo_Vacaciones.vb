' Fetches an employee's starting vacation records from the API, checks and deserializes them, then
' builds one batched SQL script and runs it in a single call. The script always upserts the
' employee's row in FALTAS_INCIDENCIAS for the given company. When records were parsed, it appends
' one MERGE per record into VACACIONES_INICIO. The two private helpers double single quotes and
' leave numeric text unquoted so values can be placed directly in the SQL text.
Imports Tempo_API_Contpaq.Norrivo
Imports Newtonsoft.Json

Namespace TalviVan
Module FunNorrivo_Vacaciones
    'Obtener  Dias de Vacaciones de inicio de un empleado
    Public Async Function ObtenerVacacionesInicioAsync(ByVal tokenAut As String, ByVal instanceID As String, ByVal baseURL As String, ByVal keySuscription As String, ByVal idEmpresaRegistrada As String, ByVal idEmpleado As String) As Task(Of String)

        Dim ResObtenerVacaciones As String = Await Vacaciones.ObtenerVacacionesAsync(tokenAut, instanceID, baseURL, keySuscription, idEmpleado)
        Dim ResInsertarVacaciones As String = String.Empty

        Dim FunNorrivoValidar As New Funciones_Norrivo
        Dim _ListVacaciones As List(Of Model_Vacaciones)
        ' VB compares a Nothing string as equal to an empty string, so either case shows the
        ' warning and leaves the list Nothing.
        If ResObtenerVacaciones = String.Empty Or ResObtenerVacaciones = Nothing Then
            MsgBox("La respuesta para los dias de vacaciones en la api se encuentra vacia.", vbExclamation, "TalviVan")
            _ListVacaciones = Nothing
        ElseIf FunNorrivoValidar.Validar_JsonToClass(Of Model_Vacaciones)(ResObtenerVacaciones) = "Ok" Then
            _ListVacaciones = JsonConvert.DeserializeObject(Of List(Of Model_Vacaciones))(ResObtenerVacaciones)
        Else
            FunNorrivoValidar.ControlErrores_Respuesta(ResObtenerVacaciones)
            _ListVacaciones = Nothing
        End If

        ' With no records, the Else branch still upserts the FALTAS_INCIDENCIAS row, so the
        ' employee is registered either way.
        If _ListVacaciones IsNot Nothing Then
            Dim Sql As String = "MERGE INTO BD_SISTEMES_CONTROL.FALTAS_INCIDENCIAS AS TARGET"
            Sql = Sql & " USING (SELECT '" & EscaparSql(idEmpleado) & "' AS EMPLEADO) AS SOURCE"
            Sql = Sql & " ON TARGET.EMPLEADO = SOURCE.EMPLEADO AND TARGET.IDEMPRESA = " & ValorNumericoSql(idEmpresaRegistrada) &
                " WHEN MATCHED THEN UPDATE SET TARGET.EMPLEADO = SOURCE.EMPLEADO WHEN NOT MATCHED THEN INSERT (EMPLEADO, IDEMPRESA) VALUES ('" & EscaparSql(idEmpleado) & "', " & ValorNumericoSql(idEmpresaRegistrada) & ");"

            For Each vac In _ListVacaciones
                ' Each record matches on its own EmployeeID plus the company compared as quoted
                ' text, unlike the numeric IDEMPRESA above. If two records share an employee, the
                ' second statement runs against the row the first one inserted.
                Sql = Sql & " MERGE INTO BD_SISTEMES_CONTROL.VACACIONES_INICIO AS TARGET USING (SELECT '" & EscaparSql(idEmpresaRegistrada) & "' AS IDEMPRESAREGISTRADA, " & ValorNumericoSql(vac.ID) & " AS ID,"
                Sql = Sql & " " & ValorNumericoSql(vac.EmployeeID) & " AS EMPLEADO) AS SOURCE"
                Sql &= " ON TARGET.EMPLEADO = SOURCE.EMPLEADO"
                Sql &= " AND TARGET.IDEMPRESAREGISTRADA = '"
                ' On a match, only INICIO, FIN and ID change; DIAS and INCLUIRSABADO_DOMINGO are
                ' written only on insert.
                Sql = Sql & EscaparSql(idEmpresaRegistrada) & "' WHEN MATCHED THEN UPDATE SET TARGET.INICIO = '" & EscaparSql(vac.InitialDate) & "', TARGET.FIN = '" & EscaparSql(vac.FinalDate) & "',"
                Sql &= " TARGET.ID = SOURCE.ID"
                Sql &= " WHEN NOT MATCHED THEN"
                Sql &= " INSERT (ID,EMPLEADO,DIAS,INICIO,FIN,INCLUIRSABADO_DOMINGO,IDEMPRESAREGISTRADA)"
                Sql &= " VALUES"
                Sql = Sql & " (" & ValorNumericoSql(vac.ID) & ", " & ValorNumericoSql(vac.EmployeeID) & ", " & ValorNumericoSql(vac.VacationsDays) &
                    ", '" & EscaparSql(vac.InitialDate) & "', '" & EscaparSql(vac.FinalDate) & "', " & ValorNumericoSql(vac.Break_Seventh_Days) &
                    ", '" & EscaparSql(idEmpresaRegistrada)
                ' Closes the quoted company value and ends the statement, and the space keeps the
                ' next MERGE separate.
                Sql &= "');"
                Sql &= " "
            Next

            ' The whole batch goes out in one call, and the caller receives its result string
            ' unchanged.
            ResInsertarVacaciones = Ejecutar_AfectacionDevuelveString(Sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Chr(39) & "ConInsertVacacioneInici" & Chr(39))
        Else
            Dim Sql As String = "MERGE INTO BD_SISTEMES_CONTROL.FALTAS_INCIDENCIAS AS TARGET"
            Sql = Sql & " USING (SELECT '" & EscaparSql(idEmpleado) & "' AS EMPLEADO) AS SOURCE"
            Sql = Sql & " ON TARGET.EMPLEADO = SOURCE.EMPLEADO AND TARGET.IDEMPRESA = " & ValorNumericoSql(idEmpresaRegistrada) &
                " WHEN MATCHED THEN UPDATE SET TARGET.EMPLEADO = SOURCE.EMPLEADO WHEN NOT MATCHED THEN INSERT (EMPLEADO, IDEMPRESA) VALUES ('" & EscaparSql(idEmpleado) & "', " & ValorNumericoSql(idEmpresaRegistrada) & ");"

            ResInsertarVacaciones = Ejecutar_AfectacionDevuelveString(Sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Chr(39) & "ConInsertVacacioneInici" & Chr(39))
        End If
        Return ResInsertarVacaciones
    End Function

    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(valor, "'", "''")
    End Function

    Private Function ValorNumericoSql(ByVal valor As String) As String
        Dim numero As Decimal
        ' Leading signs and decimal points are accepted, but thousands separators are not. For
        ' example, "-2.5" returns unquoted, while "1,000" becomes '1,000'.
        If Decimal.TryParse(valor, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, numero) Then
            Return valor
        End If
        ' A non-numeric value like O'Hara becomes 'O''Hara', a quoted SQL string literal.
        Return "'" & EscaparSql(valor) & "'"
    End Function
End Module
End Namespace
