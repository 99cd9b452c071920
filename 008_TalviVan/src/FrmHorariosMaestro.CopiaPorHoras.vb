Namespace TalviVan
Partial Public Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one string by joining, for every row of _rotatingScheduleData, fixed fragments from
    ''' ResourceStringKeeper.GetDecodedText with that row's column values. It then adds a closing
    ''' section that reads the first row again. Each row embeds _copiedScheduleName, so that field
    ''' must be set first, as CopiarHorarioPorHoras does. Nothing is executed here; the caller
    ''' receives the text.
    ''' </summary>
    Public Function HorariosRotativosDetalle() As String

        ' The Return at the end of the first pass leaves the function, so the body runs exactly
        ' once and the loop never iterates a second time.
        While True

            ' Count is read once before the loop, so the For bounds are fixed. With zero rows the
            ' range 0 To -1 is empty, the body is skipped, and only the closing section is
            ' appended.
            Dim numeroFilas As Integer = _rotatingScheduleData.Count

            ' The accumulator starts empty on each call, so text from a previous call never
            ' carries over into the new result.
            Dim cadenaValoresPorInsertar As String = String.Empty

            For indiceDataRows As Integer = 0 To numeroFilas - 1

                ' The same eleven fixed fragments open every row's section, so each row's output
                ' begins identically and only the values appended afterwards differ between rows.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1189923149, 1921256923, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1069260566, 1921256719, 225288690)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1256025995, 1921256705, 225288644)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1140118518, 1921257107, 225288532)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(85285203, 1921257379, 225288470)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1963580305, 1921257439, 225288618)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1746049613, 1921253599, 225288390)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1903918258, 1921253441, 225288628)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1059633917, 1921253635, 225288452)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(800063348, 1921253637, 225288644)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(20514683, 1921253653, 225288662)

                ' The selected company id from gl_Ad is appended as it is, with no quoting or
                ' quote doubling, unlike the text columns further on.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringKeeper.GetDecodedText(388242735, 1921253737, 225288642)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(2083517012, 1921253747, 225288668)
                ' Each single quote in _copiedScheduleName is doubled before insertion, the
                ' standard SQL way to keep a quote inside a quoted literal. For example O'Neil
                ' becomes O''Neil. The field itself is not modified; only the copy placed in the
                ' string is.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(587926981, 1921253749, 225288644) & _copiedScheduleName.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(1614413123, 1921253703, 225288660)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1814012905, 1921254063, 225288670)

                ' Columns appended with plain ToString keep their text exactly as stored. Columns
                ' that pass through Trim and Replace lose leading and trailing spaces and have
                ' their single quotes doubled.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(772984944, 1921254121, 225288700)).ToString & ResourceStringKeeper.GetDecodedText(566597467, 1921254125, 225288642)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1809252349, 1921254127, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1215221642, 1921254087, 225288686)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(1872607952, 1921254109, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1985151037, 1921253893, 225288702)).ToString & ResourceStringKeeper.GetDecodedText(373773267, 1921253913, 225288642)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1090753129, 1921253915, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(450836438, 1921254001, 225288672)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(2078850968, 1921254007, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1409636567, 1921253961, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(710143816, 1921253983, 225288656)).ToString & ResourceStringKeeper.GetDecodedText(2049791256, 1921253973, 225288640)

                ' Both dates are parsed from the column text with Date.Parse, which follows the
                ' current culture. It throws FormatException when the text is not a recognisable
                ' date, which aborts the build for all rows.
                Dim timeFechaInicio As Date = Date.Parse(_rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(119437379, 1921254283, 225288672)).ToString)
                Dim timeFechaFin As Date = Date.Parse(_rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(238403260, 1921254383, 225288674)).ToString)

                ' Reformatting the parsed dates with a fixed format string makes the output
                ' independent of how the stored value was written. The format comes from
                ' ResourceStringKeeper.GetDecodedText, like the surrounding fragments.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(593941462, 1921254369, 225288644) & timeFechaInicio.ToString(ResourceStringKeeper.GetDecodedText(767949341, 1921254367, 225288680)) & ResourceStringKeeper.GetDecodedText(1019063585, 1921254355, 225288642)

                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(565892126, 1921254357, 225288644) & timeFechaFin.ToString(ResourceStringKeeper.GetDecodedText(1071629771, 1921254147, 225288680)) & ResourceStringKeeper.GetDecodedText(1923112588, 1921254151, 225288642)

                ' A row takes the first branch when its tested column equals the fetched
                ' comparison text or is empty; that branch writes the literal 1 twice plus fixed
                ' fragments instead of the row's values. Every other row copies five more columns
                ' and two times. Or evaluates both sides, so the column is read twice even when
                ' the first test already matched.
                If _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1935639500, 1921254255, 225288670)).ToString = ResourceStringKeeper.GetDecodedText(43837792, 1921254243, 225288642) Or _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1543585067, 1921254219, 225288670)).ToString.Length() = 0 Then
                    ' The & operator converts the integer 1 to the text "1" before joining it with
                    ' the fragment.
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & 1 & ResourceStringKeeper.GetDecodedText(1586049968, 1921254221, 225288644)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(500374573, 1921254237, 225288662)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & 1 & ResourceStringKeeper.GetDecodedText(1267987192, 1921254239, 225288644)

                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1429134158, 1921254575, 225288662)

                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(922471847, 1921254587, 225288650)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(806422036, 1921254631, 225288698)

                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(2069556002, 1921254435, 225288698)
                Else
                    ' In this branch the row supplies its own values: two columns are appended raw
                    ' and two are trimmed with quotes doubled, the same pattern used for the
                    ' columns above the dates.
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(748522137, 1921254521, 225288576)).ToString & ResourceStringKeeper.GetDecodedText(666001038, 1921254525, 225288642)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(713601860, 1921254527, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(861962101, 1921254819, 225288690)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(1297183310, 1921254841, 225288640)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1623682747, 1921254909, 225288578)).ToString & ResourceStringKeeper.GetDecodedText(647267745, 1921254897, 225288642)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1348818424, 1921254899, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1738980012, 1921254693, 225288692)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(2124052514, 1921254715, 225288640)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1014931799, 1921254717, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(911440514, 1921254661, 225288670)).ToString & ResourceStringKeeper.GetDecodedText(145829876, 1921254683, 225288640)

                    ' These times also go through Date.Parse, so an empty or malformed value in
                    ' either column throws here. Only rows in the Else branch are parsed, so rows
                    ' taking the first branch do not need valid text in these columns.
                    Dim timeHoraEntrada As Date = Date.Parse(_rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1376517628, 1921254771, 225288686)).ToString)
                    Dim timeHoraSalida As Date = Date.Parse(_rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1201451325, 1921255081, 225288672)).ToString)
                    ' Only the formatted result of the parsed values is written, so the time parts
                    ' follow the fetched format string rather than the stored text.
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(240088479, 1921255083, 225288644) & timeHoraEntrada.ToString(ResourceStringKeeper.GetDecodedText(196841653, 1921255065, 225288680)) & ResourceStringKeeper.GetDecodedText(98418562, 1921255069, 225288642)
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(926280163, 1921255071, 225288644) & timeHoraSalida.ToString(ResourceStringKeeper.GetDecodedText(1211512836, 1921255117, 225288680)) & ResourceStringKeeper.GetDecodedText(2022294198, 1921255105, 225288642)
                End If

                ' An empty column produces a fixed fragment in place of the value. Any non-empty
                ' value is written between two fragments without trimming or quote doubling, so
                ' surrounding spaces are kept.
                If _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1353298847, 1921254973, 225288682)).ToString.Length() = 0 Then
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(149632785, 1921254913, 225288658)
                Else
                    cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(396851821, 1921254915, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1651651750, 1921255039, 225288682)).ToString & ResourceStringKeeper.GetDecodedText(1847062250, 1921255029, 225288640)
                End If

                ' The last pieces of each row's section copy two more columns as raw text. The
                ' final fragment closes the row before the next iteration starts.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1268597112, 1921255031, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1845651564, 1921255343, 225288686)).ToString & ResourceStringKeeper.GetDecodedText(1057221512, 1921255333, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1593485225, 1921255349, 225288662)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(367179573, 1921255351, 225288644) & _rotatingScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(2122406017, 1921255315, 225288666)).ToString
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1345557913, 1921255405, 225288652)

            Next
            ' After all rows, a closing section is appended once. It reads a column from row 0
            ' rather than from the last row processed, so it relies on _rotatingScheduleData
            ' holding at least one row, even though the loop itself accepts zero.
            cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(60473932, 1921284339, 225288400)
            cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(655372691, 1921284581, 225288500)
            cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1928299846, 1921284549, 225288678)
            cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(159229943, 1921284361, 225288690) & _rotatingScheduleData(0)(ResourceStringKeeper.GetDecodedText(333116473, 1921284457, 225288678)).ToString & ResourceStringKeeper.GetDecodedText(319967615, 1921284429, 225288674)
            cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1536925946, 1921284417, 225288642)

            Return cadenaValoresPorInsertar

        End While

    End Function

    ''' <summary>
    ''' Produces the full text for copying the schedule selected in dgvHorariosMaestro. It records
    ''' the selected name in _copiedScheduleName, derives a new name, and asks Ejecutar_Afectacion
    ''' for a count that is appended to that name when positive. It then assembles fixed fragments,
    ''' ids from gl_Ad and the per-row text from HorariosPorHoraDetalle. The string is returned, not
    ''' executed here.
    ''' </summary>
    Public Function CopiarHorarioPorHoras() As String

        ' Reads the cell in the grid's current row, from the column whose name comes from
        ' ResourceStringKeeper.GetDecodedText. A current row must exist because CurrentRow is
        ' dereferenced directly. The value goes into the shared field read by
        ' HorariosPorHoraDetalle and HorariosRotativosDetalle, so both must run after this
        ' assignment.
        _copiedScheduleName = dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1655296842, 1921255601, 225288648), dgvHorariosMaestro.CurrentRow.Index).Value

        ' Quotes are doubled once here, and nombreCopia is later inserted without further
        ' escaping. Passing it through Replace again would quadruple the quotes. For example, a
        ' selected name A'B yields A''B followed by the fetched suffix.
        Dim nombreCopia As String = _copiedScheduleName.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(779363096, 1921255565, 225288650)

        ' The query text passed in is built from fixed fragments around nombreCopia. The
        ' connection details come from ini_Ad, and a further fragment plus True complete the
        ' arguments. Only the integer result is used afterwards.
        Dim CantidadDeFilasAfectadas As Integer = Ejecutar_Afectacion(ResourceStringKeeper.GetDecodedText(1335757830, 1921255449, 225288522) & nombreCopia & ResourceStringKeeper.GetDecodedText(1542722169, 1921255537, 225288686), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(812077999, 1921255541, 225288642), True)

        ' A positive result is appended to the new name as digits: with a result of 2, A''B plus
        ' the suffix becomes A''B, the suffix, then 2. A zero or negative result leaves the name
        ' unchanged.
        If CantidadDeFilasAfectadas > 0 Then
            nombreCopia &= CantidadDeFilasAfectadas.ToString()
        End If

        ' CustomQuery grows by appending pieces in a fixed order. Order matters because the code
        ' adds no separator between the fragments from ResourceStringKeeper.GetDecodedText.
        Dim CustomQuery As String = String.Empty

        CustomQuery &= ResourceStringKeeper.GetDecodedText(1468850173, 1921255513, 225288658)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1998917534, 1921255871, 225288672)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1475051296, 1921255913, 225288684)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1976727812, 1921255899, 225288692)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1610389510, 1921255903, 225288642)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1094740027, 1921256061, 225288344)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(162725285, 1921256049, 225288642)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1224137350, 1921256001, 225288662)
        ' The company id from gl_Ad is converted with ToString and appended directly, so its text
        ' appears verbatim in the result.
        CustomQuery &= gl_Ad.IdEmpresaRegistradaSeleccionada.ToString() & ResourceStringKeeper.GetDecodedText(1602673160, 1921256003, 225288644)
        ' nombreCopia, already quote-doubled and possibly ending in the count, is placed between
        ' two fetched fragments.
        CustomQuery &= ResourceStringKeeper.GetDecodedText(556578714, 1921256007, 225288642) & nombreCopia & ResourceStringKeeper.GetDecodedText(362856493, 1921256027, 225288642)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1066325901, 1921256357, 225288668)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(2108597017, 1921256381, 225288654)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1587995464, 1921256371, 225288640)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(92379106, 1921256345, 225288656)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1145951899, 1921256341, 225288650)
        ' gl_Ad.idUsuario is joined with &, so it is converted to text implicitly, with no
        ' explicit format and no quote doubling.
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1641447109, 1921256343, 225288644) & gl_Ad.idUsuario & ResourceStringKeeper.GetDecodedText(1898666606, 1921256425, 225288644)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(354109669, 1921256419, 225288652)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(758545949, 1921256441, 225288640)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1413469691, 1921256239, 225288688)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1072065722, 1921256297, 225288700)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1962366590, 1921256303, 225288640)
        ' The per-row section comes from HorariosPorHoraDetalle, which reads _copiedScheduleName.
        ' Calling it after the assignment at the start of this method means it uses the name
        ' selected for this copy. If _hourlyScheduleData is empty, it adds an empty string and the
        ' fragments on either side meet directly.
        CustomQuery &= HorariosPorHoraDetalle()
        CustomQuery &= ResourceStringKeeper.GetDecodedText(372435837, 1921256293, 225288640)
        ' The remaining fragments close the text. None of them depend on runtime values, so the
        ' tail of every returned string is identical.
        CustomQuery &= ResourceStringKeeper.GetDecodedText(7426121, 1921256643, 225288536)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1469535874, 1921256665, 225288640)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(2086619654, 1921256497, 225288686)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(794444140, 1921256449, 225288662)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(725687281, 1921256553, 225288670)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1042077905, 1921256515, 225288684)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(1013036964, 1921256895, 225288682)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(2043651652, 1921256835, 225288658)
        CustomQuery &= ResourceStringKeeper.GetDecodedText(346588054, 1921256901, 225288580)

        Return CustomQuery

    End Function

    ''' <summary>
    ''' Per-row builder for _hourlyScheduleData, with the same opening as HorariosRotativosDetalle:
    ''' fragments, company id, copied name, five columns and two dates. It then adds fixed fragments
    ''' and two trimmed, quote-doubled columns. It has no branch on row content and no closing
    ''' section, so an empty collection simply yields an empty string.
    ''' </summary>
    Public Function HorariosPorHoraDetalle() As String

        ' The Return on the first pass leaves the function, so the body executes once per call.
        While True

            ' With zero rows the For range 0 To -1 is empty, and the method returns String.Empty.
            Dim numeroFilas As Integer = _hourlyScheduleData.Count

            Dim cadenaValoresPorInsertar As String = String.Empty

            For indiceDataRows As Integer = 0 To numeroFilas - 1

                ' The eleven opening fragments are the same for every row, so the differences
                ' between rows come only from the appended values.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1802448880, 1921257529, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(114959983, 1921257581, 225288690)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1730753915, 1921257583, 225288644)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1987453487, 1921257969, 225288532)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(868825077, 1921258113, 225288470)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1480881093, 1921258045, 225288618)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1351851765, 1921258301, 225288390)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1511921891, 1921258655, 225288548)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1850302036, 1921258497, 225288628)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1164836625, 1921258499, 225288644)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1544418692, 1921258515, 225288662)

                cadenaValoresPorInsertar = cadenaValoresPorInsertar & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringKeeper.GetDecodedText(1874677582, 1921258519, 225288642)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(350930588, 1921258609, 225288668)
                ' The copied name is escaped by doubling single quotes each time it is embedded;
                ' the shared field stays unchanged.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(346939003, 1921258611, 225288644) & _copiedScheduleName.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(1137718659, 1921258565, 225288660)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(809170389, 1921258925, 225288670)

                cadenaValoresPorInsertar = cadenaValoresPorInsertar & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(2060220427, 1921258903, 225288700)).ToString & ResourceStringKeeper.GetDecodedText(1220293990, 1921258987, 225288642)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1098651676, 1921258989, 225288644) & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(2116912827, 1921258949, 225288686)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(1136005653, 1921258971, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1182541727, 1921258755, 225288702)).ToString & ResourceStringKeeper.GetDecodedText(1380008164, 1921258759, 225288642)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(618110219, 1921258777, 225288644) & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1733995005, 1921258879, 225288672)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(2094080928, 1921258869, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1061590813, 1921258871, 225288644) & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(195031557, 1921258845, 225288656)).ToString & ResourceStringKeeper.GetDecodedText(2023477692, 1921258835, 225288640)

                ' Date.Parse uses the current culture and throws on text it cannot read, which
                ' stops the whole build. The parsed values are then rewritten with a fixed format,
                ' so the output does not depend on how the dates are stored.
                Dim timeFechaInicio As Date = Date.Parse(_hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(975160586, 1921259145, 225288672)).ToString)
                Dim timeFechaFin As Date = Date.Parse(_hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(648571014, 1921259245, 225288674)).ToString)

                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1665868843, 1921259247, 225288644) & timeFechaInicio.ToString(ResourceStringKeeper.GetDecodedText(1603606921, 1921259229, 225288680)) & ResourceStringKeeper.GetDecodedText(439739593, 1921259217, 225288642)

                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1664088406, 1921259219, 225288644) & timeFechaFin.ToString(ResourceStringKeeper.GetDecodedText(1411043529, 1921259009, 225288680)) & ResourceStringKeeper.GetDecodedText(1211957620, 1921259013, 225288642)

                ' These eight fragments are added to every row unconditionally. No column is
                ' tested here, so every row receives the same text at this point.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1612025998, 1921259035, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1146944744, 1921259117, 225288660)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(2124931099, 1921259107, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(608159566, 1921259125, 225288660)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(81618018, 1921259073, 225288650)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1408644775, 1921259413, 225288594)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1128536404, 1921259321, 225288594)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1810483650, 1921259277, 225288658)

                ' Both columns are trimmed and have single quotes doubled before insertion, so a
                ' value such as " A'B " becomes A''B.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1892186106, 1921259279, 225288644) & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(222483517, 1921259367, 225288686)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(32640753, 1921259389, 225288640)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(2092795594, 1921259391, 225288644) & _hourlyScheduleData(indiceDataRows)(ResourceStringKeeper.GetDecodedText(1282724355, 1921259353, 225288668)).ToString.Trim.Replace("'", "''") & ResourceStringKeeper.GetDecodedText(1691979389, 1921259359, 225288640)
                ' Two fixed fragments end each row's section, and the next row's text is appended
                ' directly after them.
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(1036273084, 1921259351, 225288654)
                cadenaValoresPorInsertar = cadenaValoresPorInsertar & ResourceStringKeeper.GetDecodedText(64016830, 1921255587, 225288650)

            Next

            Return cadenaValoresPorInsertar
        End While

    End Function

End Class
End Namespace
