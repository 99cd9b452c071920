Namespace TalviVan
''' <summary>
''' Imports permission rows from a spreadsheet that the caller loads into dsImportacion.
''' ImportarPermisos is the entry point: it checks the headers, reads the file's overall date span
''' and loads the rows already stored for that span into dt_Resultados. It then validates and stages
''' each spreadsheet row and finally sends one SQL batch built from every staged row. Per-row state
''' is kept in instance fields, so rows must be handled one at a time, validation first and saving
''' second.
''' </summary>
Public Class ImportacionPermisos

#Region "Variables y Constructor"

    ''' <summary>
    ''' Copied once, when the instance is built; later changes to
    ''' gl_Ad.IdEmpresaRegistradaSeleccionada do not reach the lookups that use this field, although
    ''' QueryParaEmpleados reads gl_Ad directly on every call.
    ''' </summary>
    Dim idEmpresaRegistradaSeleccionada As Integer = gl_Ad.IdEmpresaRegistradaSeleccionada
    Dim sqlConsultaEmpleados As String = String.Empty
    ''' <summary>
    ''' Holds the result of DataTable.Compute over the whole sheet, converted to String.
    ''' ConsultadeEmpleadosPermisos later parses it with CDate to bound the query of existing
    ''' permissions.
    ''' </summary>
    Private Dim_fechaInicio As String
    Private Dim_fechaTermino As String
    ''' <summary>
    ''' The four codes accepted in the block column. Array.IndexOf compares them by exact,
    ''' case-sensitive equality after Trim, so any other spelling rejects the row.
    ''' </summary>
    Dim incidenciasExentas() As String = {ResourceStringDecoder92.Decode(1281213931, 2033139758, 2105385578), ResourceStringDecoder92.Decode(1924335917, 2033139748, 2105385578), ResourceStringDecoder92.Decode(1530847501, 2033139738, 2105385578), ResourceStringDecoder92.Decode(843485225, 2033139728, 2105385578)}
    ''' <summary>
    ''' Set by TryParseExact during validation and read afterwards by GuardarPermiso, so the two
    ''' methods must run on the same row one after the other.
    ''' </summary>
    Private fechaIniciodePermisoExcel As Date
    Private fechaFinDePermisoExcel As Date
    Private Empleado_Texto As String
    Private idEmpleado As Integer
    Private Bloqueo_Texto As String
    Private Comentario_Texto As String
    Private idBloqueo_Texto As Integer
    Private Goce_Texto As String
    ''' <summary>
    ''' Chosen in ValidaImportacionDePermisosPorColumna from the block code; GuardarPermiso branches
    ''' on it to decide how the stored start and end are built.
    ''' </summary>
    Private idGoce_Texto As String
    Private MensajeEncabezado As String = ResourceStringDecoder92.Decode(132873892, 2033139936, 2105385564)
    ''' <summary>
    ''' Accumulates one appended message per rejected row. It is only ever appended to, so messages
    ''' from earlier calls on the same instance stay in it and appear in the text that
    ''' ImportarPermisos returns.
    ''' </summary>
    Private MensajeErrorPrimario As String = ResourceStringDecoder92.Decode(1182136237, 2033139890, 2105385566)
    Private MensajeErrorSecundario As String = ResourceStringDecoder92.Decode(1711127563, 2033139890, 2105385580)
    Private MensajeErrorTerciario As String = ResourceStringDecoder92.Decode(785992510, 2033139890, 2105385580)
    ''' <summary>
    ''' Public so the caller can fill Tables(0) before calling ImportarPermisos. With no table
    ''' present, Tables(0) throws IndexOutOfRangeException.
    ''' </summary>
    Public dsImportacion As New DataSet
    ''' <summary>
    ''' Schema is built once by the constructor. Rows are cleared and reloaded by
    ''' EjecutaConsultaVaciaPermisos, then extended by GuardarPermiso, and finally turned into SQL
    ''' by GuardarImportacionDePermisos.
    ''' </summary>
    Private dt_Resultados As New DataTable
    Public Sub New()
        ' The columns must exist before any NewRow call, because both EjecutaConsultaVaciaPermisos
        ' and GuardarPermiso index the new rows by column name.
        CreaResultadosVaciosPermisos()
    End Sub

#End Region

#Region "Metodos Publicos"

    ''' <summary>
    ''' Returns a text report built from the header, the accumulated row messages and the two
    ''' counters. The date span has to be computed before EjecutaConsultaVaciaPermisos runs, because
    ''' that query reads Dim_fechaInicio and Dim_fechaTermino.
    ''' </summary>
    Public Function ImportarPermisos() As String
        Dim errorCount As Integer = 0
        Dim successCount As Integer = 0
        If Not Es_Excel_Valido_Para_Importar_Permisos() Then
            ' The user has already seen a message box from the header check. The Boolean False is
            ' handed back through the String result type.
            Return False
        End If

        ' An empty sheet stops here, before Compute could return DBNull for the date span.
        If dsImportacion.Tables(0).Rows.Count <= 0 Then
            Return ResourceStringDecoder92.Decode(263684437, 2033150272, 2105385546)
        End If

        If Not Obtener_primerYUltimoDiaDeApplicacionExcel() Then
            Return ResourceStringDecoder92.Decode(136935840, 2033150230, 2105385562)
        End If
        ' Clears and reloads dt_Resultados with the rows already stored for the file's span. The
        ' final batch therefore covers these rows as well as the ones imported below.
        Call EjecutaConsultaVaciaPermisos()

        For Each currentRow As DataRow In Me.dsImportacion.Tables(0).Rows
            ' successCount goes up once for every row read. errorCount goes up once for every row
            ' that both passes validation and is staged by GuardarPermiso. Both numbers are
            ' reported in the returned text.
            successCount += 1
            ' AndAlso matters here: GuardarPermiso reads the fields that validation has just set,
            ' so it must not run when validation fails partway and leaves values from an earlier
            ' row.
            If ValidaImportacionDePermisosPorColumna(currentRow) AndAlso GuardarPermiso(currentRow) Then
                errorCount += 1
            End If
        Next

        ' Runs once after the loop, so all rows go to the database in one batch rather than one
        ' statement per row.
        Call GuardarImportacionDePermisos()

        Return MensajeEncabezado & MensajeErrorPrimario & ResourceStringDecoder92.Decode(1358393783, 2033150436, 2105385538) & errorCount & ResourceStringDecoder92.Decode(822173300, 2033150342, 2105385486) & successCount.ToString()
    End Function

#End Region

#Region "Metodos Privados"
    ''' <summary>
    ''' Runs the stored query template chosen by SeleccionaQuery, with a placeholder replaced by the
    ''' employee filter and the date filter. Each of the thirteen result columns is copied into a
    ''' fresh row of dt_Resultados.
    ''' </summary>
    Private Sub EjecutaConsultaVaciaPermisos()

        ' Only rows are cleared; the column schema built in the constructor is kept.
        dt_Resultados.Rows.Clear()

        For Each row As DataRow In EjecutaConsulta(SeleccionaQuery(ResourceStringDecoder92.Decode(817278231, 2033150784, 2105385566)).Replace(ResourceStringDecoder92.Decode(1626889821, 2033150782, 2105385570), QueryParaEmpleados() + ConsultadeEmpleadosPermisos()), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0).Rows

            Dim newRow As DataRow = dt_Resultados.NewRow()

            newRow(ResourceStringDecoder92.Decode(772897765, 2033150752, 2105385598)) = row(ResourceStringDecoder92.Decode(1966386521, 2033150738, 2105385598))
            newRow(ResourceStringDecoder92.Decode(1619694966, 2033150734, 2105385568)) = row(ResourceStringDecoder92.Decode(810321964, 2033150970, 2105385568))
            newRow(ResourceStringDecoder92.Decode(186586469, 2033150954, 2105385596)) = row(ResourceStringDecoder92.Decode(1696941547, 2033150938, 2105385596))
            newRow(ResourceStringDecoder92.Decode(2088493142, 2033150928, 2105385578)) = row(ResourceStringDecoder92.Decode(1051848805, 2033150934, 2105385578))
            newRow(ResourceStringDecoder92.Decode(1594304830, 2033150914, 2105385568)) = row(ResourceStringDecoder92.Decode(1819025399, 2033150910, 2105385568))
            newRow(ResourceStringDecoder92.Decode(1623610785, 2033150892, 2105385570)) = row(ResourceStringDecoder92.Decode(666572463, 2033150874, 2105385570))
            newRow(ResourceStringDecoder92.Decode(253559377, 2033150862, 2105385592)) = row(ResourceStringDecoder92.Decode(523548887, 2033150066, 2105385592))
            newRow(ResourceStringDecoder92.Decode(1229644241, 2033150040, 2105385594)) = row(ResourceStringDecoder92.Decode(1714063695, 2033150030, 2105385594))
            newRow(ResourceStringDecoder92.Decode(1142379034, 2033150002, 2105385592)) = row(ResourceStringDecoder92.Decode(325874813, 2033149990, 2105385592))
            newRow(ResourceStringDecoder92.Decode(1808473181, 2033149970, 2105385568)) = row(ResourceStringDecoder92.Decode(819156833, 2033149966, 2105385568))
            newRow(ResourceStringDecoder92.Decode(1106635075, 2033150198, 2105385588)) = row(ResourceStringDecoder92.Decode(1576677301, 2033150174, 2105385588))
            newRow(ResourceStringDecoder92.Decode(390994059, 2033150136, 2105385590)) = row(ResourceStringDecoder92.Decode(475804138, 2033150114, 2105385590))
            newRow(ResourceStringDecoder92.Decode(1288296109, 2033150094, 2105385584)) = row(ResourceStringDecoder92.Decode(1349244408, 2033150314, 2105385584))

            dt_Resultados.Rows.Add(newRow)
        Next

    End Sub

    ''' <summary>
    ''' The sheet needs at least seven columns, and the first seven must carry these exact names in
    ''' this exact order. Extra columns after the seventh are allowed. On a mismatch the user gets a
    ''' warning box and False is returned.
    ''' </summary>
    Private Function Es_Excel_Valido_Para_Importar_Permisos()
        If dsImportacion.Tables(0).Columns.Count >= 7 AndAlso dsImportacion.Tables(0).Columns(0).ColumnName = ResourceStringDecoder92.Decode(884709337, 2033143240, 2105385584) AndAlso dsImportacion.Tables(0).Columns(1).ColumnName = ResourceStringDecoder92.Decode(26461458, 2033143216, 2105385588) AndAlso dsImportacion.Tables(0).Columns(2).ColumnName = ResourceStringDecoder92.Decode(1095427130, 2033143206, 2105385594) AndAlso dsImportacion.Tables(0).Columns(3).ColumnName = ResourceStringDecoder92.Decode(1914828452, 2033143178, 2105385592) AndAlso dsImportacion.Tables(0).Columns(4).ColumnName = ResourceStringDecoder92.Decode(660240621, 2033142396, 2105385598) AndAlso dsImportacion.Tables(0).Columns(5).ColumnName = ResourceStringDecoder92.Decode(1806496210, 2033142368, 2105385592) AndAlso dsImportacion.Tables(0).Columns(6).ColumnName = ResourceStringDecoder92.Decode(860980729, 2033142364, 2105385568) Then

            Return True
        Else
            MsgBox(ResourceStringDecoder92.Decode(1554743928, 2033142516, 2105385476), MsgBoxStyle.Exclamation, ResourceStringDecoder92.Decode(1148019127, 2033142500, 2105385596))
            Return False
        End If

    End Function
    Private Function Obtener_primerYUltimoDiaDeApplicacionExcel() As Boolean
        Try
            ' Compute applies an aggregate expression and a row filter across every row of the
            ' sheet. The Object it returns is stored as a String, so a DBNull result raises an
            ' exception here, which the Catch handles.
            Dim_fechaInicio = dsImportacion.Tables(0).Compute(ResourceStringDecoder92.Decode(1806854950, 2033143164, 2105385550), ResourceStringDecoder92.Decode(1026079210, 2033143164, 2105385580))
            Dim_fechaTermino = dsImportacion.Tables(0).Compute(ResourceStringDecoder92.Decode(1727410741, 2033143130, 2105385586), ResourceStringDecoder92.Decode(1247579620, 2033143130, 2105385580))
            ' Each CDate is only a parse test; the dates are not kept. If either value cannot be
            ' read as a date, control jumps to the Catch and the import stops.
            Dim fechaComprobada As Date = CDate(Dim_fechaInicio)
            fechaComprobada = CDate(Dim_fechaTermino)

            Return True
        Catch ex As Exception
            ' Shows the warning itself; the caller only returns a fixed message.
            MsgBox(ResourceStringDecoder92.Decode(2136865950, 2033143292, 2105385486), MsgBoxStyle.Exclamation, ResourceStringDecoder92.Decode(1185071045, 2033143276, 2105385596))
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Checks a single row and leaves its parsed values in the instance fields for GuardarPermiso.
    ''' Each failure appends a message naming the employee text and returns False at the first rule
    ''' broken. Checks run in order: numeric employee code, start date, end date, block code, date
    ''' order, comment length.
    ''' </summary>
    Private Function ValidaImportacionDePermisosPorColumna(currentRow As DataRow) As Boolean


        Empleado_Texto = currentRow(ResourceStringDecoder92.Decode(1293276407, 2033151688, 2105385584)).ToString().Trim()

        '--Validar si Empleado_Texto es numeric para poder tomarlo en la cadena de sql
        If Not IsNumeric(Empleado_Texto) Then
            MensajeErrorPrimario += ResourceStringDecoder92.Decode(1137068554, 2033151628, 2105385512) & Empleado_Texto & ResourceStringDecoder92.Decode(1560722268, 2033151834, 2105385538) & Empleado_Texto & ResourceStringDecoder92.Decode(2059939160, 2033151838, 2105385576)
            Return False
        End If

        ' These three database lookups run before any date is checked, so a row that later fails
        ' on its dates has still cost three queries.
        idEmpleado = Obtener_id_Empleado(Empleado_Texto, idEmpresaRegistradaSeleccionada)
        idBloqueo_Texto = Obtener_idBloqueo(idEmpleado, idEmpresaRegistradaSeleccionada)
        Goce_Texto = Obtener_Goce_Empleado(idEmpleado, idEmpresaRegistradaSeleccionada)

        '--Validar Fecha de Inicio
        Dim DateFormatString = ResourceStringDecoder92.Decode(1721753530, 2033151806, 2105385548)
        ' This local has the same name as the class field, so it hides the field inside this
        ' method. The span computed by Obtener_primerYUltimoDiaDeApplicacionExcel is left
        ' untouched. The value is two sheet columns joined by a fixed separator.
        Dim Dim_fechaInicio As String = currentRow(ResourceStringDecoder92.Decode(1222466690, 2033151782, 2105385588)).ToString & ResourceStringDecoder92.Decode(1784838194, 2033151768, 2105385582) & currentRow(ResourceStringDecoder92.Decode(1945264233, 2033151758, 2105385594)).ToString()
        ' Parsing uses the invariant culture and one exact format, so the sheet's text must match
        ' that format character for character whatever the machine's regional settings are. On
        ' success the parsed value lands directly in the field.
        If Not Date.TryParseExact(Dim_fechaInicio, DateFormatString, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fechaIniciodePermisoExcel) Then
            MensajeErrorPrimario += ResourceStringDecoder92.Decode(810357790, 2033151898, 2105385472) + Dim_fechaInicio + ResourceStringDecoder92.Decode(237878971, 2033151080, 2105385538) + Empleado_Texto + ResourceStringDecoder92.Decode(369688615, 2033151084, 2105385576)
            Return False
        End If

        '--Validar Fecha fin
        Dim Dim_fechaTermina As String = currentRow(ResourceStringDecoder92.Decode(974654136, 2033151056, 2105385592)).ToString & ResourceStringDecoder92.Decode(333050627, 2033151058, 2105385582) & currentRow(ResourceStringDecoder92.Decode(1020613437, 2033151044, 2105385598)).ToString()
        If Not Date.TryParseExact(Dim_fechaTermina, DateFormatString, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fechaFinDePermisoExcel) Then
            MensajeErrorPrimario += ResourceStringDecoder92.Decode(728504598, 2033151184, 2105385472) + Dim_fechaTermina + ResourceStringDecoder92.Decode(28830, 2033151150, 2105385538) + Empleado_Texto + ResourceStringDecoder92.Decode(1751727763, 2033151138, 2105385576)
            Return False
        End If

        '--Validar si Bloqeo_Texto existe en el catalogo de necesidades
        Bloqueo_Texto = currentRow(ResourceStringDecoder92.Decode(607417021, 2033151126, 2105385592)).ToString().Trim()
        If Array.IndexOf(incidenciasExentas, Bloqueo_Texto) = -1 Then
            MensajeErrorPrimario += ResourceStringDecoder92.Decode(1509433537, 2033151322, 2105385560) & Bloqueo_Texto & ResourceStringDecoder92.Decode(1382580284, 2033151272, 2105385538) + Empleado_Texto + ResourceStringDecoder92.Decode(1766196946, 2033151276, 2105385576)
            Return False
        End If

        ' Two of the accepted block codes choose one goce code and every other accepted code
        ' chooses the second. GuardarPermiso compares idGoce_Texto against fixed codes to pick its
        ' branch.
        If Bloqueo_Texto = ResourceStringDecoder92.Decode(1225308756, 2033151266, 2105385578) Or Bloqueo_Texto = ResourceStringDecoder92.Decode(356294883, 2033151256, 2105385578) Then
            idGoce_Texto = ResourceStringDecoder92.Decode(1102671879, 2033151250, 2105385574)
        Else
            idGoce_Texto = ResourceStringDecoder92.Decode(174904334, 2033151240, 2105385578)
        End If

        '--Validar si Fecha fin es mayor a la inicial del permiso a cargar 22/08/2025
        If fechaIniciodePermisoExcel.Date > fechaFinDePermisoExcel.Date Then
            MensajeErrorPrimario += ResourceStringDecoder92.Decode(1287043092, 2033151360, 2105385700) + Empleado_Texto + ResourceStringDecoder92.Decode(1691434405, 2033151364, 2105385576)
            Return False

        ElseIf Not ((fechaFinDePermisoExcel.Date - fechaIniciodePermisoExcel.Date) = TimeSpan.FromDays(1)) AndAlso Not (fechaIniciodePermisoExcel.TimeOfDay <= fechaFinDePermisoExcel.TimeOfDay) Then
            MensajeErrorPrimario += ResourceStringDecoder92.Decode(281161911, 2033150712, 2105385704) + Empleado_Texto + ResourceStringDecoder92.Decode(1650847495, 2033150716, 2105385576)
            Return False
        Else
            Comentario_Texto = currentRow(ResourceStringDecoder92.Decode(257335774, 2033150696, 2105385568)).ToString()
            ' 240 characters is still accepted; 241 or more rejects the row.
            If Comentario_Texto.Length > 240 Then
                MensajeErrorPrimario += ResourceStringDecoder92.Decode(1391401349, 2033150842, 2105385502) + Empleado_Texto + ResourceStringDecoder92.Decode(1917357680, 2033150846, 2105385576)
                Return False
            Else
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Stages one validated row in dt_Resultados and deletes overlapping stored permissions through
    ''' Eliminar_Empleado_De_Permisos first. It depends on the fields set by
    ''' ValidaImportacionDePermisosPorColumna for the same row. It returns True unless the schedule
    ''' lookup finds nothing. If idGoce_Texto matches neither compared code, no row is added but
    ''' True is still returned.
    ''' </summary>
    Private Function GuardarPermiso(currentRow As DataRow) As Boolean
        ' Re-runs the employee query for every saved row and throws the DataTable away; its only
        ' lasting effect is refreshing sqlConsultaEmpleados.
        Ejecuta_Consulta_Empleados()

        If idGoce_Texto = ResourceStringDecoder92.Decode(2090636996, 2033149660, 2105385574) Then
            ' Tests whether the calendar days differ by exactly one. In both branches the Excel
            ' start and end are kept as they are.
            If fechaFinDePermisoExcel.Date - fechaIniciodePermisoExcel.Date = TimeSpan.FromDays(1) Then
                ' Assigning a Date to a String uses the current culture's date format. The same
                ' text then goes to the Date columns of the result row and to
                ' ConvierteHacia_aaaa_mm_dd_HHmmss.
                Dim pInicia As String = fechaIniciodePermisoExcel
                Dim pTermina As String = fechaFinDePermisoExcel
                ' Clears the employee's stored permissions between the two bounds before the new
                ' row is staged. The returned Boolean is not used.
                Eliminar_Empleado_De_Permisos(idEmpleado, ConvierteHacia_aaaa_mm_dd_HHmmss(pInicia), ConvierteHacia_aaaa_mm_dd_HHmmss(pTermina))

                Dim newRow As DataRow = dt_Resultados.NewRow()
                ' The first Boolean column and the last one are both set True for rows imported
                ' from the sheet. GuardarImportacionDePermisos branches on these flags; rows
                ' loaded from the database carry whatever the query returned.
                newRow(ResourceStringDecoder92.Decode(853975566, 2033149646, 2105385598)) = True
                newRow(ResourceStringDecoder92.Decode(62602450, 2033149626, 2105385568)) = Empleado_Texto
                newRow(ResourceStringDecoder92.Decode(1016084455, 2033149610, 2105385596)) = Goce_Texto
                newRow(ResourceStringDecoder92.Decode(1079450008, 2033149600, 2105385578)) = idEmpleado
                newRow(ResourceStringDecoder92.Decode(1568716070, 2033149596, 2105385568)) = pInicia
                newRow(ResourceStringDecoder92.Decode(1572234677, 2033149578, 2105385570)) = pTermina
                newRow(ResourceStringDecoder92.Decode(939294647, 2033149822, 2105385592)) = ConvierteHacia_aaaa_mm_dd_HHmmss(pInicia)
                newRow(ResourceStringDecoder92.Decode(2013027517, 2033149796, 2105385594)) = ConvierteHacia_aaaa_mm_dd_HHmmss(pTermina)
                newRow(ResourceStringDecoder92.Decode(1613875303, 2033149768, 2105385592)) = Bloqueo_Texto
                newRow(ResourceStringDecoder92.Decode(1366387398, 2033149764, 2105385568)) = Comentario_Texto
                ' Records the user name shown in the main form's status strip.
                newRow(ResourceStringDecoder92.Decode(99867019, 2033149740, 2105385588)) = FrmPrincipal.tsslNombreUsuario.Text
                newRow(ResourceStringDecoder92.Decode(1927621101, 2033149704, 2105385584)) = True

                dt_Resultados.Rows.Add(newRow)
            Else
                Dim pInicia As String = fechaIniciodePermisoExcel
                Dim pTermina As String = fechaFinDePermisoExcel
                Eliminar_Empleado_De_Permisos(idEmpleado, ConvierteHacia_aaaa_mm_dd_HHmmss(pInicia), ConvierteHacia_aaaa_mm_dd_HHmmss(pTermina))

                Dim newRow As DataRow = dt_Resultados.NewRow()
                newRow(ResourceStringDecoder92.Decode(1011078742, 2033149946, 2105385598)) = True
                newRow(ResourceStringDecoder92.Decode(849906775, 2033149942, 2105385568)) = Empleado_Texto
                newRow(ResourceStringDecoder92.Decode(1740052421, 2033149926, 2105385596)) = Goce_Texto
                newRow(ResourceStringDecoder92.Decode(545116899, 2033149916, 2105385578)) = idEmpleado
                newRow(ResourceStringDecoder92.Decode(1379014178, 2033149896, 2105385568)) = pInicia
                newRow(ResourceStringDecoder92.Decode(139098668, 2033149894, 2105385570)) = pTermina
                newRow(ResourceStringDecoder92.Decode(1571276421, 2033149866, 2105385592)) = ConvierteHacia_aaaa_mm_dd_HHmmss(pInicia)
                newRow(ResourceStringDecoder92.Decode(1940485553, 2033149840, 2105385594)) = ConvierteHacia_aaaa_mm_dd_HHmmss(pTermina)
                newRow(ResourceStringDecoder92.Decode(1122489731, 2033149828, 2105385592)) = Bloqueo_Texto
                newRow(ResourceStringDecoder92.Decode(1909950350, 2033149040, 2105385568)) = Comentario_Texto
                newRow(ResourceStringDecoder92.Decode(74185137, 2033149016, 2105385588)) = FrmPrincipal.tsslNombreUsuario.Text
                newRow(ResourceStringDecoder92.Decode(2051064315, 2033148996, 2105385584)) = True

                dt_Resultados.Rows.Add(newRow)
            End If
        ElseIf idGoce_Texto = ResourceStringDecoder92.Decode(1143789405, 2033148986, 2105385578) Then
            Dim pInicia As String = fechaIniciodePermisoExcel
            Dim pTermina As String = fechaFinDePermisoExcel

            Dim diaDeInicioSemanal As Integer
            ' DayOfWeek runs from Sunday = 0 to Saturday = 6. Moving Sunday to 7 gives Monday = 1
            ' through Sunday = 7; a permission starting on a Wednesday yields 3 and one starting
            ' on a Sunday yields 7.
            diaDeInicioSemanal = Convert.ToDateTime(pInicia).DayOfWeek
            If diaDeInicioSemanal = 0 Then
                diaDeInicioSemanal = 7
            End If
            ' The schedule query filters by employee id, block id and the weekday of the
            ' permission's start date.
            Dim sql As String = ResourceStringDecoder92.Decode(1344696310, 2033149420, 2105385790)
            sql += ResourceStringDecoder92.Decode(1028959463, 2033148450, 2105385642)
            sql += ResourceStringDecoder92.Decode(1645115937, 2033148862, 2105385728) + CStr(idEmpleado)
            sql += ResourceStringDecoder92.Decode(1039297904, 2033148802, 2105385560) + CStr(idBloqueo_Texto) + ResourceStringDecoder92.Decode(1424589751, 2033148088, 2105385642) + CStr(diaDeInicioSemanal)

            Dim dtRegistrosDeBD As DataTable = EjecutaConsulta(sql, Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0)
            If dtRegistrosDeBD.Rows.Count = 0 Then
                ' Without a schedule for that weekday the row is rejected, and the message tells
                ' the user why.
                MensajeErrorPrimario += vbCrLf & "El empleado " & Empleado_Texto & " no tiene horario registrado para el día de inicio del permiso."
                Return False
            Else
                ' When several schedule rows match, the last one returned is used.
                Dim rowResultado As DataRow = dtRegistrosDeBD.Rows(dtRegistrosDeBD.Rows.Count - 1)

                Dim idPermiso As Integer = rowResultado(ResourceStringDecoder92.Decode(793987697, 2033148034, 2105385558))
                Dim idBloqueo As Integer = rowResultado(ResourceStringDecoder92.Decode(1401882496, 2033148234, 2105385556))
                Dim inicio = CDate(rowResultado(ResourceStringDecoder92.Decode(1746645866, 2033148192, 2105385546)))
                Dim termina = CDate(rowResultado(ResourceStringDecoder92.Decode(1043662271, 2033148164, 2105385544)))

                ' Combines the spreadsheet's start date with the schedule's start time. The stored
                ' permission therefore covers the scheduled hours of those days, not the times
                ' typed in the sheet.
                Dim registroBD_pInicio As String = Format(CDate(pInicia), ResourceStringDecoder92.Decode(1771465329, 2033148392, 2105385592)) + ResourceStringDecoder92.Decode(77038479, 2033148394, 2105385582) + inicio.ToString(ResourceStringDecoder92.Decode(1844970946, 2033148378, 2105385596))
                Dim registroBD_pTermina As String = String.Empty

                ' Built the same way from the end date and the schedule's end time.
                registroBD_pTermina = Format(CDate(pTermina), ResourceStringDecoder92.Decode(1214152562, 2033148366, 2105385592)) + ResourceStringDecoder92.Decode(2008992363, 2033148352, 2105385582) + termina.ToString(ResourceStringDecoder92.Decode(877367169, 2033148336, 2105385596))

                ' The deletion uses the schedule-based bounds, so it clears the same span that
                ' this row is about to store.
                Eliminar_Empleado_De_Permisos(idEmpleado, ConvierteHacia_aaaa_mm_dd_HHmmss(registroBD_pInicio), ConvierteHacia_aaaa_mm_dd_HHmmss(registroBD_pTermina))

                Dim newRow As DataRow = dt_Resultados.NewRow()
                newRow(ResourceStringDecoder92.Decode(956063275, 2033148322, 2105385598)) = True
                newRow(ResourceStringDecoder92.Decode(1088013378, 2033148318, 2105385568)) = Empleado_Texto
                newRow(ResourceStringDecoder92.Decode(2073764217, 2033148302, 2105385596)) = Goce_Texto
                newRow(ResourceStringDecoder92.Decode(1612409189, 2033148292, 2105385578)) = idEmpleado
                newRow(ResourceStringDecoder92.Decode(1486264906, 2033151600, 2105385568)) = registroBD_pInicio
                newRow(ResourceStringDecoder92.Decode(373018689, 2033151598, 2105385570)) = registroBD_pTermina
                newRow(ResourceStringDecoder92.Decode(577878383, 2033151570, 2105385592)) = ConvierteHacia_aaaa_mm_dd_HHmmss(registroBD_pInicio)
                newRow(ResourceStringDecoder92.Decode(386765155, 2033151544, 2105385594)) = ConvierteHacia_aaaa_mm_dd_HHmmss(registroBD_pTermina)
                newRow(ResourceStringDecoder92.Decode(506493840, 2033151532, 2105385592)) = Bloqueo_Texto
                newRow(ResourceStringDecoder92.Decode(1473211653, 2033151512, 2105385568)) = Comentario_Texto
                newRow(ResourceStringDecoder92.Decode(568953137, 2033151488, 2105385588)) = FrmPrincipal.tsslNombreUsuario.Text
                newRow(ResourceStringDecoder92.Decode(1061727181, 2033151724, 2105385584)) = True

                dt_Resultados.Rows.Add(newRow)
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds one SQL string covering every row of dt_Resultados, both the rows loaded from the
    ''' database and the imported ones. Text values pass through TextoParaSql and dates are
    ''' formatted with fixed patterns. The statements for each row vary with the row's Boolean
    ''' columns. The whole string goes to the database in a single call.
    ''' </summary>
    Private Sub GuardarImportacionDePermisos()
        Dim sql As String = String.Empty
        sql += ResourceStringDecoder92.Decode(341454274, 2033153394, 2105385552)
        sql += ResourceStringDecoder92.Decode(1446772401, 2033153344, 2105385538)
        For Each row As DataRow In dt_Resultados.Rows
            ' Each row supplies its employee text and its two dates, and the same values are
            ' repeated in the later statements for that row.
            sql += ResourceStringDecoder92.Decode(461845662, 2033153460, 2105385720) & TextoParaSql(row(ResourceStringDecoder92.Decode(1370988537, 2033153450, 2105385578))) & ResourceStringDecoder92.Decode(121424395, 2033152634, 2105385564) & Format(row(ResourceStringDecoder92.Decode(2059190088, 2033152630, 2105385568)), ResourceStringDecoder92.Decode(157391302, 2033152594, 2105385584)) & ResourceStringDecoder92.Decode(1144008811, 2033152550, 2105385560) & Format(row(ResourceStringDecoder92.Decode(203944606, 2033152532, 2105385570)), ResourceStringDecoder92.Decode(1148937399, 2033152752, 2105385584)) & ResourceStringDecoder92.Decode(53849455, 2033152756, 2105385576) & ResourceStringDecoder92.Decode(263592636, 2033152744, 2105385576)
            sql += ResourceStringDecoder92.Decode(235750226, 2033152730, 2105385598)
            sql += ResourceStringDecoder92.Decode(2084534407, 2033152658, 2105385508)
            ' Both the current user id from gl_Ad and a value chosen by the row's first Boolean
            ' column are part of the text.
            sql += ResourceStringDecoder92.Decode(475779537, 2033152894, 2105385584) & TextoParaSql(row(ResourceStringDecoder92.Decode(1750805537, 2033152884, 2105385578))) & ResourceStringDecoder92.Decode(1619028604, 2033152874, 2105385578) & Format(row(ResourceStringDecoder92.Decode(1107000830, 2033152870, 2105385568)), ResourceStringDecoder92.Decode(1253668977, 2033152834, 2105385584)) & ResourceStringDecoder92.Decode(491193869, 2033152826, 2105385572) & Format(row(ResourceStringDecoder92.Decode(152907905, 2033152808, 2105385570)), ResourceStringDecoder92.Decode(311227785, 2033152788, 2105385584)) & ResourceStringDecoder92.Decode(1330330227, 2033152780, 2105385572) & TextoParaSql(row(ResourceStringDecoder92.Decode(568527026, 2033153008, 2105385592))) & ResourceStringDecoder92.Decode(1515524817, 2033153000, 2105385572) & TextoParaSql(row(ResourceStringDecoder92.Decode(855237582, 2033152996, 2105385568))) & ResourceStringDecoder92.Decode(820757611, 2033152986, 2105385578) & gl_Ad.idUsuario & ResourceStringDecoder92.Decode(106142320, 2033152964, 2105385590) & IIf(CBool(row(ResourceStringDecoder92.Decode(1955191403, 2033152950, 2105385598))), ResourceStringDecoder92.Decode(929075582, 2033152942, 2105385572), ResourceStringDecoder92.Decode(188225315, 2033152934, 2105385572)) & ResourceStringDecoder92.Decode(2138054426, 2033152922, 2105385576)
            sql += ResourceStringDecoder92.Decode(1633299798, 2033152068, 2105385526)
            sql += ResourceStringDecoder92.Decode(1301988698, 2033152026, 2105385546)
            sql += ResourceStringDecoder92.Decode(972492140, 2033152378, 2105385676) & TextoParaSql(row(ResourceStringDecoder92.Decode(82940456, 2033152368, 2105385578))) & ResourceStringDecoder92.Decode(527657658, 2033152320, 2105385564) & Format(row(ResourceStringDecoder92.Decode(2145412476, 2033152316, 2105385568)), ResourceStringDecoder92.Decode(1275847877, 2033152280, 2105385584)) & ResourceStringDecoder92.Decode(1571523811, 2033152492, 2105385560) & Format(row(ResourceStringDecoder92.Decode(1754916377, 2033152474, 2105385570)), ResourceStringDecoder92.Decode(1734291143, 2033152454, 2105385584)) & ResourceStringDecoder92.Decode(1431722628, 2033152414, 2105385540) & TextoParaSql(row(ResourceStringDecoder92.Decode(1415750156, 2033152386, 2105385592))) & ResourceStringDecoder92.Decode(443955165, 2033152390, 2105385576) & ResourceStringDecoder92.Decode(894539187, 2033155706, 2105385576)
            sql += ResourceStringDecoder92.Decode(56320014, 2033155672, 2105385586)
            sql += ResourceStringDecoder92.Decode(743987432, 2033155584, 2105385524)
            sql += ResourceStringDecoder92.Decode(864384493, 2033155804, 2105385536) & TextoParaSql(row(ResourceStringDecoder92.Decode(965382062, 2033155794, 2105385578))) & ResourceStringDecoder92.Decode(743705496, 2033155784, 2105385578) & Format(row(ResourceStringDecoder92.Decode(1447284952, 2033155780, 2105385568)), ResourceStringDecoder92.Decode(1829229843, 2033155744, 2105385584)) & ResourceStringDecoder92.Decode(911069740, 2033155736, 2105385572) & Format(row(ResourceStringDecoder92.Decode(2144595795, 2033155734, 2105385570)), ResourceStringDecoder92.Decode(1872648727, 2033155954, 2105385584)) & ResourceStringDecoder92.Decode(1031303553, 2033155946, 2105385572) & TextoParaSql(row(ResourceStringDecoder92.Decode(1497874033, 2033155934, 2105385592))) & ResourceStringDecoder92.Decode(1877271581, 2033155926, 2105385572) & TextoParaSql(row(ResourceStringDecoder92.Decode(905694760, 2033155906, 2105385568))) & ResourceStringDecoder92.Decode(1989880595, 2033155896, 2105385578) & gl_Ad.idUsuario & ResourceStringDecoder92.Decode(1347329848, 2033155874, 2105385590) & IIf(CBool(row(ResourceStringDecoder92.Decode(232553994, 2033155860, 2105385598))), ResourceStringDecoder92.Decode(63515770, 2033155852, 2105385572), ResourceStringDecoder92.Decode(2049517467, 2033155844, 2105385572)) & ResourceStringDecoder92.Decode(2147009637, 2033156088, 2105385576)
            sql += ResourceStringDecoder92.Decode(1666486024, 2033155986, 2105385478)
            sql += ResourceStringDecoder92.Decode(1930806457, 2033155172, 2105385566)
            ' This statement is added only for rows whose Boolean flag is True, which always
            ' includes the rows GuardarPermiso staged.
            If CBool(row(ResourceStringDecoder92.Decode(1254404168, 2033155158, 2105385598))) Then
                sql += ResourceStringDecoder92.Decode(1907107559, 2033155238, 2105385692) & TextoParaSql(row(ResourceStringDecoder92.Decode(1133698216, 2033155228, 2105385578))) & ResourceStringDecoder92.Decode(1856607549, 2033155436, 2105385564) & Format(row(ResourceStringDecoder92.Decode(2039098878, 2033155416, 2105385568)), ResourceStringDecoder92.Decode(369897132, 2033155396, 2105385584)) & ResourceStringDecoder92.Decode(1967257874, 2033155336, 2105385560) & Format(row(ResourceStringDecoder92.Decode(649871164, 2033155334, 2105385570)), ResourceStringDecoder92.Decode(551432440, 2033155554, 2105385584)) & ResourceStringDecoder92.Decode(712019164, 2033155514, 2105385540) & IIf(row(ResourceStringDecoder92.Decode(1492625356, 2033155502, 2105385592)) = ResourceStringDecoder92.Decode(1804408342, 2033155492, 2105385578), ResourceStringDecoder92.Decode(102814431, 2033155482, 2105385578), ResourceStringDecoder92.Decode(1228017831, 2033155472, 2105385578)) & ResourceStringDecoder92.Decode(946674256, 2033154664, 2105385540) & ResourceStringDecoder92.Decode(538523997, 2033154668, 2105385576)
                sql += ResourceStringDecoder92.Decode(419356305, 2033154618, 2105385538)
            End If
            sql += ResourceStringDecoder92.Decode(664166374, 2033154768, 2105385482)
            sql += ResourceStringDecoder92.Decode(482198695, 2033154706, 2105385518) & IIf(CBool(row(ResourceStringDecoder92.Decode(576970118, 2033154692, 2105385598))), ResourceStringDecoder92.Decode(526625083, 2033154936, 2105385576), ResourceStringDecoder92.Decode(571006620, 2033154940, 2105385576)) & ResourceStringDecoder92.Decode(1423104488, 2033154942, 2105385582) & ResourceStringDecoder92.Decode(22095370, 2033154930, 2105385576)
            ' Using And rather than AndAlso means both column values are always read and
            ' converted; a DBNull in either column raises an exception here.
            If Not row(ResourceStringDecoder92.Decode(215817041, 2033154910, 2105385584)) And row(ResourceStringDecoder92.Decode(1681994139, 2033154880, 2105385598)) Then
                sql += ResourceStringDecoder92.Decode(308599415, 2033155068, 2105385504) & gl_Ad.idUsuario & ResourceStringDecoder92.Decode(1068417107, 2033155056, 2105385576)
            End If
            sql += ResourceStringDecoder92.Decode(1816678108, 2033154952, 2105385476) & TextoParaSql(row(ResourceStringDecoder92.Decode(1474390693, 2033154958, 2105385578))) & ResourceStringDecoder92.Decode(539381248, 2033154142, 2105385564) & Format(row(ResourceStringDecoder92.Decode(347799233, 2033154122, 2105385568)), ResourceStringDecoder92.Decode(2123599074, 2033154102, 2105385584)) & ResourceStringDecoder92.Decode(1808749062, 2033154298, 2105385560) & Format(row(ResourceStringDecoder92.Decode(1474250856, 2033154280, 2105385570)), ResourceStringDecoder92.Decode(229076838, 2033154260, 2105385584)) & ResourceStringDecoder92.Decode(944810020, 2033154220, 2105385540) & TextoParaSql(row(ResourceStringDecoder92.Decode(1720174930, 2033154192, 2105385592))) & ResourceStringDecoder92.Decode(1604653031, 2033154194, 2105385582) & ResourceStringDecoder92.Decode(678476434, 2033154198, 2105385576)
            sql += ResourceStringDecoder92.Decode(981241995, 2033154320, 2105385494)
            If CBool(row(ResourceStringDecoder92.Decode(1015200182, 2033154306, 2105385598))) Then
                sql += ResourceStringDecoder92.Decode(1884953036, 2033154524, 2105385542)
            End If
            sql += ResourceStringDecoder92.Decode(866003537, 2033154502, 2105385590)
            sql += ResourceStringDecoder92.Decode(946193827, 2033154484, 2105385570)
        Next
        sql += ResourceStringDecoder92.Decode(1517740183, 2033154444, 2105385540)

        ' The final argument False is passed here, while the id lookups pass True. The count
        ' returned decides which of the two information boxes is shown; either way the method ends
        ' after the box.
        If Ejecutar_Afectacion(sql, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder92.Decode(2072633580, 2033154432, 2105385576), False) > 0 Then
            MsgBox(ResourceStringDecoder92.Decode(726460066, 2033149510, 2105385514), MsgBoxStyle.Information, ResourceStringDecoder92.Decode(833110195, 2033149494, 2105385596))
            Exit Sub
        End If
        MsgBox(ResourceStringDecoder92.Decode(1540992015, 2033149682, 2105385552), MsgBoxStyle.Information, ResourceStringDecoder92.Decode(964671431, 2033149666, 2105385596))

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a single-quoted SQL literal, so a'b
    ''' becomes a''b. Nothing and DBNull both come back as an empty string.
    ''' </summary>
    Private Function TextoParaSql(valor As Object) As String
        Return Convert.ToString(valor).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds a query that compares the employee id and the two bounds several times and runs it
    ''' through Obtener_dsDeSQL. The first table is wrapped in a DataView with a filter and a sort.
    ''' True is returned only when that view holds no current rows; the callers in this class do not
    ''' read the result.
    ''' </summary>
    Private Function Eliminar_Empleado_De_Permisos(Pin As Integer, pInicia As String, pTermina As String) As Boolean
        Dim Eliminado As Boolean = False
        Dim SqlEliminarEmpleado As String = ResourceStringDecoder92.Decode(751011374, 2033141902, 2105385692) & Pin.ToString & _
                        ResourceStringDecoder92.Decode(817705801, 2033142048, 2105385486) & pInicia & ResourceStringDecoder92.Decode(763756339, 2033142210, 2105385486) & pTermina & _
                        ResourceStringDecoder92.Decode(1066212637, 2033153636, 2105385486) & pInicia & ResourceStringDecoder92.Decode(1612072402, 2033153542, 2105385486) & pTermina & _
                        ResourceStringDecoder92.Decode(661293296, 2033153688, 2105385486) & pInicia & ResourceStringDecoder92.Decode(449187394, 2033153850, 2105385486) & pTermina & ResourceStringDecoder92.Decode(961504186, 2033154012, 2105385486) & pInicia & ResourceStringDecoder92.Decode(774806887, 2033153150, 2105385486) & pInicia & ResourceStringDecoder92.Decode(1562473381, 2033153040, 2105385486) & pTermina & _
                        ResourceStringDecoder92.Decode(1273428565, 2033153200, 2105385484) & pTermina & ResourceStringDecoder92.Decode(1666044955, 2033153206, 2105385578)

        Dim dv As New DataView(Obtener_dsDeSQL(SqlEliminarEmpleado, ResourceStringDecoder92.Decode(1453365570, 2033153206, 2105385580), ResourceStringDecoder92.Decode(1826019548, 2033153206, 2105385580), ResourceStringDecoder92.Decode(1279448785, 2033153206, 2105385580), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), ResourceStringDecoder92.Decode(1990624702, 2033153206, 2105385580), ResourceStringDecoder92.Decode(1401162449, 2033153206, 2105385580), DataViewRowState.CurrentRows)
        If dv.Count = 0 Then
            Eliminado = True
        End If
        Return Eliminado

    End Function

    ''' <summary>
    ''' Defines the thirteen columns of dt_Resultados: flags first and last, Integer ids, two Date
    ''' columns and text fields. The names must match those used by EjecutaConsultaVaciaPermisos,
    ''' GuardarPermiso and GuardarImportacionDePermisos.
    ''' </summary>
    Private Sub CreaResultadosVaciosPermisos()
        dt_Resultados.Columns.Clear()
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1292384411, 2033142538, 2105385598), GetType(Boolean))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(402269691, 2033142534, 2105385568), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1589567826, 2033142774, 2105385596), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1308920536, 2033142764, 2105385578), GetType(Integer))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1217249208, 2033142744, 2105385568), GetType(Date))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1701942100, 2033142742, 2105385570), GetType(Date))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(495932114, 2033142714, 2105385592), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(861352945, 2033142688, 2105385594), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(500719919, 2033142676, 2105385592), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(453293453, 2033142656, 2105385568), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1189781823, 2033141864, 2105385588), GetType(String))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1433099697, 2033141842, 2105385590), GetType(Integer))
        dt_Resultados.Columns.Add(ResourceStringDecoder92.Decode(1016273447, 2033141822, 2105385584), GetType(Boolean))
    End Sub

    Private Function QueryParaEmpleados() As String
        Dim sql As String = String.Empty
        ' Reads the company id and gl_Ad.QueryEmpleados at call time and places them between fixed
        ' SQL pieces.
        Return ResourceStringDecoder92.Decode(1457282202, 2033142620, 2105385518) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & ResourceStringDecoder92.Decode(1739126012, 2033142622, 2105385582) & gl_Ad.QueryEmpleados & ResourceStringDecoder92.Decode(710054463, 2033142552, 2105385558)
    End Function

    ''' <summary>
    ''' Turns the sheet's overall span into a query fragment. If either stored value cannot be
    ''' parsed, the user is warned but the fragment is still built, using Date's default value for
    ''' the failed bound.
    ''' </summary>
    Private Function ConsultadeEmpleadosPermisos() As String
        Dim sql As String = String.Empty
        Dim fechaInicio As Date
        Dim fechaFin As Date
        Try
            fechaInicio = CDate(Dim_fechaInicio)
            fechaFin = CDate(Dim_fechaTermino)
        Catch ex As Exception
            MsgBox(ResourceStringDecoder92.Decode(1703047908, 2033143692, 2105385486), MsgBoxStyle.Exclamation, ResourceStringDecoder92.Decode(343443657, 2033142908, 2105385596))
        End Try

        Return ResourceStringDecoder92.Decode(1518507805, 2033142808, 2105385520) & Format(fechaInicio, ResourceStringDecoder92.Decode(832322649, 2033142792, 2105385596)) & ResourceStringDecoder92.Decode(1692988933, 2033142952, 2105385484) & Format(fechaFin, ResourceStringDecoder92.Decode(1935107321, 2033142936, 2105385596)) & ResourceStringDecoder92.Decode(950805252, 2033142938, 2105385582)

    End Function

    ''' <summary>
    ''' Saves the employee query in sqlConsultaEmpleados and runs it inside the stored template,
    ''' replacing the placeholder text.
    ''' </summary>
    Private Function Ejecuta_Consulta_Empleados() As DataTable
        sqlConsultaEmpleados = QueryParaEmpleados()

        Return EjecutaConsulta(SeleccionaQuery(ResourceStringDecoder92.Decode(398722696, 2033142444, 2105385556)).Replace(ResourceStringDecoder92.Decode(1558554863, 2033142426, 2105385570), sqlConsultaEmpleados), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0)
    End Function

    ''' <summary>
    ''' Relies on Ejecutar_Afectacion returning an Integer when its last argument is True. The code
    ''' goes into the SQL as it is, which is why the IsNumeric check comes first.
    ''' </summary>
    Private Function Obtener_id_Empleado(codEmpleado As String, idEmpresa As Integer) As Integer

        Return Ejecutar_Afectacion(ResourceStringDecoder92.Decode(745011937, 2033143584, 2105385664) & codEmpleado & ResourceStringDecoder92.Decode(688923823, 2033143798, 2105385562) & idEmpresa, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder92.Decode(268854054, 2033143786, 2105385576), True)

    End Function

    ''' <summary>
    ''' The Integer id passed in is converted to a String parameter and joined into the SQL.
    ''' </summary>
    Private Function Obtener_idBloqueo(idEmpleado As String, idEmpresa As Integer) As Integer
        Return Ejecutar_Afectacion(ResourceStringDecoder92.Decode(1744449153, 2033143306, 2105385666) & idEmpleado & ResourceStringDecoder92.Decode(1257568731, 2033143504, 2105385562) & idEmpresa, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder92.Decode(1928604187, 2033143508, 2105385576), True)

    End Function

    ''' <summary>
    ''' Same lookup pattern as the others, but through the String-returning helper, because the
    ''' result is text stored in Goce_Texto.
    ''' </summary>
    Private Function Obtener_Goce_Empleado(idEmpleado As String, idEmpresa As Integer) As String
        Return Ejecutar_AfectacionDevuelveString(ResourceStringDecoder92.Decode(1424636590, 2033140210, 2105385644) & idEmpleado & ResourceStringDecoder92.Decode(749334690, 2033140152, 2105385562) & idEmpresa, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder92.Decode(55657892, 2033140156, 2105385576))

    End Function


#End Region

End Class
End Namespace
