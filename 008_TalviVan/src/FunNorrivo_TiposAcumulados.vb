Imports Newtonsoft.Json

Namespace TalviVan
Module FunNorrivo_TiposAcumulados

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, and turns
    ''' Nothing into an empty string. For example, d'x becomes d''x.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return If(valor, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Compares each local row's ID column with every model's ID. Rows with no match add statements
    ''' to one string, which runs only when at least one row was unmatched. The row name goes
    ''' through EscaparSql, while the company value is appended as given.
    ''' </summary>
    Private Sub Nueva_EditarMDLocal(ByVal mdl As List(Of Model_TiposAcumulados), ByVal idEmpresa As String)
        'Variables Necesarias para la actualización a MD Local
        Dim strSQL = String.Empty
        Dim IDNorrivo = String.Empty
        Dim ExisteID As Boolean

        'Obtención de todos los registros actuales ID en MD Local
        Dim dsm As DataSet

        ' Reads the company's current local rows. Only the first table of the returned DataSet is
        ' used below.
        dsm = Obtener_dsDeSQL(LabelTextReader.ReadLabelText(1239744150, 1407329030, 696720257), LabelTextReader.ReadLabelText(2104620775, 1407329030, 696720353), LabelTextReader.ReadLabelText(1865288919, 1407329050, 696720381) & idEmpresa, LabelTextReader.ReadLabelText(1238133573, 1407329050, 696720353), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        'Validación De todos los registros a MD Local
        For Each Fila As DataRow In dsm.Tables(0).Rows
            ' This is cleared per row so that a match for one row cannot hide an unmatched row
            ' after it.
            ExisteID = False
            Dim _IDNorrivo As String = CStr(Fila(LabelTextReader.ReadLabelText(135496289, 1407329126, 696720357)))
            Dim _Nombre As String = CStr(Fila(LabelTextReader.ReadLabelText(1854660654, 1407329150, 696720377)))

            For Each modelo In mdl
                ' The scan continues past a match. For example, 4 local rows and 3 models make 12
                ' comparisons.
                If modelo.ID = _IDNorrivo Then ExisteID = True
            Next

            If ExisteID = False Then
                ' Appended rather than executed, so all unmatched rows share one execution at the
                ' end.
                strSQL += LabelTextReader.ReadLabelText(838069101, 1407329104, 696720383)
                strSQL += LabelTextReader.ReadLabelText(1396866364, 1407329154, 696720335)
                strSQL += LabelTextReader.ReadLabelText(1798919437, 1407329268, 696720335) & EscaparSql(_Nombre) & LabelTextReader.ReadLabelText(288998233, 1407329232, 696720325) & idEmpresa & LabelTextReader.ReadLabelText(86583180, 1407329244, 696720357)
            End If
        Next

        'Se ejecuta Insert, Delete o Update
        If strSQL.Length > 0 Then Ejecutar_AfectacionDevuelveString(strSQL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, LabelTextReader.ReadLabelText(789209746, 1407329240, 696720357))

    End Sub

    ''' <summary>
    ''' Fetches accumulated types from the remote API, validates and deserializes them, and writes
    ''' them locally in one batch. It then processes local rows missing from the response. It
    ''' returns the batch result, or an empty string when nothing was written.
    ''' </summary>
    Public Async Function ObtenerAcumuladosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim resp = String.Empty
        Dim Respuesta = String.Empty
        Dim ListasModelos As List(Of Model_TiposAcumulados) = Nothing

        Dim funcionesNorrivo As New Funciones_Norrivo

        resp = Await Tempo_API_Contpaq.Norrivo.Acumulados.ObtenerAcumuladosAsync(tokenAut, instanceID, baseURL, keySuscription)

        'Validar retorno de registros
        If resp = String.Empty Or resp = Nothing Then
            ' Reached for an empty or Nothing response, since the two compare equal in Visual
            ' Basic. The user is warned and the list stays Nothing.
            MsgBox(TooltipStringDecoder.Decode(2115532387, 1597371720, 214386698), MsgBoxStyle.Exclamation, TooltipStringDecoder.Decode(1350792764, 1597371736, 214386688))
            ListasModelos = Nothing
        ElseIf funcionesNorrivo.Validar_JsonToClass(Of Model_TiposAcumulados)(resp) = TooltipStringDecoder.Decode(1275751062, 1597371814, 214386714) Then 'Verificar retorno de datos
            ListasModelos = JsonConvert.DeserializeObject(Of List(Of Model_TiposAcumulados))(resp)
        Else 'No existen datos para sincronizar
            funcionesNorrivo.ControlErrores_Respuesta(resp)
            ListasModelos = Nothing
        End If


        'Verificar tabla
        If ListasModelos IsNot Nothing Then

            'Crear sentencia para actualizar la información de los registros almacenados en BD Interna
            'Delete Update e insert según sea el caso
            Dim Sql = TooltipStringDecoder.Decode(328492461, 1597371814, 214386704)
            ' For each record, ID, Name and TypeOfAccumulated go through CStr and EscaparSql,
            ' while the company value is added unescaped. ID identifies the record in the first
            ' and last fragments.
            For Each Registro As Model_TiposAcumulados In ListasModelos
                Sql &= TooltipStringDecoder.Decode(1161558040, 1597371948, 214386842) & idEmpresaRegistrada & TooltipStringDecoder.Decode(1010844207, 1597371910, 214386694) & EscaparSql(CStr(Registro.ID)) & TooltipStringDecoder.Decode(1948184961, 1597371924, 214386690)
                Sql &= TooltipStringDecoder.Decode(1781097712, 1597372112, 214386860)
                Sql &= TooltipStringDecoder.Decode(716197439, 1597372122, 214386710)
                Sql &= TooltipStringDecoder.Decode(1660005843, 1597372120, 214386706) & EscaparSql(CStr(Registro.ID)) & TooltipStringDecoder.Decode(1034468108, 1597372194, 214386710) & EscaparSql(CStr(Registro.Name)) & TooltipStringDecoder.Decode(1865577373, 1597372196, 214386710) & EscaparSql(CStr(Registro.TypeOfAccumulated)) & TooltipStringDecoder.Decode(1943778686, 1597372200, 214386708) & idEmpresaRegistrada
                Sql &= TooltipStringDecoder.Decode(687419010, 1597372208, 214386712)
                Sql &= TooltipStringDecoder.Decode(848022397, 1597372178, 214386702)
                Sql &= TooltipStringDecoder.Decode(1487598167, 1597372326, 214386756) & EscaparSql(CStr(Registro.Name)) & TooltipStringDecoder.Decode(1925186390, 1597372302, 214386744) & EscaparSql(CStr(Registro.TypeOfAccumulated)) & TooltipStringDecoder.Decode(857628696, 1597372406, 214386744) & idEmpresaRegistrada & TooltipStringDecoder.Decode(333235884, 1597372360, 214386694) & EscaparSql(CStr(Registro.ID)) & TooltipStringDecoder.Decode(239669620, 1597372364, 214386708)
                Sql &= TooltipStringDecoder.Decode(1214299416, 1597372376, 214386716)
            Next

            ' The whole batch runs in one call. If the list is empty, only the initial fragment is
            ' executed.
            Respuesta = Ejecutar_AfectacionDevuelveString(Sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, TooltipStringDecoder.Decode(1241750414, 1597372380, 214386708))

            ' Runs after the batch. With an empty list no ID matches, so every local row for the
            ' company gets statements.
            Nueva_EditarMDLocal(ListasModelos, idEmpresaRegistrada)
        End If

        'Verificar si manda un error en respuesta
        Return Respuesta
    End Function

End Module
End Namespace
