Imports Newtonsoft.Json
Imports System.Security.Policy
Imports Tempo_API_Contpaq.Norrivo
Imports VariablesDeIniciacion

Namespace TalviVan
''' <summary>
''' Fetches incidence records from a remote API and stores their IDs in a BLIncidencias table, and
''' forwards JSON to the API to create or delete incidences. Each fetch turns the returned list into
''' one SQL MERGE that adds only the company/ID pairs the table lacks. If deserializing the response
''' gives Nothing, the fetch instead selects the table in the database named "luz" plus the company
''' id. Create and delete store the raw response in UltimaRespuesta, and create also rewrites a
''' local log file.
''' </summary>
Module FunNorrivo_IncidenciasAPI

    ''' <summary>
    ''' Shared by every caller; only the create and delete functions overwrite it, so it holds the
    ''' response of the latest of those two calls.
    ''' </summary>
    Public UltimaRespuesta As String = String.Empty

    ''' <summary>
    ''' Both branches write the same two lines, so the log only ever holds the newest response,
    ''' preceded by a timestamp and the last user.
    ''' </summary>
    Private Sub CrearLog(strRespuesta As String)
        Dim objLog = New Object
        Dim objFilesystem = New Object
        Dim strArchivoLog As String = AppDomain.CurrentDomain.BaseDirectory() & "LogNorrivo.txt"
        If System.IO.File.Exists(strArchivoLog) Then
            System.IO.File.Delete(strArchivoLog)
            objFilesystem = CreateObject("Scripting.FileSystemObject")
            objLog = objFilesystem.CreateTextFile(strArchivoLog, True)
            objLog.WriteLine(DateAndTime.Now.ToString & "   " & My.Settings.UltimoUsuario)
            objLog.WriteLine(strRespuesta)
            objLog.Close()
        Else
            objFilesystem = CreateObject("Scripting.FileSystemObject")
            objLog = objFilesystem.CreateTextFile(strArchivoLog, True)
            objLog.WriteLine(DateAndTime.Now.ToString() & "   " & My.Settings.UltimoUsuario)
            objLog.WriteLine(strRespuesta)
            objLog.Close()
        End If
    End Sub

    Public Async Function ObtenerIncidenciasInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim res As String = Await Tempo_API_Contpaq.Norrivo.Incidencias.ObtenerIncidenciasEmpleadosAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim vIncidencias As String = String.Empty
        ' Collapses a nested array one level before deserializing, e.g. "[[{..}]]" becomes
        ' "[{..}]"; every "[[" and "]]" in the text is replaced, not only the outer pair.
        Dim Respuesta = JsonConvert.DeserializeObject(Of List(Of Model_Incidencias))(res.Replace("[[", "[").Replace("]]", "]"))
        If Respuesta Is Nothing = False Then
            Dim strMerge = "MERGE INTO BLIncidencias AS base" & vbNewLine & "USING (SELECT * FROM (VALUES"
            For Each item As Model_Incidencias In Respuesta
                ' Each item adds one row tuple; single quotes in the ID are doubled, so O'X is
                ' written as 'O''X'.
                strMerge += "(" & idEmpresaRegistrada & ",'" & Replace(item.ID, "'", "''") & "'),"
            Next
            ' Drops the comma left after the last tuple so the VALUES list is valid.
            strMerge = strMerge.TrimEnd(","c)
            strMerge += ") AS datos (idEmpresa,ID)) AS norrivo"
            strMerge += " ON base.idEmpresa = norrivo.idEmpresa AND base.ID = norrivo.ID"
            ' Matched rows are not updated, and table rows missing from the response are kept.
            strMerge += " WHEN NOT MATCHED BY TARGET THEN INSERT (idEmpresa,ID) VALUES (norrivo.idEmpresa, norrivo.ID);"
            ' With no items the VALUES list would be empty, so the MERGE is run only when the list
            ' has entries.
            If Respuesta.Count > 0 Then vIncidencias = Ejecutar_AfectacionDevuelveString(strMerge, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
            vIncidencias = ""
        Else
            vIncidencias = Ejecutar_AfectacionDevuelveString("SELECT * FROM luz" & idEmpresaRegistrada & ".dbo.BLIncidencias", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        End If
        Return vIncidencias
    End Function

    Public Async Function EliminarIncidencias(json As String, tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)

        Dim res As String = Await Tempo_API_Contpaq.Norrivo.Incidencias.EliminaIncidenciaAsync(json, tokenAut, instanceID, baseURL, keySuscription)
        UltimaRespuesta = res
        Return res
    End Function

    Public Async Function CrearIncidenciaAsync(json As String, tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)

        Dim res As String = Await Tempo_API_Contpaq.Norrivo.Incidencias.CrearIncidenciaAsync(json, tokenAut, instanceID, baseURL, keySuscription)
        CrearLog(res)
        UltimaRespuesta = res
        Return res
    End Function

    Public Async Function ObtenerIncidenciasInterfazAsync() As Task(Of Object)
        ' Connection values come from iniMANTExt and the company id from gl_Ad, not from
        ' parameters.
        Dim strRespuesta As String = Await Tempo_API_Contpaq.Norrivo.Incidencias.ObtenerIncidenciasEmpleadosAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key)
        Dim strNuevaLinea As String = vbNewLine
        ' Converts CRLF line endings to LF before the error texts are checked and the JSON is
        ' parsed.
        strRespuesta = strRespuesta.Replace(vbCrLf, vbLf)

        ' On any of these service messages it returns a newline, which differs from the
        ' String.Empty returned for an empty list.
        If strRespuesta.Contains("No hay clasificación de puesto para esta clave de identificación - 204") Or strRespuesta.Contains("Error en clave de identificación - 404") Or strRespuesta.Contains("Los rubros deben ciclo para jerarquizar - 409") Or strRespuesta.Contains("La comunidad es incorrecta o no está registrada") Or strRespuesta.Contains("Ha ocurrido un error, vuelva a intentar más tarde") Then
            Return strNuevaLinea
        Else
            Dim Respuesta = JsonConvert.DeserializeObject(Of List(Of Model_Incidencias))(strRespuesta)
            If Respuesta Is Nothing = False Then
                If Respuesta.Count = 0 Then Return String.Empty
                ' Unlike the start-up fetch, this MERGE names its target with the company's
                ' database prefix.
                Dim strMerge = "MERGE INTO luz" & gl_Ad.IdEmpresaRegistradaSeleccionada & ".dbo.BLIncidencias AS base" & strNuevaLinea & "USING (SELECT * FROM (VALUES"
                For Each item As Model_Incidencias In Respuesta
                    strMerge += "(" & gl_Ad.IdEmpresaRegistradaSeleccionada & ",'" & Replace(item.ID, "'", "''") & "'),"
                Next
                strMerge = strMerge.TrimEnd(","c)
                strMerge += ") AS datos (idEmpresa,ID)) AS norrivo"
                strMerge += " ON base.idEmpresa = norrivo.idEmpresa AND base.ID = norrivo.ID"
                strMerge += " WHEN NOT MATCHED BY TARGET THEN INSERT (idEmpresa,ID) VALUES (norrivo.idEmpresa, norrivo.ID);"
                Return Ejecutar_AfectacionDevuelveString(strMerge, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
            Else
                ' Reached only when deserializing gives Nothing; it reads the table instead of
                ' writing to it.
                Return Ejecutar_AfectacionDevuelveString("SELECT * FROM luz" & gl_Ad.IdEmpresaRegistradaSeleccionada & ".dbo.BLIncidencias", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
            End If
        End If

    End Function

End Module
End Namespace
