Imports Newtonsoft.Json

Namespace TalviVan
Module FunNorrivo_RegPatronal
    ''' <summary>
    ''' Builds statements for the company's local rows that are absent from the fetched list. A
    ''' local row counts as present only when some model's Name equals that row's ID column.
    ''' Statements for all absent rows go into one string and run in a single call. When every row
    ''' matches, nothing is executed.
    ''' </summary>
    Private Sub Nueva_EditarMDLocal(ByVal mdl As List(Of Model_RegPatronal), ByVal idEmpresa As String)
        'Variables Necesarias para la actualización a MD Local
        Dim strSQL = String.Empty
        Dim IDNorrivo = String.Empty
        Dim ExisteID As Boolean

        'Obtención de todos los registros actuales ID en MD Local
        Dim dsm As DataSet
        ' Reads the company's current local rows, with the company value passed through TextoSQL.
        ' Only the first table of the DataSet is read below.
        dsm = Obtener_dsDeSQL(ResourceStringDecoder15.ReadEmbeddedString(664784321, 1878467924, 1158712218), ResourceStringDecoder15.ReadEmbeddedString(1860841753, 1878467924, 1158712300), ResourceStringDecoder15.ReadEmbeddedString(1100057433, 1878467762, 1158712310) & TextoSQL(idEmpresa), ResourceStringDecoder15.ReadEmbeddedString(714148557, 1878467762, 1158712300), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        'Validación De todos los registros a MD Local
        For Each Fila As DataRow In dsm.Tables(0).Rows
            ' This is reset for each row. Otherwise a match from an earlier row would carry over
            ' and suppress the statement for a later unmatched row.
            ExisteID = False
            ' CStr throws InvalidCastException on a DBNull column value.
            Dim _IDNorrivo As String = CStr(Fila(ResourceStringDecoder15.ReadEmbeddedString(1202549038, 1878467726, 1158712288)))
            Dim _Nombre As String = CStr(Fila(ResourceStringDecoder15.ReadEmbeddedString(444730851, 1878467810, 1158712264)))

            ' The scan does not stop at a match. For example, 3 local rows and 2 models give 6
            ' comparisons, and if only one row matches, the other 2 each add statements.
            For Each modelo In mdl
                If modelo.Name = _IDNorrivo Then ExisteID = True
            Next

            If ExisteID = False Then
                ' Fragments are only appended here, so every absent row ends up in one batch. The
                ' row's name and the company go into the last fragment.
                strSQL += ResourceStringDecoder15.ReadEmbeddedString(730531651, 1878467788, 1158712306)
                strSQL += ResourceStringDecoder15.ReadEmbeddedString(1970998285, 1878467644, 1158712284)
                strSQL += ResourceStringDecoder15.ReadEmbeddedString(662975730, 1878467706, 1158712278) & TextoSQL(_Nombre) & ResourceStringDecoder15.ReadEmbeddedString(539032756, 1878467672, 1158712270) & TextoSQL(idEmpresa) & ResourceStringDecoder15.ReadEmbeddedString(664109913, 1878467664, 1158712292)
            End If
        Next

        'Se ejecuta Insert, Delete o Update
        If strSQL.Length > 0 Then Ejecutar_AfectacionDevuelveString(strSQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder15.ReadEmbeddedString(1561177838, 1878467668, 1158712296))
    End Sub


    ''' <summary>
    ''' Fetches records from the remote API and writes them locally in one batch. It then lets
    ''' Nueva_EditarMDLocal handle local rows that were not returned. It returns the batch result,
    ''' or an empty string when nothing was written.
    ''' </summary>
    Public Async Function ObtenerRpatInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim resp = String.Empty
        Dim Respuesta = String.Empty
        Dim ListasModelos As List(Of Model_RegPatronal) = Nothing

        resp = Await Tempo_API_Contpaq.Norrivo.rpat.ObtenerAsync(tokenAut, instanceID, baseURL, keySuscription)

        'Validar retorno de registros
        Dim funcionesNorrivo As New Funciones_Norrivo

        ' In Visual Basic an empty string equals Nothing, so both tests match the same values. The
        ' user is warned and no database work follows.
        If resp = String.Empty Or resp = Nothing Then
            MsgBox(TextResourceTable.ReadTableText(1253385079, 750230216, 1600104898), MsgBoxStyle.Exclamation, TextResourceTable.ReadTableText(1690364766, 750230200, 1600104904))
            ListasModelos = Nothing
        ElseIf funcionesNorrivo.Validar_JsonToClass(Of Model_RegPatronal)(resp) = TextResourceTable.ReadTableText(116641550, 750230194, 1600104914) Then 'Verificar retorno de datos
            ListasModelos = JsonConvert.DeserializeObject(Of List(Of Model_RegPatronal))(resp)
        Else 'No existen datos para sincronizar
            funcionesNorrivo.ControlErrores_Respuesta(resp)
            ListasModelos = Nothing
        End If

        'Verificar tabla
        If ListasModelos IsNot Nothing Then

            'Crear sentencia para actualizar la información de los registros almacenados en BD Interna
            'Delete Update e insert según sea el caso
            Dim Sql = TextResourceTable.ReadTableText(871275542, 750230110, 1600104844)
            ' Each record adds a fixed run of fragments, with Name and the company identifying the
            ' record. The record's own InstanceID is written, not the instanceID argument.
            For Each Registro As Model_RegPatronal In ListasModelos
                Sql &= TextResourceTable.ReadTableText(322095230, 750230994, 1600104788) & TextoSQL(idEmpresaRegistrada) & TextResourceTable.ReadTableText(242331254, 750230960, 1600104902) & TextoSQL(Registro.Name) & TextResourceTable.ReadTableText(57575182, 750230946, 1600104906)
                Sql &= TextResourceTable.ReadTableText(1235806283, 750230696, 1600104750)
                Sql &= TextResourceTable.ReadTableText(697987406, 750230694, 1600104926)
                Sql &= TextResourceTable.ReadTableText(1250635114, 750230688, 1600104922) & TextoSQL(Registro.InstanceID) & TextResourceTable.ReadTableText(570937579, 750230686, 1600104926) & TextoSQL(Registro.Name) & TextResourceTable.ReadTableText(170815044, 750230676, 1600104926) & TextoSQL(Registro.RiskClass) & TextResourceTable.ReadTableText(2079003170, 750230668, 1600104912) & TextoSQL(Registro.RiskClassFraction) & TextResourceTable.ReadTableText(1217669841, 750230666, 1600104926) & TextoSQL(idEmpresaRegistrada)
                Sql &= TextResourceTable.ReadTableText(13634500, 750230658, 1600104912)
                Sql &= TextResourceTable.ReadTableText(1568864146, 750230620, 1600104954)
                Sql &= TextResourceTable.ReadTableText(1925810170, 750231492, 1600104768) & TextoSQL(Registro.Name) & TextResourceTable.ReadTableText(1185474928, 750231490, 1600104926)

                Sql &= TextResourceTable.ReadTableText(1561104538, 750231324, 1600104826)
                Sql &= TextResourceTable.ReadTableText(286487073, 750231222, 1600104882) & TextoSQL(Registro.Name) & TextResourceTable.ReadTableText(1402172195, 750231186, 1600104956) & TextoSQL(Registro.RiskClass) & TextResourceTable.ReadTableText(2099720155, 750231134, 1600104940) & TextoSQL(Registro.RiskClassFraction) & TextResourceTable.ReadTableText(684910055, 750231058, 1600104852)
                Sql &= TextResourceTable.ReadTableText(1314975263, 750231046, 1600104916)

            Next

            ' Executes all records in one call, and its returned string becomes the function
            ' result.
            Respuesta = Ejecutar_AfectacionDevuelveString(Sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, TextResourceTable.ReadTableText(1644405765, 750231042, 1600104924))
            ' Runs after the batch. With an empty list no Name can match, so every local row for
            ' the company gets statements.
            Nueva_EditarMDLocal(ListasModelos, idEmpresaRegistrada)
        End If

        'Verificar si manda un error en respuesta
        Return Respuesta
    End Function

End Module
End Namespace
