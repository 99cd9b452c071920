Namespace TalviVan
Partial Public Class Funciones_Incidencias_ProrrateoHorasExtras
    ''' <summary>
    ''' ProrrateoHorasExtras sets this to its dsIncidencias argument and returns it.
    ''' UbicarHHenFechaDisponible searches its table at index 3.
    ''' </summary>
    Public dsInterfazDeIncidenciasTOPE As DataSet
    Dim dgvInterfazIncidencias As DataGridView

    Dim blnExcedentes As Object
    Dim indexColumnasFechas As Integer
    Dim pModoRecalculo As Object, eliminarEnviadas As Object, dsInterfaz As Object, LblDesde As Object, LblHasta As Object
    Dim indexColumnaId As Integer
    Dim dsEmpresasIncidenciasTOPE11 As Object, strPar As Object, blnCalcularHE2Desde11 As Object
    Dim LblIdPeriodoT As String, LblTipoPeriodoT As String, LblEjercicioT As String, LblNumeroPeriodoT As String, LblPeriodoLargoT As String, intDiasDesfaseDelPeriodoEnInterfaz As Integer
    Dim dtMaxFechaTiempoTriple As Object
    Dim intCantidad As Integer
    Dim intTotalDelPeriodo As Object

    ''' <summary>
    ''' The arguments are copied into fields because the helper methods read them from there. Hour
    ''' limits are converted to minutes and compared with the summed HorasExtras and each row's
    ''' Cantidad.
    ''' </summary>
    Public Function ProrrateoHorasExtras(HorasExtras As DataTable, PIN As Integer, configuraciones As DataTable, drMaximos() As DataRow, dsIncidencias As DataSet, dgvInterfazIncidencias As DataGridView, pModoRecalculoP As String, eliminarEnviadasP As Boolean, dsInterfazP As DataSet, LblDesdeHE As String, LblHastaHE As String, dsEmpresasIncidenciasTOPE As DataSet, strParT As String, blnCalcularHE2DesdeT As String, LblIdPeriodoT As String, LblTipoPeriodoT As String, LblEjercicioT As String, LblNumeroPeriodoT As String, LblPeriodoLargoT As String, intDiasDesfaseDelPeriodoEnInterfazT As Integer)
        Try
            dsInterfazDeIncidenciasTOPE = dsIncidencias
            Me.dgvInterfazIncidencias = dgvInterfazIncidencias
            pModoRecalculo = pModoRecalculoP
            eliminarEnviadas = eliminarEnviadasP
            dsInterfaz = dsInterfazP
            LblDesde = LblDesdeHE
            LblHasta = LblHastaHE
            dsEmpresasIncidenciasTOPE11 = dsEmpresasIncidenciasTOPE
            strPar = strParT
            blnCalcularHE2Desde11 = blnCalcularHE2DesdeT
            Me.LblIdPeriodoT = LblIdPeriodoT
            Me.LblTipoPeriodoT = LblTipoPeriodoT
            Me.LblEjercicioT = LblEjercicioT
            Me.LblNumeroPeriodoT = LblNumeroPeriodoT
            Me.LblPeriodoLargoT = LblPeriodoLargoT
            intDiasDesfaseDelPeriodoEnInterfaz = intDiasDesfaseDelPeriodoEnInterfazT
            ' PIN is an Integer, so the filter needs no quoting. With no matching rows the loop
            ' does nothing, the space stays 0 and nothing is inserted.
            Dim drConfiguraciones() As DataRow = configuraciones.Select("IdEmpleadoRegistrado=" & PIN)
            ' Only the first row of drMaximos is read. Assigning to Integer rounds the stored
            ' limit to whole hours, so ConvertirHorasEnMinutos later just multiplies by 60,
            ' turning 9 into 540.
            Dim drMax01 As Integer = drMaximos(0)("Entre Semana")
            Dim drMax02 As Integer = drMaximos(0)("Fin de Semana")

            '--- Obtener el subTotal en Minutos del Maximo de Horas Extras dobles
            Dim drSumatoria As Integer = HorasExtras.Compute("Sum(HorasExtras)", "IdEmpleadoRegistrado=" & PIN)
            Dim intEspacioDeHoras As Integer = 0
            Dim intAcumuladorCantidad As Integer = 0
            Dim intHorasEnFondo As Integer = 0
            Dim strDrConceptoDoble As String = drMaximos(0)("IL01 HORAS EXTRAS DOBLE")
            Dim intGrupoAcumulado As Integer = 0
            Dim intCantidadAcumulado As Integer = 0
            Dim intMax01 As Integer = ConvertirHorasEnMinutos(drMax01)
            Dim intMax02 As Integer = ConvertirHorasEnMinutos(drMax02)
            ' revisarIncidenciasPorGrupoR reads this field as the period total, so it must be set
            ' before the loop calls that helper. If no HorasExtras rows match PIN, Compute returns
            ' DBNull and the Integer assignment above throws, which ends in the Catch.
            intTotalDelPeriodo = drSumatoria
            ' Until a free date is located, the inserts for this employee start from the first
            ' row's date.
            If drConfiguraciones.Length > 0 Then dtMaxFechaTiempoTriple = Format(CDate(drConfiguraciones(0)("Fecha")), "yyyy-MM-dd")

            For Each drConfiguracion As DataRow In drConfiguraciones
                '--- Determinar si se ha llegado al numero de dias de las horas triples si entra a la logica para calcular las horas triples
                If intAcumuladorCantidad < drSumatoria Then
                    intCantidad = drConfiguracion("Cantidad")
                    '--- Si se ha llegado al maximo entonces el espacio de horas es el total del Maximo de horas triples
                    If intAcumuladorCantidad >= intMax01 Then
                        intEspacioDeHoras = drSumatoria - intMax01

                        '--- Cuando el maximo de horas triples es mayor a 0
                    Else
                        Dim strIncidenciaMayorQueMax As String
                        '--- si se ha llegado al de Horas Triples antes de llegar al maximo permitido y el acumulador mas el espacio de horas es menor que el sumatorio de horaas triples
                        If intMax01 <= intAcumuladorCantidad Then

                            '--- Si no hay espacio de horas se inicia con 0
                            strIncidenciaMayorQueMax = ""
                            If intHorasEnFondo + intEspacioDeHoras < drSumatoria Then
                                '--- se le da espacio de horas al sumatorio
                                intEspacioDeHoras += drSumatoria - intAcumuladorCantidad
                                '--- el intercambio no altera la fecha porque se hace desde el espacio de horas
                                intAcumuladorCantidad += intCantidad
                            End If
                        Else

                            '--- Logica para determinar si la cantidad del espacio de horas ya llego al limite de dias, de lo contrario si le sobra espacio para agregar el nuevo dia sin afectar el limite de los dias se le agrega el dia
                            strIncidenciaMayorQueMax = revisarIncidenciasPorGrupoR(intAcumuladorCantidad, drConfiguraciones(0), intMax02, intGrupoAcumulado, intMax01, strDrConceptoDoble, intEspacioDeHoras, "Entre Semana")
                            intCantidadAcumulado += intGrupoAcumulado

                            '--- Si el acumulado de horas por fecha es menor al total de horas en la incidencia, se crea una relacion para no causar mas acumulado
                            If strIncidenciaMayorQueMax = "HE1" + " Sobre " + "HE1" Then
                                intEspacioDeHoras += intGrupoAcumulado
                                intAcumuladorCantidad += intGrupoAcumulado
                            Else

                                '--- Si el espacio del monto maximo mas lo acumulado excede las horas de la incidencia original entonces el limite es el total de horas que se tienen en la incidencia original
                                If intMax01 < intAcumuladorCantidad And intHorasEnFondo + intGrupoAcumulado > intMax01 Then
                                    intAcumuladorCantidad -= intGrupoAcumulado
                                    intGrupoAcumulado = intMax01 - intHorasEnFondo
                                    intAcumuladorCantidad += intGrupoAcumulado
                                End If

                                ' UbicarHHenFechaDisponible also stores its result in
                                ' dtMaxFechaTiempoTriple, and the later inserts reuse that as
                                ' their date, so this call must run before them. IIf evaluates
                                ' both branches. pCabe is True while the accumulator is within the
                                ' daily maximum.
                                InsertarIncidenciaGenerada(PIN, drMaximos(0)("IdConcepto"), UbicarHHenFechaDisponible(PIN, CDate(drConfiguracion("Fecha")), IIf(intAcumuladorCantidad <= intMax02, True, False), XorResourceReader.ReadXorResource(880141798, 851641201, 1772274014)), ConvertirMinutosEnHoras(intGrupoAcumulado), strIncidenciaMayorQueMax, "", XorResourceReader.ReadXorResource(1834829340, 851641207, 1772274010), XorResourceReader.ReadXorResource(1904155181, 851640779, 1772273690) & drMax02 & XorResourceReader.ReadXorResource(522286811, 851640809, 1772273984) & drMax01, 0)
                                intHorasEnFondo += intGrupoAcumulado
                            End If

                            If intAcumuladorCantidad < drSumatoria Then

                                ' Insertar incidencias

                                If intCantidadAcumulado < intCantidad And intMax01 > intHorasEnFondo Then
                                    If intCantidadAcumulado < intMax02 Then

                                        '--- Revisar incidencias insertando el excedente como parametro, esto regresa un valor de cual concepto se uso para este espacio de tiempo en minutos
                                        intGrupoAcumulado = IIf(intGrupoAcumulado = 0, 0, intMax02 - intCantidadAcumulado)
                                        strIncidenciaMayorQueMax = revisarIncidenciasPorGrupoR(intAcumuladorCantidad, drConfiguraciones(0), intMax02, intGrupoAcumulado, intMax01, strDrConceptoDoble)

                                        '--- El espacio de horas triples
                                        intCantidadAcumulado += intGrupoAcumulado

                                        InsertarIncidenciaGenerada(PIN, drMaximos(0)("IdConcepto"), dtMaxFechaTiempoTriple, ConvertirMinutosEnHoras(intGrupoAcumulado), strIncidenciaMayorQueMax, "", XorResourceReader.ReadXorResource(1770828405, 851640591, 1772274010), XorResourceReader.ReadXorResource(1746154575, 851641923, 1772273690) & drMax02 & XorResourceReader.ReadXorResource(2030420984, 851641953, 1772273984) & drMax01, 0)
                                        If intCantidadAcumulado < intCantidad Then
                                            intEspacioDeHoras += (intCantidad - intCantidadAcumulado)
                                        End If

                                        intHorasEnFondo += intGrupoAcumulado
                                    Else
                                        ' When the day is already at its daily maximum, the rest
                                        ' of the row's Cantidad goes to the space. For example,
                                        ' 240 minus 180 leaves 60.
                                        intGrupoAcumulado = intCantidad - intCantidadAcumulado
                                        intEspacioDeHoras += intGrupoAcumulado
                                    End If

                                ElseIf intCantidadAcumulado < intMax02 And intAcumuladorCantidad < intHorasEnFondo Then
                                    strIncidenciaMayorQueMax = revisarIncidenciasPorGrupoR(intAcumuladorCantidad, drConfiguraciones(0), intMax02, intGrupoAcumulado, intMax01, strDrConceptoDoble)
                                    intAcumuladorCantidad -= intGrupoAcumulado
                                    intGrupoAcumulado = ConvertirHorasEnMinutos(drMax02) - intCantidadAcumulado

                                    '--- El espacio de horas triples
                                    intCantidadAcumulado += intGrupoAcumulado
                                    InsertarIncidenciaGenerada(PIN, drMaximos(0)("IdConcepto"), dtMaxFechaTiempoTriple, ConvertirMinutosEnHoras(intGrupoAcumulado), strIncidenciaMayorQueMax, "", XorResourceReader.ReadXorResource(121891879, 851642247, 1772274010), XorResourceReader.ReadXorResource(1031767101, 851641563, 1772273690) & drMax02 & XorResourceReader.ReadXorResource(728525082, 851641593, 1772273984) & drMax01, 0)
                                    If intCantidadAcumulado < intCantidad Then
                                        intEspacioDeHoras += (intCantidad - intCantidadAcumulado)
                                    End If
                                    intHorasEnFondo += intGrupoAcumulado
                                    intAcumuladorCantidad += intGrupoAcumulado
                                End If

                                ' The per-day count is cleared so the next row starts its own
                                ' daily limit.
                                intCantidadAcumulado = 0
                            End If
                        End If
                    End If
                End If
            Next
            ' The amount is recomputed as the total minus the hours already inserted rather than taken
            ' from the accumulated space. If that difference is negative, ConvertirMinutosEnHoras
            ' turns it into 0.00. The entry goes to the double concept at a free date searched
            ' from dtMaxFechaTiempoTriple.
            If intEspacioDeHoras > 0 Then
                '--- si el espacio de horas sumado es mayor a cero quiere decir que toda la incidencia no cabio en las horas triples
                intEspacioDeHoras = drSumatoria - intHorasEnFondo

                InsertarIncidenciaGenerada(PIN, drMaximos(0)("IdConcepto"), UbicarHHenFechaDisponible(PIN, Date.ParseExact(CStr(dtMaxFechaTiempoTriple), "yyyy-MM-dd", System.Globalization.CultureInfo.CurrentCulture), IIf(intAcumuladorCantidad <= intMax02, True, False), XorResourceReader.ReadXorResource(1532272372, 851641375, 1772274008)), ConvertirMinutosEnHoras(intEspacioDeHoras), strDrConceptoDoble, "", XorResourceReader.ReadXorResource(1325900195, 851641365, 1772274010), XorResourceReader.ReadXorResource(209990844, 851641705, 1772273690) & drMax02 & XorResourceReader.ReadXorResource(585700164, 851641719, 1772273984) & drMax01, 0)
            End If

            '--- si se manda a este punto se notifica el cambio
            ProrrateoHorasExtras = dsInterfazDeIncidenciasTOPE

        Catch ex As Exception
            ' On any exception the return value is never assigned, so the caller receives Nothing
            ' instead of the DataSet.
            LanzarFormaDeExcepciones(ex, "Prorrateo de Horas Extras: ")
        End Try

    End Function

    '--- Funcion que convierte minutos en horas 
    Public Function ConvertirMinutosEnHoras(ByVal pMinutos As Integer) As Double
        If pMinutos < 0 Then pMinutos = 0
        ' The result is hours with the minutes written after the point, not a decimal fraction.
        ' For example, 150 minutes gives 2.30 and 45 minutes gives 0.45. Negative input is clamped
        ' to zero first, so an overdrawn remainder yields 0.
        Return Math.Round(CDec(Double.Parse(CStr((Fix(pMinutos / 60))) & "." & Format(((pMinutos) - ((Fix(pMinutos / 60)) * 60)), "00"), System.Globalization.CultureInfo.InvariantCulture)), 2, MidpointRounding.ToEven)
    End Function

    '--- Funcion que convierte horas en minutos 
    Public Function ConvertirHorasEnMinutos(ByVal pHoras As Double) As Integer
        ' This is the inverse of ConvertirMinutosEnHoras, and the digits after the point are read
        ' as minutes: 2.30 gives 120 + 30 = 150. CInt rounds, which absorbs float error such as
        ' 0.30 * 100 coming out just under 30.
        Return CInt((Int(pHoras) * 60) + ((pHoras - Int(pHoras)) * 100))
    End Function
    ''' <summary>
    ''' This overload caps each step by the daily maximum, by what remains up to pCantidadTotal and
    ''' by the period total held in intTotalDelPeriodo. It updates pAcumuladoTemp and pCantidad by reference.
    ''' Because strIncidencia is never reassigned, it returns only "HE1" or "HE1 Sobre HE1".
    ''' </summary>
    Private Function revisarIncidenciasPorGrupoR(ByRef pAcumuladoTemp As Integer, pDataRow As DataRow, ByVal pMaximoHorasExtrasEnUnDia As Integer, ByRef pCantidad As Integer, pCantidadTotal As Integer, strIncidenciaExcedentes As String, Optional Acumulados As Integer = 0, Optional tipoHE As String = "") As String
        Dim strIncidencia As String = "HE1"
        Dim intCantidadDeHorasExtras As Integer = 0

        '--- En este punto se procesa la suma de todos los excedentes para determinar cual se consume primero
        If pCantidadTotal < pAcumuladoTemp + pMaximoHorasExtrasEnUnDia Then
            intCantidadDeHorasExtras = pCantidadTotal - pAcumuladoTemp
        Else
            intCantidadDeHorasExtras = pMaximoHorasExtrasEnUnDia
        End If

        ' And and Or do not short-circuit here, so every column read runs and a missing column
        ' throws. And binds tighter than Or, so a zero accumulator enters this band whatever its
        ' bounds are, but the positive-difference test still applies.
        If pDataRow(XorResourceReader.ReadXorResource(602527348, 851644201, 1772273990)) - pDataRow(XorResourceReader.ReadXorResource(1986075698, 851644219, 1772273996)) > 0 And (pAcumuladoTemp >= pDataRow(XorResourceReader.ReadXorResource(828811158, 851644237, 1772273996)) And pAcumuladoTemp <= pDataRow(XorResourceReader.ReadXorResource(1043514369, 851644245, 1772273990)) Or pAcumuladoTemp = 0) Then  '-- Si la cantidad de horas es mayor a cero se procesa la informacion con respecto a los limites de las incidencias para saber qun incidencia puede ser procesada
            ' Once the slice would pass the period total in intTotalDelPeriodo, only the remainder up to that
            ' total is taken. A total of 600 with 570 accumulated gives 30.
            If intCantidadDeHorasExtras > intTotalDelPeriodo - pAcumuladoTemp Then
                ' The "Sobre" marker is returned only when the accumulator sits exactly on this
                ' row's boundary value. Elsewhere the capped slice is plain "HE1".
                If pAcumuladoTemp = pDataRow(XorResourceReader.ReadXorResource(1560259518, 851644285, 1772273990)) Then
                    pCantidad = intTotalDelPeriodo - pAcumuladoTemp
                    pAcumuladoTemp += intTotalDelPeriodo - pAcumuladoTemp
                    Return strIncidencia & " Sobre " & strIncidencia
                Else
                    pCantidad = intTotalDelPeriodo - pAcumuladoTemp
                    pAcumuladoTemp += intTotalDelPeriodo - pAcumuladoTemp
                    Return strIncidencia
                End If
            ElseIf pAcumuladoTemp = pDataRow(XorResourceReader.ReadXorResource(1262104603, 851643537, 1772273990)) Then
                pAcumuladoTemp += intCantidadDeHorasExtras
                pCantidad = intCantidadDeHorasExtras
                Return strIncidencia & " Sobre " & strIncidencia
            ElseIf pAcumuladoTemp + intCantidadDeHorasExtras > pDataRow(XorResourceReader.ReadXorResource(1141919001, 851643583, 1772273990)) Then
                '--- Si es mayor se le resta la diferencia para poder sacarle el maximo hasta el total de horas extras entre semana
                intCantidadDeHorasExtras = pDataRow(XorResourceReader.ReadXorResource(98667205, 851643591, 1772273990)) - pAcumuladoTemp
                pAcumuladoTemp += intCantidadDeHorasExtras
                pCantidad = intCantidadDeHorasExtras
                Return strIncidencia & " Sobre " & strIncidencia
            Else
                If pMaximoHorasExtrasEnUnDia > pDataRow(XorResourceReader.ReadXorResource(4068526, 851643621, 1772273990)) Then
                    pAcumuladoTemp += pDataRow(XorResourceReader.ReadXorResource(237395234, 851643405, 1772273990))
                    pCantidad = pDataRow(XorResourceReader.ReadXorResource(847400575, 851643413, 1772273990))
                Else
                    pAcumuladoTemp += intCantidadDeHorasExtras
                    pCantidad = intCantidadDeHorasExtras
                End If
                Return strIncidencia & " Sobre " & strIncidencia
            End If
        ElseIf pDataRow(XorResourceReader.ReadXorResource(667925423, 851643443, 1772273990)) - pDataRow(XorResourceReader.ReadXorResource(2119645883, 851643461, 1772273996)) > 0 And (pAcumuladoTemp >= pDataRow(XorResourceReader.ReadXorResource(1280542130, 851643479, 1772273996)) And pAcumuladoTemp <= pDataRow(XorResourceReader.ReadXorResource(506775480, 851643519, 1772273990)) Or pAcumuladoTemp = 0) Then
            If intCantidadDeHorasExtras > intTotalDelPeriodo - pAcumuladoTemp Then
                If pAcumuladoTemp = pDataRow(XorResourceReader.ReadXorResource(1969297449, 851643783, 1772273990)) Then
                    pCantidad = intTotalDelPeriodo - pAcumuladoTemp
                    pAcumuladoTemp += intTotalDelPeriodo - pAcumuladoTemp
                    Return strIncidencia & " Sobre " & strIncidencia
                Else
                    pCantidad = intTotalDelPeriodo - pAcumuladoTemp
                    pAcumuladoTemp += intTotalDelPeriodo - pAcumuladoTemp
                    Return strIncidencia
                End If
            ElseIf pAcumuladoTemp = pDataRow(XorResourceReader.ReadXorResource(940819616, 851643835, 1772273990)) Then
                pAcumuladoTemp += intCantidadDeHorasExtras
                pCantidad = intCantidadDeHorasExtras
                Return strIncidencia & " Sobre " & strIncidencia
            ElseIf pAcumuladoTemp + intCantidadDeHorasExtras > pDataRow(XorResourceReader.ReadXorResource(2017253621, 851643865, 1772273990)) Then
                '--- Si es mayor se le resta la diferencia para poder sacarle el maximo hasta el total de horas extras entre semana
                intCantidadDeHorasExtras = pDataRow(XorResourceReader.ReadXorResource(1111485789, 851643873, 1772273990)) - pAcumuladoTemp
                pAcumuladoTemp += intCantidadDeHorasExtras
                pCantidad = intCantidadDeHorasExtras
                Return strIncidencia & " Sobre " & strIncidencia
            Else
                If pMaximoHorasExtrasEnUnDia > pDataRow(XorResourceReader.ReadXorResource(1003266692, 851643663, 1772273990)) Then
                    pAcumuladoTemp += pDataRow(XorResourceReader.ReadXorResource(552603664, 851643671, 1772273990))
                    pCantidad = pDataRow(XorResourceReader.ReadXorResource(1522166348, 851643711, 1772273990))
                Else
                    pAcumuladoTemp += intCantidadDeHorasExtras
                    pCantidad = intCantidadDeHorasExtras
                End If
                Return strIncidencia & " Sobre " & strIncidencia
            End If
        ElseIf pDataRow(XorResourceReader.ReadXorResource(1002807581, 851643741, 1772273990)) - pDataRow(XorResourceReader.ReadXorResource(2102074118, 851643759, 1772273996)) > 0 And (pAcumuladoTemp >= pDataRow(XorResourceReader.ReadXorResource(362802423, 851643761, 1772273996)) And pAcumuladoTemp < pDataRow(XorResourceReader.ReadXorResource(393788114, 851640985, 1772273990)) Or pAcumuladoTemp = 0) Then
            If intCantidadDeHorasExtras > intTotalDelPeriodo - pAcumuladoTemp Then
                pCantidad = intTotalDelPeriodo - pAcumuladoTemp
                pAcumuladoTemp += intTotalDelPeriodo - pAcumuladoTemp
                Return strIncidencia & " Sobre " & strIncidencia
            Else
                If pMaximoHorasExtrasEnUnDia > pDataRow(XorResourceReader.ReadXorResource(95857916, 851640999, 1772273990)) Then
                    pAcumuladoTemp += pDataRow(XorResourceReader.ReadXorResource(1273732493, 851641039, 1772273990))
                    pCantidad = pDataRow(XorResourceReader.ReadXorResource(84156411, 851641047, 1772273990))
                Else
                    pAcumuladoTemp += intCantidadDeHorasExtras
                    pCantidad = intCantidadDeHorasExtras
                End If
                Return strIncidencia & " Sobre " & strIncidencia
            End If
        Else
            If strIncidencia = XorResourceReader.ReadXorResource(1023872451, 851641059, 1772274008) Then
                pCantidad = intCantidadDeHorasExtras
                '--- actualizar el minuendo si se genero ya una incidencia con todas las horaas y antes del insert se hace caso necesario

                If pAcumuladoTemp + Acumulados >= pCantidadTotal Then
                    pCantidad = 0
                End If
                Return strIncidencia

            End If
        End If
        Return strIncidencia
    End Function
    ''' <summary>
    ''' This searches forward from pFecha, day by day across the grid's date columns, for a date
    ''' without a captured HE1 entry. The date comes back as yyyy-MM-dd, which the incidence insert
    ''' reads without swapping day and month.
    ''' </summary>
    Public Function UbicarHHenFechaDisponible(pIdEmpleadoRegistrado As Integer, pFecha As String, Optional pCabe As Boolean = True, Optional pTipoHE As String = "") As String
        Dim strFecha As String = String.Empty
        ' Column names carry the date after a line break. InStr gives the 1-based position of the
        ' break, and adding 1 skips both characters of NewLine in the 0-based Substring. For "abc"
        ' & NewLine & date, InStr is 4 and Substring starts at 5.
        Dim dtFechaInicial As Date = CDate(dgvInterfazIncidencias.Columns(indexColumnasFechas).Name.Substring(InStr(dgvInterfazIncidencias.Columns(indexColumnasFechas).Name, System.Environment.NewLine) + 1))
        Dim dtFechaFin As Date = CDate(dgvInterfazIncidencias.Columns(dgvInterfazIncidencias.Columns.Count - 1).Name.Substring(InStr(dgvInterfazIncidencias.Columns(dgvInterfazIncidencias.Columns.Count - 1).Name, System.Environment.NewLine) + 1))
        Dim dtFechaAgregada As Date = CDate(pFecha)
        Dim dr() As DataRow, drAgregar As DataRow
        Dim blnFechaEncontrada As Boolean = False, blnFechaEncontradaTiempoExtra As Boolean = False
        Dim dtPrimeraFechaDT01 As Date = "#1/1/2001#"
        Dim blnDioLaVuelta As Boolean = False
        ' This stays True unless the search wraps all the way round to pFecha without finding a
        ' free date.
        blnExcedentes = True
        ' When pFecha is later than the last column date, the loop never runs and an empty string
        ' is returned and stored.
        While dtFechaAgregada <= dtFechaFin
            '--- Buscar si la fecha existe en dsInterfazDeIncidencias
            dr = dsInterfazDeIncidenciasTOPE.Tables(3).Select("IdEmpleadoRegistrado=" & pIdEmpleadoRegistrado & " AND Fecha ='" & Format(dtFechaAgregada, "MM/dd/yyyy").ToString & "'")
            '--- si existe registro agregarle el tiempo
            If dr.Length > 0 Then
                blnFechaEncontrada = False
                blnFechaEncontradaTiempoExtra = False
                '--- Agregar en la misma fecha
                For Each drAgregar In dr
                    '--- Buscar si existe alguna incidencia de horas extras
                    If drAgregar("IdConcepto") = "HE1" And drAgregar("Capturada") = XorResourceReader.ReadXorResource(1199816637, 851644295, 1772274010) Then
                        blnFechaEncontrada = True
                        Exit For
                    ElseIf drAgregar("IdConcepto") = "DT01" And drAgregar("Capturada") = XorResourceReader.ReadXorResource(1042883807, 851644361, 1772274010) Then
                        If dtPrimeraFechaDT01 = CDate(XorResourceReader.ReadXorResource(810525083, 851644381, 1772273994)) Then
                            dtPrimeraFechaDT01 = dtFechaAgregada
                        End If
                        ' A DT01 day is skipped like an HE1 day only when pCabe is False and
                        ' pTipoHE is "DT01". Otherwise the remaining rows are still checked for a
                        ' captured HE1, and without one that date is used.
                        If Not (pCabe = False And pTipoHE = "DT01") Then
                            Continue For
                        End If
                        blnFechaEncontradaTiempoExtra = True
                        Exit For
                    End If
                Next
                ' Not binds looser than =, so this reads as "either flag is True", meaning the day
                ' is taken and the search moves on.
                If Not blnFechaEncontrada = False Or Not blnFechaEncontradaTiempoExtra = False Then
                    dtFechaAgregada = DateAdd(DateInterval.Day, 1, dtFechaAgregada)
                    ' After the last column the search wraps to the first column date.
                    If dtFechaAgregada > dtFechaFin Then
                        dtFechaAgregada = dtFechaInicial
                        blnDioLaVuelta = True
                    End If
                    ' Arriving back at or past the starting date after wrapping means every day was
                    ' taken. The fallback is dtPrimeraFechaDT01, which holds the first DT01 date when one
                    ' was recorded.
                    If blnDioLaVuelta And dtFechaAgregada >= CDate(pFecha).Date Then
                        strFecha = Format(dtPrimeraFechaDT01, "yyyy-MM-dd")
                        blnExcedentes = False
                        Exit While
                    End If
                Else
                    strFecha = Format(dtFechaAgregada, "yyyy-MM-dd")
                    Exit While
                End If
            Else
                strFecha = Format(dtFechaAgregada, "yyyy-MM-dd")
                Exit While
            End If
        End While
        ' As a side effect, ProrrateoHorasExtras reads this field as the date for its later
        ' inserts.
        dtMaxFechaTiempoTriple = strFecha
        Return strFecha
    End Function
    Private Function UbicarEmpleadoDiferente(pIdEmpleadoRegistrado As Integer) As String
        Dim strEmpleadoRegistrado As String = String.Empty
        Dim ds As DataSet = Obtener_dsDeSQL(SELECT_Extraccion(XorResourceReader.ReadXorResource(702966038, 851648485, 1772274040), If(XorResourceReader.ReadXorResource(224965458, 851648299, 1772274024) & pIdEmpleadoRegistrado, XorResourceReader.ReadXorResource(523918586, 851648299, 1772274014)), XorResourceReader.ReadXorResource(925305398, 851648299, 1772274014), modVariables.ini_Ad.NombreDelSistemaChecador), XorResourceReader.ReadXorResource(1520622179, 851648299, 1772274014), XorResourceReader.ReadXorResource(1087667188, 851648299, 1772274014), XorResourceReader.ReadXorResource(1183621934, 851648299, 1772274014), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
        If ds.Tables(0).Rows.Count > 0 Then
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Only the first returned row is used, and with no rows an empty string comes
                ' back.
                Return dr("NumeroEmpleado")
            Next
        End If
        Return strEmpleadoRegistrado
    End Function
    ''' <summary>
    ''' Six-argument calls bind to this overload, because Visual Basic prefers the candidate that
    ''' needs no omitted optional parameters. Here the incoming pCantidad is the requested amount,
    ''' and the only return value is "HE1".
    ''' </summary>
    Private Function revisarIncidenciasPorGrupoR(ByRef pAcumuladoTemp As Integer, pDataRow As DataRow, ByVal pMaximoHorasExtrasEnUnDia As Integer, ByRef pCantidad As Integer, pCantidadTotal As Integer, strIncidenciaExcedentes As String) As String
        Dim strIncidencia As String = "HE1"
        Dim intCantidadDeHorasExtras As Integer = 0

        intCantidadDeHorasExtras = pCantidad

        If pDataRow(XorResourceReader.ReadXorResource(1711890541, 851646883, 1772273990)) - pDataRow(XorResourceReader.ReadXorResource(746161710, 851646901, 1772273996)) > 0 And (pAcumuladoTemp >= pDataRow(XorResourceReader.ReadXorResource(506317046, 851646919, 1772273996)) And pAcumuladoTemp <= pDataRow(XorResourceReader.ReadXorResource(202246753, 851646959, 1772273990)) Or pAcumuladoTemp = 0) Then
            ' intCantidad is the class field holding the current row's Cantidad, so a request
            ' above that day's quantity is cut down to it.
            If intCantidadDeHorasExtras > intCantidad Then
                pAcumuladoTemp += intCantidad
                pCantidad = intCantidad
                Return strIncidencia
            ElseIf pAcumuladoTemp = pDataRow(XorResourceReader.ReadXorResource(679797262, 851646733, 1772273990)) Then
                pAcumuladoTemp += intCantidadDeHorasExtras
                pCantidad = intCantidadDeHorasExtras
                Return strIncidencia
            Else
                If pMaximoHorasExtrasEnUnDia > pDataRow(XorResourceReader.ReadXorResource(1034585444, 851646763, 1772273990)) Then
                    pAcumuladoTemp += pDataRow(XorResourceReader.ReadXorResource(1483878953, 851646771, 1772273990))
                    pCantidad = pDataRow(XorResourceReader.ReadXorResource(1639382108, 851646811, 1772273990))
                Else
                    ' In this branch pAcumuladoTemp advances by the requested amount.
                    pAcumuladoTemp += intCantidadDeHorasExtras
                    pCantidad = intCantidadDeHorasExtras
                End If
                Return strIncidencia
            End If
            '------ AGREGAR CONCEPTO DE HORAS EXTRAS DESCANSOS O DOBLE TIEMPO
        ElseIf pDataRow(XorResourceReader.ReadXorResource(1451222405, 851646841, 1772273990)) - pDataRow(XorResourceReader.ReadXorResource(634308128, 851648139, 1772273996)) > 0 And (pAcumuladoTemp >= pDataRow(XorResourceReader.ReadXorResource(28389356, 851648157, 1772273996)) And pAcumuladoTemp <= pDataRow(XorResourceReader.ReadXorResource(818362336, 851648165, 1772273990)) Or pAcumuladoTemp = 0) Then
            If intCantidadDeHorasExtras > intCantidad Then
                pAcumuladoTemp += intCantidad
                pCantidad = intCantidad
                Return strIncidencia
            ElseIf pAcumuladoTemp = pDataRow(XorResourceReader.ReadXorResource(263640492, 851648195, 1772273990)) Then
                pAcumuladoTemp += intCantidadDeHorasExtras
                pCantidad = intCantidadDeHorasExtras
                Return strIncidencia
            Else
                If pMaximoHorasExtrasEnUnDia > pDataRow(XorResourceReader.ReadXorResource(944737496, 851648225, 1772273990)) Then
                    pAcumuladoTemp += pDataRow(XorResourceReader.ReadXorResource(1726744397, 851648009, 1772273990))
                    pCantidad = pDataRow(XorResourceReader.ReadXorResource(908656325, 851648017, 1772273990))
                Else
                    pAcumuladoTemp += intCantidadDeHorasExtras
                    pCantidad = intCantidadDeHorasExtras
                End If
                Return strIncidencia
            End If
        ElseIf pDataRow(XorResourceReader.ReadXorResource(987146603, 851648063, 1772273990)) - pDataRow(XorResourceReader.ReadXorResource(618666713, 851648065, 1772273996)) > 0 And (pAcumuladoTemp >= pDataRow(XorResourceReader.ReadXorResource(1514550109, 851648083, 1772273996)) And pAcumuladoTemp <= pDataRow(XorResourceReader.ReadXorResource(513656049, 851648123, 1772273990)) Or pAcumuladoTemp = 0) Then
            If intCantidadDeHorasExtras > intCantidad Then
                pAcumuladoTemp += intCantidad
                pCantidad = intCantidad
                Return strIncidencia
            Else
                If pMaximoHorasExtrasEnUnDia > pDataRow(XorResourceReader.ReadXorResource(193629696, 851648409, 1772273990)) Then
                    pAcumuladoTemp += pDataRow(XorResourceReader.ReadXorResource(618225506, 851648417, 1772273990))
                    pCantidad = pDataRow(XorResourceReader.ReadXorResource(684297076, 851648457, 1772273990))
                Else
                    pAcumuladoTemp += intCantidadDeHorasExtras
                    pCantidad = intCantidadDeHorasExtras
                End If
                Return strIncidencia
            End If
        End If
        Return strIncidencia
    End Function
End Class
End Namespace
