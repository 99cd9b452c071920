Imports csHamsterII.csHamsterII
Imports VB = Microsoft.VisualBasic
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Runtime.InteropServices
Imports TempoMantenimiento
Imports System.Data.SqlClient

Namespace TalviVan

Partial Public Class FrmMovilExtraccionAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each grid row, looks for exactly one _filteredView row whose UID_Marca equals the row's
    ''' idUsuario and whose Date_Sth equals its Fecha. For that match it builds a statement framed
    ''' by Chequeos_Iniciales and Chequeos_Finales, runs it through
    ''' Ejecutar_AfectacionDevuelveString and adds the two tab-separated counts in the reply.
    ''' Returns True only when the loop finished without an exception and the last statement run got
    ''' a non-empty reply. The log is shown in every case.
    ''' </summary>
    Public Function Proceso_Grabado_y_Generacion_Exitosos_ConRelacion(pGrabarEnBaseA As String) As Boolean
        Dim sResultado As Boolean = False

        ' The wait cursor and the hidden progress window are both restored after the Try block,
        ' whether it ends normally or through the Catch.
        Cursor = Cursors.WaitCursor
        HabilitarBotones(True)

        modFunciones.InhabilitarShowWindow()

        ' Set to "Visitas" for every row and written into each statement between two DecodeString
        ' pieces.
        Dim sTipoRegistro As String = String.Empty
        Dim LogStringAcumulado_Grupal As String = String.Empty
        Dim ResultadoAfectacion As String = String.Empty
        ' Summed from the tab-separated reply of each statement. Together with the next counter,
        ' it decides whether the advice block or the header is written.
        Dim MarcasProcesadas_Acumuladas As Integer = 0
        Dim Marcas_Fecha_Errada_Acumuladas As Integer = 0
        Dim Id_Usuario As String = String.Empty
        Dim Anio_Captura As Integer = 0
        ' Both values are taken from the single matching filtered row and written into that row's
        ' statement.
        Dim iIdUser As Integer = 0
        Dim iIdFormaProceso As Integer = 0

        ' Built once, before the loop, from DecodeString pieces. It opens every row's statement.
        Dim Chequeos_Iniciales As String = String.Empty
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(1416487278, 1905423810, 1377805742)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(1498063917, 1905423628, 1377805752)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(258537633, 1905423700, 1377805754)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(1200919649, 1905423608, 1377805782)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(104390755, 1905423404, 1377805782)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(1105435033, 1905423424, 1377805798)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(1548096166, 1905424356, 1377805798)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(991843323, 1905424248, 1377805798)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(1429003700, 1905424028, 1377805798)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(111835138, 1905423988, 1377805610)
        Chequeos_Iniciales &= ResourceStringLoaderTen.DecodeString(533661985, 1905422800, 1377805598)

        ' Built once as well. It closes every row's statement after all of that row's values.
        Dim Chequeos_Finales As String = String.Empty
        Chequeos_Finales &= ResourceStringLoaderTen.DecodeString(1763340213, 1905422506, 1377805608)
        Chequeos_Finales &= ResourceStringLoaderTen.DecodeString(526722751, 1905422344, 1377805596)
        Chequeos_Finales &= ResourceStringLoaderTen.DecodeString(1990704128, 1905423310, 1377805636)
        Chequeos_Finales &= ResourceStringLoaderTen.DecodeString(1722426356, 1905422980, 1377805636)
        Chequeos_Finales &= ResourceStringLoaderTen.DecodeString(1178568813, 1905397242, 1377805444)

        Try
            Dim sLogStringAcumulado As String = String.Empty

            Dim Id_Empleado As Integer = 0
            ' Rises by one for each row in all three branches (no match, several matches and
            ' single match), so it ends equal to the number of rows handled.
            Dim Final_Total_Procesado As Integer = 0

            ' The progress window shows the 1-based row number, so index 4 shows 5.
            For Each R As DataGridViewRow In Me.dgvRegistros.Rows

                modFunciones.HabilitarShowWindow("Procesando empleado número tempo: " & R.Index + 1, Color.White, Color.Blue, False, "normal")

                sTipoRegistro = "Visitas"

                ' The user id and the capture year come from the idUsuario and Fecha columns, read
                ' by name rather than position.
                Id_Usuario = dgvRegistros.Item("idUsuario", R.Index).Value.ToString
                Anio_Captura = CDate(dgvRegistros.Item("Fecha", R.Index).Value).Year

                ' The filter is cleared, then rebuilt for this row. Both bounds are the same
                ' FechaHaciaANSI text of Fecha, so Date_Sth must equal that value exactly.
                _filteredView.RowFilter = Nothing
                _filteredView.RowFilter = "UID_Marca='" & Id_Usuario & "'" & " AND  (Date_Sth >= '" & modZK_Funciones.FechaHaciaANSI(dgvRegistros.Item("Fecha", R.Index).Value) & "' and Date_Sth <= '" & modZK_Funciones.FechaHaciaANSI(dgvRegistros.Item("Fecha", R.Index).Value) & "')"

                If _filteredView.Count = 0 Then ' Significa que no esta id_user inicial, ni id_user mo final

                    ' No match means nothing is sent. The log line starts with the row number
                    ' zero-padded to four digits (index 6 gives "0007"), followed by grid values
                    ' and DecodeString pieces.
                    LogStringAcumulado_Grupal += vbCrLf & vbCrLf & Strings.Right("0000" & (R.Index + 1).ToString, 4) & "-.No se pudo relacionar con el sistema base= + " & Format(CDate(dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(781644745, 1905397700, 1377805720), R.Index).Value), ResourceStringLoaderTen.DecodeString(213419340, 1905397544, 1377805718)) & ResourceStringLoaderTen.DecodeString(66258095, 1905397504, 1377805738) & dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(507491855, 1905397616, 1377805714), R.Index).Value & ResourceStringLoaderTen.DecodeString(1850736231, 1905397614, 1377805708) & dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(2006571443, 1905397604, 1377805700), R.Index).Value & ResourceStringLoaderTen.DecodeString(354785587, 1905397606, 1377805696) & ResourceStringLoaderTen.DecodeString(2052104299, 1905397594, 1377805702)

                    Final_Total_Procesado = Final_Total_Procesado + 1

                ElseIf _filteredView.Count > 1 Then '   Significa que hay dos marcas_procesadas con la misma hora_minuto

                    ' Several matches are handled the same way. A "Problemas con" line is logged
                    ' and no statement is run.
                    LogStringAcumulado_Grupal += vbCrLf & vbCrLf & Strings.Right("0000" & (R.Index + 1).ToString, 4) & "-.Problemas con + " & Format(CDate(dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1040331852, 1905397456, 1377805720), R.Index).Value), ResourceStringLoaderTen.DecodeString(2033236733, 1905397444, 1377805718)) & ResourceStringLoaderTen.DecodeString(180643107, 1905397358, 1377805784) & dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1798568347, 1905397342, 1377805714), R.Index).Value & ResourceStringLoaderTen.DecodeString(1144604009, 1905397324, 1377805708) & dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1527112570, 1905397314, 1377805700), R.Index).Value & ResourceStringLoaderTen.DecodeString(1126496996, 1905397316, 1377805696) & ResourceStringLoaderTen.DecodeString(1931974624, 1905396152, 1377805702)

                    Final_Total_Procesado = Final_Total_Procesado + 1

                Else
                    ' Exactly one match. CInt fails on a non-numeric idUser or Id_Forma_Proceso,
                    ' which sends control to the Catch.
                    iIdUser = CInt(_filteredView(0).Item("idUser"))
                    iIdFormaProceso = CInt(_filteredView(0).Item("Id_Forma_Proceso"))

                    ' The statement is reset here so no text from the previous row carries over,
                    ' then it starts with Chequeos_Iniciales.
                    sLogStringAcumulado = String.Empty
                    sLogStringAcumulado &= Chequeos_Iniciales

                    ' Starts from the grid's idUsuario. The loop below replaces it with the Id of
                    ' the last row read from BD_Padre.dbo.Cat_Empleados, and it keeps the grid
                    ' value when that query returns no rows.
                    Id_Empleado = CInt(R.Cells("idUsuario").Value.ToString)

                    Dim ds_SqlServer_Catalogo_Cat_GruposEmpleados As DataSet = modLMDs.Obtener_dsDeSQL("SELECT *  FROM  BD_Padre.dbo.Cat_Empleados where Id= " & CStr(Id_Empleado) & ResourceStringLoaderTen.DecodeString(87869149, 1905395972, 1377805730), ResourceStringLoaderTen.DecodeString(1041548540, 1905395972, 1377805698), ResourceStringLoaderTen.DecodeString(580348371, 1905395972, 1377805698), ResourceStringLoaderTen.DecodeString(293087785, 1905395972, 1377805698), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

                    For Each drEmpleado As DataRow In ds_SqlServer_Catalogo_Cat_GruposEmpleados.Tables(0).Rows
                        Id_Empleado = drEmpleado("Id")
                    Next

                    ' Passes Id_Folio and the Fecha date as yyyy-MM-dd with dashes. Its text
                    ' follows Chequeos_Iniciales.
                    Dim NoRepetir_Respuesta = stringNoRepetirRegistros(dgvRegistros.Item("Id_Folio", R.Index).Value, Format(CDate(dgvRegistros.Item("Fecha", R.Index).Value), "yyyy-MM-dd"))

                    sLogStringAcumulado &= NoRepetir_Respuesta

                    ' The order of these appends is the order of the pieces in the statement.
                    ' Fixed DecodeString text alternates with values taken from the grid and the
                    ' session.
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1956251393, 1905395946, 1377805772)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1104656379, 1905396716, 1377805440)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1876721121, 1905396698, 1377805708)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(359125999, 1905396700, 1377805696) & R.Cells(ResourceStringLoaderTen.DecodeString(661176981, 1905396684, 1377805714)).Value.ToString
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(695992194, 1905396676, 1377805706)
                    sLogStringAcumulado += ResourceStringLoaderTen.DecodeString(2140332583, 1905396536, 1377805702) & dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(354201771, 1905396542, 1377805700), R.Index).Value

                    Dim sTipoIncidencia As String
                    ' The type text is chosen by comparing one grid column with 1000, 1001 and
                    ' 1002. Each value has its own DecodeString text, and any other value takes
                    ' the fourth.
                    If dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1062774008, 1905396504, 1377805720), R.Index).Value = 1000 Then
                        sTipoIncidencia = ResourceStringLoaderTen.DecodeString(512738906, 1905396506, 1377805696)
                    ElseIf dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(119977695, 1905396484, 1377805720), R.Index).Value = 1001 Then
                        sTipoIncidencia = ResourceStringLoaderTen.DecodeString(617131661, 1905396486, 1377805696)
                    ElseIf dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(37197196, 1905396576, 1377805720), R.Index).Value = 1002 Then
                        sTipoIncidencia = ResourceStringLoaderTen.DecodeString(1397387836, 1905396578, 1377805696)
                    Else
                        sTipoIncidencia = ResourceStringLoaderTen.DecodeString(1666942690, 1905396580, 1377805696)
                    End If

                    ' The chosen type text is placed between two fixed pieces.
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1626168506, 1905396570, 1377805700) & sTipoIncidencia & ResourceStringLoaderTen.DecodeString(61575227, 1905396572, 1377805696)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1552080887, 1905396564, 1377805706)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1365655155, 1905396398, 1377805736) & Format(CDate(dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1080985371, 1905396360, 1377805720), R.Index).Value), ResourceStringLoaderTen.DecodeString(668524474, 1905396458, 1377805728)) & ResourceStringLoaderTen.DecodeString(1503997457, 1905396462, 1377805702)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1118392228, 1905396442, 1377805710)
                    ' The session user gl_Ad.idUsuario is written here and again further down.
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1701319188, 1905396446, 1377805702) & modVariables.gl_Ad.idUsuario
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(244004513, 1905396420, 1377805716)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(2123823338, 1905396272, 1377805710)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1744409402, 1905396276, 1377805702)

                    ' CInt of a grid column. A value that cannot be converted throws, which stops
                    ' the loop through the Catch.
                    Dim iValorRegistro As Integer = CInt(dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1130301759, 1905396264, 1377805702), R.Index).Value)

                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1322851867, 1905396350, 1377805748)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(2020076964, 1905395116, 1377805772)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(2032595078, 1905395176, 1377805758)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(872728114, 1905395174, 1377805708)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(14548393, 1905395144, 1377805712)
                    ' The converted number is written back as text at this point in the statement.
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1205813638, 1905395148, 1377805702) & CStr(iValorRegistro)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(115532196, 1905395136, 1377805702)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1424697895, 1905395056, 1377805778)
                    sLogStringAcumulado += ResourceStringLoaderTen.DecodeString(345204399, 1905395058, 1377805696) & dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1140680279, 1905395048, 1377805700), R.Index).Value
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(2101553306, 1905395054, 1377805700) & Format(CDate(dgvRegistros.Item(ResourceStringLoaderTen.DecodeString(1611797716, 1905395016, 1377805720), R.Index).Value), ResourceStringLoaderTen.DecodeString(1457593229, 1905394858, 1377805728)) & ResourceStringLoaderTen.DecodeString(1014114710, 1905394860, 1377805696)
                    ' Then come the matched idUser, the raw Id_Usuario, the capture year, the
                    ' process form id, the session user, sTipoRegistro and the target base
                    ' pGrabarEnBaseA, in that order.
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(106845449, 1905394848, 1377805702) & CStr(iIdUser)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1701974538, 1905394854, 1377805700) & Id_Usuario & ResourceStringLoaderTen.DecodeString(978518150, 1905394840, 1377805696)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1172802713, 1905394844, 1377805702) & CStr(Anio_Captura)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1207158828, 1905394832, 1377805702) & CStr(iIdFormaProceso)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(934005007, 1905394836, 1377805702) & modVariables.gl_Ad.idUsuario
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(887192867, 1905394826, 1377805700) & sTipoRegistro & ResourceStringLoaderTen.DecodeString(652417254, 1905394828, 1377805696)
                    sLogStringAcumulado = sLogStringAcumulado & ResourceStringLoaderTen.DecodeString(1146267846, 1905394818, 1377805700) & pGrabarEnBaseA & ResourceStringLoaderTen.DecodeString(1838223335, 1905394820, 1377805696)
                    sLogStringAcumulado &= ResourceStringLoaderTen.DecodeString(1069580111, 1905394940, 1377805706)

                    ' Chequeos_Finales comes last.
                    sLogStringAcumulado &= Chequeos_Finales

                    ' Runs the statement on the configured system and instance. The row counts as
                    ' processed whatever the reply.
                    ResultadoAfectacion = modLMDs.Ejecutar_AfectacionDevuelveString(sLogStringAcumulado, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringLoaderTen.DecodeString(2046308398, 1905394928, 1377805702))
                    Final_Total_Procesado = Final_Total_Procesado + 1

                    ' The reply is split at its first tab: "5", tab, "2" adds 5 to the processed
                    ' marks and 2 to the wrong-date marks. A reply without a tab makes the length
                    ' passed to Mid -1, which throws into the Catch.
                    If ResultadoAfectacion.Length > 0 Then
                        Dim pos As Integer = InStr(ResultadoAfectacion, vbTab, CompareMethod.Text)
                        MarcasProcesadas_Acumuladas = MarcasProcesadas_Acumuladas + CInt(Mid(ResultadoAfectacion, 1, pos - 1))
                        Marcas_Fecha_Errada_Acumuladas = Marcas_Fecha_Errada_Acumuladas + CInt(Mid(ResultadoAfectacion, pos + 1))
                    End If

                End If
            Next

            modFunciones.HabilitarShowWindow("Generando el reporte de Logs. ", Color.White, Color.Blue, False, "normal")

            ' When both totals are zero, the advice block, which includes
            ' NombreDelSistemaChecador, is appended after the row messages.
            If MarcasProcesadas_Acumuladas + Marcas_Fecha_Errada_Acumuladas = 0 Then

                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(1239577497, 1905394766, 1377805702)
                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(601336142, 1905395516, 1377805580)
                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(1866373688, 1905395504, 1377805702)
                LogStringAcumulado_Grupal = LogStringAcumulado_Grupal & ResourceStringLoaderTen.DecodeString(1142645615, 1905395554, 1377805776) & modVariables.ini_Ad.NombreDelSistemaChecador
                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(453078716, 1905395558, 1377805702)
                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(471615818, 1905395408, 1377805576)
                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(136604410, 1905395412, 1377805702)
                LogStringAcumulado_Grupal &= ResourceStringLoaderTen.DecodeString(1318013277, 1905395400, 1377805702)

            End If

            ' Otherwise the header goes in front. The counts are zero-padded to five digits, so 42
            ' becomes "00042" and a longer number keeps only its last five digits.
            If MarcasProcesadas_Acumuladas + Marcas_Fecha_Errada_Acumuladas > 0 Then

                LogStringAcumulado_Grupal = "Sistema Origen: (" & modVariables.ini_Ad.NombreDelSistemaChecador & ") para las marcas_procesadas del " & Strings.Right("000000000" & CStr(MarcasProcesadas_Acumuladas), 5) & ResourceStringLoaderTen.DecodeString(311142409, 1905394088, 1377805702) & ResourceStringLoaderTen.DecodeString(2007072486, 1905394128, 1377805786) & Strings.Right("000000000" & CStr(Marcas_Fecha_Errada_Acumuladas), 5) & ResourceStringLoaderTen.DecodeString(1960060977, 1905394126, 1377805702) & ResourceStringLoaderTen.DecodeString(1098501566, 1905394114, 1377805702) & LogStringAcumulado_Grupal

            End If

            ' The result depends only on the last reply, so a run where no row matched returns
            ' False.
            If ResultadoAfectacion.Length > 0 Then
                sResultado = True
            End If
        Catch ex As Exception
            ' The exception message and the trimmed stack trace are added to the log, and nothing
            ' is rethrown. Rows before the failing one have already been run, and sResultado stays
            ' False.
            LogStringAcumulado_Grupal = LogStringAcumulado_Grupal & ResourceStringLoaderTen.DecodeString(1946625646, 1905395236, 1377805742) & ex.Message & ResourceStringLoaderTen.DecodeString(926796318, 1905395206, 1377805728) & ex.StackTrace.ToString.Trim() & ResourceStringLoaderTen.DecodeString(481611424, 1905395326, 1377805706)

        End Try

        ' Reached after either ending of the Try block.
        modFunciones.InhabilitarShowWindow()
        Cursor = Cursors.Default

        ' The log is always shown, even after an exception or when no row matched.
        LanzarBitacora(Me, LogStringAcumulado_Grupal, ResourceStringLoaderTen.DecodeString(1461868743, 1905393938, 1377805746))

        Return sResultado

    End Function

End Class
End Namespace
