Namespace TalviVan
Module FunNorrivo_Conceptos
    ''' <summary>
    ''' Reconciles the company's stored rows against the list just received. It reads the stored
    ''' rows for idEmpresa, and for each row whose ID is not in mdl it appends a fragment that uses
    ''' the row's name and the company. All fragments go into one batch. If mdl is empty, every
    ''' stored row counts as missing and gets a fragment.
    ''' </summary>
    Private Sub ProcesarConceptosFaltantes(mdl As List(Of Model_Conceptos), idEmpresa As String)
        Dim sql As String = String.Empty
        ' The company id is concatenated onto the third argument to filter the query. Only the
        ' first table of the returned DataSet is read below.
        Dim ds As DataSet = Obtener_dsDeSQL(ResourceDecoder4.DecryptResource4(1102345902, 72249930, 1386574791), ResourceDecoder4.DecryptResource4(1902335956, 72249930, 1386574753), ResourceDecoder4.DecryptResource4(2022567789, 72249940, 1386574779) & idEmpresa, ResourceDecoder4.DecryptResource4(291309854, 72249940, 1386574753), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Each stored row costs a full scan of mdl, so the work grows as rows times list items.
        For Each row As DataRow In ds.Tables(0).Rows
            Dim existe As Boolean = False
            ' CStr turns the column value into text so it can be compared with concepto.ID.
            Dim idConcepto As String = CStr(row(ResourceDecoder4.DecryptResource4(1044953724, 72249918, 1386574779)))
            Dim nombre As String = CStr(row(ResourceDecoder4.DecryptResource4(950172590, 72249858, 1386574773)))
            ' The scan does not stop at the first match. existe only needs one hit, and later
            ' matches leave it True.
            For Each concepto In mdl
                If concepto.ID = idConcepto Then
                    existe = True
                End If
            Next
            ' Stored rows that still appear in the received list need no statement, so only the
            ' missing ones add text to sql.
            If Not existe Then
                sql &= ResourceDecoder4.DecryptResource4(436563199, 72250080, 1386574783)
                sql &= ResourceDecoder4.DecryptResource4(84813021, 72250050, 1386574723)
                ' Apostrophes in the stored name are doubled so the name stays inside its quoted
                ' literal. For example, Men's becomes Men''s.
                sql = sql & ResourceDecoder4.DecryptResource4(1162209727, 72250044, 1386574731) & Replace(nombre, "'", "''") & ResourceDecoder4.DecryptResource4(750707936, 72250014, 1386574723) & idEmpresa & ResourceDecoder4.DecryptResource4(732516042, 72250002, 1386574757)
            End If
        Next
        ' When every stored row matched, sql is still empty and nothing is executed.
        If sql.Length > 0 Then
            Ejecutar_AfectacionDevuelveString(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder4.DecryptResource4(2079325585, 72250006, 1386574757))
        End If
    End Sub

    ''' <summary>
    ''' Fetches the concept list from the remote API and validates the JSON. It then builds one
    ''' batch that carries, per concept, a leading fragment plus the marked insert and update
    ''' sections. It runs that batch and then reconciles the stored rows. Returns the execution
    ''' result, or an empty string when no valid list arrived.
    ''' </summary>
    Public Async Function ObtenerconceptosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim conceptosJson As String = String.Empty

        Dim fn_NorrivoFun As New Funciones_Norrivo

        ' The raw response text is awaited first. All the branches below depend on its content.
        Dim ResJson = Await Tempo_API_Contpaq.Norrivo.Conceptos.ObtenerConceptosAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim conceptosList As List(Of Model_Conceptos)
        ' In Visual Basic, = treats Nothing as equal to String.Empty, so the first test already
        ' catches a Nothing response. That case shows a warning and leaves the list unset.
        If ResJson = String.Empty Or ResJson = Nothing Then
            MsgBox(EmbeddedStringDecoderSeven.Decode(1686190521, 398495421, 863375464), vbExclamation, EmbeddedStringDecoderSeven.Decode(1823975928, 398495437, 863375458))
            conceptosList = Nothing
        ElseIf fn_NorrivoFun.Validar_JsonToClass(Of Model_Conceptos)(ResJson) = EmbeddedStringDecoderSeven.Decode(1447959239, 398495431, 863375480) Then
            'Objeto de lista Json
            conceptosList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Model_Conceptos))(ResJson)
        Else
            ' Any response that fails the Validar_JsonToClass check is handed over whole to
            ' ControlErrores_Respuesta, and no list is built.
            fn_NorrivoFun.ControlErrores_Respuesta(ResJson)
            conceptosList = Nothing
        End If
        ' This guard also protects ProcesarConceptosFaltantes. Iterating a Nothing list would
        ' throw, so on any failed response the database is not touched.
        If conceptosList IsNot Nothing Then
            ' The batch starts from one fixed fragment. The loop then appends three sections per
            ' concept, so n concepts give one opening fragment plus 3n sections.
            Dim sql = EmbeddedStringDecoderSeven.Decode(282693546, 398495485, 863375444)
            For Each singleObj In conceptosList
                ' Every text field taken from the concept is passed through Replace to double its
                ' apostrophes. idEmpresaRegistrada is appended as it is.
                sql &= EmbeddedStringDecoderSeven.Decode(802421776, 398495611, 863375372) & idEmpresaRegistrada & EmbeddedStringDecoderSeven.Decode(1591225420, 398495639, 863375454) & Replace(CStr(singleObj.ID), "'", "''") & EmbeddedStringDecoderSeven.Decode(1243595429, 398495673, 863375456)
                'INSERT
                sql &= EmbeddedStringDecoderSeven.Decode(1736377387, 398493949, 863375670)
                sql &= EmbeddedStringDecoderSeven.Decode(117282431, 398493939, 863375476)
                ' isKind and isInformative are concatenated in their default string form without
                ' quote doubling. Every other field is converted with CStr and has its apostrophes
                ' doubled.
                sql &= EmbeddedStringDecoderSeven.Decode(440881390, 398493941, 863375472) & Replace(CStr(singleObj.ID), "'", "''") & EmbeddedStringDecoderSeven.Decode(2035487477, 398493963, 863375476) & Replace(singleObj.Name, "'", "''") & EmbeddedStringDecoderSeven.Decode(1442887394, 398493953, 863375476) & Replace(CStr(singleObj.Type), "'", "''") & EmbeddedStringDecoderSeven.Decode(967343648, 398493977, 863375482) & Replace(CStr(singleObj.TypeName), "'", "''") & EmbeddedStringDecoderSeven.Decode(147057431, 398493969, 863375482) & Replace(CStr(singleObj.Code), "'", "''") &
                       EmbeddedStringDecoderSeven.Decode(1773386059, 398493993, 863375482) & Replace(CStr(singleObj.GrouperSATCode), "'", "''") & EmbeddedStringDecoderSeven.Decode(1933370577, 398493999, 863375476) & singleObj.isKind & EmbeddedStringDecoderSeven.Decode(1256096069, 398493989, 863375476) & singleObj.isInformative & EmbeddedStringDecoderSeven.Decode(724403314, 398494011, 863375476) & Replace(singleObj.Description, "'", "''") & EmbeddedStringDecoderSeven.Decode(388995985, 398494015, 863375478) & idEmpresaRegistrada
                sql &= EmbeddedStringDecoderSeven.Decode(206295614, 398494007, 863375482)
                sql &= EmbeddedStringDecoderSeven.Decode(92271173, 398494057, 863375440)
                'UPDATE
                sql &= EmbeddedStringDecoderSeven.Decode(1376149380, 398494167, 863375372) & idEmpresaRegistrada & EmbeddedStringDecoderSeven.Decode(1483627091, 398494211, 863375454) & Replace(CStr(singleObj.ID), "'", "''") & EmbeddedStringDecoderSeven.Decode(945536333, 398494233, 863375476)
                sql &= EmbeddedStringDecoderSeven.Decode(1455466528, 398494277, 863375438)
                sql &= EmbeddedStringDecoderSeven.Decode(848431439, 398494323, 863375452) & Replace(CStr(singleObj.ID), "'", "''") & EmbeddedStringDecoderSeven.Decode(21381818, 398494325, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1741680848, 398494367, 863375464) & Replace(singleObj.Name, "'", "''") & EmbeddedStringDecoderSeven.Decode(128628889, 398494353, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(21884561, 398494375, 863375460) & Replace(CStr(singleObj.Type), "'", "''") & EmbeddedStringDecoderSeven.Decode(312684748, 398494393, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1295600844, 398494427, 863375440) & Replace(CStr(singleObj.TypeName), "'", "''") & EmbeddedStringDecoderSeven.Decode(1686635590, 398494429, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1841234015, 398494439, 863375464) & Replace(CStr(singleObj.Code), "'", "''") & EmbeddedStringDecoderSeven.Decode(2106885725, 398494457, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1955953836, 398494489, 863375442) & Replace(CStr(singleObj.GrouperSATCode), "'", "''") & EmbeddedStringDecoderSeven.Decode(1370582948, 398494491, 863375472)
                ' The update section repeats the same field set as the insert, one field per
                ' appended line, each with its own closing fragment.
                sql &= EmbeddedStringDecoderSeven.Decode(722970664, 398494503, 863375470) & singleObj.isKind & EmbeddedStringDecoderSeven.Decode(409228475, 398494521, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1472003783, 398494557, 863375446) & singleObj.isInformative & EmbeddedStringDecoderSeven.Decode(1997967298, 398494559, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(524073781, 398494579, 863375446) & Replace(singleObj.Description, "'", "''") & EmbeddedStringDecoderSeven.Decode(1108988040, 398494581, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1036085486, 398494611, 863375468) & idEmpresaRegistrada & EmbeddedStringDecoderSeven.Decode(890952311, 398494613, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(1877191592, 398494665, 863375446) & idEmpresaRegistrada & EmbeddedStringDecoderSeven.Decode(967962785, 398494693, 863375454) & Replace(CStr(singleObj.ID), "'", "''") & EmbeddedStringDecoderSeven.Decode(1050411498, 398494695, 863375472)
                sql &= EmbeddedStringDecoderSeven.Decode(796071671, 398494707, 863375486)
            Next
            ' The whole batch is executed in one call, and its returned string becomes the
            ' function's result. Reconciliation runs only after this, so it compares against the
            ' list just written.
            conceptosJson = Ejecutar_AfectacionDevuelveString(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoderSeven.Decode(587886058, 398494711, 863375478))
            '------------------------------------------------------------------------------------------------------------------------
            ProcesarConceptosFaltantes(conceptosList, idEmpresaRegistrada)
        End If
        ' Returns String.Empty when the response was empty or invalid, because conceptosJson is
        ' never assigned in those paths.
        Return conceptosJson
    End Function
End Module

Module FunNorrivo_Departamentos
    ''' <summary>
    ''' Same reconciliation as for concepts, applied to departments. A stored row that is missing
    ''' from mdl adds a fragment that carries its name, its department ID and the company id twice.
    ''' The fragments are run as one batch only if at least one row is missing.
    ''' </summary>
    Private Sub ProcesarDepartamentosFaltantes(mdl As List(Of Model_Departamentos), idEmpresa As String)
        Dim sql As String = String.Empty
        ' idEmpresa is concatenated onto the third argument. Only Tables(0) of the result is used.
        Dim ds As DataSet = Obtener_dsDeSQL(ResourceStringDecoder022.DecodeString(846716725, 1965926025, 2140509070), ResourceStringDecoder022.DecodeString(540811512, 1965926025, 2140509178), ResourceStringDecoder022.DecodeString(1385826303, 1965926071, 2140509152) & idEmpresa, ResourceStringDecoder022.DecodeString(807143568, 1965926071, 2140509178), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        For Each row As DataRow In ds.Tables(0).Rows
            Dim existe As Boolean = False
            Dim idDepartamento As String = CStr(row(ResourceStringDecoder022.DecodeString(295219806, 1965926059, 2140509182)))
            Dim nombre As String = CStr(row(ResourceStringDecoder022.DecodeString(635657698, 1965925957, 2140509140)))
            ' This is a linear scan per stored row, and it keeps going after a match.
            For Each departamento In mdl
                If departamento.ID = idDepartamento Then
                    existe = True
                End If
            Next
            If Not existe Then
                sql &= ResourceStringDecoder022.DecodeString(252451145, 1965925945, 2140509118)
                sql &= ResourceStringDecoder022.DecodeString(292448705, 1965926359, 2140509136)
                ' Both the stored name and the stored department ID have their apostrophes doubled
                ' here. idEmpresa is inserted at two points without change.
                sql = sql & ResourceStringDecoder022.DecodeString(1839323646, 1965926373, 2140509128) & Replace(nombre, "'", "''") & ResourceStringDecoder022.DecodeString(217851416, 1965926319, 2140509132) & idEmpresa & ResourceStringDecoder022.DecodeString(2118658217, 1965926165, 2140509088) & Replace(idDepartamento, "'", "''") & ResourceStringDecoder022.DecodeString(1082824380, 1965926185, 2140509150) & idEmpresa & ResourceStringDecoder022.DecodeString(256039371, 1965926177, 2140509170)
            End If
        Next
        ' No missing departments means no execution call at all.
        If sql.Length > 0 Then
            Ejecutar_AfectacionDevuelveString(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder022.DecodeString(319882538, 1965926181, 2140509182))
        End If
    End Sub

    ''' <summary>
    ''' Fetches departments from the remote API and, when the response validates as a list, builds
    ''' one batch with a leading fragment and the marked insert and update sections for each
    ''' department. It executes the batch, then reconciles the stored rows. Returns the execution
    ''' result, or String.Empty on an empty or invalid response.
    ''' </summary>
    Public Async Function ObtenerDepasInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, idEmpresaRegistrada As String) As Task(Of String)
        Dim DepasJson As String = String.Empty

        Dim fn_NorrivoFun As New Funciones_Norrivo

        Dim ResJson = Await Tempo_API_Contpaq.Norrivo.Departamentos.ObtenerDepartamentosAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim DepartamentosList As List(Of Model_Departamentos)
        ' As with concepts, this first comparison also covers Nothing. The user gets an
        ' exclamation box and nothing is written.
        If ResJson = String.Empty Or ResJson = Nothing Then
            MsgBox(ResourceStringDecoderFour.DecodeResourceString(1025006334, 1201293523, 991476569), vbExclamation, ResourceStringDecoderFour.DecodeResourceString(2077677869, 1201293507, 991476563))
            DepartamentosList = Nothing
        ElseIf fn_NorrivoFun.Validar_JsonToClass(Of Model_Departamentos)(ResJson) = ResourceStringDecoderFour.DecodeResourceString(215466569, 1201293513, 991476553) Then
            ' Deserialization runs only after Validar_JsonToClass returned the expected marker for
            ' Model_Departamentos.
            DepartamentosList = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Model_Departamentos))(ResJson)
        Else
            ' The raw response goes to ControlErrores_Respuesta, and the list stays Nothing so the
            ' guard below skips all database work.
            fn_NorrivoFun.ControlErrores_Respuesta(ResJson)
            DepartamentosList = Nothing
        End If
        ' Without this guard, ProcesarDepartamentosFaltantes would iterate Nothing and throw.
        If DepartamentosList IsNot Nothing Then
            Dim sql = ResourceStringDecoderFour.DecodeResourceString(184045553, 1201293213, 991476719)
            For Each singleObj In DepartamentosList
                ' This per-department leading fragment combines the company id with the department
                ' ID after its quotes are doubled.
                sql &= ResourceStringDecoderFour.DecodeResourceString(274417132, 1201292825, 991476679) & idEmpresaRegistrada & ResourceStringDecoderFour.DecodeResourceString(1202323231, 1201292915, 991476565) & Replace(CStr(singleObj.ID), "'", "''") & ResourceStringDecoderFour.DecodeResourceString(1955654332, 1201292897, 991476561)
                'INSERT
                sql &= ResourceStringDecoderFour.DecodeResourceString(1362018812, 1201292587, 991476613) & idEmpresaRegistrada
                sql &= ResourceStringDecoderFour.DecodeResourceString(1793118648, 1201292779, 991476611)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1635599332, 1201292757, 991476549)
                ' The company id opens this fragment and the department name follows it with its
                ' apostrophes doubled.
                sql &= idEmpresaRegistrada & ResourceStringDecoderFour.DecodeResourceString(2042668979, 1201292341, 991476579) & Replace(singleObj.Name, "'", "''") & ResourceStringDecoderFour.DecodeResourceString(155910260, 1201292325, 991476563)
                sql &= ResourceStringDecoderFour.DecodeResourceString(902205021, 1201292333, 991476555)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1864872689, 1201292397, 991476483)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1380218300, 1201292051, 991476617)
                sql &= ResourceStringDecoderFour.DecodeResourceString(310529199, 1201292061, 991476549)
                ' ID and name are escaped the same way as elsewhere. The company id is appended
                ' raw and then followed by a closing fragment.
                sql &= ResourceStringDecoderFour.DecodeResourceString(2104583410, 1201292057, 991476551) & Replace(CStr(singleObj.ID), "'", "''") & ResourceStringDecoderFour.DecodeResourceString(533878081, 1201292035, 991476549) & Replace(singleObj.Name, "'", "''") & ResourceStringDecoderFour.DecodeResourceString(521664833, 1201292047, 991476551) & idEmpresaRegistrada & ResourceStringDecoderFour.DecodeResourceString(253259683, 1201292135, 991476571)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1105167527, 1201292143, 991476555)
                sql &= ResourceStringDecoderFour.DecodeResourceString(411830785, 1201292109, 991476577)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1810765669, 1201291811, 991476697) & Replace(CStr(singleObj.ID), "'", "''") & ResourceStringDecoderFour.DecodeResourceString(240232294, 1201291821, 991476549)
                sql &= ResourceStringDecoderFour.DecodeResourceString(586281241, 1201291911, 991476693)
                sql &= ResourceStringDecoderFour.DecodeResourceString(177339040, 1201291557, 991476513) & Replace(singleObj.Name, "'", "''") & ResourceStringDecoderFour.DecodeResourceString(1722932461, 1201291591, 991476509)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1955404019, 1201291769, 991476509) & Replace(singleObj.Name, "'", "''") & ResourceStringDecoderFour.DecodeResourceString(1310023845, 1201291309, 991476495)
                ' This fragment takes its company from gl_Ad.IdEmpresaRegistradaSeleccionada
                ' rather than from the idEmpresaRegistrada parameter, so it follows whatever
                ' company is selected globally at call time.
                sql &= ResourceStringDecoderFour.DecodeResourceString(908313013, 1201291447, 991476517) & Replace(singleObj.Name, "'", "''") & ResourceStringDecoderFour.DecodeResourceString(1523520218, 1201291481, 991476525) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada)
                sql &= ResourceStringDecoderFour.DecodeResourceString(1438763597, 1201291469, 991476559)
            Next
            ' One execution covers every department. Its returned string is what the function
            ' hands back.
            DepasJson = Ejecutar_AfectacionDevuelveString(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoderFour.DecodeResourceString(2112272549, 1201291465, 991476551))
            '------------------------------------------------------------------------------------------------------------------------
            ProcesarDepartamentosFaltantes(DepartamentosList, idEmpresaRegistrada)
        End If
        ' DepasJson keeps its initial String.Empty unless the batch was executed.
        Return DepasJson
    End Function
End Module
End Namespace
