Imports TalviVan.modVariables

Namespace TalviVan
''' <summary>
''' Imports falta rows from dsImportacion in three stages: ImportarFaltas validates the input table
''' and loads existing rows into dt, then checks each imported row through database lookups, and
''' finally InsertarFaltas sends every staged row to the checker database as one statement. The
''' per-row fields below are shared state: validarEmpleadoEmpresaCompatible must run before
''' InsertaFalta for the same row, because InsertaFalta and comprobarInsercion read what it sets.
''' </summary>
Public Class ImportacionFaltas

    ''' <summary>
    ''' Read once when the instance is built, so a later change of the selected company is not seen
    ''' here, while obtenerQueryEmpleadosEspeciales reads gl_Ad directly on every call.
    ''' </summary>
    Private intIdEmpresa As Integer = gl_Ad.IdEmpresaRegistradaSeleccionada
    Private strQueryEmpleados As String = String.Empty

    ''' <summary>
    ''' The caller fills this before calling ImportarFaltas. Only Tables(0) is read, and its first
    ''' three columns must carry the names checked in validarColumnas; any further columns are
    ''' ignored.
    ''' </summary>
    Public dsImportacion As New DataSet

    'Datos para insertar
    Private dt As New DataTable

    ''' <summary>
    ''' Holds the Compute result from ValidarFechasMaxMin, then the same value converted to Date;
    ''' obtenerRangoFechas reads it when the selection query is built.
    ''' </summary>
    Private fechaDesde As Object

    Private FechaHasta As Object

    Private ID_Plazas As Object
    ''' <summary>
    ''' Holds the code read from the current row, then is replaced by the numeric employee id from
    ''' obtenerInfoEmpleado; comprobarInsercion and InsertaFalta use that id.
    ''' </summary>
    Private CodigoEmpleado As Object
    ''' <summary>
    ''' Holds the period id for the current row; 0 makes validarEmpleadoEmpresaCompatible reject the
    ''' row.
    ''' </summary>
    Private IdPeriodo As Object
    ''' <summary>
    ''' Set for each row that has a known employee and copied into the staged row by InsertaFalta;
    ''' no check is made on its value.
    ''' </summary>
    Private ID_Agrupador As Object
    ''' <summary>
    ''' Rejection texts are appended here row by row and shown in ImportarFaltas' summary; no method
    ''' in this class clears it, so a second import on the same instance repeats earlier messages.
    ''' </summary>
    Private msgAlert As String = MenuTextReader3.ReadMenuText(288014025, 596154185, 1868961922)

    ''' <summary>
    ''' The parsed date of the current row, kept as a Date so comprobarInsercion can embed it in its
    ''' duplicate check.
    ''' </summary>
    Private FechaAImportar As Date
    ''' <summary>
    ''' Leading text of the summary that ImportarFaltas returns.
    ''' </summary>
    Private msgInfo As String = MenuTextReader3.ReadMenuText(213216189, 596153493, 1868961948)

    ''' <summary>
    ''' dt must have its columns before obtenerDatosInsertar or InsertaFalta create rows with
    ''' NewRow.
    ''' </summary>
    Sub New()
        CreatDataTable()
    End Sub
    ''' <summary>
    ''' Defines the six-column layout of dt. Other methods look these columns up by name, so
    ''' renaming or reordering one here means changing every lookup.
    ''' </summary>
    Private Sub CreatDataTable()


        'Crear las columnas
        dt.Columns.Clear()
        ' Column types are fixed: two Integer, one Date, then three String. A value that cannot be
        ' converted to its column's type makes the row assignment throw.
        dt.Columns.Add(MenuTextReader3.ReadMenuText(1379386899, 596150587, 1868961974), GetType(Integer))
        dt.Columns.Add(MenuTextReader3.ReadMenuText(1345371327, 596150619, 1868961936), GetType(Integer))
        dt.Columns.Add(MenuTextReader3.ReadMenuText(1691466634, 596150597, 1868961978), GetType(Date))
        dt.Columns.Add(MenuTextReader3.ReadMenuText(1455946672, 596150643, 1868961982), GetType(String))
        dt.Columns.Add(MenuTextReader3.ReadMenuText(639156972, 596150627, 1868961952), GetType(String))
        dt.Columns.Add(MenuTextReader3.ReadMenuText(1163048170, 596150639, 1868961980), GetType(String))


    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object. It returns False when the column check
    ''' fails, a message string when the table is empty or the date bounds fail, and otherwise the
    ''' summary string. The existing rows are loaded before the loop, and all writing to the
    ''' database is deferred to InsertarFaltas.
    ''' </summary>
    Public Function ImportarFaltas()


        ' RegistrosLeidos counts every input row, and RegistrosAfectados counts only rows that
        ' pass validation and are not already stored. For example, 10 rows with 2 unknown
        ' employees and 1 already present give 7 affected out of 10 read.
        Dim RegistrosAfectados As Integer = 0
        Dim RegistrosLeidos As Integer = 0

        'Validamos que las columnas existan
        If Not validarColumnas() Then Return False

        'Validamos que existan registros
        If dsImportacion.Tables(0).Rows.Count <= 0 Then Return MenuTextReader3.ReadMenuText(667744614, 596150351, 1868961942)

        'Validamos que exista una fecha minima y maxima
        If ValidarFechasMaxMin() = False Then Return MenuTextReader3.ReadMenuText(575313571, 596150661, 1868961926)

        'Ejecutamos el query que trae los datos necesarios para insertar
        obtenerDatosInsertar()


        'Iteramos los registros del Daset
        For Each CurrentRow As DataRow In dsImportacion.Tables(0).Rows

            'Contar todos los registros leídos
            RegistrosLeidos += 1

            'Validar si es de la misma empresa
            If validarEmpleadoEmpresaCompatible(CurrentRow) Then

                'Incrementar contadores
                If InsertaFalta(CurrentRow) Then RegistrosAfectados += 1
            End If
        Next

        ' Runs once after the loop. dt then holds both the rows loaded by obtenerDatosInsertar and
        ' the rows added by InsertaFalta, and both kinds go into the batch.
        InsertarFaltas()

        ' The accumulated msgAlert sits between the leading text and the counts, so every row
        ' rejected during the loop appears in the returned text.
        Return msgInfo + msgAlert + MenuTextReader3.ReadMenuText(402463953, 596150739, 1868961950) + CStr(RegistrosAfectados) + MenuTextReader3.ReadMenuText(1297671749, 596150581, 1868962002) + RegistrosLeidos.ToString

    End Function
    ''' <summary>
    ''' Returns a boxed Boolean. The table needs at least three columns, and the first three must
    ''' match by position as well as by name.
    ''' </summary>
    Private Function validarColumnas() As Object

        'Buscamos las columnas existentes
        If dsImportacion.Tables(0).Columns.Count >= 3 AndAlso dsImportacion.Tables(0).Columns(0).ColumnName = MenuTextReader3.ReadMenuText(1077225505, 596150411, 1868961974) AndAlso dsImportacion.Tables(0).Columns(1).ColumnName = MenuTextReader3.ReadMenuText(1344852397, 596150439, 1868961964) AndAlso dsImportacion.Tables(0).Columns(2).ColumnName = MenuTextReader3.ReadMenuText(699606012, 596150481, 1868961978) Then
            Return True
        Else
            ' The message box makes this method depend on a user interface; ImportarFaltas then
            ' returns False without touching dt.
            MsgBox(MenuTextReader3.ReadMenuText(1444955239, 596150329, 1868962008), MsgBoxStyle.Exclamation, MenuTextReader3.ReadMenuText(1280050579, 596150313, 1868961952))
            Return False
        End If

    End Function

    Private Function ValidarFechasMaxMin() As Boolean

        Try

            ' Compute evaluates an aggregate expression with a filter over the whole import table.
            ' If no value qualifies, Compute returns DBNull, and the CDate calls below throw into
            ' the Catch.
            fechaDesde = dsImportacion.Tables(0).Compute(MenuTextReader3.ReadMenuText(1558272294, 596151071, 1868961956), MenuTextReader3.ReadMenuText(164925872, 596151071, 1868961968))
            FechaHasta = dsImportacion.Tables(0).Compute(MenuTextReader3.ReadMenuText(93780239, 596151091, 1868961956), MenuTextReader3.ReadMenuText(1040295520, 596151091, 1868961968))
            ' CDate makes both Object fields hold Dates. A value that cannot be converted lands in
            ' the Catch, so the method returns False instead of throwing.
            fechaDesde = CDate(fechaDesde)
            FechaHasta = CDate(FechaHasta)

            Return True

        Catch ex As Exception
            MsgBox(MenuTextReader3.ReadMenuText(168025519, 596150421, 1868962002), MsgBoxStyle.Exclamation, MenuTextReader3.ReadMenuText(1675061199, 596150405, 1868961952))
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Replaces dt's contents with the rows that the selected query returns for the employee set
    ''' and date range. Each result row is copied field by field into dt's six columns.
    ''' </summary>
    Private Sub obtenerDatosInsertar()

        'Limpiamos la tabla de datos a insertar
        dt.Rows.Clear()

        ' The query text comes from SeleccionaQuery. One placeholder in it is replaced by the
        ' employee fragment followed directly by the date-range fragment, so the two fragments
        ' must read correctly when joined. The query runs against the checker database.
        Dim dsDatosInsertar As DataSet = EjecutaConsulta(SeleccionaQuery(MenuTextReader3.ReadMenuText(99657387, 596150869, 1868961982)).Replace(MenuTextReader3.ReadMenuText(100476173, 596150851, 1868961982), obtenerQueryEmpleadosEspeciales() + obtenerRangoFechas()), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        ' Only the first result table is read; its rows keep the order the query returned.
        For Each fila As DataRow In dsDatosInsertar.Tables(0).Rows
            Dim nuevaFila As DataRow = dt.NewRow()
            nuevaFila(MenuTextReader3.ReadMenuText(1288791116, 596150857, 1868961974)) = fila(MenuTextReader3.ReadMenuText(2002334978, 596150863, 1868961974))
            nuevaFila(MenuTextReader3.ReadMenuText(1456745162, 596150895, 1868961936)) = fila(MenuTextReader3.ReadMenuText(1583599933, 596151171, 1868961956))
            nuevaFila(MenuTextReader3.ReadMenuText(1348718430, 596151181, 1868961978)) = fila(MenuTextReader3.ReadMenuText(1419767138, 596151223, 1868961978))
            nuevaFila(MenuTextReader3.ReadMenuText(1940877942, 596151205, 1868961982)) = fila(MenuTextReader3.ReadMenuText(1554169146, 596151251, 1868961982))
            nuevaFila(MenuTextReader3.ReadMenuText(1211458397, 596151235, 1868961952)) = fila(MenuTextReader3.ReadMenuText(2049956625, 596151283, 1868961952))
            nuevaFila(MenuTextReader3.ReadMenuText(528476767, 596151295, 1868961980)) = fila(MenuTextReader3.ReadMenuText(1418316302, 596151275, 1868961980))
            dt.Rows.Add(nuevaFila)
        Next

    End Sub

    ''' <summary>
    ''' Builds the date-range SQL fragment from fechaDesde and FechaHasta. If either cannot be
    ''' converted, a message is shown and the local Date keeps its default value, which is then
    ''' formatted into the fragment anyway.
    ''' </summary>
    Private Function obtenerRangoFechas() As String

        Dim FechaInicial As Date
        Dim FechaFinal As Date

        Try
            FechaInicial = CDate(fechaDesde)
            FechaFinal = CDate(FechaHasta)
        Catch ex As Exception
            MsgBox(MenuTextReader3.ReadMenuText(1927554035, 596150937, 1868962002), MsgBoxStyle.Exclamation, MenuTextReader3.ReadMenuText(387825435, 596150921, 1868961952))
        End Try

        ' Each bound is formatted with a fixed format string and wrapped in fixed texts, giving
        ' one string of the form text, start, text, end, text.
        Return MenuTextReader3.ReadMenuText(1721588729, 596150957, 1868961940) + Format(FechaInicial, MenuTextReader3.ReadMenuText(1025245422, 596150977, 1868961956)) + MenuTextReader3.ReadMenuText(192685841, 596151015, 1868961942) + Format(FechaFinal, MenuTextReader3.ReadMenuText(1430663993, 596150811, 1868961956)) + MenuTextReader3.ReadMenuText(1316066065, 596150823, 1868961948)

    End Function

    ''' <summary>
    ''' Builds the employee-filter fragment from the company id currently selected in gl_Ad and the
    ''' employee query text held in gl_Ad.QueryEmpleados, which is inserted verbatim.
    ''' </summary>
    Private Function obtenerQueryEmpleadosEspeciales() As String

        Dim QueryEmpleados As String = String.Empty

        'Agrega el query de empleados de la empresa seleccionada
        QueryEmpleados = MenuTextReader3.ReadMenuText(1433839505, 596151605, 1868962034) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & MenuTextReader3.ReadMenuText(1199179864, 596151607, 1868961970) & gl_Ad.QueryEmpleados & MenuTextReader3.ReadMenuText(1307493559, 596151607, 1868961968)

        Return QueryEmpleados

    End Function

    ''' <summary>
    ''' Checks one input row through three lookups in order: employee, date, period. It stops at the
    ''' first failure, appends a message and returns False, which can leave the shared fields
    ''' holding partial values for that row. It sets CodigoEmpleado, ID_Agrupador, FechaAImportar
    ''' and IdPeriodo for InsertaFalta.
    ''' </summary>
    Private Function validarEmpleadoEmpresaCompatible(CurrentRow As DataRow) As Boolean


        'Obtener el codigo del empleado
        CodigoEmpleado = CurrentRow(MenuTextReader3.ReadMenuText(2061518452, 596151447, 1868961974))
        'Ingresamos el Codigo del Empleado para obtener el Id
        CodigoEmpleado = obtenerInfoEmpleado(CodigoEmpleado, intIdEmpresa)

        ' CodigoEmpleado now holds the Integer from obtenerInfoEmpleado; a result of 0 is treated
        ' as no employee with that code in intIdEmpresa.
        If CodigoEmpleado = 0 Then
            ' The message reads the code again from the row, because CodigoEmpleado has already
            ' been replaced by the lookup result.
            msgAlert += MenuTextReader3.ReadMenuText(1551915139, 596151457, 1868961946) & CurrentRow(MenuTextReader3.ReadMenuText(2061518452, 596151447, 1868961974)) & MenuTextReader3.ReadMenuText(1387585129, 596151463, 1868961974) & MenuTextReader3.ReadMenuText(1369708766, 596151541, 1868961950) & MenuTextReader3.ReadMenuText(783464665, 596151545, 1868961972)
            Return False
        End If

        'Obtener ID_Agrupador de Empleados en TalviVan (usa el CodigoEmpleado)
        ID_Agrupador = obtenerIDAgrupador(CodigoEmpleado, intIdEmpresa)

        'Obtener la Fecha (de la linea actual)
        Dim formatoFecha As String = MenuTextReader3.ReadMenuText(53128306, 596151533, 1868961956)
        Dim fechaValida As Date
        ' CStr throws if the cell is DBNull. Nothing in this class catches that, so the exception
        ' leaves ImportarFaltas.
        Dim FechaTexto As String = CStr(CurrentRow(MenuTextReader3.ReadMenuText(1449392884, 596151319, 1868961978)))

        'Validar Fecha
        If Date.TryParse(FechaTexto, fechaValida) Then
            ' Rewrites the date in formatoFecha so that obtenerID_Periodo always receives the same
            ' text layout, whatever layout the file used. TryParse uses the current culture.
            FechaTexto = fechaValida.ToString(formatoFecha)
            FechaAImportar = fechaValida
        Else
            msgAlert += MenuTextReader3.ReadMenuText(1071078329, 596151375, 1868962024) + FechaTexto + MenuTextReader3.ReadMenuText(1627460063, 596151709, 1868961950) & CurrentRow(MenuTextReader3.ReadMenuText(2061518452, 596151447, 1868961974)) & MenuTextReader3.ReadMenuText(112487500, 596151681, 1868961972)
            Return False
        End If

        ' Passes the resolved numeric employee id, not the original code, as the PIN argument.
        IdPeriodo = obtenerID_Periodo(FechaTexto, CodigoEmpleado)

        ' 0 from the lookup means no period covers this date for the employee's period type.
        If IdPeriodo = 0 Then

            msgAlert += MenuTextReader3.ReadMenuText(1962794444, 596151753, 1868962040) + FechaTexto + MenuTextReader3.ReadMenuText(1984982266, 596151795, 1868961978)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Obtiene un entero con el ID del Empleado, usando el Codigo de Empleado y el ID de la Empresa a la que pertenece el Empleado
    ''' </summary>
    Private Function obtenerInfoEmpleado(codEmpleado As String, idEmpresa As Integer) As Integer

        ' Single quotes in the code are doubled before it is concatenated into the query, and the
        ' company id is added as text. The Integer result becomes the employee id, and 0 is read
        ' by the caller as not found.
        Return Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(659984733, 596152151, 1868961800) + Replace(codEmpleado, "'", "''") + MenuTextReader3.ReadMenuText(1222878740, 596152173, 1868961926) + CStr(idEmpresa), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(147885639, 596151441, 1868961972), True)

    End Function

    ''' <summary>
    ''' Obtiene un entero con el ID_Agrupador para insertar, usando el Codigo de Empleado y el ID de la Empresa a la que pertenece el Empleado
    ''' </summary>
    Private Function obtenerIDAgrupador(codEmpleado As String, idEmpresa As Integer) As Integer

        ' Same lookup pattern as obtenerInfoEmpleado but with a different query, giving the
        ' agrupador id. The caller does not check this result for 0.
        Return Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(324190042, 596151877, 1868961812) + Replace(codEmpleado, "'", "''") + MenuTextReader3.ReadMenuText(1149266746, 596152219, 1868961926) + CStr(idEmpresa), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(844096965, 596152223, 1868961972), True)

    End Function

    ''' <summary>
    ''' Obtiene un entero con el ID del periodo en TalviVan, usando un String de la Fecha y el código del Empleado
    ''' </summary>
    Private Function obtenerID_Periodo(fecha As String, PIN As Integer) As Integer

        ' Analizar la cadena de fecha a un objeto DateTime
        Dim FechaLeida = DateTime.Parse(fecha)
        ' Parses the text with DateTime.Parse in the current culture and reformats it for the
        ' query. Text the current culture cannot parse throws here.
        Dim FechaFormateada = FechaLeida.ToString(MenuTextReader3.ReadMenuText(2051654381, 596148383, 1868961956))

        ' The employee id leads to an agrupador text, which leads to a period-type id. Each call
        ' of this method therefore makes three database round trips.
        Dim agrupador = obtenerPeriodo(PIN)
        Dim IDTipoPeriodo = obtenerTipoPeriodo(agrupador)

        Dim Resultado As Integer
        ' When gl_Ad.PerteneceAContpaq is set, the payroll database is queried. Otherwise the
        ' checker database is queried, with an extra company filter from intIdEmpresa.
        If gl_Ad.PerteneceAContpaq Then

            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(637282024, 596148241, 1868961986) + FechaFormateada + MenuTextReader3.ReadMenuText(2121308378, 596148331, 1868961994) + CStr(IDTipoPeriodo), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, MenuTextReader3.ReadMenuText(2013097110, 596148335, 1868961972), True)
        Else
            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(890663411, 596148501, 1868961846) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(690650793, 596148539, 1868961942) + FechaFormateada + MenuTextReader3.ReadMenuText(1027554419, 596151997, 1868961842) + CStr(IDTipoPeriodo), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(808343373, 596151969, 1868961972), True)
        End If

        Return Resultado

    End Function

    Private Function obtenerPeriodo(PIN As Integer) As String

        ' Returns the agrupador text for the employee id, trimmed so that padded values still
        ' match in obtenerTipoPeriodo.
        Return Ejecutar_AfectacionDevuelveString(MenuTextReader3.ReadMenuText(757872474, 596149095, 1868961832) + CStr(PIN), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(1389233269, 596149099, 1868961972)).Trim
    End Function

    Private Function obtenerTipoPeriodo(TipoPeriodo As String) As Integer

        Dim Resultado As Integer
        If gl_Ad.PerteneceAContpaq Then

            ' Single quotes in the agrupador text are doubled before concatenation; only the
            ' checker branch below also filters by company.
            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(1894876583, 596148749, 1868961848) + Replace(TipoPeriodo, "'", "''") + MenuTextReader3.ReadMenuText(1681683422, 596148751, 1868961970), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, MenuTextReader3.ReadMenuText(987994047, 596148787, 1868961972), True)
        Else
            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(1036355339, 596149171, 1868961840) + Replace(TipoPeriodo, "'", "''") + MenuTextReader3.ReadMenuText(1191067772, 596149195, 1868961928) +
             CStr(intIdEmpresa), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(1932529517, 596149199, 1868961972), True)
        End If

        Return Resultado

    End Function

    ''' <summary>
    ''' Returns False without adding anything when comprobarInsercion finds the record already
    ''' stored. Otherwise it stages one row built from the shared fields and the current row's date,
    ''' plus three fixed texts.
    ''' </summary>
    Private Function InsertaFalta(currentRow As DataRow) As Boolean

        'Validar que ya no exista como registro
        If comprobarInsercion() Then Return False

        'Agregar nuevo registro en tabla de incidencia 
        Dim newDataRow As DataRow = dt.NewRow()


        'Agregar DataAfectada
        newDataRow(MenuTextReader3.ReadMenuText(117568763, 596149563, 1868961974)) = CodigoEmpleado
        newDataRow(MenuTextReader3.ReadMenuText(1333132629, 596149595, 1868961936)) = ID_Agrupador
        ' Copies the date cell as read from the file into dt's Date column, not the parsed
        ' FechaAImportar.
        newDataRow(MenuTextReader3.ReadMenuText(1961880065, 596149573, 1868961978)) = currentRow(MenuTextReader3.ReadMenuText(1742924976, 596149583, 1868961978))
        newDataRow(MenuTextReader3.ReadMenuText(1539785824, 596149629, 1868961982)) = MenuTextReader3.ReadMenuText(1146291709, 596149601, 1868961972)
        newDataRow(MenuTextReader3.ReadMenuText(123039083, 596148881, 1868961952)) = MenuTextReader3.ReadMenuText(422737858, 596148885, 1868961972)
        newDataRow(MenuTextReader3.ReadMenuText(1005351190, 596148865, 1868961980)) = MenuTextReader3.ReadMenuText(631006395, 596148869, 1868961972)

        dt.Rows.Add(newDataRow)
        Return True

    End Function

    ''' <summary>
    ''' Returns True when at least one stored record matches FechaAImportar and CodigoEmpleado,
    ''' which makes InsertaFalta skip the row.
    ''' </summary>
    Private Function comprobarInsercion() As Boolean

        Dim comprobador = False

        ' CStr of a Date produces culture-dependent text, so the query's date comparison depends
        ' on the current culture.
        Dim QueryComprobadorPorFecha As Object = MenuTextReader3.ReadMenuText(860492401, 596149719, 1868962010) + CStr(FechaAImportar) + MenuTextReader3.ReadMenuText(2119475768, 596149521, 1868961930) & CodigoEmpleado & MenuTextReader3.ReadMenuText(1492956, 596149557, 1868961940)
        ' The first result table is wrapped in a DataView with a filter and a sort, and only
        ' current rows are counted.
        Dim newDS As New DataView(Obtener_dsDeSQL(CStr(QueryComprobadorPorFecha), MenuTextReader3.ReadMenuText(697172329, 596149557, 1868961968), MenuTextReader3.ReadMenuText(1850863396, 596149557, 1868961968), MenuTextReader3.ReadMenuText(2024673946, 596149557, 1868961968), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), MenuTextReader3.ReadMenuText(659077829, 596149557, 1868961968), MenuTextReader3.ReadMenuText(355991503, 596149557, 1868961968), DataViewRowState.CurrentRows)

        'Si existe al menos uno, no puede pasar
        If newDS.Count > 0 Then comprobador = True

        Return comprobador

    End Function

    ''' <summary>
    ''' Builds one statement from a header, one block per row of dt and a footer, then runs it once.
    ''' Each row calls lookup helpers that together make 21 database round trips: 3 for
    ''' obtenerID_Periodo, 1 for obtenerPeriodo, 3 for encontrarTSTiempo, 3 for
    ''' obtenerNumeroPeriodo, 10 for obtenerReferenciaPeriodo and 1 for obtenerValorEmpresa. For
    ''' example, 50 rows cost 1050 queries before the batch runs.
    ''' </summary>
    Private Sub InsertarFaltas()

        Dim queryCompletoParaEjecutar1 As String = String.Empty

        queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(311606684, 596155677, 1868961932)
        queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(2085561587, 596155691, 1868961950)

        ' With dt empty, only the header and footer are joined, and that text is still executed.
        For Each currentRow As DataRow In dt.Rows
            queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(426598486, 596155085, 1868961810) & currentRow(MenuTextReader3.ReadMenuText(837056408, 596155123, 1868961974)) & MenuTextReader3.ReadMenuText(1352896993, 596154899, 1868961936) & currentRow(MenuTextReader3.ReadMenuText(114658594, 596154909, 1868961978)) & MenuTextReader3.ReadMenuText(1270981123, 596155281, 1868961988) & MenuTextReader3.ReadMenuText(1895653456, 596155285, 1868961972)
            queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(921502672, 596154415, 1868962058)
            queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(1683114419, 596154731, 1868962188)
            ' The Date cell passes through CStr to the period helpers, which parse it back with
            ' DateTime.Parse, so the text must round-trip in the current culture. The employee id
            ' is passed with CInt.
            queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(1152736382, 596149917, 1868961954) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(1106339816, 596149889, 1868961972) & currentRow(MenuTextReader3.ReadMenuText(2099504724, 596149895, 1868961974)) & MenuTextReader3.ReadMenuText(1588724465, 596149899, 1868961972) & currentRow(MenuTextReader3.ReadMenuText(878840860, 596149931, 1868961936)) & MenuTextReader3.ReadMenuText(518183273, 596149935, 1868961972) & obtenerID_Periodo(CStr(currentRow(MenuTextReader3.ReadMenuText(1466336264, 596149977, 1868961978))), CInt(currentRow(MenuTextReader3.ReadMenuText(280332137, 596149983, 1868961974)))) & MenuTextReader3.ReadMenuText(769809963, 596149957, 1868961974) & obtenerPeriodo(CInt(currentRow(MenuTextReader3.ReadMenuText(1382817226, 596149963, 1868961974)))) & MenuTextReader3.ReadMenuText(889195315, 596150001, 1868961974) & encontrarTSTiempo(CStr(currentRow(MenuTextReader3.ReadMenuText(481561075, 596150011, 1868961978))), CInt(currentRow(MenuTextReader3.ReadMenuText(433709637, 596149985, 1868961974)))) & MenuTextReader3.ReadMenuText(254543, 596149989, 1868961972) & MenuTextReader3.ReadMenuText(1763025306, 596149993, 1868961972)
            ' convertirTiempo parses CStr of the Date cell with ParseExact, a fixed format and
            ' invariant culture, so the current culture's date text must match that format exactly
            ' or FormatException is thrown. The user text and
            ' gl_Ad.DiasDesfaseDelPeriodoEnInterfaz are also embedded in this block.
            queryCompletoParaEjecutar1 += CStr(obtenerNumeroPeriodo(CStr(currentRow(MenuTextReader3.ReadMenuText(137257220, 596149779, 1868961978))), CInt(currentRow(MenuTextReader3.ReadMenuText(2059799428, 596149785, 1868961974))))) + MenuTextReader3.ReadMenuText(292712439, 596149761, 1868961976) + obtenerReferenciaPeriodo(CStr(currentRow(MenuTextReader3.ReadMenuText(1163141082, 596149771, 1868961978))), CInt(currentRow(MenuTextReader3.ReadMenuText(1604423278, 596149809, 1868961974)))) + MenuTextReader3.ReadMenuText(1997460401, 596149813, 1868961972) + CStr(obtenerValorEmpresa()) + MenuTextReader3.ReadMenuText(1680317127, 596150145, 1868962012) & currentRow(MenuTextReader3.ReadMenuText(585852030, 596150155, 1868961978)) & MenuTextReader3.ReadMenuText(1977963308, 596150209, 1868961926) & convertirTiempo(CStr(currentRow(MenuTextReader3.ReadMenuText(1085778182, 596150219, 1868961978)))) + MenuTextReader3.ReadMenuText(1055729338, 596150269, 1868961954) & MenuTextReader3.ReadMenuText(263789459, 596150025, 1868961948) & ObtieneUsuarioActual() & MenuTextReader3.ReadMenuText(29689584, 596150031, 1868961974) & gl_Ad.DiasDesfaseDelPeriodoEnInterfaz & MenuTextReader3.ReadMenuText(1465664678, 596150057, 1868961962) & MenuTextReader3.ReadMenuText(289859315, 596150061, 1868961972)
            queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(1867274511, 596149407, 1868962018)
        Next

        ' The footer closes the statement that the header opened, so it is appended only after
        ' every row block.
        queryCompletoParaEjecutar1 += MenuTextReader3.ReadMenuText(1954309449, 596149415, 1868961944)

        'Ejecutar Afectación
        If Ejecutar_Afectacion(queryCompletoParaEjecutar1, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(1355276061, 596149419, 1868961972), False) > 0 Then
            MsgBox(MenuTextReader3.ReadMenuText(1828883759, 596149265, 1868962038), MsgBoxStyle.Information, MenuTextReader3.ReadMenuText(1476646656, 596149249, 1868961952))

        Else
            MsgBox(MenuTextReader3.ReadMenuText(1979873805, 596149341, 1868961932), MsgBoxStyle.Information, MenuTextReader3.ReadMenuText(1770462978, 596149325, 1868961952))
        End If

    End Sub

    ''' <summary>
    ''' Follows the same employee to agrupador to period-type chain as obtenerID_Periodo, with its
    ''' own final query. obtenerReferenciaPeriodo uses the result as IdPeriodoTiempo.
    ''' </summary>
    Private Function encontrarTSTiempo(fecha As String, PIN As Integer) As Integer

        Dim FechaLeida = DateTime.Parse(fecha)
        Dim FechaFormateada = FechaLeida.ToString(MenuTextReader3.ReadMenuText(1682667668, 596156349, 1868961956))

        Dim agrupador = obtenerPeriodo(PIN)


        Dim IDTipoPeriodo = obtenerTipoPeriodo(agrupador)

        Dim Resultado As Integer


        If gl_Ad.PerteneceAContpaq Then

            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(957981801, 596156175, 1868961986) + FechaFormateada + MenuTextReader3.ReadMenuText(1861835225, 596155529, 1868961994) + CStr(IDTipoPeriodo), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, MenuTextReader3.ReadMenuText(1042669858, 596155533, 1868961972), True)
        Else
            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(1259056458, 596155443, 1868961846) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(542108155, 596155483, 1868961944) + FechaFormateada + MenuTextReader3.ReadMenuText(1352967342, 596155869, 1868961842) + CStr(IDTipoPeriodo), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(1929984762, 596155841, 1868961972), True)
        End If

        Return Resultado

    End Function

    ''' <summary>
    ''' Follows the same three-step chain, and its final query yields the period number.
    ''' InsertarFaltas and obtenerReferenciaPeriodo both call it for the same row.
    ''' </summary>
    Private Function obtenerNumeroPeriodo(fecha As String, PIN As Integer) As Integer

        Dim FechaLeida = DateTime.Parse(fecha)
        Dim FechaFormateada = FechaLeida.ToString(MenuTextReader3.ReadMenuText(396048096, 596152437, 1868961956))

        Dim agrupador = obtenerPeriodo(PIN)
        Dim IDTipoPeriodo = obtenerTipoPeriodo(agrupador)

        Dim Resultado As Integer

        If gl_Ad.PerteneceAContpaq Then
            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(1763224860, 596152783, 1868961994) + FechaFormateada + MenuTextReader3.ReadMenuText(322226302, 596152649, 1868961994) + CStr(IDTipoPeriodo), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, MenuTextReader3.ReadMenuText(1615472450, 596152653, 1868961972), True)
        Else
            Resultado = Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(660617346, 596156155, 1868961854) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(1808220825, 596155907, 1868961944) + FechaFormateada + MenuTextReader3.ReadMenuText(959785547, 596156293, 1868961842) + CStr(IDTipoPeriodo), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(227544102, 596156297, 1868961972), True)
        End If

        Return Resultado

    End Function

    Private Function obtenerValorEmpresa() As Integer

        ' The value depends only on intIdEmpresa, so it is the same for every row, yet it is
        ' queried again for each one.
        Return Ejecutar_Afectacion(MenuTextReader3.ReadMenuText(1553977409, 596152375, 1868961832) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(514265231, 596152413, 1868961942), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(317665045, 596152385, 1868961972), True)

    End Function

    ''' <summary>
    ''' Combines the period number with start and end texts looked up by period type, period number
    ''' and the encontrarTSTiempo id. The result has the form number, separator, start, separator,
    ''' end.
    ''' </summary>
    Private Function obtenerReferenciaPeriodo(fecha As String, PIN As Integer) As String

        Dim NumeroPeriodo As Integer = obtenerNumeroPeriodo(fecha, PIN)
        Dim IdPeriodoTiempo As Integer = encontrarTSTiempo(fecha, PIN)
        Dim agrupador As String = obtenerPeriodo(PIN)
        Dim IDTipoPeriodo As Integer = obtenerTipoPeriodo(agrupador)
        Dim PeriodoTexto As Object
        Dim FechaInicio As Object
        Dim FechaFin As Object

        If gl_Ad.PerteneceAContpaq Then
            FechaInicio = Ejecutar_AfectacionDevuelveString(MenuTextReader3.ReadMenuText(1545605495, 596153749, 1868962014) + CStr(IDTipoPeriodo) + MenuTextReader3.ReadMenuText(1165505806, 596153791, 1868961946) + CStr(NumeroPeriodo) + MenuTextReader3.ReadMenuText(2036419526, 596153793, 1868961938) + CStr(IdPeriodoTiempo), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, MenuTextReader3.ReadMenuText(1499186711, 596153797, 1868961972))
            FechaFin = Ejecutar_AfectacionDevuelveString(MenuTextReader3.ReadMenuText(763414340, 596153647, 1868962010) + CStr(IDTipoPeriodo) + MenuTextReader3.ReadMenuText(373194256, 596153719, 1868961944) + CStr(NumeroPeriodo) + MenuTextReader3.ReadMenuText(1574631998, 596152983, 1868961936) + CStr(IdPeriodoTiempo), ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, MenuTextReader3.ReadMenuText(1230057385, 596152987, 1868961972))
        Else
            FechaInicio = Ejecutar_AfectacionDevuelveString(MenuTextReader3.ReadMenuText(1524437968, 596152857, 1868961998) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(191421402, 596152867, 1868961946) + CStr(IDTipoPeriodo) + MenuTextReader3.ReadMenuText(188965242, 596152909, 1868961946) + CStr(NumeroPeriodo) + MenuTextReader3.ReadMenuText(2747578, 596152943, 1868961938) + CStr(IdPeriodoTiempo), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(2036947851, 596153235, 1868961972))
            FechaFin = Ejecutar_AfectacionDevuelveString(MenuTextReader3.ReadMenuText(547229090, 596153107, 1868961840) + CStr(intIdEmpresa) + MenuTextReader3.ReadMenuText(1962613878, 596153147, 1868961944) + CStr(IDTipoPeriodo) + MenuTextReader3.ReadMenuText(1056176166, 596153155, 1868961944) + CStr(NumeroPeriodo) + MenuTextReader3.ReadMenuText(1940499616, 596153187, 1868961936) + CStr(IdPeriodoTiempo), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextReader3.ReadMenuText(221343405, 596153191, 1868961972))
        End If

        ' Any number up to 9, including 0 and negatives, gets a prefix text. For example, 7
        ' becomes the prefix followed by 7, while 12 is used unchanged.
        If NumeroPeriodo <= 9 Then
            PeriodoTexto = MenuTextReader3.ReadMenuText(620419760, 596153193, 1868961970) + NumeroPeriodo.ToString
        Else
            PeriodoTexto = NumeroPeriodo
        End If

        ' FechaInicio and FechaFin are used as returned by the string lookups, with no trimming or
        ' reformatting.
        Return PeriodoTexto.ToString + MenuTextReader3.ReadMenuText(1446786156, 596152471, 1868961982) + FechaInicio.ToString + MenuTextReader3.ReadMenuText(1447266373, 596152479, 1868961976) + FechaFin.ToString

    End Function

    Private Function convertirTiempo(fecha As String) As String

        ' Create a date object
        Dim FechaLeida As DateTime = DateTime.ParseExact(fecha, MenuTextReader3.ReadMenuText(103692293, 596153363, 1868961956), System.Globalization.CultureInfo.InvariantCulture)

        ' Format the date using the custom format string
        Return FechaLeida.ToString(MenuTextReader3.ReadMenuText(788658635, 596153351, 1868961956))

    End Function

    ''' <summary>
    ''' Joins a fixed text, the user name shown in FrmPrincipal's status label, another text and the
    ''' current time. Because CStr(Now) is read each time, rows in one batch can carry different
    ''' times.
    ''' </summary>
    Private Function ObtieneUsuarioActual() As String

        Dim Cadena = MenuTextReader3.ReadMenuText(1954851653, 596153547, 1868962022) +
                          FrmPrincipal.tsslNombreUsuario.Text +
                          MenuTextReader3.ReadMenuText(55199830, 596153599, 1868961956) +
                          CStr(System.DateTime.Now)

        Return Cadena
    End Function
End Class
End Namespace
