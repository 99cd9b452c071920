Namespace TalviVan
Partial Public Class FrmPermutarHorarios
    Inherits Form

    ''' <summary>
    ''' Handler for tsbGrabar.Click that applies every swap for the chosen date in three phases.
    ''' First it rewrites the schedules of turn rows read from the database. Then it walks
    ''' dgvPermutas, building and running statement batches row by row. Finally it rebuilds
    ''' attendance for every employee touched and reports the outcome. All SQL text is made by
    ''' joining fragments from ResourceDecoder11.DecryptResource11 with cell and variable values.
    ''' There is no Try/Finally, so an exception anywhere leaves the wait cursor set and skips
    ''' SetEditMode(False).
    ''' </summary>
    Private Sub SwapSchedules(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        ' The cursor is put back only on the last line of the method, after the closing message,
        ' so it stays busy through every query and dialog in between.
        Cursor = Cursors.WaitCursor
        ' Stays 0 unless at least one employee id was collected. Together with afectadosTurnos it
        ' selects the closing message, so a run that gathers no ids can only show the messages
        ' whose attendance count is zero.
        Dim afectadosAsistencias As Integer = 0
        ' Turn position and turn count for the swap row and for each of the two employees. They
        ' are held as String because they are compared with text fragments. They are declared
        ' outside the grid loop, so a value read for one row stays for the next row until it is
        ' cleared, and only the next-day path clears them.
        Dim numTurnoPermuta As String = String.Empty
        Dim totalTurnosPermuta As String = String.Empty
        Dim numTurnoEmp1 As String = String.Empty
        Dim totalTurnosEmp1 As String = String.Empty
        Dim numTurnoEmp2 As String = String.Empty
        Dim totalTurnosEmp2 As String = String.Empty
        ' Schedule ids of the two employees in a two-person swap. Besides holding ids, they are
        ' later overwritten with a marker fragment that decides which entry-time lookup runs.
        ' idHorarioEmp1 must hold numeric text whenever CDbl reads it.
        Dim idHorarioEmp1 As String = String.Empty
        Dim idHorarioEmp2 As String = String.Empty
        ' Filled only for two-employee rows and overwritten on the next such row; no other path
        ' reads them.
        Dim dsEmpleado1 As DataSet = Nothing
        Dim dsEmpleado2 As DataSet = Nothing
        ' Set only in the single-schedule branch and reused by that branch's pending-records step,
        ' so it keeps the last single-schedule row's day name.
        Dim diaTurno As String = String.Empty
        ' Initialising a DateTime with Nothing gives DateTime.MinValue. At the end of each
        ' entry/exit row, fechaEntrada and fechaSalida are reset to midnight of the swap date. A
        ' later row whose lookups return nothing therefore keeps that midnight value instead of
        ' MinValue.
        Dim fechaEntrada As DateTime = Nothing
        Dim fechaSalida As DateTime = Nothing
        Dim fechaSiguiente As DateTime = Nothing
        ' Turn position and count of the current schedule in the first phase. They are reset to 0
        ' after each processed row, so a lookup with no rows cannot reuse the previous row's pair
        ' and the first-of-two test simply fails.
        Dim numeroTurno As Integer = 0
        Dim totalTurnos As Integer = 0
        ' Ids read from each matching turn row. idHorarioNuevo starts at 0 and stays 0 when the
        ' replacement lookup returns nothing, and that 0 then goes into every statement of the
        ' batch below.
        Dim idEmpleadoTurno As Integer
        Dim nombreDia As String = String.Empty
        Dim idHorarioNuevo As Integer = 0
        Dim idHorarioActual As Integer
        Dim idHorarioTurno2 As Integer

        ' Turn rows for the swap date. The query embeds only the first eight characters of
        ' dtpFechaPermuta's value formatted with a fragment, and every date sent to SQL in this
        ' method is built the same way. Each result is read through Tables(0), so every lookup
        ' must return a DataSet with at least one table.
        Dim dsTurnosDelDia As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(180281986, 1710983587, 1355178192) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1446909867, 1710983571, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1716838256, 1710983285, 1355178418), ResourceDecoder11.DecryptResource11(616201243, 1710983285, 1355178388), ResourceDecoder11.DecryptResource11(506083081, 1710983285, 1355178388), ResourceDecoder11.DecryptResource11(111081660, 1710983285, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Employee ids collected in both phases, each appended with a separator fragment. No
        ' duplicates are removed, so an employee met in both phases, or in two grid rows, appears
        ' more than once in the list built at the end.
        Dim cadenaEmpleados As String = String.Empty

        ' First phase. Every turn row adds its employee id, but only rows whose trimmed column
        ' equals the fragment below have their schedule rewritten and their following day
        ' adjusted.
        For Each drwTurno As DataRow In dsTurnosDelDia.Tables(0).Rows
            cadenaEmpleados += ResourceDecoder11.DecryptResource11(424036496, 1710983291, 1355178390) & drwTurno(ResourceDecoder11.DecryptResource11(1857481599, 1710983235, 1355178428))
            ' RTrim removes trailing spaces only, so padded fixed-width column values still match;
            ' a value with leading spaces would not.
            If RTrim(drwTurno(ResourceDecoder11.DecryptResource11(1648542417, 1710983225, 1355178382))) = ResourceDecoder11.DecryptResource11(1129638827, 1710983205, 1355178392) Then
                idEmpleadoTurno = drwTurno(ResourceDecoder11.DecryptResource11(532608421, 1710983181, 1355178428))
                idHorarioActual = drwTurno(ResourceDecoder11.DecryptResource11(757921464, 1710983361, 1355178400))
                idHorarioTurno2 = drwTurno(ResourceDecoder11.DecryptResource11(253163092, 1710983313, 1355178404))
                ' Day name for the swap date. When several rows come back the loop keeps the last
                ' one. When none come back, nombreDia stays empty because it is cleared at the end
                ' of each processed row.
                Dim dsNombreDia As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(244853160, 1710985027, 1355178458) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1809520537, 1710985011, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1462238757, 1710985153, 1355178470), ResourceDecoder11.DecryptResource11(1996354696, 1710985153, 1355178388), ResourceDecoder11.DecryptResource11(1245086611, 1710985153, 1355178388), ResourceDecoder11.DecryptResource11(120127617, 1710985153, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                For Each drwNombreDia As DataRow In dsNombreDia.Tables(0).Rows
                    nombreDia = drwNombreDia(ResourceDecoder11.DecryptResource11(770603796, 1710985163, 1355178386))
                Next
                ' Replacement schedule id for this employee, looked up by swap date, current
                ' schedule and employee; the last returned row wins.
                Dim dsHorarioNuevo As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(157509400, 1710984917, 1355178362) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1196237143, 1710984901, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1455623261, 1710984843, 1355178454) & idHorarioActual & ResourceDecoder11.DecryptResource11(446261854, 1710984543, 1355178400) & idEmpleadoTurno, ResourceDecoder11.DecryptResource11(34421651, 1710984543, 1355178388), ResourceDecoder11.DecryptResource11(1141813646, 1710984543, 1355178388), ResourceDecoder11.DecryptResource11(1613748377, 1710984543, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                For Each drwHorarioNuevo As DataRow In dsHorarioNuevo.Tables(0).Rows
                    idHorarioNuevo = drwHorarioNuevo(ResourceDecoder11.DecryptResource11(942131867, 1710984511, 1355178420))
                Next

                ' Six statements are joined here, each followed by the same separator fragment,
                ' and sent in one call so they run as a single batch. Every piece carries
                ' idHorarioNuevo and idHorarioActual. The first two pieces also carry nombreDia,
                ' and all except the second carry idEmpleadoTurno.
                Dim queryCambioTurno As String = String.Empty
                queryCambioTurno = queryCambioTurno & ResourceDecoder11.DecryptResource11(955946375, 1710984615, 1355178268) & idHorarioNuevo & ResourceDecoder11.DecryptResource11(1829127211, 1710984307, 1355178424) & idHorarioActual & ResourceDecoder11.DecryptResource11(1093366548, 1710984257, 1355178406) & idEmpleadoTurno & ResourceDecoder11.DecryptResource11(759849034, 1710984219, 1355178402) & nombreDia & ResourceDecoder11.DecryptResource11(633717250, 1710984441, 1355178422)
                queryCambioTurno &= ResourceDecoder11.DecryptResource11(325515545, 1710984445, 1355178384)
                ' Unlike its neighbours, this piece is keyed only by the two schedule ids and the
                ' day name, not by the employee.
                queryCambioTurno = queryCambioTurno & ResourceDecoder11.DecryptResource11(434734409, 1710994301, 1355178260) & idHorarioNuevo & ResourceDecoder11.DecryptResource11(1784355486, 1710994255, 1355178426) & idHorarioActual & ResourceDecoder11.DecryptResource11(1759882456, 1710994177, 1355178402) & nombreDia & ResourceDecoder11.DecryptResource11(374307821, 1710994407, 1355178422)
                queryCambioTurno &= ResourceDecoder11.DecryptResource11(456245441, 1710994411, 1355178384)
                queryCambioTurno = queryCambioTurno & ResourceDecoder11.DecryptResource11(741156458, 1710994003, 1355178268) & idHorarioNuevo & ResourceDecoder11.DecryptResource11(746617781, 1710993983, 1355178424) & idHorarioActual & ResourceDecoder11.DecryptResource11(1415077785, 1710993933, 1355178406) & idEmpleadoTurno & ResourceDecoder11.DecryptResource11(246585664, 1710994157, 1355178420)
                queryCambioTurno &= ResourceDecoder11.DecryptResource11(1855354340, 1710994129, 1355178384)
                queryCambioTurno = queryCambioTurno & ResourceDecoder11.DecryptResource11(1349132219, 1710993753, 1355178268) & idHorarioNuevo & ResourceDecoder11.DecryptResource11(1859599736, 1710993701, 1355178424) & idHorarioActual & ResourceDecoder11.DecryptResource11(1689553312, 1710993915, 1355178406) & idEmpleadoTurno & ResourceDecoder11.DecryptResource11(1544782829, 1710993883, 1355178420)
                queryCambioTurno &= ResourceDecoder11.DecryptResource11(1813526019, 1710993887, 1355178384)
                queryCambioTurno = queryCambioTurno & ResourceDecoder11.DecryptResource11(344295598, 1710993483, 1355178264) & idHorarioNuevo & ResourceDecoder11.DecryptResource11(1257200747, 1710993429, 1355178426) & idHorarioActual & ResourceDecoder11.DecryptResource11(533298925, 1710993643, 1355178406) & idEmpleadoTurno & ResourceDecoder11.DecryptResource11(1462513497, 1710993611, 1355178420)
                queryCambioTurno &= ResourceDecoder11.DecryptResource11(611169902, 1710993615, 1355178384)
                queryCambioTurno = queryCambioTurno & ResourceDecoder11.DecryptResource11(566484975, 1710995249, 1355178258) & idHorarioNuevo & ResourceDecoder11.DecryptResource11(1808111904, 1710995203, 1355178426) & idHorarioActual & ResourceDecoder11.DecryptResource11(1422783939, 1710995409, 1355178406) & idEmpleadoTurno & ResourceDecoder11.DecryptResource11(155331872, 1710995377, 1355178420)
                queryCambioTurno &= ResourceDecoder11.DecryptResource11(676835114, 1710995381, 1355178384)
                ' The return value is discarded. Whether this batch changed anything has no effect
                ' on afectadosTurnos or the closing message.
                Ejecutar_Afectacion(queryCambioTurno, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(636665265, 1710995385, 1355178384), True)

                ' Position and count of the current turn, matched on idHorarioActual and
                ' idHorarioTurno2; the pair from the last returned row is kept.
                Dim dsTurnoActual As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1095856846, 1710994745, 1355178004) & idHorarioActual & ResourceDecoder11.DecryptResource11(387277537, 1710994539, 1355178330) & idHorarioTurno2 & ResourceDecoder11.DecryptResource11(855187135, 1710994439, 1355178440), ResourceDecoder11.DecryptResource11(1445298495, 1710994439, 1355178388), ResourceDecoder11.DecryptResource11(41119582, 1710994439, 1355178388), ResourceDecoder11.DecryptResource11(2037715495, 1710994439, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                For Each drwTurnoActual As DataRow In dsTurnoActual.Tables(0).Rows
                    numeroTurno = drwTurnoActual(ResourceDecoder11.DecryptResource11(1913141120, 1710994653, 1355178414))
                    totalTurnos = drwTurnoActual(ResourceDecoder11.DecryptResource11(1869788956, 1710994581, 1355178412))
                Next
                ' Only the first turn of a two-turn schedule also has its following day rewritten.
                ' For example, numeroTurno 1 with totalTurnos 2 enters, while 2 of 2 or 1 of 1 do
                ' not. And evaluates both comparisons, which gives the same result here as
                ' AndAlso.
                If numeroTurno = 1 And totalTurnos = 2 Then
                    ' Next date after the swap date. fechaSiguiente is declared outside the loop,
                    ' so when this query returns no rows it keeps the value from an earlier row,
                    ' or DateTime.MinValue on the first one.
                    Dim dsFechaSiguiente As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1275631547, 1710996327, 1355178426) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1063399541, 1710996311, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(128287083, 1710996301, 1355178382), ResourceDecoder11.DecryptResource11(415491019, 1710996301, 1355178388), ResourceDecoder11.DecryptResource11(450134946, 1710996301, 1355178388), ResourceDecoder11.DecryptResource11(2029561505, 1710996301, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each drwFechaSiguiente As DataRow In dsFechaSiguiente.Tables(0).Rows
                        fechaSiguiente = CDate(drwFechaSiguiente(ResourceDecoder11.DecryptResource11(699603386, 1710996287, 1355178394)))
                    Next
                    ' nombreDia is overwritten with the following day's name, so the statement
                    ' below targets that day rather than the swap day.
                    Dim dsDiaSiguienteTurno As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1836252530, 1710996457, 1355178458) & Mid(Format(fechaSiguiente, ResourceDecoder11.DecryptResource11(1189783986, 1710996441, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1804164205, 1710996079, 1355178470), ResourceDecoder11.DecryptResource11(755510002, 1710996079, 1355178388), ResourceDecoder11.DecryptResource11(914810505, 1710996079, 1355178388), ResourceDecoder11.DecryptResource11(1709142899, 1710996079, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each drwDiaSiguiente As DataRow In dsDiaSiguienteTurno.Tables(0).Rows
                        nombreDia = drwDiaSiguiente(ResourceDecoder11.DecryptResource11(765677460, 1710996049, 1355178386))
                    Next
                    ' Single statement for the following day, keyed by the current schedule, the
                    ' employee and that day's name; its result is also discarded.
                    Ejecutar_Afectacion(ResourceDecoder11.DecryptResource11(1260333384, 1710996185, 1355178268) & idHorarioActual & ResourceDecoder11.DecryptResource11(2006036594, 1710996143, 1355178406) & idEmpleadoTurno & ResourceDecoder11.DecryptResource11(1057605911, 1710995809, 1355178402) & nombreDia & ResourceDecoder11.DecryptResource11(1333321382, 1710995783, 1355178422), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(580744894, 1710995787, 1355178384), True)
                End If

                ' Clear the per-row values so the next matching turn row starts from empty and
                ' zero. idEmpleadoTurno and idHorarioTurno2 are not cleared, but they are
                ' reassigned at the top of every matching row.
                nombreDia = String.Empty
                idHorarioNuevo = 0
                idHorarioActual = 0
                numeroTurno = 0
                totalTurnos = 0
                queryCambioTurno = String.Empty
            End If
        Next

        ' Second phase. queryPermuta collects statements across grid rows, starting with a header
        ' that carries the swap date. It is run and emptied at several points inside the loop.
        ' Whatever is left after the loop, including this header if nothing has run it yet, runs
        ' once at the end and supplies afectadosTurnos.
        Dim queryPermuta As String = String.Empty
        queryPermuta = queryPermuta & ResourceDecoder11.DecryptResource11(473167319, 1710995867, 1355178276) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(112700522, 1710995851, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1641290032, 1710995565, 1355178418)
        queryPermuta &= ResourceDecoder11.DecryptResource11(765152960, 1710995537, 1355178384)

        ' Reference time and the two employees' exit times. They are declared outside the loop, so
        ' a row whose lookups return nothing keeps the previous row's values.
        Dim horaReferencia As DateTime = Nothing
        Dim salidaEmp1 As DateTime = Nothing
        Dim salidaEmp2 As DateTime = Nothing

        ' Each grid row takes one of three routes: BuildScheduleQuery, a path that derives a
        ' next-day reference time, or a path that derives entry and exit times from one or two
        ' schedules.
        For Each filaPermuta As DataGridViewRow In dgvPermutas.Rows
            ' Every grid row adds its first employee id to the list used for the attendance
            ' rebuild, whatever route the row then takes.
            cadenaEmpleados += ResourceDecoder11.DecryptResource11(1953313399, 1710995543, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(728587236, 1710995519, 1355178428)).Value
            ' The second employee id is added when rbConOtroEmpleado is checked or the row's own
            ' cell matches the fragment. Or evaluates both sides, and comparing the cell's Object
            ' value with a String is late bound.
            If rbConOtroEmpleado.Checked Or filaPermuta.Cells(ResourceDecoder11.DecryptResource11(975716535, 1710995495, 1355178396)).Value = ResourceDecoder11.DecryptResource11(550226136, 1710995461, 1355178422) Then
                cadenaEmpleados += ResourceDecoder11.DecryptResource11(1376882979, 1710995467, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1038702808, 1710995655, 1355178408)).Value
            End If
            ' Rows whose cell matches this fragment are handled only by BuildScheduleQuery. It
            ' gets the current batch text as its second argument, and its result is appended to
            ' that same batch, which runs at a later flush or at the final call.
            If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1232815814, 1710995663, 1355178396)).Value = ResourceDecoder11.DecryptResource11(1585305094, 1710995645, 1355178374) Then
                queryPermuta += BuildScheduleQuery(filaPermuta, queryPermuta)
            Else
                ' Turn position and count for the row's own schedule, keyed by two cells of the
                ' row.
                Dim dsTurnoPermuta As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(2035304057, 1710997053, 1355178004) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(431497270, 1710997233, 1355178400)).Value & ResourceDecoder11.DecryptResource11(1186068704, 1710996771, 1355178330) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(93376438, 1710996765, 1355178378)).Value & ResourceDecoder11.DecryptResource11(861234072, 1710996921, 1355178440), ResourceDecoder11.DecryptResource11(7945453, 1710996921, 1355178388), ResourceDecoder11.DecryptResource11(232466767, 1710996921, 1355178388), ResourceDecoder11.DecryptResource11(1667520839, 1710996921, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                ' Two-employee rows: fetch each employee's schedule id, then each schedule's turn
                ' position and count. The other paths read these values. Because they are not
                ' cleared on every path, they can still hold a previous two-employee row's values.
                If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2112856523, 1710996897, 1355178396)).Value = ResourceDecoder11.DecryptResource11(1011066993, 1710996871, 1355178422) Then
                    dsEmpleado1 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(743802885, 1710996705, 1355178250) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1375712805, 1710996681, 1355178428)).Value, ResourceDecoder11.DecryptResource11(2123055319, 1710996681, 1355178388), ResourceDecoder11.DecryptResource11(2039309163, 1710996681, 1355178388), ResourceDecoder11.DecryptResource11(1608976066, 1710996681, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    dsEmpleado2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1543045684, 1710990123, 1355178250) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1853833178, 1710990311, 1355178408)).Value, ResourceDecoder11.DecryptResource11(1833498576, 1710990311, 1355178388), ResourceDecoder11.DecryptResource11(1954839371, 1710990311, 1355178388), ResourceDecoder11.DecryptResource11(457360434, 1710990311, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    ' Both ids are seeded with a default fragment. An employee with no schedule
                    ' row then still has a value, instead of the empty string the variables
                    ' started with.
                    idHorarioEmp1 = ResourceDecoder11.DecryptResource11(1687372176, 1710990315, 1355178384)
                    idHorarioEmp2 = ResourceDecoder11.DecryptResource11(2129351789, 1710990319, 1355178384)
                    ' For each employee the last returned row wins; with no rows the seeded
                    ' fragment remains and is embedded in the turn lookups below.
                    For Each drwEmpleado1 As DataRow In dsEmpleado1.Tables(0).Rows
                        idHorarioEmp1 = drwEmpleado1(ResourceDecoder11.DecryptResource11(400972683, 1710990287, 1355178420))
                    Next
                    For Each drwEmpleado2 As DataRow In dsEmpleado2.Tables(0).Rows
                        idHorarioEmp2 = drwEmpleado2(ResourceDecoder11.DecryptResource11(700886065, 1710990255, 1355178420))
                    Next
                    ' Turn position and count for each employee's schedule, kept as text for the
                    ' fragment comparisons that follow.
                    Dim dsTurnoEmp1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1308582717, 1710989773, 1355178102) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(1989515201, 1710989491, 1355178134), ResourceDecoder11.DecryptResource11(62964228, 1710989491, 1355178388), ResourceDecoder11.DecryptResource11(586746182, 1710989491, 1355178388), ResourceDecoder11.DecryptResource11(35576118, 1710989491, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    Dim dsTurnoEmp2 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1921664185, 1710991057, 1355178102) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(1641072127, 1710990807, 1355178134), ResourceDecoder11.DecryptResource11(367692100, 1710990807, 1355178388), ResourceDecoder11.DecryptResource11(478438308, 1710990807, 1355178388), ResourceDecoder11.DecryptResource11(1853268337, 1710990807, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each drwTurnoEmp1 As DataRow In dsTurnoEmp1.Tables(0).Rows
                        numTurnoEmp1 = drwTurnoEmp1(ResourceDecoder11.DecryptResource11(586910250, 1710990765, 1355178414))
                        totalTurnosEmp1 = drwTurnoEmp1(ResourceDecoder11.DecryptResource11(172747160, 1710990437, 1355178412))
                    Next
                    For Each drwTurnoEmp2 As DataRow In dsTurnoEmp2.Tables(0).Rows
                        numTurnoEmp2 = drwTurnoEmp2(ResourceDecoder11.DecryptResource11(1174040948, 1710990371, 1355178414))
                        totalTurnosEmp2 = drwTurnoEmp2(ResourceDecoder11.DecryptResource11(402426787, 1710990587, 1355178412))
                    Next
                End If
                ' The swap row's own turn pair. If the query returns nothing, the pair keeps
                ' whatever the previous row left, which is empty after a row that went through the
                ' clearing step.
                For Each drwTurnoPermuta As DataRow In dsTurnoPermuta.Tables(0).Rows
                    numTurnoPermuta = drwTurnoPermuta(ResourceDecoder11.DecryptResource11(1015684461, 1710990513, 1355178414))
                    totalTurnosPermuta = drwTurnoPermuta(ResourceDecoder11.DecryptResource11(1618489226, 1710990473, 1355178412))
                Next

                ' VB gives And precedence over Or, so this reads as (swap pair matches) Or
                ' (employee 1 pair matches) Or (employee 2 pair matches). Any single pair in the
                ' targeted position sends the row down the next-day path. For example, a row where
                ' only employee 2's pair matches still enters.
                If numTurnoPermuta.ToString() = ResourceDecoder11.DecryptResource11(1588498709, 1710990479, 1355178390) And totalTurnosPermuta.ToString() = ResourceDecoder11.DecryptResource11(674110475, 1710990477, 1355178390) Or numTurnoEmp1.ToString() = ResourceDecoder11.DecryptResource11(631951064, 1710992243, 1355178390) And totalTurnosEmp1.ToString() = ResourceDecoder11.DecryptResource11(804539822, 1710992241, 1355178390) Or numTurnoEmp2.ToString() = ResourceDecoder11.DecryptResource11(878206063, 1710992247, 1355178390) And totalTurnosEmp2.ToString() = ResourceDecoder11.DecryptResource11(737245218, 1710992245, 1355178390) Then
                    Dim diaSiguiente As String = String.Empty
                    Dim diaActual As String = String.Empty
                    ' All three dates start at the swap date. fechaDiaSiguiente becomes the
                    ' following date if the lookup finds one; if it finds none, the reference time
                    ' ends up on the swap date itself.
                    Dim fechaBase As DateTime = dtpFechaPermuta.Value
                    Dim fechaEntradaPermuta As DateTime = dtpFechaPermuta.Value
                    Dim fechaDiaSiguiente As DateTime = dtpFechaPermuta.Value
                    ' Following date after the swap date, read through the same
                    ' first-eight-characters date text as the other lookups; the last returned row
                    ' wins.
                    Dim dsDiaSiguiente As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(408085206, 1710992199, 1355178426) & Mid(Format(fechaDiaSiguiente, ResourceDecoder11.DecryptResource11(2081681487, 1710992183, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1376280958, 1710992165, 1355178374), ResourceDecoder11.DecryptResource11(1080368569, 1710992165, 1355178388), ResourceDecoder11.DecryptResource11(531632454, 1710992165, 1355178388), ResourceDecoder11.DecryptResource11(939809519, 1710992165, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each drwDiaSiguiente As DataRow In dsDiaSiguiente.Tables(0).Rows
                        fechaDiaSiguiente = CDate(drwDiaSiguiente(ResourceDecoder11.DecryptResource11(1337058896, 1710992175, 1355178386)))
                    Next
                    ' diaActual names the swap date and diaSiguiente the following date. Both are
                    ' embedded in the lookups below, and each keeps only the last returned row.
                    Dim dsDiaActual As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1641916094, 1710992345, 1355178458) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1083603780, 1710992329, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(543804496, 1710991967, 1355178470), ResourceDecoder11.DecryptResource11(673582466, 1710991967, 1355178388), ResourceDecoder11.DecryptResource11(5140009, 1710991967, 1355178388), ResourceDecoder11.DecryptResource11(296965925, 1710991967, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each drwDiaActual As DataRow In dsDiaActual.Tables(0).Rows
                        diaActual = drwDiaActual(ResourceDecoder11.DecryptResource11(1950186809, 1710991937, 1355178386))
                    Next
                    Dim dsNombreDiaSiguiente As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1821862059, 1710992115, 1355178458) & Mid(Format(fechaDiaSiguiente, ResourceDecoder11.DecryptResource11(1621606032, 1710992099, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(393247135, 1710991729, 1355178470), ResourceDecoder11.DecryptResource11(527723728, 1710991729, 1355178388), ResourceDecoder11.DecryptResource11(1612052947, 1710991729, 1355178388), ResourceDecoder11.DecryptResource11(1557391520, 1710991729, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    For Each drwNombreDiaSiguiente As DataRow In dsNombreDiaSiguiente.Tables(0).Rows
                        diaSiguiente = drwNombreDiaSiguiente(ResourceDecoder11.DecryptResource11(26423828, 1710991739, 1355178386))
                    Next

                    ' Employee 1 in the targeted turn: find its exit record id on the following
                    ' day for its schedule and the row's cell, then read that record's time into
                    ' horaReferencia. idHorarioEmp1 is then replaced by a marker fragment, which
                    ' later picks the entry-time branch.
                    If numTurnoEmp1.ToString() = ResourceDecoder11.DecryptResource11(322447354, 1710991737, 1355178390) And totalTurnosEmp1.ToString() = ResourceDecoder11.DecryptResource11(1908627431, 1710991743, 1355178390) Then
                        Dim dsSalidaEmp1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(902652941, 1710991827, 1355178240) & diaSiguiente & ResourceDecoder11.DecryptResource11(536880034, 1710991805, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(30231917, 1710991465, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(565399180, 1710991435, 1355178378)).Value & ResourceDecoder11.DecryptResource11(941121000, 1710991435, 1355178388), ResourceDecoder11.DecryptResource11(21130941, 1710991435, 1355178388), ResourceDecoder11.DecryptResource11(558348585, 1710991435, 1355178388), ResourceDecoder11.DecryptResource11(456598770, 1710991435, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        ' Stays 0 when no exit record matches; the time lookup is then keyed by 0
                        ' and, if it returns nothing, horaReferencia keeps its earlier value.
                        Dim idSalidaEmp1 As Integer = 0
                        For Each drwSalidaEmp1 As DataRow In dsSalidaEmp1.Tables(0).Rows
                            idSalidaEmp1 = drwSalidaEmp1(ResourceDecoder11.DecryptResource11(1005217113, 1710991403, 1355178420))
                        Next
                        Dim dsHoraEmp1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(913514030, 1710993229, 1355178354) & diaSiguiente & ResourceDecoder11.DecryptResource11(1531754006, 1710993183, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(1727336655, 1710993301, 1355178478) & idSalidaEmp1, ResourceDecoder11.DecryptResource11(256033835, 1710993301, 1355178388), ResourceDecoder11.DecryptResource11(497899137, 1710993301, 1355178388), ResourceDecoder11.DecryptResource11(366785886, 1710993301, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwHoraEmp1 As DataRow In dsHoraEmp1.Tables(0).Rows
                            horaReferencia = CDate(drwHoraEmp1(ResourceDecoder11.DecryptResource11(1309197215, 1710993009, 1355178376)))
                        Next
                        idHorarioEmp1 = ResourceDecoder11.DecryptResource11(1855485496, 1710993015, 1355178390)
                    End If
                    ' Employee 2 uses a single lookup by following-day name and schedule, with no
                    ' separate exit id step. Afterwards idHorarioEmp2 is likewise replaced by a
                    ' marker fragment.
                    If numTurnoEmp2.ToString() = ResourceDecoder11.DecryptResource11(443912588, 1710993013, 1355178390) And totalTurnosEmp2.ToString() = ResourceDecoder11.DecryptResource11(88917304, 1710993019, 1355178390) Then
                        Dim dsHoraEmp2 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(412671454, 1710993053, 1355178354) & diaSiguiente & ResourceDecoder11.DecryptResource11(1148932569, 1710992751, 1355178426) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(1641582826, 1710992665, 1355178458), ResourceDecoder11.DecryptResource11(502256860, 1710992665, 1355178388), ResourceDecoder11.DecryptResource11(1511745581, 1710992665, 1355178388), ResourceDecoder11.DecryptResource11(615942567, 1710992665, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwHoraEmp2 As DataRow In dsHoraEmp2.Tables(0).Rows
                            horaReferencia = CDate(drwHoraEmp2(ResourceDecoder11.DecryptResource11(1540293510, 1710992885, 1355178376)))
                        Next
                        idHorarioEmp2 = ResourceDecoder11.DecryptResource11(1431558496, 1710992891, 1355178390)
                    End If
                    ' The swap row's own schedule in the targeted turn. This block runs last, so
                    ' its time overwrites any horaReferencia set by the employee blocks when
                    ' several pairs match.
                    If numTurnoPermuta.ToString() = ResourceDecoder11.DecryptResource11(1153431454, 1710992889, 1355178390) And totalTurnosPermuta.ToString() = ResourceDecoder11.DecryptResource11(1874638651, 1710992895, 1355178390) Then
                        Dim dsSalidaPermuta As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1726578249, 1710992479, 1355178292) & diaSiguiente & ResourceDecoder11.DecryptResource11(190853637, 1710992425, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2070280145, 1710992637, 1355178400)).Value & ResourceDecoder11.DecryptResource11(1827152767, 1710992553, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1705584981, 1710992523, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1509191694, 1710992523, 1355178388), ResourceDecoder11.DecryptResource11(699583184, 1710992523, 1355178388), ResourceDecoder11.DecryptResource11(41097915, 1710992523, 1355178388), ResourceDecoder11.DecryptResource11(845961309, 1710992523, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idSalidaPermuta As Integer = 0
                        For Each drwSalidaPermuta As DataRow In dsSalidaPermuta.Tables(0).Rows
                            idSalidaPermuta = drwSalidaPermuta(ResourceDecoder11.DecryptResource11(7681151, 1710969707, 1355178420))
                        Next
                        Dim dsHoraPermuta As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1107377328, 1710969465, 1355178342) & diaSiguiente & ResourceDecoder11.DecryptResource11(1160031842, 1710969419, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1753179055, 1710969375, 1355178400)).Value & ResourceDecoder11.DecryptResource11(1850016455, 1710969493, 1355178478) & idSalidaPermuta & ResourceDecoder11.DecryptResource11(729622581, 1710969493, 1355178388), ResourceDecoder11.DecryptResource11(1249569051, 1710969493, 1355178388), ResourceDecoder11.DecryptResource11(225179167, 1710969493, 1355178388), ResourceDecoder11.DecryptResource11(1079033451, 1710969493, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwHoraPermuta As DataRow In dsHoraPermuta.Tables(0).Rows
                            horaReferencia = CDate(drwHoraPermuta(ResourceDecoder11.DecryptResource11(1625708339, 1710969201, 1355178376)))
                        Next
                        ' fechaBase is set again to the picker value it already held, so the entry
                        ' date below is always the swap date.
                        fechaBase = dtpFechaPermuta.Value
                    End If

                    Dim horaTexto As String = String.Empty
                    ' Only a starting value. It is replaced in the employee 1 and employee 2
                    ' branches and is not used in the marker branch.
                    Dim horaEntradaTexto As String = ResourceDecoder11.DecryptResource11(1607884962, 1710969185, 1355178372)
                    ' The time of day is rebuilt as text from Hour, Minute and Second joined by
                    ' fragments. The integers are not zero-padded, so 7:05:00 gives 7, 5 and 0.
                    ' CDate then parses the combined text with the current culture, and fractions
                    ' of a second are dropped.
                    horaTexto = horaReferencia.Hour & ResourceDecoder11.DecryptResource11(1274326235, 1710969191, 1355178390) & horaReferencia.Minute & ResourceDecoder11.DecryptResource11(1067412286, 1710969189, 1355178390) & horaReferencia.Second
                    ' VB turns a midnight Date into date-only text, so this joins the following
                    ' day's date text with the reference time. Example: a reference of 22:30:00
                    ' and a following date one day after the swap gives that following day at
                    ' 22:30:00.
                    Dim fechaHoraReferencia As DateTime = CDate(fechaDiaSiguiente.Date & ResourceDecoder11.DecryptResource11(282157165, 1710969195, 1355178390) & horaTexto)

                    ' If either employee id was replaced by the marker, the entry time comes from
                    ' the swap row's own schedule on the swap day. Otherwise it comes from
                    ' employee 1 when that id is positive, and from employee 2 in any other case.
                    If idHorarioEmp1.ToString() = ResourceDecoder11.DecryptResource11(306191256, 1710969195, 1355178388) Or idHorarioEmp2.ToString() = ResourceDecoder11.DecryptResource11(1518958355, 1710969195, 1355178388) Then
                        ' Entry record id and time for the row's schedule on diaActual;
                        ' idSalidaActual stays 0 when nothing matches.
                        Dim dsSalidaActual As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(391680407, 1710969309, 1355178242) & diaActual & ResourceDecoder11.DecryptResource11(98211837, 1710969263, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(933368945, 1710968931, 1355178400)).Value & ResourceDecoder11.DecryptResource11(801138043, 1710968879, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1990900345, 1710968841, 1355178378)).Value & ResourceDecoder11.DecryptResource11(227911400, 1710968841, 1355178388), ResourceDecoder11.DecryptResource11(1873476013, 1710968841, 1355178388), ResourceDecoder11.DecryptResource11(1681512224, 1710968841, 1355178388), ResourceDecoder11.DecryptResource11(671597877, 1710968841, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idSalidaActual As Integer = 0
                        For Each drwSalidaActual As DataRow In dsSalidaActual.Tables(0).Rows
                            idSalidaActual = drwSalidaActual(ResourceDecoder11.DecryptResource11(412753186, 1710969065, 1355178420))
                        Next
                        Dim dsEntradaActual As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(183493144, 1710970865, 1355178364) & diaActual & ResourceDecoder11.DecryptResource11(890109463, 1710970819, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2109743310, 1710970775, 1355178400)).Value & ResourceDecoder11.DecryptResource11(1274119746, 1710970413, 1355178478) & idSalidaActual & ResourceDecoder11.DecryptResource11(2054269312, 1710970413, 1355178388), ResourceDecoder11.DecryptResource11(1775311308, 1710970413, 1355178388), ResourceDecoder11.DecryptResource11(505638055, 1710970413, 1355178388), ResourceDecoder11.DecryptResource11(576052523, 1710970413, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwEntradaActual As DataRow In dsEntradaActual.Tables(0).Rows
                            fechaEntradaPermuta = CDate(drwEntradaActual(ResourceDecoder11.DecryptResource11(929625645, 1710970379, 1355178382)))
                        Next
                        Dim fechaActual As DateTime = dtpFechaPermuta.Value
                        ' Only the hour survives here, joined to a fixed fragment, while the other
                        ' two branches keep minutes and seconds as well.
                        Dim horaActual As String = fechaEntradaPermuta.Hour & ResourceDecoder11.DecryptResource11(334683268, 1710970615, 1355178392)
                        fechaEntradaPermuta = CDate(fechaActual.Date & ResourceDecoder11.DecryptResource11(2135183677, 1710970613, 1355178390) & horaActual)
                    ElseIf CDbl(idHorarioEmp1) > 0 Then
                        ' Employee 1's entry time on the swap day, keyed by its schedule and the
                        ' row's first employee cell, then moved onto fechaBase's date.
                        Dim dsEntradaEmp1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1475471292, 1710970141, 1355178364) & diaActual & ResourceDecoder11.DecryptResource11(1674650779, 1710970351, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(1232071937, 1710969937, 1355178258) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(238670165, 1710969913, 1355178428)).Value, ResourceDecoder11.DecryptResource11(390023149, 1710969913, 1355178388), ResourceDecoder11.DecryptResource11(1837541026, 1710969913, 1355178388), ResourceDecoder11.DecryptResource11(953734850, 1710969913, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwEntradaEmp1 As DataRow In dsEntradaEmp1.Tables(0).Rows
                            fechaEntradaPermuta = CDate(drwEntradaEmp1(ResourceDecoder11.DecryptResource11(614189811, 1710969879, 1355178382)))
                        Next
                        horaEntradaTexto = fechaEntradaPermuta.Hour & ResourceDecoder11.DecryptResource11(333871165, 1710969877, 1355178390) & fechaEntradaPermuta.Minute & ResourceDecoder11.DecryptResource11(2074189759, 1710969883, 1355178390) & fechaEntradaPermuta.Second
                        fechaEntradaPermuta = CDate(fechaBase.Date & ResourceDecoder11.DecryptResource11(439488593, 1710969881, 1355178390) & horaEntradaTexto)
                    Else
                        ' Same as the employee 1 branch, but with idHorarioEmp2 and the row's
                        ' second employee cell.
                        Dim dsEntradaEmp2 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(878047797, 1710971681, 1355178364) & diaActual & ResourceDecoder11.DecryptResource11(1720598650, 1710971891, 1355178426) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(897364964, 1710971509, 1355178258) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1476926915, 1710971441, 1355178408)).Value, ResourceDecoder11.DecryptResource11(530702545, 1710971441, 1355178388), ResourceDecoder11.DecryptResource11(611355438, 1710971441, 1355178388), ResourceDecoder11.DecryptResource11(1491351988, 1710971441, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwEntradaEmp2 As DataRow In dsEntradaEmp2.Tables(0).Rows
                            fechaEntradaPermuta = CDate(drwEntradaEmp2(ResourceDecoder11.DecryptResource11(864038488, 1710971439, 1355178382)))
                        Next
                        horaEntradaTexto = fechaEntradaPermuta.Hour & ResourceDecoder11.DecryptResource11(1507204360, 1710971437, 1355178390) & fechaEntradaPermuta.Minute & ResourceDecoder11.DecryptResource11(944702316, 1710971411, 1355178390) & fechaEntradaPermuta.Second
                        fechaEntradaPermuta = CDate(fechaBase.Date & ResourceDecoder11.DecryptResource11(1142114072, 1710971409, 1355178390) & horaEntradaTexto)
                    End If

                    ' A cell value of -1 marks a record not yet stored. Ejecutar_Afectacion is run
                    ' with a statement built from another cell, and its return value is used as
                    ' the id instead. The Object-to-Integer comparison is late bound, so
                    ' non-numeric text in the cell throws here.
                    Dim idSalida As Object = filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1450716079, 1710971621, 1355178400)).Value
                    If idSalida = -1 Then
                        idSalida = Ejecutar_Afectacion(ResourceDecoder11.DecryptResource11(2022643978, 1710971211, 1355178294) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1549188796, 1710971143, 1355178408)).Value, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(407190072, 1710971147, 1355178384), True)
                    End If
                    ' Statement for the swap row combining the selected company, the row's cells,
                    ' the computed entry time, the exit id, the current user, the current time and
                    ' fechaHoraReferencia, each date formatted with a fragment.
                    queryPermuta &= ResourceDecoder11.DecryptResource11(708141274, 1710972915, 1355178908)
                    queryPermuta += ResourceDecoder11.DecryptResource11(631056834, 1710972899, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceDecoder11.DecryptResource11(2022453089, 1710972903, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1673078980, 1710972879, 1355178428)).Value & ResourceDecoder11.DecryptResource11(1063454378, 1710972849, 1355178386) & Format(fechaEntradaPermuta, ResourceDecoder11.DecryptResource11(924939506, 1710972823, 1355178422)) & ResourceDecoder11.DecryptResource11(1123551617, 1710972831, 1355178396) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1165343578, 1710972807, 1355178396)).Value & ResourceDecoder11.DecryptResource11(1090208079, 1710972811, 1355178384)
                    queryPermuta += ResourceDecoder11.DecryptResource11(1509994892, 1710972809, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1260517654, 1710972485, 1355178408)).Value & ResourceDecoder11.DecryptResource11(1209461845, 1710972489, 1355178384) & idSalida & ResourceDecoder11.DecryptResource11(1265432546, 1710972493, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1165742452, 1710972463, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1298078442, 1710972435, 1355178384) & gl_Ad.idUsuario & ResourceDecoder11.DecryptResource11(413849153, 1710972437, 1355178386) & Format(Now, ResourceDecoder11.DecryptResource11(1752500225, 1710972667, 1355178422)) & ResourceDecoder11.DecryptResource11(1798325405, 1710972653, 1355178370) & Format(fechaHoraReferencia, ResourceDecoder11.DecryptResource11(257490775, 1710972595, 1355178422)) & ResourceDecoder11.DecryptResource11(226932864, 1710972603, 1355178396)
                    queryPermuta &= ResourceDecoder11.DecryptResource11(309026619, 1710972605, 1355178386)
                    ' Extra statement when the trimmed cell equals the fragment. Its date is read
                    ' from another cell's text by position: characters 7 to 10 as year, 4 to 5 as
                    ' month and 1 to 2 as day. The text must be at least ten characters long with
                    ' digits there, or Substring or Convert.ToInt32 throws.
                    If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2043210600, 1710972581, 1355178396)).Value.ToString().Trim() = ResourceDecoder11.DecryptResource11(607180695, 1710972561, 1355178392) Then
                        queryPermuta &= ResourceDecoder11.DecryptResource11(1854096738, 1710972281, 1355178428)
                        queryPermuta += ResourceDecoder11.DecryptResource11(96377272, 1710972287, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1704650625, 1710972231, 1355178428)).Value
                        queryPermuta += ResourceDecoder11.DecryptResource11(1651273427, 1710972235, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1518922329, 1710972191, 1355178400)).Value
                        queryPermuta += ResourceDecoder11.DecryptResource11(949749828, 1710972163, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(479143224, 1710972413, 1355178378)).Value
                        queryPermuta = queryPermuta & ResourceDecoder11.DecryptResource11(1110956628, 1710972391, 1355178386) & Format(New DateTime(Convert.ToInt32(filaPermuta.Cells(ResourceDecoder11.DecryptResource11(410249828, 1710972397, 1355178398)).Value.ToString().Substring(6, 4)), Convert.ToInt32(filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1383252478, 1710972379, 1355178398)).Value.ToString().Substring(3, 2)), Convert.ToInt32(filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1716403075, 1710972353, 1355178398)).Value.ToString().Substring(0, 2))), ResourceDecoder11.DecryptResource11(786201579, 1710972327, 1355178422)) & ResourceDecoder11.DecryptResource11(39185913, 1710972325, 1355178390)
                        queryPermuta &= ResourceDecoder11.DecryptResource11(962632960, 1710972335, 1355178386)
                    End If
                    ' Clear the turn pairs only on this path, so the next row does not inherit
                    ' them; the entry/exit path leaves them as they are.
                    numTurnoPermuta = String.Empty
                    totalTurnosPermuta = String.Empty
                    numTurnoEmp1 = String.Empty
                    totalTurnosEmp1 = String.Empty
                    numTurnoEmp2 = String.Empty
                    totalTurnosEmp2 = String.Empty
                    ' Run everything gathered so far and empty the batch. That includes the header
                    ' if it had not run yet, this row's statements, and any statements left by
                    ' earlier rows. This call's count is not kept.
                    Ejecutar_Afectacion(queryPermuta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(3769459, 1710972307, 1355178384), True)
                    queryPermuta = String.Empty
                    ' Rows matching this fragment need pending records handled. Each row returned
                    ' by the _pendingQuery lookup is updated at once, then a statement carrying
                    ' _rowTwo is appended. That appended text does not run in this iteration; it
                    ' runs with the next flush inside the loop or at the final call.
                    If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1790435337, 1710972315, 1355178396)).Value.ToString().Trim() = ResourceDecoder11.DecryptResource11(766055412, 1710972295, 1355178392) Then
                        queryPermuta = String.Empty
                        ' _pendingQuery, _rowTwo and _affectedRows are form-level fields and
                        ' outlive this row. The lookup is built from the entry date, the row's
                        ' first employee cell and diaActual.
                        _pendingQuery = ResourceDecoder11.DecryptResource11(1044295305, 1710971951, 1355178492) & Mid(Format(fechaEntradaPermuta, ResourceDecoder11.DecryptResource11(2094506849, 1710971935, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(728472321, 1710965495, 1355178892) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2015293862, 1710965471, 1355178428)).Value & ResourceDecoder11.DecryptResource11(34023936, 1710965065, 1355178266) & diaActual & ResourceDecoder11.DecryptResource11(634200218, 1710964803, 1355178338)
                        Dim dsPendientes As DataSet = Obtener_dsDeSQL(_pendingQuery, ResourceDecoder11.DecryptResource11(979180810, 1710964803, 1355178388), ResourceDecoder11.DecryptResource11(433232248, 1710964803, 1355178388), ResourceDecoder11.DecryptResource11(951913366, 1710964803, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwPendiente As DataRow In dsPendientes.Tables(0).Rows
                            ' _rowTwo keeps the value from the last returned row. With no rows it
                            ' keeps whatever an earlier row left, and that value goes into the
                            ' appended statement.
                            _rowTwo = drwPendiente(ResourceDecoder11.DecryptResource11(2097745892, 1710964759, 1355178400))
                            ' Each per-record update is keyed by the row's employee cell and the
                            ' formatted entry time, and runs on its own rather than in the batch.
                            queryPermuta = ResourceDecoder11.DecryptResource11(1560045572, 1710964907, 1355178464) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(475136560, 1710966643, 1355178428)).Value & ResourceDecoder11.DecryptResource11(484247459, 1710966613, 1355178418) & Format(fechaEntradaPermuta, ResourceDecoder11.DecryptResource11(719813743, 1710966587, 1355178422)) & ResourceDecoder11.DecryptResource11(2062643599, 1710966553, 1355178422)
                            ' _affectedRows receives only the count from the last per-record
                            ' update.
                            _affectedRows = Ejecutar_Afectacion(queryPermuta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(1563941105, 1710966557, 1355178384), True)
                            queryPermuta = String.Empty
                            _pendingQuery = String.Empty
                        Next
                        queryPermuta &= ResourceDecoder11.DecryptResource11(739580815, 1710966021, 1355178908)
                        queryPermuta += ResourceDecoder11.DecryptResource11(1037224118, 1710966261, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceDecoder11.DecryptResource11(1872015627, 1710966265, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(771025632, 1710966209, 1355178428)).Value & ResourceDecoder11.DecryptResource11(1487701178, 1710966219, 1355178386) & Format(fechaEntradaPermuta, ResourceDecoder11.DecryptResource11(81048671, 1710966185, 1355178422)) & ResourceDecoder11.DecryptResource11(1047485064, 1710966161, 1355178396) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1879103644, 1710966169, 1355178396)).Value & ResourceDecoder11.DecryptResource11(1585293159, 1710966173, 1355178384)
                        queryPermuta += ResourceDecoder11.DecryptResource11(1359685482, 1710966147, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1778782499, 1710965855, 1355178408)).Value & ResourceDecoder11.DecryptResource11(166465849, 1710965827, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1533570720, 1710965783, 1355178400)).Value & ResourceDecoder11.DecryptResource11(37626445, 1710965787, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(294773370, 1710966005, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1092056154, 1710966009, 1355178384) & gl_Ad.idUsuario & ResourceDecoder11.DecryptResource11(60836482, 1710965987, 1355178386) & Format(Now, ResourceDecoder11.DecryptResource11(542638790, 1710965953, 1355178422)) & ResourceDecoder11.DecryptResource11(1011366179, 1710965947, 1355178370) & Format(fechaHoraReferencia, ResourceDecoder11.DecryptResource11(289328375, 1710965913, 1355178422)) & ResourceDecoder11.DecryptResource11(1394786350, 1710965891, 1355178386) & _rowTwo & ResourceDecoder11.DecryptResource11(1282142034, 1710965891, 1355178388)
                        queryPermuta &= ResourceDecoder11.DecryptResource11(548409829, 1710965889, 1355178390)
                    End If
                Else
                    ' Third path: derive entry and exit times, either by comparing both employees'
                    ' exits or from the swap row's own schedule.
                    Dim fechaPermuta As DateTime
                    ' Two-employee case: the entry comes from employee 1, and the exit is the
                    ' later of the two employees' exits.
                    If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1769033463, 1710965897, 1355178396)).Value = ResourceDecoder11.DecryptResource11(263048886, 1710967663, 1355178422) Then
                        ' diaEmp1 and diaEmp2 start as query text for the swap date and are
                        ' overwritten by the day name the lookup returns. With no rows they keep
                        ' the query text itself, and that text is then embedded in the following
                        ' lookups.
                        Dim diaEmp1 As String = ResourceDecoder11.DecryptResource11(1191114586, 1710967577, 1355178458) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1535353572, 1710967561, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1932093184, 1710967711, 1355178470)
                        Dim dsDiaEmp1 As DataSet = Obtener_dsDeSQL(diaEmp1, ResourceDecoder11.DecryptResource11(150077833, 1710967711, 1355178388), ResourceDecoder11.DecryptResource11(609713544, 1710967711, 1355178388), ResourceDecoder11.DecryptResource11(1968770434, 1710967711, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwDiaEmp1 As DataRow In dsDiaEmp1.Tables(0).Rows
                            diaEmp1 = drwDiaEmp1(ResourceDecoder11.DecryptResource11(1079432942, 1710967681, 1355178386))
                        Next
                        Dim diaEmp2 As String = ResourceDecoder11.DecryptResource11(1947748488, 1710967347, 1355178458) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(241886808, 1710967331, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(146148474, 1710967473, 1355178470)
                        Dim dsDiaEmp2 As DataSet = Obtener_dsDeSQL(diaEmp2, ResourceDecoder11.DecryptResource11(1456767822, 1710967473, 1355178388), ResourceDecoder11.DecryptResource11(1299381401, 1710967473, 1355178388), ResourceDecoder11.DecryptResource11(1916415711, 1710967473, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwDiaEmp2 As DataRow In dsDiaEmp2.Tables(0).Rows
                            diaEmp2 = drwDiaEmp2(ResourceDecoder11.DecryptResource11(1244074638, 1710967483, 1355178386))
                        Next
                        ' Employee 1's record id on that day for the row's cell, then its entry
                        ' time into fechaEntrada. idSalidaE1 stays 0 when nothing matches.
                        Dim dsIdSalidaEmp1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1990519800, 1710967085, 1355178242) & diaEmp1 & ResourceDecoder11.DecryptResource11(170945573, 1710967295, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(40394620, 1710967211, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1084546245, 1710967173, 1355178378)).Value & ResourceDecoder11.DecryptResource11(781531193, 1710967173, 1355178388), ResourceDecoder11.DecryptResource11(190870366, 1710967173, 1355178388), ResourceDecoder11.DecryptResource11(1311567756, 1710967173, 1355178388), ResourceDecoder11.DecryptResource11(1693420678, 1710967173, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idSalidaE1 As Integer = 0
                        For Each drwIdSalidaEmp1 As DataRow In dsIdSalidaEmp1.Tables(0).Rows
                            idSalidaE1 = drwIdSalidaEmp1(ResourceDecoder11.DecryptResource11(409119311, 1710966885, 1355178420))
                        Next
                        Dim dsEntradaE1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1947497273, 1710966925, 1355178364) & diaEmp1 & ResourceDecoder11.DecryptResource11(1636593089, 1710968671, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(1019708300, 1710968795, 1355178472) & idSalidaE1 & ResourceDecoder11.DecryptResource11(240652658, 1710968749, 1355178402) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1998083849, 1710968437, 1355178428)).Value, ResourceDecoder11.DecryptResource11(1798291012, 1710968437, 1355178388), ResourceDecoder11.DecryptResource11(1736229661, 1710968437, 1355178388), ResourceDecoder11.DecryptResource11(820585525, 1710968437, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwEntradaE1 As DataRow In dsEntradaE1.Tables(0).Rows
                            fechaEntrada = CDate(drwEntradaE1(ResourceDecoder11.DecryptResource11(147146801, 1710968403, 1355178382)))
                        Next
                        ' Employee 2's record id and exit time, with the time then rebuilt onto
                        ' the swap date.
                        Dim dsIdSalidaEmp2 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(824553937, 1710968519, 1355178240) & diaEmp2 & ResourceDecoder11.DecryptResource11(466425228, 1710968465, 1355178426) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(783391605, 1710968157, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2002754571, 1710968127, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1283312353, 1710968127, 1355178388), ResourceDecoder11.DecryptResource11(2119121868, 1710968127, 1355178388), ResourceDecoder11.DecryptResource11(449085561, 1710968127, 1355178388), ResourceDecoder11.DecryptResource11(2076336983, 1710968127, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idSalidaE2 As Integer = 0
                        For Each drwIdSalidaEmp2 As DataRow In dsIdSalidaEmp2.Tables(0).Rows
                            idSalidaE2 = drwIdSalidaEmp2(ResourceDecoder11.DecryptResource11(2034532429, 1710968095, 1355178420))
                        Next
                        Dim dsHoraSalidaEmp2 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1409219833, 1710967841, 1355178354) & diaEmp2 & ResourceDecoder11.DecryptResource11(1144389499, 1710968051, 1355178426) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(645843144, 1710967951, 1355178472) & idSalidaE2 & ResourceDecoder11.DecryptResource11(29905248, 1710977863, 1355178412) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(784459368, 1710977795, 1355178408)).Value, ResourceDecoder11.DecryptResource11(1145424450, 1710977795, 1355178388), ResourceDecoder11.DecryptResource11(718671876, 1710977795, 1355178388), ResourceDecoder11.DecryptResource11(797346937, 1710977795, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwHoraSalidaEmp2 As DataRow In dsHoraSalidaEmp2.Tables(0).Rows
                            salidaEmp2 = CDate(drwHoraSalidaEmp2(ResourceDecoder11.DecryptResource11(560904, 1710978047, 1355178376)))
                        Next
                        ' The fragment is only a starting value; it is replaced at once by the
                        ' Hour, Minute and Second text.
                        Dim horaSalidaTexto As String = ResourceDecoder11.DecryptResource11(1048414072, 1710978031, 1355178372)
                        horaSalidaTexto = salidaEmp2.Hour & ResourceDecoder11.DecryptResource11(2033653595, 1710978029, 1355178390) & salidaEmp2.Minute & ResourceDecoder11.DecryptResource11(895180266, 1710978003, 1355178390) & salidaEmp2.Second
                        fechaPermuta = dtpFechaPermuta.Value
                        salidaEmp2 = CDate(fechaPermuta.Date & ResourceDecoder11.DecryptResource11(645463189, 1710978001, 1355178390) & horaSalidaTexto)
                        ' No exit row for employee 2: a second lookup of the same shape is tried.
                        ' If that one returns rows, the time becomes a fixed fragment placed on
                        ' the swap date.
                        If dsHoraSalidaEmp2.Tables(0).Rows.Count = 0 Then
                            dsHoraSalidaEmp2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(794615926, 1710977787, 1355178354) & diaEmp2 & ResourceDecoder11.DecryptResource11(1767018115, 1710977733, 1355178426) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(1463632700, 1710977345, 1355178472) & idSalidaE2 & ResourceDecoder11.DecryptResource11(994651702, 1710977305, 1355178412) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(52377994, 1710977493, 1355178408)).Value, ResourceDecoder11.DecryptResource11(998113845, 1710977493, 1355178388), ResourceDecoder11.DecryptResource11(1970892070, 1710977493, 1355178388), ResourceDecoder11.DecryptResource11(1173969768, 1710977493, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            If dsHoraSalidaEmp2.Tables(0).Rows.Count > 0 Then
                                horaSalidaTexto = ResourceDecoder11.DecryptResource11(1278560694, 1710977477, 1355178372)
                                fechaPermuta = dtpFechaPermuta.Value
                                salidaEmp2 = CDate(fechaPermuta.Date & ResourceDecoder11.DecryptResource11(1313005959, 1710977483, 1355178390) & horaSalidaTexto)
                            End If
                        End If
                        ' Still no rows: move to the following date, take its day name, and read
                        ' employee 2's exit from that day's schedule, placing it on the following
                        ' date. diaBusqueda2 also starts as query text and keeps it if the day
                        ' lookup is empty.
                        If dsHoraSalidaEmp2.Tables(0).Rows.Count = 0 Then
                            Dim fechaBusqueda2 As DateTime = dtpFechaPermuta.Value
                            Dim dsFechaBusqueda2 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(718461302, 1710977429, 1355178426) & Mid(Format(fechaBusqueda2, ResourceDecoder11.DecryptResource11(1556271330, 1710977413, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1880549173, 1710977147, 1355178374), ResourceDecoder11.DecryptResource11(845018478, 1710977147, 1355178388), ResourceDecoder11.DecryptResource11(2027628230, 1710977147, 1355178388), ResourceDecoder11.DecryptResource11(436827174, 1710977147, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwFechaBusqueda2 As DataRow In dsFechaBusqueda2.Tables(0).Rows
                                fechaBusqueda2 = CDate(drwFechaBusqueda2(ResourceDecoder11.DecryptResource11(371130209, 1710977149, 1355178386)))
                            Next
                            Dim diaBusqueda2 As String = ResourceDecoder11.DecryptResource11(1150018216, 1710977071, 1355178458) & Mid(Format(fechaBusqueda2, ResourceDecoder11.DecryptResource11(1169813613, 1710977055, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1477614039, 1710977197, 1355178470)
                            dsDiaEmp2 = Obtener_dsDeSQL(diaBusqueda2, ResourceDecoder11.DecryptResource11(901737511, 1710977197, 1355178388), ResourceDecoder11.DecryptResource11(1907346486, 1710977197, 1355178388), ResourceDecoder11.DecryptResource11(1243357014, 1710977197, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwDiaBusqueda2 As DataRow In dsDiaEmp2.Tables(0).Rows
                                diaBusqueda2 = drwDiaBusqueda2(ResourceDecoder11.DecryptResource11(1803413951, 1710977175, 1355178386))
                            Next
                            dsHoraSalidaEmp2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(730045756, 1710978981, 1355178342) & diaBusqueda2 & ResourceDecoder11.DecryptResource11(1758047135, 1710978679, 1355178426) & idHorarioEmp2 & ResourceDecoder11.DecryptResource11(2086896117, 1710978803, 1355178472) & idSalidaE2, ResourceDecoder11.DecryptResource11(825732774, 1710978803, 1355178388), ResourceDecoder11.DecryptResource11(856099791, 1710978803, 1355178388), ResourceDecoder11.DecryptResource11(698196177, 1710978803, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwSalidaBusqueda2 As DataRow In dsHoraSalidaEmp2.Tables(0).Rows
                                fechaSalida = CDate(drwSalidaBusqueda2(ResourceDecoder11.DecryptResource11(1738408319, 1710978799, 1355178376)))
                            Next
                            horaSalidaTexto = ResourceDecoder11.DecryptResource11(1642732775, 1710978783, 1355178372)
                            horaSalidaTexto = fechaSalida.Hour & ResourceDecoder11.DecryptResource11(756978907, 1710978781, 1355178390) & fechaSalida.Minute & ResourceDecoder11.DecryptResource11(1380781870, 1710978755, 1355178390) & fechaSalida.Second
                            salidaEmp2 = CDate(fechaBusqueda2.Date & ResourceDecoder11.DecryptResource11(598654472, 1710978753, 1355178390) & horaSalidaTexto)
                        End If
                        ' Employee 1's exit side. The dsIdSalidaEmp2 variable is reused, but it is
                        ' now queried with idHorarioEmp1 and diaEmp2, and its result goes into
                        ' idSalidaE1b.
                        dsIdSalidaEmp2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(361436286, 1710978357, 1355178240) & diaEmp2 & ResourceDecoder11.DecryptResource11(1589560854, 1710978311, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(1060444841, 1710978483, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1688237210, 1710978477, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1479735675, 1710978477, 1355178388), ResourceDecoder11.DecryptResource11(723644577, 1710978477, 1355178388), ResourceDecoder11.DecryptResource11(1229507836, 1710978477, 1355178388), ResourceDecoder11.DecryptResource11(175381150, 1710978477, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idSalidaE1b As Integer = 0
                        For Each drwIdSalidaE1b As DataRow In dsIdSalidaEmp2.Tables(0).Rows
                            idSalidaE1b = drwIdSalidaE1b(ResourceDecoder11.DecryptResource11(362722996, 1710978445, 1355178420))
                        Next
                        ' Employee 1's exit time on diaEmp2, placed on the swap date the same way
                        ' as employee 2's.
                        Dim dsHoraSalidaEmp1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(833221200, 1710978199, 1355178354) & diaEmp2 & ResourceDecoder11.DecryptResource11(334335540, 1710979937, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(1015760900, 1710980093, 1355178472) & idSalidaE1b & ResourceDecoder11.DecryptResource11(787191485, 1710980023, 1355178402) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1687699155, 1710979999, 1355178428)).Value, ResourceDecoder11.DecryptResource11(1064146699, 1710979999, 1355178388), ResourceDecoder11.DecryptResource11(1815946269, 1710979999, 1355178388), ResourceDecoder11.DecryptResource11(1693652103, 1710979999, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwHoraSalidaEmp1 As DataRow In dsHoraSalidaEmp1.Tables(0).Rows
                            salidaEmp1 = CDate(drwHoraSalidaEmp1(ResourceDecoder11.DecryptResource11(325287582, 1710979707, 1355178376)))
                        Next
                        horaSalidaTexto = ResourceDecoder11.DecryptResource11(1337300412, 1710979691, 1355178372)
                        horaSalidaTexto = salidaEmp1.Hour & ResourceDecoder11.DecryptResource11(97514321, 1710979689, 1355178390) & salidaEmp1.Minute & ResourceDecoder11.DecryptResource11(283068632, 1710979695, 1355178390) & salidaEmp1.Second
                        fechaPermuta = dtpFechaPermuta.Value
                        salidaEmp1 = CDate(fechaPermuta.Date & ResourceDecoder11.DecryptResource11(1625971566, 1710979693, 1355178390) & horaSalidaTexto)
                        ' Same fallback for employee 1: following date, then its day name, which
                        ' overwrites diaEmp2, then the exit time read into salidaEmp1 through the
                        ' reused dsHoraSalidaEmp2 variable.
                        If dsHoraSalidaEmp1.Tables(0).Rows.Count = 0 Then
                            Dim fechaBusqueda1 As DateTime = dtpFechaPermuta.Value
                            Dim dsFechaBusqueda1 As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(505802777, 1710979647, 1355178426) & Mid(Format(fechaBusqueda1, ResourceDecoder11.DecryptResource11(1182158951, 1710979631, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(469531292, 1710979613, 1355178374), ResourceDecoder11.DecryptResource11(1229875822, 1710979613, 1355178388), ResourceDecoder11.DecryptResource11(1962758109, 1710979613, 1355178388), ResourceDecoder11.DecryptResource11(295705191, 1710979613, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwFechaBusqueda1 As DataRow In dsFechaBusqueda1.Tables(0).Rows
                                fechaBusqueda1 = CDate(drwFechaBusqueda1(ResourceDecoder11.DecryptResource11(1553266769, 1710979591, 1355178386)))
                            Next
                            diaEmp2 = ResourceDecoder11.DecryptResource11(1150260222, 1710979761, 1355178458) & Mid(Format(fechaBusqueda1, ResourceDecoder11.DecryptResource11(172934919, 1710979745, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(136737086, 1710979383, 1355178470)
                            dsDiaEmp2 = Obtener_dsDeSQL(diaEmp2, ResourceDecoder11.DecryptResource11(1795899814, 1710979383, 1355178388), ResourceDecoder11.DecryptResource11(601930160, 1710979383, 1355178388), ResourceDecoder11.DecryptResource11(2059908805, 1710979383, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwDiaBusqueda1 As DataRow In dsDiaEmp2.Tables(0).Rows
                                diaEmp2 = drwDiaBusqueda1(ResourceDecoder11.DecryptResource11(1236177592, 1710979385, 1355178386))
                            Next
                            dsHoraSalidaEmp2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(753601274, 1710979151, 1355178342) & diaEmp2 & ResourceDecoder11.DecryptResource11(642713889, 1710979097, 1355178426) & idHorarioEmp1 & ResourceDecoder11.DecryptResource11(2001736865, 1710979221, 1355178472) & idSalidaE1b, ResourceDecoder11.DecryptResource11(1935262555, 1710979221, 1355178388), ResourceDecoder11.DecryptResource11(1729717346, 1710979221, 1355178388), ResourceDecoder11.DecryptResource11(1342849242, 1710979221, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwSalidaBusqueda1 As DataRow In dsHoraSalidaEmp2.Tables(0).Rows
                                salidaEmp1 = CDate(drwSalidaBusqueda1(ResourceDecoder11.DecryptResource11(1300992265, 1710980977, 1355178376)))
                            Next
                            horaSalidaTexto = ResourceDecoder11.DecryptResource11(723384371, 1710980961, 1355178372)
                            horaSalidaTexto = salidaEmp1.Hour & ResourceDecoder11.DecryptResource11(473823302, 1710980967, 1355178390) & salidaEmp1.Minute & ResourceDecoder11.DecryptResource11(1298393223, 1710980965, 1355178390) & salidaEmp1.Second
                            salidaEmp1 = CDate(fechaBusqueda1.Date & ResourceDecoder11.DecryptResource11(567737008, 1710980971, 1355178390) & horaSalidaTexto)
                        End If
                        ' The later exit wins. DateTime.Compare returns 0 on a tie, which picks
                        ' salidaEmp2. Example: 18:00 against 22:00 on the same date gives 22:00;
                        ' 23:00 on the swap date against 01:00 on the following date gives the
                        ' following date.
                        If DateTime.Compare(salidaEmp1, salidaEmp2) > 0 Then
                            fechaSalida = salidaEmp1
                        Else
                            fechaSalida = salidaEmp2
                        End If
                    Else
                        ' Single-schedule case. diaTurno and diaSalida both start from the swap
                        ' date, then the row's own schedule supplies the entry record and the exit
                        ' record.
                        Dim dsDiaTurno As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1216684642, 1710980885, 1355178458) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(39099767, 1710980869, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(541823274, 1710981019, 1355178470), ResourceDecoder11.DecryptResource11(1880547386, 1710981019, 1355178388), ResourceDecoder11.DecryptResource11(828574149, 1710981019, 1355178388), ResourceDecoder11.DecryptResource11(1102728321, 1710981019, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwDiaTurno As DataRow In dsDiaTurno.Tables(0).Rows
                            diaTurno = drwDiaTurno(ResourceDecoder11.DecryptResource11(1265466252, 1710981021, 1355178386))
                        Next
                        Dim diaSalida As String = ResourceDecoder11.DecryptResource11(346869616, 1710980687, 1355178458) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(738940035, 1710980671, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1740775767, 1710980813, 1355178470)
                        Dim dsDiaSalida As DataSet = Obtener_dsDeSQL(diaSalida, ResourceDecoder11.DecryptResource11(114131336, 1710980813, 1355178388), ResourceDecoder11.DecryptResource11(1268847081, 1710980813, 1355178388), ResourceDecoder11.DecryptResource11(672856581, 1710980813, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwDiaSalida As DataRow In dsDiaSalida.Tables(0).Rows
                            diaSalida = drwDiaSalida(ResourceDecoder11.DecryptResource11(1086622724, 1710980791, 1355178386))
                        Next
                        ' Entry record id, then entry time. idEntrada stays 0 when nothing
                        ' matches, and the time lookup is then keyed by 0.
                        Dim dsIdEntrada As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1974698700, 1710980393, 1355178242) & diaTurno & ResourceDecoder11.DecryptResource11(1640430402, 1710980603, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2065139629, 1710980559, 1355178400)).Value & ResourceDecoder11.DecryptResource11(1127057979, 1710980219, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1424704670, 1710980181, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1881768816, 1710980181, 1355178388), ResourceDecoder11.DecryptResource11(42808656, 1710980181, 1355178388), ResourceDecoder11.DecryptResource11(64271802, 1710980181, 1355178388), ResourceDecoder11.DecryptResource11(1790428480, 1710980181, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idEntrada As Integer = 0
                        For Each drwIdEntrada As DataRow In dsIdEntrada.Tables(0).Rows
                            idEntrada = drwIdEntrada(ResourceDecoder11.DecryptResource11(18393598, 1710980149, 1355178420))
                        Next
                        Dim dsEntrada As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(257188485, 1710973789, 1355178364) & diaTurno & ResourceDecoder11.DecryptResource11(83534774, 1710973743, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1134836774, 1710973923, 1355178400)).Value & ResourceDecoder11.DecryptResource11(1617871000, 1710973567, 1355178472) & idEntrada & ResourceDecoder11.DecryptResource11(1903502994, 1710973567, 1355178388), ResourceDecoder11.DecryptResource11(1175668968, 1710973567, 1355178388), ResourceDecoder11.DecryptResource11(571897227, 1710973567, 1355178388), ResourceDecoder11.DecryptResource11(653260888, 1710973567, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwEntrada As DataRow In dsEntrada.Tables(0).Rows
                            fechaEntrada = CDate(drwEntrada(ResourceDecoder11.DecryptResource11(416118788, 1710973525, 1355178382)))
                        Next
                        ' Exit record id, then exit time, with the time rebuilt onto the swap
                        ' date.
                        Dim dsIdSalida As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(423249431, 1710973641, 1355178240) & diaSalida & ResourceDecoder11.DecryptResource11(1581951679, 1710973595, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1315602258, 1710973295, 1355178400)).Value & ResourceDecoder11.DecryptResource11(581995277, 1710973211, 1355178456) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(159402721, 1710973429, 1355178378)).Value & ResourceDecoder11.DecryptResource11(1462894373, 1710973429, 1355178388), ResourceDecoder11.DecryptResource11(1003522673, 1710973429, 1355178388), ResourceDecoder11.DecryptResource11(535574773, 1710973429, 1355178388), ResourceDecoder11.DecryptResource11(28764266, 1710973429, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        Dim idSalidaTurno As Integer = 0
                        For Each drwIdSalida As DataRow In dsIdSalida.Tables(0).Rows
                            idSalidaTurno = drwIdSalida(ResourceDecoder11.DecryptResource11(1369523238, 1710973397, 1355178420))
                        Next
                        Dim dsSalida As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(326945807, 1710973183, 1355178354) & diaSalida & ResourceDecoder11.DecryptResource11(595965651, 1710973129, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(2060090234, 1710973085, 1355178400)).Value & ResourceDecoder11.DecryptResource11(2049942809, 1710974745, 1355178472) & idSalidaTurno & ResourceDecoder11.DecryptResource11(991953742, 1710974745, 1355178388), ResourceDecoder11.DecryptResource11(1135225039, 1710974745, 1355178388), ResourceDecoder11.DecryptResource11(1297968057, 1710974745, 1355178388), ResourceDecoder11.DecryptResource11(267968038, 1710974745, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwSalida As DataRow In dsSalida.Tables(0).Rows
                            fechaSalida = CDate(drwSalida(ResourceDecoder11.DecryptResource11(1364619658, 1710974965, 1355178376)))
                        Next
                        Dim horaSalidaTurno As String = ResourceDecoder11.DecryptResource11(1053816018, 1710974949, 1355178372)
                        horaSalidaTurno = fechaSalida.Hour & ResourceDecoder11.DecryptResource11(1645438175, 1710974955, 1355178390) & fechaSalida.Minute & ResourceDecoder11.DecryptResource11(1194278043, 1710974953, 1355178390) & fechaSalida.Second
                        fechaPermuta = dtpFechaPermuta.Value
                        fechaSalida = CDate(fechaPermuta.Date & ResourceDecoder11.DecryptResource11(590203118, 1710974959, 1355178390) & horaSalidaTurno)
                        ' No exit row: look up the following date and its day name, read the exit
                        ' again for that day, and place it on the following date, so the exit can
                        ' fall after the swap date.
                        If dsSalida.Tables(0).Rows.Count = 0 Then
                            Dim fechaBusqueda As DateTime = dtpFechaPermuta.Value
                            Dim dsFechaBusqueda As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1419581589, 1710974905, 1355178426) & Mid(Format(fechaBusqueda, ResourceDecoder11.DecryptResource11(1323178091, 1710974889, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(99954408, 1710974879, 1355178374), ResourceDecoder11.DecryptResource11(209126719, 1710974879, 1355178388), ResourceDecoder11.DecryptResource11(27843271, 1710974879, 1355178388), ResourceDecoder11.DecryptResource11(1866444981, 1710974879, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwFechaBusqueda As DataRow In dsFechaBusqueda.Tables(0).Rows
                                fechaBusqueda = CDate(drwFechaBusqueda(ResourceDecoder11.DecryptResource11(302103470, 1710974849, 1355178386)))
                            Next
                            diaSalida = ResourceDecoder11.DecryptResource11(2039389429, 1710974515, 1355178458) & Mid(Format(fechaBusqueda, ResourceDecoder11.DecryptResource11(2132603282, 1710974499, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(783627439, 1710974641, 1355178470)
                            dsDiaSalida = Obtener_dsDeSQL(diaSalida, ResourceDecoder11.DecryptResource11(1246333200, 1710974641, 1355178388), ResourceDecoder11.DecryptResource11(778347347, 1710974641, 1355178388), ResourceDecoder11.DecryptResource11(130716551, 1710974641, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwDiaBusqueda As DataRow In dsDiaSalida.Tables(0).Rows
                                diaSalida = drwDiaBusqueda(ResourceDecoder11.DecryptResource11(1027321800, 1710974651, 1355178386))
                            Next
                            dsSalida = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(726033096, 1710974409, 1355178342) & diaSalida & ResourceDecoder11.DecryptResource11(254960000, 1710974363, 1355178426) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(413270002, 1710974063, 1355178400)).Value & ResourceDecoder11.DecryptResource11(261438909, 1710974187, 1355178472) & idSalidaTurno & ResourceDecoder11.DecryptResource11(1579082780, 1710974187, 1355178388), ResourceDecoder11.DecryptResource11(1302230591, 1710974187, 1355178388), ResourceDecoder11.DecryptResource11(723812948, 1710974187, 1355178388), ResourceDecoder11.DecryptResource11(997646890, 1710974187, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                            For Each drwSalidaBusqueda As DataRow In dsSalida.Tables(0).Rows
                                fechaSalida = CDate(drwSalidaBusqueda(ResourceDecoder11.DecryptResource11(1410647573, 1710974151, 1355178376)))
                            Next
                            Dim horaSalidaSiguiente As String = ResourceDecoder11.DecryptResource11(158305697, 1710974135, 1355178372)
                            horaSalidaSiguiente = fechaSalida.Hour & ResourceDecoder11.DecryptResource11(219128993, 1710974133, 1355178390) & fechaSalida.Minute & ResourceDecoder11.DecryptResource11(1228086073, 1710974139, 1355178390) & fechaSalida.Second
                            fechaSalida = CDate(fechaBusqueda.Date & ResourceDecoder11.DecryptResource11(1263039746, 1710974137, 1355178390) & horaSalidaSiguiente)
                        End If
                    End If

                    ' The entry time is always placed on the swap date, while the exit keeps its
                    ' own date, either the swap date or the following date. The text round trip on
                    ' the exit only drops fractions of a second.
                    Dim fechaDelDia As DateTime = dtpFechaPermuta.Value
                    Dim horaEntrada As String = fechaEntrada.Hour & ResourceDecoder11.DecryptResource11(257482253, 1710974143, 1355178390) & fechaEntrada.Minute & ResourceDecoder11.DecryptResource11(1006627218, 1710974141, 1355178390) & fechaEntrada.Second
                    fechaEntrada = CDate(fechaDelDia.Date & ResourceDecoder11.DecryptResource11(626092906, 1710974115, 1355178390) & horaEntrada)
                    horaEntrada = String.Empty
                    Dim horaSalida As String = fechaSalida.Hour & ResourceDecoder11.DecryptResource11(1229402427, 1710974113, 1355178390) & fechaSalida.Minute & ResourceDecoder11.DecryptResource11(1870202216, 1710974119, 1355178390) & fechaSalida.Second
                    fechaSalida = CDate(fechaSalida.Date & ResourceDecoder11.DecryptResource11(1132258742, 1710974117, 1355178390) & horaSalida)
                    horaSalida = String.Empty
                    ' Same -1 rule as the next-day path: a missing exit id is created through
                    ' Ejecutar_Afectacion and its return value used instead.
                    Dim idSalidaRegistro As Object = filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1517501042, 1710975865, 1355178400)).Value
                    If idSalidaRegistro = -1 Then
                        idSalidaRegistro = Ejecutar_Afectacion(ResourceDecoder11.DecryptResource11(121645935, 1710975967, 1355178294) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1372908041, 1710975899, 1355178408)).Value, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(479242421, 1710975903, 1355178384), True)
                    End If
                    ' Statement for the swap row with entry and exit times. Where the next-day
                    ' path used the formatted current time, this one uses the first eight
                    ' characters of the formatted swap date.
                    queryPermuta &= ResourceDecoder11.DecryptResource11(1807088363, 1710975361, 1355178898)
                    queryPermuta += ResourceDecoder11.DecryptResource11(1334561762, 1710975089, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceDecoder11.DecryptResource11(1915297989, 1710975093, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1265853013, 1710975069, 1355178428)).Value & ResourceDecoder11.DecryptResource11(11258447, 1710975047, 1355178386) & Format(fechaEntrada, ResourceDecoder11.DecryptResource11(1385280101, 1710975013, 1355178422)) & ResourceDecoder11.DecryptResource11(1945925940, 1710975021, 1355178396) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(135529704, 1710974997, 1355178396)).Value & ResourceDecoder11.DecryptResource11(51989903, 1710975001, 1355178384)
                    queryPermuta += ResourceDecoder11.DecryptResource11(137435828, 1710975007, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(315662878, 1710975195, 1355178408)).Value & ResourceDecoder11.DecryptResource11(1356350970, 1710975199, 1355178384) & idSalidaRegistro & ResourceDecoder11.DecryptResource11(1335544708, 1710975171, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1925568800, 1710975165, 1355178378)).Value & ResourceDecoder11.DecryptResource11(208742874, 1710975137, 1355178384) & gl_Ad.idUsuario & ResourceDecoder11.DecryptResource11(1437494900, 1710975147, 1355178386) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(240002590, 1710975113, 1355178422)), 1, 8) & ResourceDecoder11.DecryptResource11(21169965, 1710976867, 1355178370) & Format(fechaSalida, ResourceDecoder11.DecryptResource11(1342390320, 1710976833, 1355178422)) & ResourceDecoder11.DecryptResource11(617678497, 1710976847, 1355178398)
                    queryPermuta &= ResourceDecoder11.DecryptResource11(514579281, 1710976817, 1355178386)
                    ' When the trimmed cell matches, the extra statement is appended and the whole
                    ' batch runs now, including the statement above and anything left by earlier
                    ' rows; the batch and both counters are then reset. Otherwise the statement
                    ' stays queued until a later flush or the final call.
                    If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1942946774, 1710976825, 1355178396)).Value.ToString().Trim() = ResourceDecoder11.DecryptResource11(1427546869, 1710976805, 1355178392) Then
                        queryPermuta &= ResourceDecoder11.DecryptResource11(1695208783, 1710976781, 1355178428)
                        queryPermuta += ResourceDecoder11.DecryptResource11(1633098295, 1710977011, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(102001521, 1710976987, 1355178428)).Value
                        queryPermuta += ResourceDecoder11.DecryptResource11(1439737796, 1710976991, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(643281296, 1710976915, 1355178400)).Value
                        queryPermuta += ResourceDecoder11.DecryptResource11(1585680844, 1710976919, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(899935534, 1710976625, 1355178378)).Value
                        ' Same positional date parsing as the next-day path, with the same
                        ' ten-character, digits-only requirement on the cell text.
                        queryPermuta = queryPermuta & ResourceDecoder11.DecryptResource11(198814223, 1710976635, 1355178386) & Format(New DateTime(Convert.ToInt32(filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1412320794, 1710976609, 1355178398)).Value.ToString().Substring(6, 4)), Convert.ToInt32(filaPermuta.Cells(ResourceDecoder11.DecryptResource11(8168695, 1710976623, 1355178398)).Value.ToString().Substring(3, 2)), Convert.ToInt32(filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1391143256, 1710976597, 1355178398)).Value.ToString().Substring(0, 2))), ResourceDecoder11.DecryptResource11(390714599, 1710976571, 1355178422)) & ResourceDecoder11.DecryptResource11(271084363, 1710976569, 1355178390)
                        queryPermuta &= ResourceDecoder11.DecryptResource11(803952197, 1710976547, 1355178386)
                        Ejecutar_Afectacion(queryPermuta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(1342871561, 1710976551, 1355178384), True)
                        queryPermuta = String.Empty
                        _rowTwo = 0
                        _affectedRows = 0
                    End If
                    ' Pending records for this row use the same per-record update loop as the
                    ' next-day path, keyed here by fechaEntrada and diaTurno. A statement carrying
                    ' _rowTwo is then appended and left for a later flush.
                    If filaPermuta.Cells(ResourceDecoder11.DecryptResource11(809862581, 1710976559, 1355178396)).Value.ToString().Trim() = ResourceDecoder11.DecryptResource11(391390767, 1710976539, 1355178392) Then
                        queryPermuta = String.Empty
                        _pendingQuery = ResourceDecoder11.DecryptResource11(1963706506, 1710976675, 1355178492) & Mid(Format(fechaEntrada, ResourceDecoder11.DecryptResource11(603284678, 1710976659, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(87598148, 1710976139, 1355178892) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(443005411, 1710953299, 1355178428)).Value & ResourceDecoder11.DecryptResource11(884035230, 1710953437, 1355178266) & diaTurno & ResourceDecoder11.DecryptResource11(1959654512, 1710953175, 1355178338)
                        Dim dsPendientesTurno As DataSet = Obtener_dsDeSQL(_pendingQuery, ResourceDecoder11.DecryptResource11(1177964759, 1710953175, 1355178388), ResourceDecoder11.DecryptResource11(2000949090, 1710953175, 1355178388), ResourceDecoder11.DecryptResource11(1811474079, 1710953175, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        For Each drwPendienteTurno As DataRow In dsPendientesTurno.Tables(0).Rows
                            _rowTwo = drwPendienteTurno(ResourceDecoder11.DecryptResource11(1105107817, 1710953131, 1355178400))
                            queryPermuta = ResourceDecoder11.DecryptResource11(2093143696, 1710952767, 1355178464) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1785651277, 1710952711, 1355178428)).Value & ResourceDecoder11.DecryptResource11(1464628661, 1710952937, 1355178418) & Format(fechaEntrada, ResourceDecoder11.DecryptResource11(1584894668, 1710952911, 1355178422)) & ResourceDecoder11.DecryptResource11(1801049537, 1710952877, 1355178422)
                            _affectedRows = Ejecutar_Afectacion(queryPermuta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(119657375, 1710952849, 1355178384), True)
                            queryPermuta = String.Empty
                        Next
                        queryPermuta &= ResourceDecoder11.DecryptResource11(1536570233, 1710954393, 1355178908)
                        queryPermuta += ResourceDecoder11.DecryptResource11(636910431, 1710954377, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceDecoder11.DecryptResource11(660340371, 1710954381, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1020480560, 1710954069, 1355178428)).Value & ResourceDecoder11.DecryptResource11(1846268992, 1710954079, 1355178386) & Format(fechaEntrada, ResourceDecoder11.DecryptResource11(1831486963, 1710954045, 1355178422)) & ResourceDecoder11.DecryptResource11(808414690, 1710954021, 1355178396) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(209188359, 1710954029, 1355178396)).Value & ResourceDecoder11.DecryptResource11(779800683, 1710954001, 1355178384)
                        queryPermuta += ResourceDecoder11.DecryptResource11(1135078632, 1710954007, 1355178390) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1103642175, 1710954195, 1355178408)).Value & ResourceDecoder11.DecryptResource11(166664360, 1710954199, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(1852826711, 1710954155, 1355178400)).Value & ResourceDecoder11.DecryptResource11(2081164453, 1710954159, 1355178384) & filaPermuta.Cells(ResourceDecoder11.DecryptResource11(329975186, 1710954121, 1355178378)).Value & ResourceDecoder11.DecryptResource11(124713187, 1710954125, 1355178384) & gl_Ad.idUsuario & ResourceDecoder11.DecryptResource11(2005920686, 1710953847, 1355178386) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(598587834, 1710953813, 1355178422)), 1, 8) & ResourceDecoder11.DecryptResource11(2137691553, 1710953807, 1355178370) & Format(fechaSalida, ResourceDecoder11.DecryptResource11(237481319, 1710953773, 1355178422)) & ResourceDecoder11.DecryptResource11(2127745953, 1710953751, 1355178386) & _rowTwo & ResourceDecoder11.DecryptResource11(885707299, 1710953751, 1355178388)
                        queryPermuta &= ResourceDecoder11.DecryptResource11(115297499, 1710953753, 1355178386)
                    End If
                    ' Reset the three dates to midnight of the swap date so the next row starts
                    ' from there. fechaPermuta is set to the same picker value each time.
                    fechaPermuta = dtpFechaPermuta.Value
                    fechaDelDia = fechaPermuta.Date
                    fechaPermuta = dtpFechaPermuta.Value
                    fechaSalida = fechaPermuta.Date
                    fechaPermuta = dtpFechaPermuta.Value
                    fechaEntrada = fechaPermuta.Date
                End If
            End If
        Next

        ' Run whatever is still queued. Only this call's count becomes afectadosTurnos, so
        ' statements already run inside the loop do not count toward the closing message.
        Dim afectadosTurnos As Integer = Ejecutar_Afectacion(queryPermuta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(214766743, 1710953757, 1355178384), True)
        Dim listaEmpleados As String = String.Empty
        Dim fechaFin As DateTime = dtpFechaPermuta.Value
        ' Following date after the swap date. Without a row, fechaFin stays the swap date and the
        ' range is built from the same date twice.
        Dim dsFechaFin As DataSet = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1057340277, 1710953967, 1355178426) & Mid(Format(fechaFin, ResourceDecoder11.DecryptResource11(943618137, 1710953951, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(257948496, 1710953933, 1355178374), ResourceDecoder11.DecryptResource11(177013731, 1710953933, 1355178388), ResourceDecoder11.DecryptResource11(1039525729, 1710953933, 1355178388), ResourceDecoder11.DecryptResource11(1047953062, 1710953933, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        For Each drwFechaFin As DataRow In dsFechaFin.Tables(0).Rows
            fechaFin = CDate(drwFechaFin(ResourceDecoder11.DecryptResource11(330317623, 1710953911, 1355178386)))
        Next
        ' Date range text built from the first eight characters of the swap date and of fechaFin,
        ' wrapped in fragments.
        Dim rangoFechas As String = ResourceDecoder11.DecryptResource11(1315628770, 1710953589, 1355178454) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1622427188, 1710953573, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(2040249610, 1710953539, 1355178382) & Mid(Format(fechaFin, ResourceDecoder11.DecryptResource11(135951421, 1710953523, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1198544939, 1710953533, 1355178394)

        ' The attendance rebuild runs only when at least one employee id was collected; otherwise
        ' afectadosAsistencias stays 0.
        If cadenaEmpleados.Length > 0 Then
            ' Mid from position 2 drops exactly one leading character before the split on commas.
            ' For a string such as ",7,9" the split gives "7" and "9".
            cadenaEmpleados = Mid(cadenaEmpleados, 2)
            Dim empleados As String() = cadenaEmpleados.Split(","c)
            For Each empleado As String In empleados
                ' The first id gets an opening fragment and later ids a separator fragment, and a
                ' closing fragment follows. Ids are neither trimmed nor deduplicated.
                If listaEmpleados.Length = 0 Then
                    listaEmpleados = ResourceDecoder11.DecryptResource11(1398248760, 1710953723, 1355178414) & empleado
                Else
                    listaEmpleados = listaEmpleados & ResourceDecoder11.DecryptResource11(741829904, 1710953653, 1355178410) & empleado
                End If
            Next
            listaEmpleados &= ResourceDecoder11.DecryptResource11(1059578773, 1710953657, 1355178384)

            Dim consultaAsistencias As String = String.Empty
            ' SELECT_Extraccion builds the attendance query from the id list, the date range, the
            ' selected company and gl_Ad.QueryEmpleados. Its text plus a fragment is what fills
            ' dgvAsistencias.
            consultaAsistencias &= SELECT_Extraccion(ResourceDecoder11.DecryptResource11(1750098552, 1710955331, 1355178482), listaEmpleados & ResourceDecoder11.DecryptResource11(905909881, 1710955337, 1355178398) & rangoFechas & ResourceDecoder11.DecryptResource11(2015982649, 1710955275, 1355178410) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceDecoder11.DecryptResource11(1259114450, 1710955231, 1355178144) & gl_Ad.QueryEmpleados, ResourceDecoder11.DecryptResource11(934453157, 1710955153, 1355178402), ini_Ad.NombreDelSistemaChecador)
            consultaAsistencias &= ResourceDecoder11.DecryptResource11(2113735899, 1710955163, 1355178386)

            ' The loop below reads rows back from dgvAsistencias rather than from the DataTable,
            ' so the grid's rows are the source of the attendance statements.
            dgvAsistencias.DataSource = Nothing
            dgvAsistencias.DataSource = Obtener_dsDeSQL(consultaAsistencias, ResourceDecoder11.DecryptResource11(2032011288, 1710955163, 1355178388), ResourceDecoder11.DecryptResource11(731941768, 1710955163, 1355178388), ResourceDecoder11.DecryptResource11(2138758691, 1710955163, 1355178388), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False).Tables(0)
            Dim dtTurnos As DataTable = Nothing
            ' When gl_Ad.PerteneceAContpaq is set, the turn data comes from
            ' ini_Ad.NombreDelSistemaDeNominas; otherwise it comes from
            ' ini_Ad.NombreDelSistemaChecador. Both use gl_Ad.BaseDeDatosSeleccionada. In both
            ' calls the built query is the third argument, not the first as elsewhere.
            If gl_Ad.PerteneceAContpaq Then
                Dim queryContpaq As String = ResourceDecoder11.DecryptResource11(1351195416, 1710954817, 1355178462) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(916109766, 1710954801, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(746808096, 1710954991, 1355178446) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(1864544440, 1710954975, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(549221859, 1710954909, 1355178454)
                dtTurnos = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1345331146, 1710954909, 1355178388), ResourceDecoder11.DecryptResource11(77565142, 1710954893, 1355178372), queryContpaq, ResourceDecoder11.DecryptResource11(1875815274, 1710954893, 1355178388), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0)
            Else
                Dim queryTurnos As String = ResourceDecoder11.DecryptResource11(1627707318, 1710954555, 1355178462) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(2127402911, 1710954539, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1696906516, 1710954697, 1355178486) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(554546218, 1710954681, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1364763704, 1710954667, 1355178394)
                dtTurnos = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1640529967, 1710954667, 1355178388), ResourceDecoder11.DecryptResource11(4419085, 1710954649, 1355178374), queryTurnos, ResourceDecoder11.DecryptResource11(2107989001, 1710954649, 1355178388), ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0)
            End If
            ' DataView over the turn table with a fragment filter and sort. Only its first row is
            ' used below, so the filtered view must hold at least one row, or dvTurnos(0) throws
            ' IndexOutOfRangeException as soon as any attendance row exists.
            Dim dvTurnos As New DataView(dtTurnos, ResourceDecoder11.DecryptResource11(2134149185, 1710954649, 1355178388), ResourceDecoder11.DecryptResource11(1005276871, 1710954649, 1355178388), DataViewRowState.CurrentRows)

            consultaAsistencias = String.Empty
            ' Attendance batch header keyed by company and swap date. The id list is reused with
            ' one fragment replaced by another.
            consultaAsistencias = consultaAsistencias & ResourceDecoder11.DecryptResource11(254485749, 1710956311, 1355178478) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceDecoder11.DecryptResource11(502426668, 1710956441, 1355178258) & Mid(Format(dtpFechaPermuta.Value, ResourceDecoder11.DecryptResource11(2007297685, 1710956425, 1355178372)), 1, 8) & ResourceDecoder11.DecryptResource11(1746312446, 1710956149, 1355178392)
            consultaAsistencias = consultaAsistencias & ResourceDecoder11.DecryptResource11(841463541, 1710956131, 1355178398) & listaEmpleados.Replace(ResourceDecoder11.DecryptResource11(409815683, 1710956139, 1355178396), ResourceDecoder11.DecryptResource11(380792359, 1710956139, 1355178388))
            consultaAsistencias &= ResourceDecoder11.DecryptResource11(465899345, 1710956141, 1355178386)
            ' One statement per attendance grid row. Rows whose cell differs from the fragment get
            ' the shorter form, and the others get extra trailing fragments. Both forms take two
            ' cells from the row but the same four turn values from dvTurnos(0), plus the current
            ' user.
            For Each filaAsistencia As DataGridViewRow In dgvAsistencias.Rows
                If filaAsistencia.Cells(ResourceDecoder11.DecryptResource11(1513474429, 1710956101, 1355178380)).Value <> ResourceDecoder11.DecryptResource11(2139905099, 1710956081, 1355178392) Then
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(418871642, 1710956257, 1355178436)
                    ' dgvAsistencias(column, index) addresses the cell by column name and the
                    ' current row's index, which is the same as reading filaAsistencia.Cells
                    ' directly.
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(1812340829, 1710956263, 1355178390) & dgvAsistencias(ResourceDecoder11.DecryptResource11(133998691, 1710956239, 1355178428), filaAsistencia.Index).Value
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(403469406, 1710956209, 1355178386) & dgvAsistencias(ResourceDecoder11.DecryptResource11(1701720247, 1710956165, 1355178400), filaAsistencia.Index).Value & ResourceDecoder11.DecryptResource11(1692050268, 1710956171, 1355178390)
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(1891338206, 1710956175, 1355178384) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(974868898, 1710955901, 1355178374))
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(939122428, 1710955879, 1355178386) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(378194757, 1710955865, 1355178370)) & ResourceDecoder11.DecryptResource11(238039542, 1710955871, 1355178390)
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(1807576829, 1710955843, 1355178384) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(329788779, 1710955825, 1355178374))
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(2073912966, 1710955829, 1355178384) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(732231894, 1710955795, 1355178382))
                    consultaAsistencias = consultaAsistencias & ResourceDecoder11.DecryptResource11(156848098, 1710955799, 1355178384) & gl_Ad.idUsuario
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(1078377447, 1710955779, 1355178392)
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(1236553096, 1710956007, 1355178416)
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(142306718, 1710956009, 1355178386)
                Else
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(198632363, 1710955951, 1355178454)
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(1939592369, 1710955949, 1355178390) & dgvAsistencias(ResourceDecoder11.DecryptResource11(1747322232, 1710955637, 1355178428), filaAsistencia.Index).Value
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(529972279, 1710955647, 1355178386) & dgvAsistencias(ResourceDecoder11.DecryptResource11(2040510730, 1710955571, 1355178400), filaAsistencia.Index).Value & ResourceDecoder11.DecryptResource11(491290795, 1710955569, 1355178390)
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(351057932, 1710955573, 1355178384) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(1483963724, 1710955563, 1355178374))
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(1298603819, 1710955565, 1355178386) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(1959792564, 1710955527, 1355178370)) & ResourceDecoder11.DecryptResource11(1482636752, 1710955525, 1355178390)
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(2039183409, 1710955529, 1355178384) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(714255269, 1710955775, 1355178374))
                    consultaAsistencias += ResourceDecoder11.DecryptResource11(1200851700, 1710955747, 1355178384) & dvTurnos(0)(ResourceDecoder11.DecryptResource11(476429837, 1710955737, 1355178382))
                    consultaAsistencias = consultaAsistencias & ResourceDecoder11.DecryptResource11(1871580733, 1710955741, 1355178384) & gl_Ad.idUsuario
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(277859417, 1710955717, 1355178396)
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(206103374, 1710955697, 1355178392)
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(558462152, 1710955669, 1355178416)
                    consultaAsistencias &= ResourceDecoder11.DecryptResource11(1994655206, 1710955679, 1355178386)
                End If
            Next
            ' The whole attendance batch runs in one call, and its count becomes
            ' afectadosAsistencias.
            afectadosAsistencias = Ejecutar_Afectacion(consultaAsistencias, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder11.DecryptResource11(1710626186, 1710955651, 1355178384), True)
        End If

        ' The two counts select the message. For example, 3 turn rows and 0 attendance rows shows
        ' the second message. A negative count from either call matches no branch, so no message
        ' appears.
        If afectadosTurnos > 0 And afectadosAsistencias > 0 Then
            MsgBox(ResourceDecoder11.DecryptResource11(1912432518, 1710949195, 1355178460), MsgBoxStyle.Information, ResourceDecoder11.DecryptResource11(2017019634, 1710949179, 1355178372))
        ElseIf afectadosTurnos > 0 And afectadosAsistencias = 0 Then
            MsgBox(ResourceDecoder11.DecryptResource11(1638491574, 1710949287, 1355178264), MsgBoxStyle.Information, ResourceDecoder11.DecryptResource11(317278277, 1710949271, 1355178372))
        ElseIf afectadosTurnos = 0 And afectadosAsistencias = 0 Then
            MsgBox(ResourceDecoder11.DecryptResource11(967115806, 1710948965, 1355178406), MsgBoxStyle.Information, ResourceDecoder11.DecryptResource11(542222700, 1710948949, 1355178372))
        ElseIf afectadosTurnos = 0 And afectadosAsistencias > 0 Then
            MsgBox(ResourceDecoder11.DecryptResource11(784148588, 1710948907, 1355178406), MsgBoxStyle.Information, ResourceDecoder11.DecryptResource11(1274701846, 1710948891, 1355178372))
        End If

        ' Leaving edit mode and restoring the cursor happen only when everything above finished
        ' without an exception.
        SetEditMode(False)
        Cursor = Cursors.Default
    End Sub
End Class
End Namespace
