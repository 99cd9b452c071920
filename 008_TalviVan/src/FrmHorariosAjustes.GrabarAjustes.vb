' Saves schedule adjustments for the selected turnos of a registered employee, then carries the
' result through event projection and into the form's grids. Grabar_Ajustes writes the adjustment,
' reads back an id keyed on the write's integer result, projects events, and then replaces the
' form's public maestro and detalle ids with the new values before refreshing the dataset and
' grids. When projection succeeds, it walks the turnos of the original maestro id and, for
' qualifying future-dated rows, runs one write per turno. For some hour pairs it also looks up
' entry and exit times and writes a second row pairing the new and original ids. The user is then
' asked whether to open FrmRecalcularEventos.
Imports System.Web
Imports TalviVan
Imports TalviVan.modFunciones

Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits Form

    ''' <summary>
    ''' Holds the recalculation form only while it is shown. A new instance is created, shown
    ''' modally and disposed each time the user answers Yes.
    ''' </summary>
    Private _recalcularEventosForm As FrmRecalcularEventos
    ''' <summary>
    ''' Public so other code can set the current maestro id. A successful save replaces it with the
    ''' value read back after the write, so the later writes in the loop see the new id, not the one
    ''' the form had on entry.
    ''' </summary>
    Public intIdHorarioMaestro As Integer
    ''' <summary>
    ''' Replaced after a successful save with the integer returned by the adjustment write. It is
    ''' also appended to the grid's AccessibleName.
    ''' </summary>
    Public intIdHorarioDetalle As Integer

    ''' <summary>
    ''' p_arTurnosSeleccionados goes only to ACTUALIZAR_Ajustes_TurnosSeleccionados, which builds
    ''' the adjustment write. pIdEmpleadoRegistrado is used for validation, for that write and for
    ''' event projection. The cursor is reset to default on every exit path.
    ''' </summary>
    Public Sub Grabar_Ajustes(p_arTurnosSeleccionados As Array, pIdEmpleadoRegistrado As Integer)
        ' A failed validation returns before the wait cursor is set, so nothing is written and no
        ' message comes from this method.
        If DatosValidos(ResourceTextDecoder3.FetchEmbeddedText(1310142904, 1578532388, 1293714809), pIdEmpleadoRegistrado) = False Then
            Me.Cursor = Cursors.Default
            Return
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Captured before the id is overwritten further down. The turno query and both exit-time
        ' writes need the id the form had before the save.
        Dim intIdHorarioMaestroOriginal As Integer = intIdHorarioMaestro
        ' -1 marks "not yet known". Only a positive write result lets the method go on to read
        ' this id.
        Dim intIdHorarioDetalleAuxiliarAjustes As Integer = -1
        Dim intRegistrosAfectados As Integer = -1
        ' The day cell of the current turno row is read before the grids are refreshed, so the
        ' same day can be reselected afterwards. This read sits outside the Try, so dgvTurnos must
        ' have a current row when the method is called.
        Dim strDiaSistema As String = dgvTurnos.Rows(dgvTurnos.CurrentRow.Index).Cells(ResourceTextDecoder3.FetchEmbeddedText(520419602, 1578532426, 1293714803)).Value
        ' Starts as No, so the recalculation form appears only when the question below was
        ' actually asked and answered Yes. In the non-projected branch it stays No.
        Dim DialogResultDes As DialogResult = DialogResult.No
        Try
            ' The integer returned here decides the whole flow. A value above zero continues, and
            ' zero or less shows the message in the Else branch.
            intRegistrosAfectados = Ejecutar_Afectacion(ACTUALIZAR_Ajustes_TurnosSeleccionados(p_arTurnosSeleccionados, pIdEmpleadoRegistrado), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceTextDecoder3.FetchEmbeddedText(2013323556, 1578532430, 1293714785), True)
            If intRegistrosAfectados > 0 Then
                ' The write result is appended to the query text, and the first cell of the first
                ' row is converted with CInt. An empty result makes Rows(0) throw, which the
                ' general handler below catches.
                intIdHorarioDetalleAuxiliarAjustes = CInt(Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(751964348, 1578532330, 1293714937) & intRegistrosAfectados, ResourceTextDecoder3.FetchEmbeddedText(448261808, 1578532330, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1406004636, 1578532330, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(262086837, 1578532330, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows(0)(0))
                ' The Boolean chooses between the per-turno follow-up loop with the recalculation
                ' question and a plain information message.
                Dim blnProyectado As Boolean = Generar_ProyeccionDeEventos(pIdEmpleadoRegistrado, intIdHorarioMaestro, intIdHorarioDetalleAuxiliarAjustes, ResourceTextDecoder3.FetchEmbeddedText(1932831331, 1578532334, 1293714785))
                ClearMemory()
                ' The new ids are installed only after projection, which was called with the old
                ' maestro id. From here on, intIdHorarioMaestro refers to the new schedule.
                intIdHorarioMaestro = intIdHorarioDetalleAuxiliarAjustes
                intIdHorarioDetalle = intRegistrosAfectados
                dgvTurnos.AccessibleName = ResourceTextDecoder3.FetchEmbeddedText(1667434180, 1578532096, 1293714759) & intIdHorarioDetalle
                ' The dataset must be reloaded before Refrescar_dtHorario reads Tables(5). The
                ' previously captured day selects which part of it to show.
                RefrescaDataset()
                Refrescar_dtHorario(_ajustesDataSet.Tables(5), strDiaSistema)
                DesplegarFormularioPorIdEmpleadoRegistrado()
                ' The cursor goes back to default before the follow-up writes and the dialogs that
                ' follow.
                Me.Cursor = Cursors.Default

                If blnProyectado Then
                    Dim strCondicion As String = String.Empty
                    ' Fixed at 1 and appended to every condition built in the loop.
                    Dim intIdTipoDeDeterminanteDeTurno As Integer = 1
                    Dim strParametroEstado As String = String.Empty
                    Dim strUltimoEstado As String = String.Empty
                    Dim intHoraInicio As Integer = 0
                    Dim intHoraFin As Integer = 0
                    Dim strValorDeterminante As String = String.Empty

                    ' Iterates the turnos of the maestro id held before the save, not the newly
                    ' installed one.
                    For Each drTurno As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(1737169654, 1578517014, 1293715347) & intIdHorarioMaestroOriginal & ResourceTextDecoder3.FetchEmbeddedText(2108569314, 1578517068, 1293714723), ResourceTextDecoder3.FetchEmbeddedText(891170603, 1578517068, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1982845340, 1578517068, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1660319070, 1578517068, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows

                        Dim intCveTurno As Integer = CInt(drTurno(ResourceTextDecoder3.FetchEmbeddedText(1727958184, 1578517104, 1293714801)))
                        Dim strClaveDelValor As String = CStr(drTurno(ResourceTextDecoder3.FetchEmbeddedText(1001519069, 1578516890, 1293714815)))
                        Dim dtFechaAjuste As Date = CDate(drTurno(ResourceTextDecoder3.FetchEmbeddedText(2127370034, 1578516866, 1293714813)))
                        strValorDeterminante = RTrim(CStr(drTurno(ResourceTextDecoder3.FetchEmbeddedText(1068756222, 1578516926, 1293714793))))
                        ' Only the date parts are compared. For example, if today is the 10th, a
                        ' row dated the 9th is skipped, while a row dated the 10th at any hour
                        ' qualifies, provided both text keys also match.
                        Dim dtDateFecha As Date = Date.Now.Date
                        If dtFechaAjuste.Date >= dtDateFecha AndAlso (strClaveDelValor = ResourceTextDecoder3.FetchEmbeddedText(296224683, 1578516914, 1293714785) And strValorDeterminante = ResourceTextDecoder3.FetchEmbeddedText(1361748780, 1578516910, 1293714793)) Then
                            ' The condition text is built in pieces, executed once for this turno,
                            ' and then cleared so the next qualifying turno starts from empty.
                            strCondicion &= ResourceTextDecoder3.FetchEmbeddedText(502536830, 1578516934, 1293714765)
                            strCondicion &= ResourceTextDecoder3.FetchEmbeddedText(1903649956, 1578516984, 1293714791) & intCveTurno
                            strCondicion &= ResourceTextDecoder3.FetchEmbeddedText(377783091, 1578516988, 1293714785) & intIdHorarioDetalleAuxiliarAjustes
                            strCondicion &= ResourceTextDecoder3.FetchEmbeddedText(932962010, 1578516976, 1293714785) & intIdTipoDeDeterminanteDeTurno
                            ' Only the date part of dtFechaAjuste is kept, taken from its year,
                            ' month and day.
                            strCondicion &= ResourceTextDecoder3.FetchEmbeddedText(1308468371, 1578516982, 1293714787) & Format(New Date(dtFechaAjuste.Year, dtFechaAjuste.Month, dtFechaAjuste.Day), ResourceTextDecoder3.FetchEmbeddedText(397589827, 1578516744, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(260736428, 1578516746, 1293714791)
                            strCondicion &= ResourceTextDecoder3.FetchEmbeddedText(1674698351, 1578516736, 1293714787)
                            Ejecutar_Afectacion(strCondicion, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceTextDecoder3.FetchEmbeddedText(715351799, 1578516740, 1293714785), True)
                            strCondicion = String.Empty

                            ' Reads the start and end hour codes for the new detail id. Only the
                            ' last row's values survive the loop. With no rows, the values from an
                            ' earlier turno, or the initial zeros, are kept.
                            For Each drHorario As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(1681527183, 1578518404, 1293714661) & intIdHorarioDetalleAuxiliarAjustes & ResourceTextDecoder3.FetchEmbeddedText(794182030, 1578518150, 1293714535), ResourceTextDecoder3.FetchEmbeddedText(1175805094, 1578518150, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1763175925, 1578518150, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1206412216, 1578518150, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                intHoraInicio = CInt(drHorario(ResourceTextDecoder3.FetchEmbeddedText(1666941478, 1578518208, 1293714783)))
                                intHoraFin = CInt(drHorario(ResourceTextDecoder3.FetchEmbeddedText(1455628768, 1578518024, 1293714781)))
                            Next
                            ' Only the pairs 1-2 and 0-0 get the entry and exit rewrite. Any other
                            ' pair leaves this turno with just the write above.
                            If (intHoraInicio = 1 And intHoraFin = 2) Or (intHoraInicio = 0 And intHoraFin = 0) Then
                                ' In VB these locals keep their value from the previous turno when
                                ' declared without an initializer inside the loop, so a lookup
                                ' below that returns no rows skips the exit rewrite for this turno.
                                Dim dtHoraInicio As Date
                                Dim dtFechaSalida As Date
                                Dim dtHoraSalida As Date
                                Dim blnEncontrado As Boolean = False

                                ' The lookup key is the first eight characters of the formatted
                                ' adjustment date. The last row's state wins, and no rows skip the
                                ' rest of this turno through Continue For.
                                For Each drDia As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(1919999861, 1578518086, 1293714731) & Mid(Format(dtFechaAjuste, ResourceTextDecoder3.FetchEmbeddedText(1471724587, 1578518134, 1293714805)), 1, 8) & ResourceTextDecoder3.FetchEmbeddedText(675214821, 1578519320, 1293715447), ResourceTextDecoder3.FetchEmbeddedText(1681769477, 1578519320, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(475049822, 1578519320, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1539542552, 1578519320, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                    strParametroEstado = CStr(drDia(ResourceTextDecoder3.FetchEmbeddedText(1723975326, 1578519326, 1293714787)))
                                    blnEncontrado = True
                                Next
                                If Not blnEncontrado Then Continue For
                                ' The flag is cleared before each lookup so that each Continue For
                                ' reflects only its own query.
                                blnEncontrado = False

                                ' Finds the start time that matches the day's state within the new
                                ' detail id.
                                For Each drHoraInicio As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(1529552815, 1578519286, 1293714829) & strParametroEstado & ResourceTextDecoder3.FetchEmbeddedText(84291377, 1578519044, 1293714763) & intIdHorarioDetalleAuxiliarAjustes & ResourceTextDecoder3.FetchEmbeddedText(1721921973, 1578519154, 1293714731), ResourceTextDecoder3.FetchEmbeddedText(1020797622, 1578519154, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(982032061, 1578519154, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1515086325, 1578519154, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                    dtHoraInicio = CDate(drHoraInicio(ResourceTextDecoder3.FetchEmbeddedText(31584824, 1578518940, 1293714815)))
                                    blnEncontrado = True
                                Next
                                If Not blnEncontrado Then Continue For
                                blnEncontrado = False

                                ' dtFechaAjuste is overwritten with a value combining its date
                                ' with the start hour, so every later Format of it carries that
                                ' hour. Only Hour is taken from dtHoraInicio, so its minutes and
                                ' seconds are dropped.
                                Dim dtFechaBase As Date = dtFechaAjuste
                                Dim strHoraInicio As String = dtHoraInicio.Hour & ResourceTextDecoder3.FetchEmbeddedText(178299062, 1578518920, 1293714793)
                                dtFechaAjuste = CDate(dtFechaBase.Date & ResourceTextDecoder3.FetchEmbeddedText(1278968367, 1578518922, 1293714791) & strHoraInicio)

                                ' In the 1-2 case the exit date comes from its own lookup. In the
                                ' 0-0 case below, the adjustment date is reused as the exit date.
                                If intHoraInicio = 1 And intHoraFin = 2 Then
                                    ' Same eight-character date key as before, now taken from the
                                    ' hour-adjusted dtFechaAjuste. The last returned row gives the
                                    ' exit date.
                                    For Each drFechaSalida As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(181175434, 1578519000, 1293714763) & Mid(Format(dtFechaAjuste, ResourceTextDecoder3.FetchEmbeddedText(220950388, 1578518984, 1293714805)), 1, 8) & ResourceTextDecoder3.FetchEmbeddedText(1495093601, 1578519026, 1293714815), ResourceTextDecoder3.FetchEmbeddedText(576311952, 1578519026, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1727084997, 1578519026, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(2070601579, 1578519026, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                        dtFechaSalida = CDate(drFechaSalida(ResourceTextDecoder3.FetchEmbeddedText(1936043926, 1578519008, 1293714795)))
                                        blnEncontrado = True
                                    Next
                                    If Not blnEncontrado Then Continue For
                                    blnEncontrado = False

                                    ' Looks up the state for the exit date, not the entry date,
                                    ' because the exit may fall on another day.
                                    For Each drEstado As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(870303076, 1578518878, 1293714731) & Mid(Format(dtFechaSalida, ResourceTextDecoder3.FetchEmbeddedText(1192284371, 1578518862, 1293714805)), 1, 8) & ResourceTextDecoder3.FetchEmbeddedText(482799298, 1578520304, 1293715447), ResourceTextDecoder3.FetchEmbeddedText(1608604493, 1578520304, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1499197076, 1578520304, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(869079895, 1578520304, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                        strUltimoEstado = CStr(drEstado(ResourceTextDecoder3.FetchEmbeddedText(1944012002, 1578520310, 1293714787)))
                                        blnEncontrado = True
                                    Next
                                    If Not blnEncontrado Then Continue For
                                    blnEncontrado = False

                                    ' Exit time for that state within the new detail id. Only its
                                    ' hour, minute and second are used below.
                                    For Each drHoraSalida As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(749453230, 1578520012, 1293714819) & strUltimoEstado & ResourceTextDecoder3.FetchEmbeddedText(571544836, 1578519834, 1293714763) & intIdHorarioDetalleAuxiliarAjustes & ResourceTextDecoder3.FetchEmbeddedText(745140941, 1578519880, 1293714731), ResourceTextDecoder3.FetchEmbeddedText(810946415, 1578519880, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1284032708, 1578519880, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(2021971643, 1578519880, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                        dtHoraSalida = CDate(drHoraSalida(ResourceTextDecoder3.FetchEmbeddedText(2093257180, 1578519924, 1293714809)))
                                        blnEncontrado = True
                                    Next
                                    If Not blnEncontrado Then Continue For

                                    Dim CveAjusteSalida As String = String.Empty
                                    Dim NombreAjusteSalida As String = String.Empty

                                    ' The parts are joined without zero padding. For 7:05:09 the
                                    ' text holds 7, 5 and 9 between the fetched separators, and
                                    ' CDate must then parse that together with the exit date.
                                    CveAjusteSalida = dtHoraSalida.Hour & ResourceTextDecoder3.FetchEmbeddedText(730836324, 1578519926, 1293714791) & dtHoraSalida.Minute & ResourceTextDecoder3.FetchEmbeddedText(1869558099, 1578519912, 1293714791) & dtHoraSalida.Second

                                    Dim dtDate As Date
                                    dtDate = CDate(dtFechaSalida.Date & ResourceTextDecoder3.FetchEmbeddedText(1744325294, 1578519914, 1293714791) & CveAjusteSalida)

                                    ' The write combines the formatted entry time, the exit time,
                                    ' the new maestro id, the original id, the turno key and the
                                    ' entry time again. Its result is not checked.
                                    Ejecutar_Afectacion(ResourceTextDecoder3.FetchEmbeddedText(614881286, 1578519762, 1293714749) & Format(dtFechaAjuste, ResourceTextDecoder3.FetchEmbeddedText(208460742, 1578519796, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(572497783, 1578519574, 1293714759) & Format(dtDate, ResourceTextDecoder3.FetchEmbeddedText(810055035, 1578519592, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(1518035446, 1578519670, 1293714779) & intIdHorarioMaestro & ResourceTextDecoder3.FetchEmbeddedText(1203009358, 1578521518, 1293714733) & intIdHorarioMaestroOriginal & ResourceTextDecoder3.FetchEmbeddedText(260157027, 1578521586, 1293714769) & intCveTurno & ResourceTextDecoder3.FetchEmbeddedText(2042340211, 1578521352, 1293714755) & Format(dtFechaAjuste, ResourceTextDecoder3.FetchEmbeddedText(1315758421, 1578521386, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(1376418324, 1578521420, 1293714759), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceTextDecoder3.FetchEmbeddedText(1255899738, 1578521408, 1293714785), True)
                                    NombreAjusteSalida = String.Empty
                                Else
                                    ' The 0-0 case: exit and entry share the same date, so only
                                    ' the state and exit-time lookups are needed.
                                    dtFechaSalida = dtFechaAjuste
                                    For Each drEstado As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(111708757, 1578521278, 1293714731) & Mid(Format(dtFechaSalida, ResourceTextDecoder3.FetchEmbeddedText(2031130511, 1578521262, 1293714805)), 1, 8) & ResourceTextDecoder3.FetchEmbeddedText(14325285, 1578520656, 1293715447), ResourceTextDecoder3.FetchEmbeddedText(369118721, 1578520656, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1309837579, 1578520656, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1599501716, 1578520656, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                        strUltimoEstado = CStr(drEstado(ResourceTextDecoder3.FetchEmbeddedText(367813875, 1578520662, 1293714787)))
                                        blnEncontrado = True
                                    Next
                                    If Not blnEncontrado Then Continue For
                                    blnEncontrado = False

                                    ' Same exit-time lookup as the 1-2 path, keyed on the state of
                                    ' the entry date.
                                    For Each drHoraSalida As DataRow In Obtener_dsDeSQL(ResourceTextDecoder3.FetchEmbeddedText(13799611, 1578522412, 1293714819) & strUltimoEstado & ResourceTextDecoder3.FetchEmbeddedText(2094464992, 1578522490, 1293714763) & intIdHorarioDetalleAuxiliarAjustes & ResourceTextDecoder3.FetchEmbeddedText(852687864, 1578522280, 1293714731), ResourceTextDecoder3.FetchEmbeddedText(445710806, 1578522280, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1487853732, 1578522280, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(940354935, 1578522280, 1293714789), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                        dtHoraSalida = CDate(drHoraSalida(ResourceTextDecoder3.FetchEmbeddedText(637912574, 1578522324, 1293714809)))
                                        blnEncontrado = True
                                    Next
                                    If Not blnEncontrado Then Continue For

                                    Dim CveAjusteSalida As String = String.Empty
                                    Dim NombreAjusteSalida As String = String.Empty
                                    CveAjusteSalida = dtHoraSalida.Hour & ResourceTextDecoder3.FetchEmbeddedText(103458174, 1578522326, 1293714791) & dtHoraSalida.Minute & ResourceTextDecoder3.FetchEmbeddedText(1901590330, 1578522312, 1293714791) & dtHoraSalida.Second
                                    Dim dateproyeccion As Date
                                    ' Built the same way as the 1-2 path: exit date plus the
                                    ' unpadded hour, minute and second text.
                                    dateproyeccion = CDate(dtFechaSalida.Date & ResourceTextDecoder3.FetchEmbeddedText(1526280487, 1578522314, 1293714791) & CveAjusteSalida)

                                    ' Same statement shape as the 1-2 write, with dateproyeccion
                                    ' as the exit time.
                                    Ejecutar_Afectacion(ResourceTextDecoder3.FetchEmbeddedText(179483773, 1578522162, 1293714749) & Format(dtFechaAjuste, ResourceTextDecoder3.FetchEmbeddedText(1210491098, 1578522196, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(794763125, 1578522230, 1293714759) & Format(dateproyeccion, ResourceTextDecoder3.FetchEmbeddedText(1152460823, 1578521992, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(82647192, 1578522070, 1293714779) & intIdHorarioMaestro & ResourceTextDecoder3.FetchEmbeddedText(1124386366, 1578521870, 1293714733) & intIdHorarioMaestroOriginal & ResourceTextDecoder3.FetchEmbeddedText(839732100, 1578521938, 1293714769) & intCveTurno & ResourceTextDecoder3.FetchEmbeddedText(233335060, 1578521960, 1293714755) & Format(dtFechaAjuste, ResourceTextDecoder3.FetchEmbeddedText(982927268, 1578521738, 1293714759)) & ResourceTextDecoder3.FetchEmbeddedText(1134887548, 1578521772, 1293714759), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceTextDecoder3.FetchEmbeddedText(1490373414, 1578521760, 1293714785), True)
                                    NombreAjusteSalida = String.Empty
                                End If
                            End If
                        End If

                    Next
                    ClearMemory()
                    ' The answer is stored, and only Yes opens the recalculation form below.
                    DialogResultDes = MessageBox.Show(ResourceTextDecoder3.FetchEmbeddedText(1490829917, 1578521682, 1293714935), ResourceTextDecoder3.FetchEmbeddedText(143052788, 1578521666, 1293714805), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                Else

                    ' Projection reported False. The information message is shown, and
                    ' DialogResultDes stays No, so no recalculation follows.
                    MsgBox(ResourceTextDecoder3.FetchEmbeddedText(28128375, 1578523396, 1293714855), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1690440125, 1578523444, 1293714805))
                End If
                ' Lets pending UI messages, such as the closed dialog's repaint, be processed
                ' before the modal form or the focus change.
                My.Application.DoEvents()

                If DialogResultDes = DialogResult.Yes Then
                    ' IniciarForma runs before ShowDialog. Dispose runs right after the modal form
                    ' closes, so the field then refers to a disposed form until the next Yes.
                    _recalcularEventosForm = New FrmRecalcularEventos
                    _recalcularEventosForm.IniciarForma()
                    _recalcularEventosForm.ShowDialog()
                    _recalcularEventosForm.Dispose()
                End If
                ' Reached after both the projected and the non-projected branches, returning focus
                ' to the employee grid.
                dgvEmpleadosRegistrados.Focus()
            Else
                ' The adjustment write returned zero or less. No read-back, projection or id
                ' change happens, and the form's ids keep their previous values.
                Me.Cursor = Cursors.Default
                MsgBox(ResourceTextDecoder3.FetchEmbeddedText(461558477, 1578523388, 1293714909), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1022694187, 1578523372, 1293714805))
            End If
        Catch sqlex As SqlClient.SqlException
            ' SQL errors from any step inside the Try, including the loop's writes, go to the
            ' SQL-specific handler. Writes already executed before the error are not undone here.
            LanzarFormaDeExcepciones_SQL(sqlex, ResourceTextDecoder3.FetchEmbeddedText(1137074783, 1578523372, 1293714789))
        Catch ex As Exception
            ' Any other failure, such as an empty read-back or a failed CDate or CInt conversion,
            ' goes to the general handler.
            LanzarFormaDeExcepciones(ex, ResourceTextDecoder3.FetchEmbeddedText(961730997, 1578523372, 1293714789))
        End Try

        ' Restores the cursor once a handler returns, since the handlers themselves do not reset
        ' it here.
        Me.Cursor = Cursors.Default

    End Sub
End Class
End Namespace
