Imports System.Data.SqlClient

Namespace TalviVan
Partial Module modLMDs

#Region "Incidencias"
    ' <Resumen>
    '   Ejecuta el script de afectacion de incidencias en la base de datos
    ' </Resumen>
    Public Function Ejecutar_AfectacionIncidenciasTalviVan(ByVal pDataTable As DataTable, ByVal pFiltro As String, Optional ByVal pInstancia As String = "", Optional ByVal pBaseDatos As String = "") As Integer
        Ejecutar_AfectacionIncidenciasTalviVan = -1
        ' Each call overwrites the shared connection string in gl_Ad, so it points at the instance
        ' and database of the latest call.
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pInstancia, pBaseDatos)
        Dim strWhere As String = String.Empty
        Dim strScript As String

        ' pFiltro must be a bare condition without WHERE, because it is joined with " and ". When
        ' it is empty, no extra condition is added.
        If pFiltro.Length > 0 Then
            strWhere = " and " & pFiltro
        End If

        ' The current culture decides how dates and numbers become text when they are joined into
        ' the script. With en-US, a value such as 7.5 hours is written as "7.5" and not "7,5". The
        ' change stays in effect on this thread after the function returns.
        My.Application.ChangeCulture("en-US")

        ' Each date is converted to char(10) with style 103 (dd/mm/yyyy) and then back, which
        ' drops the time: 2024-01-05 08:30 becomes 2024-01-05 00:00. The outer condition compares
        ' only that day, so every row of a matching day is deleted, whatever its Cve_Persona.
        strScript = "DELETE FROM Tempo_ControlGeneral" _
                    & " WHERE (convert(datetime,Convert(char(10),Fecha,103),103) IN (SELECT convert(datetime,Convert(char(10),a.Fecha,103),103)" _
                    & " FROM TempoFinal_DetallePersona a" _
                    & " INNER JOIN Tempo_ControlGeneral B on (convert(datetime,Convert(char(10),a.Fecha,103),103)=convert(datetime,Convert(char(10),b.Fecha,103),103) and a.Cve_Persona=b.Cve_Persona" _
                    & " )"
        ' Because of "(0=0)", strWhere can always begin with " and ". The two closing parentheses
        ' end the IN list and the outer WHERE. The line break keeps the DELETE apart from the
        ' INSERTs that follow in the same batch.
        strScript = strScript & " WHERE (0=0) " & strWhere & " ))" & vbCrLf

        Dim intAplicados As Integer = 0
        ' Each row whose "Registro Manual" reads "False" adds one INSERT ... SELECT to the batch.
        ' Rows entered manually are left out, so they survive only if the DELETE did not reach
        ' them.
        For Each dtRow In pDataTable.Rows
            If dtRow("Registro Manual") = "False" Then
                strScript = strScript & "Insert into Tempo_ControlGeneral "
                strScript = strScript & "("
                strScript = strScript & "Cve_Persona, Nombre, Cve_Zona, Fecha, Entrada, [Entrada Programada], [Salida Programada], Salida, Retardo, Ausencia, Festivo, Vacaciones, Descanso, Cve_Incidencia, Incidencia, Dia_Entrada, [Día Salida], Horas_Trabajadas, Horas_Requeridas"
                strScript = strScript & ") "
                strScript = strScript & "Select "
                ' Cve_Persona and the two hour columns go in without quotes as numbers, and every
                ' other value is quoted. Quotes inside Nombre and Incidencia are doubled so the
                ' literal stays closed. Several source column names differ from the target
                ' columns, for example "Día Entrada" goes into Dia_Entrada.
                strScript += dtRow("Cve_Persona") & ", '" _
                          & Replace(dtRow("Nombre").ToString, "'", "''") & "', '" _
                          & dtRow("Cve_Zona") & "', '" _
                          & dtRow("Fecha") & "', '" _
                          & dtRow("Entrada") & "', '" _
                          & dtRow("Entrada Programada") & "', '" _
                          & dtRow("Salida Programada") & "', '" _
                          & dtRow("Salida") & "', '" _
                          & dtRow("Retardo") & "', '" _
                          & dtRow("Ausencia") & "', '" _
                          & dtRow("Festivo") & "', '" _
                          & dtRow("Vacaciones") & "', '" _
                          & dtRow("Descanso") & "', '" _
                          & dtRow("Cve_Incidencia") & "', '" _
                          & Replace(dtRow("Incidencia").ToString, "'", "''") & "', '" _
                          & dtRow("Día Entrada") & "', '" _
                          & dtRow("Día Salida") & "', " _
                          & dtRow("Horas Trabajadas") & ", " _
                          & dtRow("Horas_Requeridas") & " "
                strScript = strScript & vbCrLf

                intAplicados += 1
            End If
        Next

        ' The count is set before the batch runs. When no row qualifies, the result stays -1 even
        ' though the DELETE still executes.
        If (intAplicados > 0) Then
            Ejecutar_AfectacionIncidenciasTalviVan = intAplicados
        End If

        ' The DELETE and all the INSERTs run as one command text. Any error is shown with the full
        ' script, and the return value set above is not changed.
        Try
            Using cnn As New SqlClient.SqlConnection(gl_Ad.CadenaConexionSQL)
                Using cmd As New SqlCommand
                    cmd.Connection = cnn
                    cmd.CommandType = CommandType.Text
                    cnn.Open()
                    cmd.CommandText = strScript
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch exSQL As SqlClient.SqlException
            LanzarFormaDeExcepciones(exSQL, strScript)
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, strScript)
        End Try
    End Function

    ' <Resumen>
    '   Ejecuta el script de afectacion de incidencias en la base de datos
    ' </Resumen>
    Public Function Ejecutar_AfectacionIncidenciasNOM10010(ByVal pDataTable As DataTable, ByVal pFiltro As String, Optional ByVal pInstancia As String = "", Optional ByVal pBaseDatos As String = "") As Integer
        ' Unlike the previous function, this one returns the insert count even when it is 0.
        Ejecutar_AfectacionIncidenciasNOM10010 = -1
        gl_Ad.CadenaConexionSQL = CadenaDeConexion(pInstancia, pBaseDatos)

        My.Application.ChangeCulture("en-US")

        Dim strScript As String = String.Empty

        '############## TEMPO #################
        strScript &= "DELETE FROM Tempo_ControlGeneral "
        strScript &= "WHERE ("
        strScript &= "convert(datetime,Convert(char(10),Fecha,103),103) "
        strScript &= "IN ("
        strScript &= "SELECT convert(datetime,Convert(char(10),a.Fecha,103),103) "
        ' The dates to clear come from T10_Nom_Asistencia instead of TempoFinal_DetallePersona.
        ' The same day-only comparison is used.
        strScript &= "FROM T10_Nom_Asistencia a "
        strScript &= "INNER JOIN Tempo_ControlGeneral B "
        strScript &= "on ("
        strScript &= "convert(datetime,Convert(char(10),a.Fecha,103),103)="
        strScript &= "convert(datetime,Convert(char(10),b.Fecha,103),103) "
        strScript &= "and a.Cve_Persona=b.Cve_Persona"
        strScript &= ") "
        strScript &= "WHERE (0=0) "
        strScript &= "and "
        ' pFiltro is always wrapped as "and ( ... )", so it must hold a non-empty condition.
        strScript &= "(" & pFiltro
        strScript &= ")"
        strScript &= " "
        strScript &= ")"
        strScript &= " "
        strScript &= "AND (0=0)"
        strScript &= " "
        strScript &= ")"
        strScript &= " "
        strScript &= vbCrLf

        Dim intAplicados As Integer = 0
        For Each dtRow In pDataTable.Rows
            If dtRow("Registro Manual") = "False" Then
                strScript &= "Insert into Tempo_ControlGeneral "
                strScript &= "("
                strScript &= "Cve_Persona, Nombre, Cve_Zona, Fecha, Cve_Incidencia"
                strScript &= ") "
                strScript &= "Select "
                ' Fecha must be dd/MM/yyyy text. Characters 6-9 give the year, 3-4 the month and
                ' 0-1 the day, so "05/01/2024" becomes '20240105'. SQL Server reads this yyyyMMdd
                ' form the same way under any language setting. Only five columns are filled here.
                strScript += dtRow("Cve_Persona") & ", '" _
                          & Replace(dtRow("Nombre").ToString, "'", "''") & "', '" _
                          & dtRow("Cve_Zona") & "', '" _
                          & Format(New Date(Convert.ToInt32(dtRow("Fecha").ToString.Substring(6, 4)), Convert.ToInt32(dtRow("Fecha").ToString.Substring(3, 2)), Convert.ToInt32(dtRow("Fecha").ToString.Substring(0, 2))), "yyyyMMdd").ToString & "'" _
                          & ", '" _
                          & dtRow("Cve_Incidencia") & "'"
                strScript &= vbCrLf
                intAplicados += 1
            End If
        Next
        ' ExecuteNonQuery below does not read the rows this trailing SELECT returns.
        strScript &= " SELECT TOP 10 [Cve_Persona], [Nombre], [Cve_Zona], [Fecha], [Entrada], [Entrada Programada], [Salida Programada], [Salida], [Retardo], [Ausencia], [Horas_Requeridas], "
        strScript &= " [Festivo], [Vacaciones], [Descanso], [Cve_Incidencia], [Incidencia], [Dia_Entrada], [Día Salida], [Horas_Triple], [Horas_Dobles], [Horas_Extras1], [Horas_Extras2], "
        strScript &= " [Horas_Trabajadas], [Suspensiones], [Horas_Festivas1], [Horas_Festivas2], [TiempoExtra1], [TiempoExtra2], [TiempoExtra3], [Minutos_Retardo], [Retardos_Acumulados], [Máximo Retardos Acumulables] "
        strScript &= " FROM [Tempo_ControlGeneral]"
        strScript &= " ORDER BY Fecha ASC" & vbCrLf

        ' The script exception window reads this stored text.
        strUltimoScript = strScript

        Ejecutar_AfectacionIncidenciasNOM10010 = intAplicados

        Try
            Using cnn As New SqlClient.SqlConnection(gl_Ad.CadenaConexionSQL)
                Using cmd As New SqlCommand
                    cmd.Connection = cnn
                    cmd.CommandType = CommandType.Text
                    cnn.Open()
                    cmd.CommandText = strScript
                    cmd.ExecuteNonQuery()
                End Using
            End Using

        Catch exSQL As SqlClient.SqlException
            LanzarFormaDeExcepciones(exSQL, strScript)
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, strScript)
        End Try
    End Function


    ''' <summary>
    ''' Metodo que ejecuta el script de afectacion en la base de datos
    ''' </summary>
    Public Function Ejecutar_AfectacionAutomatica(ByVal pDataTable As DataTable, ByVal pSelectCommand As String, Optional ByVal pInstancia As String = "", Optional ByVal pBaseDatos As String = "") As Integer
        ' Result codes: -1 when there is nothing to save, the number of rows saved, and -888 on a
        ' concurrency conflict. The value stays -999 when the table has no rows or a SqlException
        ' is shown.
        Ejecutar_AfectacionAutomatica = -999

        ' pDataTable must belong to a DataSet. HasChanges looks at every table in that set, so
        ' GetChanges confirms that this table in particular has pending changes.
        If pDataTable.DataSet.HasChanges() = False OrElse pDataTable.GetChanges() Is Nothing Then
            Ejecutar_AfectacionAutomatica = -1
        Else
            gl_Ad.CadenaConexionSQL = CadenaDeConexion(pInstancia, pBaseDatos)
            Try
                Using Cnn = New SqlClient.SqlConnection(gl_Ad.CadenaConexionSQL)
                    ' SqlCommandBuilder derives the INSERT, UPDATE and DELETE commands from
                    ' pSelectCommand. That query must therefore read a single table and return its
                    ' key.
                    Dim Ada = New SqlDataAdapter(pSelectCommand, Cnn)
                    Dim cbd = New SqlCommandBuilder(Ada)
                    If (pDataTable.Rows.Count <> 0) Then
                        pDataTable.GetChanges()
                        ' Only the changed rows are sent. AcceptChanges then clears their pending
                        ' state in pDataTable, so the next call finds nothing to save.
                        Ejecutar_AfectacionAutomatica = Ada.Update(pDataTable.GetChanges())
                        pDataTable.AcceptChanges()
                    End If
                End Using

            Catch exSQL As SqlClient.SqlException
                LanzarFormaDeExcepciones(exSQL, "Error al tratar de grabar los registros.")
            Catch exc As DBConcurrencyException
                ' When an update or delete matches no row, the conflict shows no message.
                ' AcceptChanges is skipped, so the rows stay pending.
                Ejecutar_AfectacionAutomatica = -888
            End Try
        End If

    End Function


#End Region


End Module
End Namespace
