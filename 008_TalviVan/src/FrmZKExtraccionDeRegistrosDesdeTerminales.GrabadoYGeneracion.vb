Imports TalviVan.modVariables
Imports TalviVan.modFunciones
Imports TalviVan.modLMDs

Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the grid's punch rows into SQL batches and runs them. Each row must match exactly one
    ''' row in _cloudDataView; otherwise a line is added to the log text and no SQL is built for
    ''' that row. Each matched row appends a block to sQueryFULL, which is sent every 500 rows, at
    ''' the last grid row, or after the loop. Each run returns "inserted|duplicates", and the counts
    ''' are added up. A log is launched at the end in every case.
    ''' </summary>
    Public Function Proceso_Grabado_y_Generacion_Exitosos(pGrabarEnBaseA As String) As Boolean
        ' The result stays False after an exception or when no batch returned text, because True
        ' is set in only one place, after the loop.
        Proceso_Grabado_y_Generacion_Exitosos = False
        Me.Cursor = Cursors.WaitCursor
        ' The buttons are set before the work starts; OnSaveClick re-enables them when this
        ' returns False.
        HabilitarBotones("1")
        ' Closes any progress window still open before the per-row windows are shown.
        InhabilitarShowWindow()

        Dim sQueryActualizacionCAPTURADORAFECHAHORA As String = String.Empty
        Dim sMsgGrabacionsRegistrosFallida As String = String.Empty
        Dim sSalida As String = String.Empty
        ' These two totals run across all batches and feed the final summary.
        Dim nInsertadosExitosos As Integer = 0
        Dim nNoInsertadosPorDuplicados As Integer = 0
        Dim sIdEventoMarcadorAsociadoAUsuarioReferenciado As String = String.Empty
        Dim nYearDeFechaDeEventoCentral As Integer = 0
        Dim nUNIDADADMVA As Integer = 0
        Dim nIdUsuarioChecador As Integer = 0
        Dim sQueryInsert As String = String.Empty
        Dim sQueryDetalle As String = String.Empty

        Try
            Dim sQueryFULL As String = String.Empty
            Dim nNumeroDeRegistrosDeHorarioLaboral As Integer = 0
            Dim nNumeroDeRegistrosEIPEnElQuery As Integer = 0
            ' Caps the number of rows per batch; for example, 1200 matched rows are sent as 500,
            ' 500 and 200.
            Dim nMaximoNumeroDeRegistrosEnElQuery As Integer = 500

            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(836612051, 1694181126, 1081720562)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(1208657487, 1694180552, 1081720548)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(27186377, 1694180468, 1081720458)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(496390001, 1694180384, 1081720458)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(2066757040, 1694180796, 1081720506)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(209852441, 1694180696, 1081720506)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(378065102, 1694180084, 1081720506)
            sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(1737497288, 1694179984, 1081720506)
            ' The fixed header is kept here so each row rebuilds sQueryInsert from it, rather than
            ' adding to the previous row's text.
            Dim sQueryInsertBase As String = sQueryInsert

            ' Walks the grid rows, not _registrosTable, so what the grid currently holds decides
            ' what is saved.
            For Each ofila As DataGridViewRow In dgvRegistros.Rows
                ' & binds more loosely than +, so the index is increased first; index 0 shows as
                ' "#1".
                HabilitarShowWindow("Revisando Registro #" & ofila.Index + 1, Color.White, Color.Blue, False, ResourceStringBank.GetDecodedText(2144092456, 1694179852, 1081720544))
                ' Reset for each row before it is placed in that row's block.
                sQueryActualizacionCAPTURADORAFECHAHORA = ResourceStringBank.GetDecodedText(1164812061, 1694179848, 1081720538)
                sIdEventoMarcadorAsociadoAUsuarioReferenciado = dgvRegistros.Item("EVENTO_MARCADOR_ASOCIADO_AL_REGISTRO", ofila.Index).Value.ToString
                ' The year and the date both come from the "Fecha del Evento" cell. A value that
                ' CDate cannot read throws, and the Catch then ends the run.
                nYearDeFechaDeEventoCentral = CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value).Year
                ' Cleared first so the new filter replaces the previous row's filter. The filter
                ' joins the marker id with the event date, passed twice through FechaHaciaANSI.
                _cloudDataView.RowFilter = Nothing
                _cloudDataView.RowFilter = ResourceStringBank.GetDecodedText(878821192, 1694180286, 1081720512) & sIdEventoMarcadorAsociadoAUsuarioReferenciado &
                                           ResourceStringBank.GetDecodedText(1805912221, 1694180232, 1081720556) & modZK_Funciones.FechaHaciaANSI(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value)) &
                                           ResourceStringBank.GetDecodedText(854666903, 1694180164, 1081720564) & modZK_Funciones.FechaHaciaANSI(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value))
                ' Only a single match is used. With no match or several matches, a log line is
                ' added with the row number padded to four digits, and the row is skipped. For
                ' example, index 6 gives "0007"; Right keeps the last four digits, so index 12344
                ' gives "2345".
                If _cloudDataView.Count = 0 Then
                    sMsgGrabacionsRegistrosFallida += "ZK USUARIO res." & Strings.Right("0000" & (ofila.Index + 1).ToString, 4) &
                        ResourceStringBank.GetDecodedText(56621449, 1694179440, 1081720386) &
                        Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), "dd/MM/yyyy") &
                        ResourceStringBank.GetDecodedText(564356506, 1694179358, 1081720566) &
                        dgvRegistros.Item(ResourceStringBank.GetDecodedText(150276685, 1694179342, 1081720526), ofila.Index).Value &
                        ResourceStringBank.GetDecodedText(991500607, 1694179836, 1081720528) &
                        dgvRegistros.Item(ResourceStringBank.GetDecodedText(1393003434, 1694179834, 1081720536), ofila.Index).Value &
                        ResourceStringBank.GetDecodedText(1970762444, 1694179828, 1081720540) &
                        ResourceStringBank.GetDecodedText(1062006163, 1694179824, 1081720538)
                ElseIf _cloudDataView.Count > 1 Then
                    sMsgGrabacionsRegistrosFallida += "ZK USUARIO res." & Strings.Right("0000" & (ofila.Index + 1).ToString, 4) &
                        ResourceStringBank.GetDecodedText(2134648649, 1694179716, 1081720464) &
                        Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), "dd/MM/yyyy") &
                        ResourceStringBank.GetDecodedText(242494385, 1694183164, 1081720452) &
                        dgvRegistros.Item(ResourceStringBank.GetDecodedText(123592312, 1694183148, 1081720526), ofila.Index).Value &
                        ResourceStringBank.GetDecodedText(1246893545, 1694183138, 1081720528) &
                        dgvRegistros.Item(ResourceStringBank.GetDecodedText(1546670841, 1694183128, 1081720536), ofila.Index).Value &
                        ResourceStringBank.GetDecodedText(646329211, 1694183130, 1081720540) &
                        ResourceStringBank.GetDecodedText(26639993, 1694183126, 1081720538)
                Else
                    ' The matched row supplies these two values for the block. Both go into
                    ' Integer variables, so a null in either throws and the Catch ends the run.
                    nUNIDADADMVA = _cloudDataView(0)("NUM_EVENTO_CHC")
                    nIdUsuarioChecador = _cloudDataView(0)("REGCHECADAS_CATCHR_idTrabajador")
                    ' This query is keyed only by the selected company, yet it runs once for each
                    ' matched row.
                    Dim dsHorario As DataSet = modLMDs.Obtener_dsDeSQL("SELECT * FROM LMDHORARIOSTRABAJADORESDIARIO WHERE idLMDHorariosTrabajadoresDiario = " & gl_Ad.IdEmpresaRegistradaSeleccionada,
                                                                       ResourceStringBank.GetDecodedText(473526024, 1694182918, 1081720542),
                                                                       ResourceStringBank.GetDecodedText(1157127389, 1694182918, 1081720542),
                                                                       ResourceStringBank.GetDecodedText(1916283140, 1694182918, 1081720542),
                                                                       ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    Dim bHorarioEsDiaInhabil As Boolean = False
                    ' If several rows come back, the last one decides; with none, the flag stays
                    ' False.
                    For Each fila As DataRow In dsHorario.Tables(0).Rows
                        bHorarioEsDiaInhabil = fila("LMDHORARIOS_ASISTENCIA_INHABIL")
                    Next
                    ' The cell text is converted to Integer here and then used as the key of the
                    ' next query.
                    nNumeroDeRegistrosDeHorarioLaboral = ofila.Cells("NUMERO_DE_REGISTROS_ENCONTRADOS").Value.ToString
                    Dim dsDatosDeLaClaveFinal As DataSet = modLMDs.Obtener_dsDeSQL("SELECT TOP 1 LMDHORARIOSCGR_CVE_PRIMER_REGISTRO_EN_TC FROM LMDHORARIOSCGR WHERE LMDHORARIOSCGR_cveHORARIO_CORRECTA = '" & nNumeroDeRegistrosDeHorarioLaboral & "'",
                                                                                   ResourceStringBank.GetDecodedText(2077416277, 1694183236, 1081720542),
                                                                                   ResourceStringBank.GetDecodedText(1980633364, 1694183236, 1081720542),
                                                                                   ResourceStringBank.GetDecodedText(1559896575, 1694183236, 1081720542),
                                                                                   ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    ' When the lookup finds a row, its value replaces the cell count; with no row,
                    ' the cell count is kept. For example, a cell of 3 whose lookup returns 2
                    ' takes the branch for 2.
                    For Each fila As DataRow In dsDatosDeLaClaveFinal.Tables(0).Rows
                        nNumeroDeRegistrosDeHorarioLaboral = CInt(fila("LMDHORARIOSCGR_CVE_PRIMER_REGISTRO_EN_TC"))
                    Next

                    ' The value 2 picks one set of insert and detail fragments, and any other
                    ' value picks the other set. The two row branches below build the same
                    ' sequence, except that the branch for 2 adds the fragments tied to
                    ' bHorarioEsDiaInhabil and passes 2 instead of 1 to stringNoRepetirRegistros.
                    If nNumeroDeRegistrosDeHorarioLaboral = 2 Then
                        sQueryInsert = sQueryInsertBase & ResourceStringBank.GetDecodedText(1408498490, 1694182888, 1081720424)
                    Else
                        sQueryInsert = sQueryInsertBase & ResourceStringBank.GetDecodedText(1661363217, 1694182720, 1081720438)
                    End If
                    ' Both cases get the same closing fragment after their chosen insert part.
                    sQueryInsert = sQueryInsert & ResourceStringBank.GetDecodedText(2140326408, 1694182052, 1081720386)
                    If nNumeroDeRegistrosDeHorarioLaboral = 2 Then
                        ' sQueryDetalle is appended only when a batch is sent, and it is rebuilt
                        ' for each matched row. So a batch ends with the detail chosen by its last
                        ' matched row.
                        sQueryDetalle = ResourceStringBank.GetDecodedText(1315471744, 1694182380, 1081720422)
                    Else
                        sQueryDetalle = ResourceStringBank.GetDecodedText(236472642, 1694182214, 1081720436)
                    End If
                    sQueryDetalle = sQueryDetalle & ResourceStringBank.GetDecodedText(586839592, 1694181540, 1081720384)
                    sQueryDetalle = sQueryDetalle & ResourceStringBank.GetDecodedText(99762317, 1694181858, 1081720344)
                    sQueryDetalle = sQueryDetalle & ResourceStringBank.GetDecodedText(1851269580, 1694181656, 1081720344)
                    sQueryDetalle = sQueryDetalle & ResourceStringBank.GetDecodedText(429256147, 1694184982, 1081720792)

                    ' Only the first row of a batch starts sQueryFULL with the insert header, so
                    ' the header follows that row's branch; later rows only add their blocks.
                    If nNumeroDeRegistrosEIPEnElQuery = 0 Then
                        sQueryFULL = String.Empty
                        sQueryFULL = sQueryFULL & sQueryInsert
                    End If

                    ' Added only when the day flag is set and the branch for 2 is taken; that
                    ' branch also adds another flag-dependent fragment at the end of its block.
                    If bHorarioEsDiaInhabil = True And nNumeroDeRegistrosDeHorarioLaboral = 2 Then
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1696083954, 1694182562, 1081720446)
                    End If

                    If nNumeroDeRegistrosDeHorarioLaboral = 2 Then
                        ' The result of stringNoRepetirRegistros for this row's id and formatted
                        ' date goes ahead of the row's block.
                        sQueryFULL = sQueryFULL & stringNoRepetirRegistros(CInt(dgvRegistros.Item(ResourceStringBank.GetDecodedText(1873268874, 1694184972, 1081720536), ofila.Index).Value), Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), ResourceStringBank.GetDecodedText(211210546, 1694185424, 1081720572)), 2)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(806352292, 1694185332, 1081720450)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1741174035, 1694184566, 1081720796)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(190264574, 1694184548, 1081720528)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1623997924, 1694184550, 1081720540) & ofila.Cells(ResourceStringBank.GetDecodedText(442886547, 1694184534, 1081720526)).Value.ToString
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1515836152, 1694184526, 1081720534)
                        sQueryFULL += ResourceStringBank.GetDecodedText(1659972009, 1694184522, 1081720538) & dgvRegistros.Item(ResourceStringBank.GetDecodedText(1742236368, 1694184512, 1081720536), ofila.Index).Value
                        ' The event code defaults to the first character of a grid cell. The
                        ' checks below replace it for one text with a zero value, another text
                        ' with a zero value, a value of 2 or 4, or a value of 25, and only the
                        ' first true case applies. The Else case writes the same first character
                        ' directly.
                        Dim sClaveEvento As String = Mid(dgvRegistros.Item(ResourceStringBank.GetDecodedText(336988626, 1694184488, 1081720518), ofila.Index).Value.ToString, 1, 1)
                        If dgvRegistros.Item(ResourceStringBank.GetDecodedText(1477011948, 1694184458, 1081720572), ofila.Index).Value = ResourceStringBank.GetDecodedText(1112664311, 1694184956, 1081720532) And dgvRegistros.Item(ResourceStringBank.GetDecodedText(227823741, 1694184920, 1081720570), ofila.Index).Value = 0 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(1790946215, 1694184916, 1081720538)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1439908395, 1694184914, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(1638130220, 1694184908, 1081720540)
                        ElseIf dgvRegistros.Item(ResourceStringBank.GetDecodedText(1854657315, 1694184878, 1081720572), ofila.Index).Value = ResourceStringBank.GetDecodedText(960966454, 1694184866, 1081720530) And dgvRegistros.Item(ResourceStringBank.GetDecodedText(1533623139, 1694184830, 1081720570), ofila.Index).Value = 0 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(1805715416, 1694184826, 1081720538)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(157672097, 1694184816, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(829482699, 1694184818, 1081720540)
                        ElseIf dgvRegistros.Item(ResourceStringBank.GetDecodedText(219877928, 1694184782, 1081720570), ofila.Index).Value = 2 Or dgvRegistros.Item(ResourceStringBank.GetDecodedText(27148667, 1694184746, 1081720570), ofila.Index).Value = 4 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(1045623424, 1694184742, 1081720538)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1589654308, 1694184732, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(1257528354, 1694184734, 1081720540)
                        ElseIf dgvRegistros.Item(ResourceStringBank.GetDecodedText(1820452237, 1694184186, 1081720570), ofila.Index).Value = 25 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(271157369, 1694184182, 1081720538)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(369236636, 1694184172, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(48124118, 1694184174, 1081720540)
                        Else
                            ' Only the first character is taken; for example "ABC" gives "A".
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1957606692, 1694184166, 1081720534) & Mid(dgvRegistros.Item(ResourceStringBank.GetDecodedText(1915320233, 1694184142, 1081720518), ofila.Index).Value.ToString, 1, 1) & ResourceStringBank.GetDecodedText(1714326752, 1694184136, 1081720540)
                        End If
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1226437906, 1694184128, 1081720534)
                        ' The event date is formatted into text with a fixed format and wrapped in
                        ' fixed fragments; the same date is formatted again further down.
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1633116184, 1694184090, 1081720564) & Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), ResourceStringBank.GetDecodedText(230358788, 1694184030, 1081720572)) & ResourceStringBank.GetDecodedText(611556787, 1694184026, 1081720538)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(580777583, 1694184014, 1081720530)
                        ' The signed-in user id is written here and again near the end of the
                        ' block.
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1309751431, 1694184010, 1081720538) & gl_Ad.idUsuario
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(2042504438, 1694183984, 1081720520)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1181476771, 1694183972, 1081720530)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(114631285, 1694183968, 1081720538)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1093688527, 1694184416, 1081720478)
                        sQueryFULL += ResourceStringBank.GetDecodedText(222000968, 1694184418, 1081720540) & dgvRegistros.Item(ResourceStringBank.GetDecodedText(708124039, 1694184408, 1081720536), ofila.Index).Value
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(616496669, 1694184406, 1081720536) & Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), ResourceStringBank.GetDecodedText(658644731, 1694184346, 1081720572)) & ResourceStringBank.GetDecodedText(139885555, 1694184340, 1081720540)
                        ' The values from the matched cloud row and the event year go into the
                        ' block here and in the lines that follow.
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(483955277, 1694184336, 1081720538) & nUNIDADADMVA
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1659011745, 1694184334, 1081720536) & sIdEventoMarcadorAsociadoAUsuarioReferenciado & ResourceStringBank.GetDecodedText(1311713418, 1694184328, 1081720540)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(806635736, 1694184324, 1081720538) & nYearDeFechaDeEventoCentral
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1783539454, 1694184320, 1081720538) & nIdUsuarioChecador
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(84243991, 1694184316, 1081720538) & gl_Ad.idUsuario
                        ' The text set at the top of the loop for this row is placed between fixed
                        ' fragments.
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(548711870, 1694184314, 1081720536) & sQueryActualizacionCAPTURADORAFECHAHORA & ResourceStringBank.GetDecodedText(615519148, 1694184308, 1081720540)
                        ' The caller's target value goes into every row block unchanged.
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(954317774, 1694184306, 1081720536) & pGrabarEnBaseA & ResourceStringBank.GetDecodedText(681705384, 1694184300, 1081720540)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(872999894, 1694184294, 1081720532)
                        If bHorarioEsDiaInhabil = True Then
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1221684982, 1694183622, 1081720446)
                        End If

                        ' Counts the blocks in the current batch. A batch is sent at the last grid
                        ' row or when the count reaches 500, and the count then goes back to 0.
                        nNumeroDeRegistrosEIPEnElQuery = nNumeroDeRegistrosEIPEnElQuery + 1
                        ' The test uses the grid index, so if the last grid row is skipped as
                        ' unmatched, nothing is sent here; the remaining batch is sent after the
                        ' loop.
                        If ofila.Index + 1 = (dgvRegistros.Rows.Count) Or nNumeroDeRegistrosEIPEnElQuery = nMaximoNumeroDeRegistrosEnElQuery Then
                            nNumeroDeRegistrosEIPEnElQuery = 0

                            sQueryFULL = sQueryFULL & sQueryDetalle
                            HabilitarShowWindow(ResourceStringBank.GetDecodedText(1508012586, 1694183512, 1081720500), Color.White, Color.Blue, False, ResourceStringBank.GetDecodedText(244141041, 1694183454, 1081720544))

                            ' The result is expected as "inserted|duplicates". For "12|3", j is 3,
                            ' the left part is "12" and the right part is "3". Text without "|"
                            ' gives j = 0, Mid then throws, and the Catch ends the run. An empty
                            ' result adds nothing.
                            sSalida = modLMDs.Ejecutar_AfectacionDevuelveString(sQueryFULL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Generando Proceso Automático de Eventos/Amonestaciones de Faltas de Asistencia")
                            If sSalida.Length > 0 Then
                                Dim j As Integer = InStr(sSalida, "|", CompareMethod.Text)
                                nInsertadosExitosos = nInsertadosExitosos + CInt(Mid(sSalida, 1, j - 1))
                                nNoInsertadosPorDuplicados = nNoInsertadosPorDuplicados + CInt(Mid(sSalida, j + 1))
                                ' This checks the running totals, not this batch, so the failure
                                ' text is added only while no batch so far has counted any row.
                                If nInsertadosExitosos + nNoInsertadosPorDuplicados = 0 Then
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(1147882922, 1694183440, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(597461611, 1694183814, 1081720400)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(1894625595, 1694183810, 1081720538)
                                    ' The failure text names the configured system between fixed
                                    ' fragments.
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(893903230, 1694183724, 1081720460) & ini_Ad.NombreDelSistemaChecador
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(176172877, 1694183720, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(700555565, 1694187170, 1081720404)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(699260539, 1694187166, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(1177440317, 1694187162, 1081720538)
                                End If
                            End If
                        End If

                    Else
                        ' The same as the other branch, but it passes 1 to
                        ' stringNoRepetirRegistros and has no flag-dependent fragments.
                        sQueryFULL = sQueryFULL & stringNoRepetirRegistros(CInt(dgvRegistros.Item(ResourceStringBank.GetDecodedText(769149907, 1694187152, 1081720536), ofila.Index).Value), Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), ResourceStringBank.GetDecodedText(654207209, 1694187092, 1081720572)), 1)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1458900803, 1694187018, 1081720464)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1990518406, 1694187268, 1081720796)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1795411804, 1694186746, 1081720528)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(133446693, 1694186740, 1081720540) & ofila.Cells(ResourceStringBank.GetDecodedText(896069898, 1694186724, 1081720526)).Value.ToString
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1297684121, 1694186716, 1081720534)
                        sQueryFULL += ResourceStringBank.GetDecodedText(1548119312, 1694186712, 1081720538) & dgvRegistros.Item(ResourceStringBank.GetDecodedText(1024310385, 1694186710, 1081720536), ofila.Index).Value
                        Dim sClaveEvento As String = Mid(dgvRegistros.Item(ResourceStringBank.GetDecodedText(384334737, 1694186686, 1081720518), ofila.Index).Value.ToString, 1, 1)
                        If dgvRegistros.Item(ResourceStringBank.GetDecodedText(1102239721, 1694186648, 1081720572), ofila.Index).Value = ResourceStringBank.GetDecodedText(1593572069, 1694186642, 1081720532) And dgvRegistros.Item(ResourceStringBank.GetDecodedText(424976340, 1694186606, 1081720570), ofila.Index).Value = 0 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(1172517354, 1694186600, 1081720540)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1982896540, 1694186598, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(614272571, 1694186592, 1081720540)
                        ElseIf dgvRegistros.Item(ResourceStringBank.GetDecodedText(1637048118, 1694186562, 1081720572), ofila.Index).Value = ResourceStringBank.GetDecodedText(2028581936, 1694186550, 1081720530) And dgvRegistros.Item(ResourceStringBank.GetDecodedText(551643499, 1694186514, 1081720570), ofila.Index).Value = 0 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(993562736, 1694186508, 1081720540)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1630254445, 1694186506, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(1500883636, 1694186500, 1081720540)
                        ElseIf dgvRegistros.Item(ResourceStringBank.GetDecodedText(71781369, 1694186976, 1081720570), ofila.Index).Value = 2 Or dgvRegistros.Item(ResourceStringBank.GetDecodedText(272530873, 1694186940, 1081720570), ofila.Index).Value = 4 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(563530890, 1694186942, 1081720540)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1490361064, 1694186932, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(1342382106, 1694186934, 1081720540)
                        ElseIf dgvRegistros.Item(ResourceStringBank.GetDecodedText(8197419, 1694186898, 1081720570), ofila.Index).Value = 25 Then
                            sClaveEvento = ResourceStringBank.GetDecodedText(2021574845, 1694186892, 1081720540)
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(763637268, 1694186890, 1081720536) & sClaveEvento & ResourceStringBank.GetDecodedText(1697455848, 1694186884, 1081720540)
                        Else
                            sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1006887114, 1694186882, 1081720536) & Mid(dgvRegistros.Item(ResourceStringBank.GetDecodedText(1655579415, 1694186858, 1081720518), ofila.Index).Value.ToString, 1, 1) & ResourceStringBank.GetDecodedText(390407805, 1694186852, 1081720540)
                        End If
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(2135328683, 1694186844, 1081720534)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(185018341, 1694186806, 1081720564) & Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), ResourceStringBank.GetDecodedText(248707759, 1694186234, 1081720572)) & ResourceStringBank.GetDecodedText(904500275, 1694186230, 1081720538)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1229485291, 1694186218, 1081720530)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(396893841, 1694186214, 1081720538) & gl_Ad.idUsuario
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(795609070, 1694186188, 1081720520)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(2074154719, 1694186176, 1081720530)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(629215829, 1694186172, 1081720538)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1737219576, 1694186092, 1081720462)
                        sQueryFULL += ResourceStringBank.GetDecodedText(429931151, 1694186094, 1081720540) & dgvRegistros.Item(ResourceStringBank.GetDecodedText(1746109613, 1694186084, 1081720536), ofila.Index).Value
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(894366188, 1694186082, 1081720536) & Format(CDate(dgvRegistros.Item("Fecha del Evento", ofila.Index).Value), ResourceStringBank.GetDecodedText(379656273, 1694186022, 1081720572)) & ResourceStringBank.GetDecodedText(1797779435, 1694186016, 1081720540)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(590929082, 1694186012, 1081720538) & nUNIDADADMVA
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(378556766, 1694186010, 1081720536) & sIdEventoMarcadorAsociadoAUsuarioReferenciado & ResourceStringBank.GetDecodedText(1009290897, 1694186004, 1081720540)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(839185191, 1694186000, 1081720538) & nYearDeFechaDeEventoCentral
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(837226731, 1694185996, 1081720538) & nIdUsuarioChecador
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1314543262, 1694185992, 1081720538) & gl_Ad.idUsuario
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1089603950, 1694185990, 1081720536) & sQueryActualizacionCAPTURADORAFECHAHORA & ResourceStringBank.GetDecodedText(95726162, 1694185984, 1081720540)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(692039822, 1694186494, 1081720536) & pGrabarEnBaseA & ResourceStringBank.GetDecodedText(303253068, 1694186488, 1081720540)
                        sQueryFULL = sQueryFULL & ResourceStringBank.GetDecodedText(1889736128, 1694186480, 1081720534)

                        nNumeroDeRegistrosEIPEnElQuery = nNumeroDeRegistrosEIPEnElQuery + 1
                        ' The same send rule as in the branch for 2. Both branches share the batch
                        ' counter and text, so one batch can mix blocks from both.
                        If ofila.Index + 1 = (dgvRegistros.Rows.Count) Or nNumeroDeRegistrosEIPEnElQuery = nMaximoNumeroDeRegistrosEnElQuery Then
                            nNumeroDeRegistrosEIPEnElQuery = 0

                            sQueryFULL = sQueryFULL & sQueryDetalle
                            HabilitarShowWindow(ResourceStringBank.GetDecodedText(521442473, 1694186378, 1081720500), Color.White, Color.Blue, False, ResourceStringBank.GetDecodedText(84718311, 1694186312, 1081720544))

                            ' Parsed the same way as above: the left number adds to the inserted
                            ' total and the right number to the duplicates total.
                            sSalida = modLMDs.Ejecutar_AfectacionDevuelveString(sQueryFULL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Generando Proceso Automático de Eventos/Amonestaciones de Faltas de Asistencia")
                            If sSalida.Length > 0 Then
                                Dim j As Integer = InStr(sSalida, "|", CompareMethod.Text)
                                nInsertadosExitosos = nInsertadosExitosos + CInt(Mid(sSalida, 1, j - 1))
                                nNoInsertadosPorDuplicados = nNoInsertadosPorDuplicados + CInt(Mid(sSalida, j + 1))
                                If nInsertadosExitosos + nNoInsertadosPorDuplicados = 0 Then
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(1157240282, 1694186306, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(352715816, 1694185648, 1081720400)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(1854931744, 1694185644, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(871731238, 1694185566, 1081720460) & ini_Ad.NombreDelSistemaChecador
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(798754338, 1694185562, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(2031693640, 1694185932, 1081720404)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(138440965, 1694185928, 1081720538)
                                    sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(735304211, 1694185924, 1081720538)
                                End If
                            End If
                        End If
                    End If
                End If

            Next

            ' A count above 0 means blocks were added since the last send, which happens when the
            ' last grid row was skipped. This send adds no failure text when the totals are 0.
            If nNumeroDeRegistrosEIPEnElQuery > 0 Then
                sQueryFULL = sQueryFULL & sQueryDetalle
                sSalida = modLMDs.Ejecutar_AfectacionDevuelveString(sQueryFULL, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Generando Proceso Automático de Eventos/Amonestaciones de Faltas de Asistencia")
                If sSalida.Length > 0 Then
                    Dim j As Integer = InStr(sSalida, "|", CompareMethod.Text)
                    nInsertadosExitosos = nInsertadosExitosos + CInt(Mid(sSalida, 1, j - 1))
                    nNoInsertadosPorDuplicados = nNoInsertadosPorDuplicados + CInt(Mid(sSalida, j + 1))
                End If
            End If

            ' When anything was counted, the log text is rebuilt as a summary header followed by
            ' the earlier failure lines. Each number is padded on the left with tabs to five
            ' characters: 42 becomes three tabs then "42", while 123456 is cut to "23456". The
            ' lines are separated by Chr(13) only.
            If nInsertadosExitosos + nNoInsertadosPorDuplicados > 0 Then
                sMsgGrabacionsRegistrosFallida = "Sistema: " & ini_Ad.NombreDelSistemaChecador &
                    Chr(13) & Strings.Right(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & nInsertadosExitosos, 5) & " registros procesados exitosamente en generación, " &
                    Chr(13) & Strings.Right(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & nNoInsertadosPorDuplicados, 5) & ResourceStringBank.GetDecodedText(1798667708, 1694172864, 1081720538) &
                    ResourceStringBank.GetDecodedText(1198702757, 1694172860, 1081720538) &
                    sMsgGrabacionsRegistrosFallida
            End If

            ' sSalida holds only the last run's result. An empty grid, all rows skipped, or an
            ' empty last result all give False, even if earlier batches ran.
            If sSalida.Length > 0 Then
                Proceso_Grabado_y_Generacion_Exitosos = True
            End If

        Catch ex As Exception
            ' Batches already sent are not undone; the message and stack trace are added to the
            ' log text, and the result stays False.
            sMsgGrabacionsRegistrosFallida = sMsgGrabacionsRegistrosFallida & ResourceStringBank.GetDecodedText(1266892475, 1694185880, 1081720562) & ex.Message &
                ResourceStringBank.GetDecodedText(126781691, 1694185850, 1081720572) & ex.StackTrace.Trim &
                ResourceStringBank.GetDecodedText(2126175177, 1694185842, 1081720534)
        End Try

        ' Runs after both success and failure, and the log is launched even when its text is
        ' empty.
        InhabilitarShowWindow()
        Me.Cursor = Cursors.Default
        modZK_Funciones.LanzarBitacora(Me, sMsgGrabacionsRegistrosFallida, "Revisar Eventos de Faltas Automáticamente")
    End Function

End Class
End Namespace
