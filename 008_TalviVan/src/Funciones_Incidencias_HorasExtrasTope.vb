' Splits one employee's overtime minutes into generated incidences that respect daily and weekly
' tops. TopeHorasExtras walks the employee's configuration rows and groups them into seven-day
' windows. For each row it asks InsertarEnBase, and InsertarEnBaseComplemento for what is left
' under the weekly top, how many minutes to place and under which type tag, then passes each
' portion to InsertarIncidenciaGenerada. UbicarHHenFechaDisponible picks each portion's date from
' the grid's date columns and the incidences in table 3 of the shared dataset, and remembers it so
' later portions of the same row land there. Quantities stay in minutes until converted to an
' hours.minutes value when passed on. The helpers read the dataset, the grid and the current row's
' quantity from fields set by TopeHorasExtras, so it must run first.
Namespace TalviVan
Partial Public Class Funciones_Incidencias_HorasExtrasTope
    ''' <summary>
    ''' Dataset received as dsIncidencias; UbicarHHenFechaDisponible searches its table at index 3
    ''' for existing incidences, and TopeHorasExtras returns it.
    ''' </summary>
    Public dsInterfazDeIncidenciasTOPE As DataSet

    '*Nuevas variables
    Private dgvTM As DataGridView
    ''' <summary>
    ''' Set True whenever UbicarHHenFechaDisponible starts a search, and False when it finds no free
    ''' date and falls back to the remembered one.
    ''' </summary>
    Private fechaIncial As Object
    ''' <summary>
    ''' Index of the grid column whose name supplies the first date of the search range; the text
    ''' after the first line break in that name is read as the date.
    ''' </summary>
    Private columna As Integer
    Private pModoRecalculo As Object
    Private eliminarEnviadas As Object
    Private dsInterfaz As Object
    Private LblDesdeN As Object
    Private LblHastaN As Object
    Private bandera As Integer
    Private dsEmpesasIncidenciasTOPE As Object
    Private strPar As Object
    Private blnCalcularHE2Desde As Object
    Private strIDPeriodo As String
    Private strTipoPeriodo As String
    Private strEjercicio As String
    Private strNumeroPeriodo As String
    Private strPeriodoLargo As String
    Private intDiasDesfase As Integer
    ''' <summary>
    ''' Last date returned by UbicarHHenFechaDisponible; TopeHorasExtras reuses it so a row's
    ''' complement and leftover go on the same date as the row's first portion.
    ''' </summary>
    Private ultimaInsercionIncidenciaGenerada As Object
    ''' <summary>
    ''' Minutes of the configuration row being processed; InsertarEnBase and
    ''' InsertarEnBaseComplemento use it as the cap for a single portion.
    ''' </summary>
    Private cantidadHorasextras As Integer

    ''' <summary>
    ''' Places the overtime of the employee identified by PIN and returns the incidence dataset.
    ''' drMaximos(0) supplies the daily and weekly tops in whole hours, the excess incidence type
    ''' and the incidence id, and HorasExtras supplies the employee's total minutes. The interface
    ''' arguments are copied into fields first, because UbicarHHenFechaDisponible reads the dataset
    ''' and grid from there.
    ''' </summary>
    Public Function TopeHorasExtras(ByVal HorasExtras As DataTable, ByVal PIN As Integer, ByVal configuraciones As DataTable, ByVal drMaximos() As DataRow, dsIncidencias As System.Data.DataSet, dgvInterfazIncidencias As DataGridView, pModoRecalculoP As String, eliminarEnviadasP As Boolean, dsInterfazP As DataSet, LblDesdeHE As String, LblHastaHE As String, ByVal dsEmpresasIncidenciasTOPE As DataSet, ByVal strParT As String, ByVal blnCalcularHE2DesdeT As String, ByVal LblIdPeriodoT As String, ByVal LblTipoPeriodoT As String, ByVal LblEjercicioT As String, ByVal LblNumeroPeriodoT As String, ByVal LblPeriodoLargoT As String, ByVal intDiasDesfaseDelPeriodoEnInterfazT As Integer)

        Try
            dsInterfazDeIncidenciasTOPE = dsIncidencias
            dgvTM = dgvInterfazIncidencias

            pModoRecalculo = pModoRecalculoP
            eliminarEnviadas = eliminarEnviadasP
            dsInterfaz = dsInterfazP
            LblDesdeN = LblDesdeHE
            LblHastaN = LblHastaHE
            Me.dsEmpesasIncidenciasTOPE = dsEmpresasIncidenciasTOPE
            strPar = strParT
            blnCalcularHE2Desde = blnCalcularHE2DesdeT
            strIDPeriodo = LblIdPeriodoT
            strTipoPeriodo = LblTipoPeriodoT
            strEjercicio = LblEjercicioT
            strNumeroPeriodo = LblNumeroPeriodoT
            strPeriodoLargo = LblPeriodoLargoT
            intDiasDesfase = intDiasDesfaseDelPeriodoEnInterfazT

            ' Only this employee's rows are processed. Windows are opened as rows are met, so they
            ' assume the rows come in ascending date order.
            Dim drEmpleadoConfig() As DataRow = configuraciones.Select("PIN = " & PIN)

            Dim TopeHorasExtrasDia As Integer
            ' drMaximos must hold at least one row; an empty array throws here and ends in the
            ' Catch block.
            TopeHorasExtrasDia = drMaximos(0)("TopeHorasExtrasDia")

            Dim TopeHorasExtrasSemana As Integer = drMaximos(0)("TopeHorasExtrasSemana")
            ' Total minutes of the employee across HorasExtras, passed to InsertarEnBase as the
            ' amount to distribute. With no rows for the PIN, Compute yields DBNull, the Integer
            ' conversion fails and the Catch block handles it.
            Dim HorasExtrasDelColaborador As Integer = HorasExtras.Compute("sum(Cantidad)", "PIN = " & PIN)
            Dim AcumuladoTemp As Integer = 0
            Dim Cantidad As Integer = 0
            Dim strIncidenciaExcedentesP As String = drMaximos(0)("IncidenciaExcedente")
            Dim AcumuladoTempSemanas As Integer = 0
            Dim FechasAbiertasNormales As String = "1900-01-01"
            Dim FechasAbiertasNormalesSiguiente As String = "1900-01-02"
            ' Number of days with overtime already handled inside the current seven-day window.
            Dim contador As Int16 = 0

            For Each drEmpleadoConfiguracionRow As DataRow In drEmpleadoConfig

                ' Stored in the field rather than a local because InsertarEnBase and
                ' InsertarEnBaseComplemento cap portions against it.
                Me.cantidadHorasextras = drEmpleadoConfiguracionRow("Cantidad")

                ' When the window start still matches the string from ResourceStringDecoder3, the
                ' first window is opened at this row's date and closes seven days later.
                If FechasAbiertasNormales = ResourceStringDecoder3.DecodeResource(381681358, 1626079661, 1464628029) Then
                    FechasAbiertasNormales = drEmpleadoConfiguracionRow("Fecha")
                    FechasAbiertasNormalesSiguiente = CStr(CDate(FechasAbiertasNormales).AddDays(7))
                End If

                ' A window opened on day D runs until D+7. A row on D+6 stays in it, while a row
                ' on D+7 or later opens a new window and clears contador and AcumuladoTemp, so the
                ' day count and the weekly accumulation restart.
                If CDate(drEmpleadoConfiguracionRow("Fecha")) >= CDate(FechasAbiertasNormalesSiguiente) Then
                    FechasAbiertasNormales = drEmpleadoConfiguracionRow("Fecha")
                    FechasAbiertasNormalesSiguiente = CStr(CDate(FechasAbiertasNormales).AddDays(7))
                    contador = 0
                    AcumuladoTemp = 0
                End If

                Dim strTipoInsercion As String

                ' Rows with zero minutes produce no incidence and do not count toward contador.
                If Me.cantidadHorasextras <> 0 Then

                    ' Once three days with overtime have been handled in the window, each later
                    ' day's minutes go entirely to the excess type strIncidenciaExcedentesP
                    ' without passing through InsertarEnBase.
                    If contador >= 3 Then
                        ' pCabe tells UbicarHHenFechaDisponible whether the window's accumulation
                        ' is still within the weekly top in minutes; the whole row, converted to
                        ' hours.minutes, is inserted with the excess type.
                        InsertarIncidenciaGenerada(PIN, CInt(drMaximos(0)("IdIncidenciaHorasSinPrimas")), UbicarHHenFechaDisponible(PIN, CStr(CDate(drEmpleadoConfiguracionRow("Fecha"))), CBool(IIf(AcumuladoTemp <= ConvertirHorasEnMinutos(TopeHorasExtrasSemana), True, False)), ResourceStringDecoder3.DecodeResource(1718984909, 1626079733, 1464628009)), ConvertirMinutosEnHoras(Me.cantidadHorasextras), strIncidenciaExcedentesP, ResourceStringDecoder3.DecodeResource(768158342, 1626079735, 1464628011), ResourceStringDecoder3.DecodeResource(1901046813, 1626079739, 1464628013), ResourceStringDecoder3.DecodeResource(22880837, 1626080063, 1464627821) & CStr(TopeHorasExtrasSemana) & ResourceStringDecoder3.DecodeResource(2123535370, 1626080093, 1464628023) & CStr(TopeHorasExtrasDia), 0)
                    Else
                        contador += 1
                        ' InsertarEnBase updates AcumuladoTemp and Cantidad through ByRef and
                        ' returns the type tag. The weekly top in minutes serves as the per-call
                        ' maximum, and the limit columns are read from drEmpleadoConfig(0).
                        strTipoInsercion = InsertarEnBase(AcumuladoTemp, drEmpleadoConfig(0), ConvertirHorasEnMinutos(TopeHorasExtrasSemana), Cantidad, HorasExtrasDelColaborador, strIncidenciaExcedentesP, 0, ResourceStringDecoder3.DecodeResource(172724008, 1626080093, 1464628009))
                        ' Counts minutes already placed for the current row; it is reset after the
                        ' row, so each row starts from zero.
                        AcumuladoTempSemanas = AcumuladoTempSemanas + Cantidad
                        ' UbicarHHenFechaDisponible runs as an argument here, after InsertarEnBase
                        ' has moved AcumuladoTemp, and stores the chosen date for the follow-up
                        ' inserts below.
                        InsertarIncidenciaGenerada(PIN, CInt(drMaximos(0)("IdIncidenciaHorasSinPrimas")), UbicarHHenFechaDisponible(PIN, CStr(CDate(drEmpleadoConfiguracionRow("Fecha"))), CBool(IIf(AcumuladoTemp <= ConvertirHorasEnMinutos(TopeHorasExtrasSemana), True, False)), ResourceStringDecoder3.DecodeResource(1512833043, 1626080135, 1464628009)), ConvertirMinutosEnHoras(Cantidad), strTipoInsercion, ResourceStringDecoder3.DecodeResource(891913798, 1626080137, 1464628011), ResourceStringDecoder3.DecodeResource(1207769678, 1626080141, 1464628013), ResourceStringDecoder3.DecodeResource(956700449, 1626080465, 1464627821) & CStr(TopeHorasExtrasSemana) & ResourceStringDecoder3.DecodeResource(1414814119, 1626080495, 1464628023) & CStr(TopeHorasExtrasDia), 0)

                        If AcumuladoTempSemanas < Me.cantidadHorasextras Then
                            If AcumuladoTempSemanas < ConvertirHorasEnMinutos(TopeHorasExtrasSemana) Then
                                ' Example with a weekly top of 9 (540 minutes) and a 700-minute
                                ' row: if 300 minutes were placed first, the complement is 540 -
                                ' 300 = 240. If InsertarEnBaseComplemento keeps it,
                                ' AcumuladoTempSemanas reaches 540 and the next check sends the
                                ' last 160 minutes to the excess type.
                                Cantidad = ConvertirHorasEnMinutos(TopeHorasExtrasSemana) - Cantidad
                                AcumuladoTemp = AcumuladoTemp + Cantidad
                                strTipoInsercion = InsertarEnBaseComplemento(AcumuladoTemp, drEmpleadoConfig(0), ConvertirHorasEnMinutos(TopeHorasExtrasSemana), Cantidad, HorasExtrasDelColaborador, strIncidenciaExcedentesP)
                                AcumuladoTempSemanas = AcumuladoTempSemanas + Cantidad
                                ' Reuses the date stored by the previous search instead of
                                ' searching again.
                                InsertarIncidenciaGenerada(PIN, CInt(drMaximos(0)("IdIncidenciaHorasSinPrimas")), CStr(ultimaInsercionIncidenciaGenerada), ConvertirMinutosEnHoras(Cantidad), strTipoInsercion, ResourceStringDecoder3.DecodeResource(1121967182, 1626080529, 1464628011), ResourceStringDecoder3.DecodeResource(810666598, 1626080533, 1464628013), ResourceStringDecoder3.DecodeResource(1037609514, 1626080857, 1464627821) & CStr(TopeHorasExtrasSemana) & ResourceStringDecoder3.DecodeResource(849985063, 1626080887, 1464628023) & CStr(TopeHorasExtrasDia), 0)
                            End If

                            If AcumuladoTempSemanas < Me.cantidadHorasextras Then
                                ' Whatever still remains of the row beyond the weekly top goes to
                                ' the excess type on the same date.
                                Cantidad = Me.cantidadHorasextras - AcumuladoTempSemanas
                                InsertarIncidenciaGenerada(PIN, CInt(drMaximos(0)("IdIncidenciaHorasSinPrimas")), CStr(ultimaInsercionIncidenciaGenerada), ConvertirMinutosEnHoras(Cantidad), strIncidenciaExcedentesP, ResourceStringDecoder3.DecodeResource(1270198181, 1626080921, 1464628011), ResourceStringDecoder3.DecodeResource(462972851, 1626080925, 1464628013), ResourceStringDecoder3.DecodeResource(1522993825, 1626081249, 1464627821) & CStr(TopeHorasExtrasSemana) & ResourceStringDecoder3.DecodeResource(594796129, 1626081279, 1464628023) & CStr(TopeHorasExtrasDia), 0)
                            End If
                        End If

                        AcumuladoTempSemanas = 0
                    End If
                End If
            Next
            Return dsInterfazDeIncidenciasTOPE
        Catch ex As Exception
            ' After the exception is reported, the function ends without a Return, so the caller
            ' receives Nothing.
            LanzarFormaDeExcepciones(ex, ResourceStringDecoder3.DecodeResource(1506662989, 1626081279, 1464628009))
        End Try
    End Function

    ''' <summary>
    ''' Produces an hours.minutes value, not decimal hours. Whole hours go before the point and the
    ''' leftover minutes, formatted with the pattern from ResourceStringDecoder3, go after it. The
    ''' result is parsed with the invariant culture, so the point is the decimal separator. For 90
    ''' minutes the whole part is 1 and the leftover 30, giving 1.30 when the pattern yields 30.
    ''' </summary>
    Public Function ConvertirMinutosEnHoras(ByVal pMinutos As Integer) As Double
        ' Negative minutes are clamped to zero, so the result is never negative.
        If pMinutos < 0 Then pMinutos = 0
        Return CDbl(Math.Round(CDec(Double.Parse(CStr(Fix(pMinutos / 60)) & "." & Format(pMinutos - (Fix(pMinutos / 60) * 60), ResourceStringDecoder3.DecodeResource(1998286595, 1626079269, 1464628013)), System.Globalization.CultureInfo.InvariantCulture)), 2))
    End Function

    ''' <summary>
    ''' Inverse of ConvertirMinutosEnHoras. The integer part counts hours and the fraction times 100
    ''' counts minutes, so 1.30 gives 60 + 30 = 90 and a whole 9 gives 540. CInt rounds away
    ''' floating error in the fraction.
    ''' </summary>
    Public Function ConvertirHorasEnMinutos(ByVal pHoras As Double) As Integer
        Return CInt(Int(pHoras) * 60 + (pHoras - Int(pHoras)) * 100)
    End Function

    ''' <summary>
    ''' Decides how many minutes of the row go into one portion and returns a type tag;
    ''' pAcumuladoTemp and pCantidad are written back to the caller. pMaximoHorasExtrasEnUnDia is
    ''' the per-call maximum in minutes, pCantidadTotal is the employee's total, and Acumulados adds
    ''' minutes counted toward that total. The field cantidadHorasextras caps the portion unless
    ''' tipoHE is prima.
    ''' </summary>
    Private Function InsertarEnBase(ByRef pAcumuladoTemp As Integer, _
                                             ByVal pDataRow As DataRow, _
                                             ByVal pMaximoHorasExtrasEnUnDia As Integer, _
                                             ByRef pCantidad As Integer, pCantidadTotal As Integer, strIncidenciaExcedentes As String, Optional ByVal Acumulados As Integer = 0, Optional ByVal tipoHE As String = "") As String

        ' Stays NADA when no guarded branch runs.
        Dim hizoInsercion As String = "NADA"
        Dim cantidad As Integer = 0

        ' The portion is the smaller of what remains of the total and the maximum. A total of 600,
        ' an accumulation of 200 and a maximum of 540 give 600 - 200 = 400; with an accumulation
        ' of 0 the portion would be 540.
        If pCantidadTotal < pAcumuladoTemp + pMaximoHorasExtrasEnUnDia Then
            cantidad = pCantidadTotal - pAcumuladoTemp
        Else
            cantidad = pMaximoHorasExtrasEnUnDia
        End If

        ' And binds tighter than Or in VB. The branch therefore needs pending minutes (Cantidad
        ' minus Atendidas above zero) plus either an accumulation within
        ' LimiteInferior..LimiteSuperior inclusive or an accumulation of zero.
        If ((pDataRow("Cantidad") - pDataRow("Atendidas")) > 0 And _
            (pAcumuladoTemp >= pDataRow("LimiteInferior") _
            And pAcumuladoTemp <= pDataRow("LimiteSuperior") Or pAcumuladoTemp = 0)) Then

            ' When the portion exceeds the row's minutes, only the row's minutes are taken, and
            ' the tag depends on whether the accumulation sits exactly on LimiteInferior. For
            ' example, LimiteInferior 0, accumulation 0, portion 540, row 120 and a tipoHE other
            ' than prima give pCantidad 120, accumulation 120 and DOBLE.
            If cantidad > cantidadHorasextras And tipoHE <> "prima" Then

                If pAcumuladoTemp = pDataRow("LimiteInferior") Then
                    pAcumuladoTemp += cantidadHorasextras
                    pCantidad = cantidadHorasextras

                    hizoInsercion = "DOBLE"
                Else
                    pAcumuladoTemp += CInt(cantidadHorasextras)
                    pCantidad = CInt(cantidadHorasextras)

                    hizoInsercion = "TRIPLE"
                End If
            Else
                ' The portion fits the row. Starting exactly at LimiteInferior takes the whole
                ' portion; otherwise the portion is trimmed so the accumulation reaches
                ' LimiteSuperior at most.
                If pAcumuladoTemp = pDataRow("LimiteInferior") Then
                    pAcumuladoTemp += CInt(cantidad)

                    pCantidad = cantidad

                    hizoInsercion = "PRIMERA"
                ElseIf ((pAcumuladoTemp + cantidad) > pDataRow("LimiteSuperior")) Then
                    '-Se genero un conflicto con el limite superior de horas extras por día. Se ajusta las horas
                    '-hasta llegar al limite en cada registro.
                    cantidad = pDataRow("LimiteSuperior") - pAcumuladoTemp
                    pAcumuladoTemp += CInt(cantidad)
                    pCantidad = CInt(cantidad)

                    hizoInsercion = "AJUSTE1"
                Else
                    ' A row smaller than the maximum is taken whole. Otherwise the portion is
                    ' added, and if the accumulation plus Acumulados reaches the total, pCantidad
                    ' becomes the total minus the new accumulation.
                    If (pMaximoHorasExtrasEnUnDia > pDataRow("Cantidad")) Then
                        pAcumuladoTemp += pDataRow("Cantidad")
                        pCantidad = CInt(pDataRow("Cantidad"))
                    Else
                        pAcumuladoTemp += cantidad
                        If pAcumuladoTemp + Acumulados >= pCantidadTotal Then
                            pCantidad = pCantidadTotal - pAcumuladoTemp
                        Else
                            pCantidad = cantidad
                        End If
                    End If

                    hizoInsercion = "AJUSTE2"
                End If
            End If

        ElseIf ((pDataRow("Cantidad") - pDataRow("Atendidas")) > 0 And _
                (pAcumuladoTemp >= pDataRow("LimiteInferior") _
                And pAcumuladoTemp <= pDataRow("LimiteSuperior") Or pAcumuladoTemp = 0)) Then

            If cantidad > cantidadHorasextras And tipoHE <> "prima" Then

                If pAcumuladoTemp = pDataRow("LimiteInferior") Then
                    pAcumuladoTemp += CInt(cantidadHorasextras)
                    pCantidad = CInt(cantidadHorasextras)
                    hizoInsercion = "PRIMERA"
                Else
                    pAcumuladoTemp += CInt(cantidadHorasextras)
                    pCantidad = CInt(cantidadHorasextras)
                    hizoInsercion = "SEGUNDA"
                End If
            Else
                If pAcumuladoTemp = pDataRow("LimiteInferior") Then
                    pAcumuladoTemp += cantidad
                    pCantidad = cantidad
                    hizoInsercion = "PRIMERA"
                ElseIf (pAcumuladoTemp + cantidad) > pDataRow("LimiteSuperior") Then
                    '-Se genero un conflicto con el limite superior de horas extras por día. Se ajusta las horas
                    '-hasta llegar al limite en cada registro.
                    cantidad = pDataRow("LimiteSuperior") - pAcumuladoTemp
                    pAcumuladoTemp += CInt(cantidad)
                    pCantidad = CInt(cantidad)
                    hizoInsercion = "AJUSTE1"
                Else
                    If (pMaximoHorasExtrasEnUnDia > pDataRow("Cantidad")) Then
                        pAcumuladoTemp += pDataRow("Cantidad")
                        pCantidad = CInt(pDataRow("Cantidad"))
                    Else
                        pAcumuladoTemp += cantidad
                        If pAcumuladoTemp + Acumulados >= pCantidadTotal Then
                            pCantidad = pCantidadTotal - pAcumuladoTemp
                        Else
                            pCantidad = cantidad
                        End If
                    End If
                    hizoInsercion = "AJUSTE2"
                End If
            End If

        ElseIf ((pDataRow("Cantidad") - pDataRow("Atendidas")) > 0 And _
                (pAcumuladoTemp >= pDataRow("LimiteInferior") _
                And pAcumuladoTemp < pDataRow("LimiteSuperior") Or pAcumuladoTemp = 0)) Then

            If cantidad > cantidadHorasextras And tipoHE <> "prima" Then

                pAcumuladoTemp += CInt(cantidadHorasextras)
                pCantidad = CInt(cantidadHorasextras)
                hizoInsercion = "PRIMERA"
            Else

                If (pMaximoHorasExtrasEnUnDia > pDataRow("Cantidad")) Then
                    pAcumuladoTemp += pDataRow("Cantidad")
                    pCantidad = CInt(pDataRow("Cantidad"))
                Else
                    pAcumuladoTemp += cantidad
                    If pAcumuladoTemp + Acumulados >= pCantidadTotal Then
                        pCantidad = pCantidadTotal - pAcumuladoTemp
                        If pAcumuladoTemp > pDataRow(ResourceStringDecoder3.DecodeResource(1036602981, 1626083323, 1464628017)) Then
                            pCantidad = pAcumuladoTemp - pDataRow(ResourceStringDecoder3.DecodeResource(196714059, 1626079251, 1464628017))
                        End If
                    Else
                        pCantidad = cantidad
                    End If
                End If
                hizoInsercion = "AJUSTE2"
            End If

        Else
            ' Reached when the row has nothing pending, or when the accumulation is nonzero and
            ' outside the limits. No tag is set, and pCantidad takes the computed portion, or zero
            ' once the accumulation plus Acumulados already reaches the total.
            If hizoInsercion = "NADA" Then
                pCantidad = cantidad
                If pAcumuladoTemp + Acumulados >= pCantidadTotal Then
                    pCantidad = 0
                End If
            End If
        End If

        Return hizoInsercion
    End Function

    ''' <summary>
    ''' Returns the first date from pFecha onward, as yyyy-MM-dd, on which this employee has no
    ''' blocking incidence in table 3, searching only the dates spanned by the grid columns. pCabe
    ''' and pTipoHE decide whether the second kind of incidence blocks a date, and the result is
    ''' also stored in ultimaInsercionIncidenciaGenerada.
    ''' </summary>
    Public Function UbicarHHenFechaDisponible(ByVal pIdEmpleadoRegistrado As Integer, ByVal pFecha As String, Optional ByVal pCabe As Boolean = True, Optional ByVal pTipoHE As String = "") As String
        Dim strFechaValida As String = String.Empty
        ' Column names carry a date after a line break. InStr gives the 1-based position of
        ' Environment.NewLine, and that value plus 1, used as a 0-based start, skips both
        ' characters of the two-character line break.
        Dim dtInicio As Date = dgvTM.Columns(columna).Name.Substring((InStr(dgvTM.Columns(columna).Name, Environment.NewLine) + 1))
        ' The last grid column bounds the search from above.
        Dim dtFin As Date = dgvTM.Columns(dgvTM.Columns.Count - 1).Name.Substring((InStr(dgvTM.Columns(dgvTM.Columns.Count - 1).Name, Environment.NewLine) + 1))
        Dim dtFechaEvaluar As Date = pFecha
        Dim drs() As DataRow
        Dim abortar As Boolean = False
        ' Local flag that shadows the field of the same name; it is set when a date is blocked by
        ' the second kind of incidence.
        Dim bandera As Boolean = False
        Dim drIncidencia As DataRow
        Dim blnDioLaVuelta As Boolean = False

        ' Holds the first date seen with the second kind of incidence; it is returned when every
        ' date in the range turns out blocked.
        Dim newFecha As Date = ResourceStringDecoder3.DecodeResource(948658673, 1626082287, 1464628029)
        fechaIncial = True
        ' The search moves forward from pFecha to the last grid date, then wraps to the first grid
        ' date and stops on coming back to or past pFecha's day. When pFecha is after the last
        ' grid date, the loop never runs and an empty string is returned and stored.
        While dtFechaEvaluar <= dtFin
            '-Evaluamos si ya existe alguna incidencia en base. Si existe no se inserta, de lo contrario si.
            drs = dsInterfazDeIncidenciasTOPE.Tables(3).Select("IDEMPLEADO = " & pIdEmpleadoRegistrado & " AND FECHA = #" & Format(dtFechaEvaluar, "yyyy-MM-dd").ToString & "#")
            ' The Select filter matches the employee and the day through a date literal built as
            ' yyyy-MM-dd, and a day with no rows is free at once.
            If drs.Length > 0 Then
                abortar = False
                bandera = False
                For Each drIncidencia In drs
                    '-Si es una horas extras dobles, triples o parcial
                    '-Inserta normalmente siempre y cuando no se detecte que ya hay una incidencia capturada manualmente.
                    '-Vemos si existe una incidencia de horas extras dobles, triples o parcial
                    If drIncidencia("IdTipoInterfaz") = ResourceStringDecoder3.DecodeResource(2063055092, 1626082413, 1464628011) And drIncidencia("EsInterfazAutomatica") = ResourceStringDecoder3.DecodeResource(1360335803, 1626082433, 1464628013) Then
                        ' An incidence of the first type-and-origin pair blocks the day outright,
                        ' whatever pCabe and pTipoHE say.
                        abortar = True
                        Exit For
                    End If
                    If drIncidencia("IdTipoInterfaz") = ResourceStringDecoder3.DecodeResource(1033505700, 1626082463, 1464628011) And drIncidencia("EsInterfazAutomatica") = ResourceStringDecoder3.DecodeResource(1634084114, 1626082483, 1464628013) Then

                        ' newFecha is set only while it still equals 1899-12-30, so once set it
                        ' keeps that first date.
                        If newFecha = "1899-12-30" Then
                            newFecha = dtFechaEvaluar
                        End If

                        ' This kind of incidence blocks the date only when the hours do not fit
                        ' and the type is "prima"; otherwise the remaining rows are still checked,
                        ' and without a blocking one the date is accepted.
                        If Not (Not pCabe And pTipoHE = "prima") Then
                            Continue For
                        End If
                        bandera = True 'Esta bandera es para indicar si en esta fecha ya existe profundamente una hora extra soble, triple o parcial
                        Exit For
                    End If
                Next
                If abortar Or bandera Then
                    ' A blocked day moves the search to the next day, wrapping from the last grid
                    ' date back to the first.
                    dtFechaEvaluar = DateAdd(DateInterval.Day, 1, dtFechaEvaluar)

                    If dtFechaEvaluar > dtFin Then
                        dtFechaEvaluar = dtInicio
                        blnDioLaVuelta = True
                    End If

                    If blnDioLaVuelta And dtFechaEvaluar >= CDate(pFecha).Date Then

                        ' With no free day left, newFecha is returned through the implicit
                        ' Date-to-String conversion rather than the yyyy-MM-dd format, and
                        ' fechaIncial is cleared.
                        strFechaValida = newFecha 'Si el ciclo entra aquí es por qué no hay un lugar donde insertar la hora extra.
                        fechaIncial = False
                        Exit While
                    Else
                        Continue While
                    End If
                Else
                    ' No row of this day blocked it, so the day is accepted.
                    strFechaValida = Format(dtFechaEvaluar, "yyyy-MM-dd")
                    Exit While
                End If
            Else
                strFechaValida = Format(dtFechaEvaluar, "yyyy-MM-dd")
                Exit While
            End If
        End While
        ' Stored for TopeHorasExtras, which places a row's complement and leftover on this same
        ' date.
        ultimaInsercionIncidenciaGenerada = strFechaValida

        Return strFechaValida
    End Function

    ''' <summary>
    ''' Looks up one value for an employee through modLMDs.Obtener_dsDeSQL. The query is built by
    ''' modLMDs.SELECT_Extraccion with a filter ending in the employee id, and connection settings
    ''' come from modVariables.ini_Ad. Returns that column of the first row as a string, or an empty
    ''' string when nothing matches.
    ''' </summary>
    Private Function ObtenerDatoDelEmpleado(ByVal pIdEmpleadoRegistrado As Integer) As String
        Dim strVacio As String = String.Empty
        Dim dsDatos As DataSet = modLMDs.Obtener_dsDeSQL(modLMDs.SELECT_Extraccion(ResourceStringDecoder3.DecodeResource(1341228340, 1626086623, 1464627983), ResourceStringDecoder3.DecodeResource(472968315, 1626086677, 1464627999) & pIdEmpleadoRegistrado, ResourceStringDecoder3.DecodeResource(397574801, 1626086677, 1464628009), modVariables.ini_Ad.NombreDelSistemaChecador), ResourceStringDecoder3.DecodeResource(576167021, 1626086677, 1464628009), ResourceStringDecoder3.DecodeResource(1835176932, 1626086677, 1464628009), ResourceStringDecoder3.DecodeResource(1517033149, 1626086677, 1464628009), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

        If dsDatos.Tables(0).Rows.Count > 0 Then
            ' The loop returns on its first row, so any further rows are ignored.
            For Each drFila As DataRow In dsDatos.Tables(0).Rows
                Return CStr(drFila(ResourceStringDecoder3.DecodeResource(1605638036, 1626086681, 1464628013)))
            Next
        End If

        Return strVacio
    End Function

    ''' <summary>
    ''' Sizes the portion that fills up to the weekly top, like InsertarEnBase. pCantidad arrives
    ''' already set by the caller and is taken as the portion, and pAcumuladoTemp and pCantidad are
    ''' written back. The tag and the row column names come from ResourceStringDecoder3. With no
    ''' fallback branch, when no condition holds both ByRef values are left unchanged and the
    ''' initial tag is returned.
    ''' </summary>
    Private Function InsertarEnBaseComplemento(ByRef pAcumuladoTemp As Integer, _
                                             ByVal pDataRow As DataRow, _
                                             ByVal pMaximoHorasExtrasEnUnDia As Integer, _
                                             ByRef pCantidad As Integer, pCantidadTotal As Integer, strIncidenciaExcedentes As String) As String

        Dim hizoInsercion As String = ResourceStringDecoder3.DecodeResource(586187352, 1626086081, 1464628015)
        Dim cantidad As Integer = 0
        cantidad = pCantidad

        ' As in InsertarEnBase, And binds tighter than Or. A positive difference between two row
        ' columns is required, plus either an accumulation within two limit columns or an
        ' accumulation of zero.
        If ((pDataRow(ResourceStringDecoder3.DecodeResource(238571553, 1626086105, 1464628017)) - pDataRow(ResourceStringDecoder3.DecodeResource(647140779, 1626086123, 1464628027))) > 0 And _
            (pAcumuladoTemp >= pDataRow(ResourceStringDecoder3.DecodeResource(1130195300, 1626086141, 1464628027)) _
            And pAcumuladoTemp <= pDataRow(ResourceStringDecoder3.DecodeResource(481937012, 1626086165, 1464628017)) Or pAcumuladoTemp = 0)) Then

            ' A portion larger than the row's minutes is cut to the row's minutes and added to the
            ' accumulation.
            If cantidad > cantidadHorasextras Then
                pAcumuladoTemp += cantidadHorasextras
                pCantidad = cantidadHorasextras
                hizoInsercion = ResourceStringDecoder3.DecodeResource(119522942, 1626086171, 1464628015)
            Else
                ' Otherwise, if a row column is smaller than the maximum, that column is taken
                ' whole and added to the accumulation. If not, the portion is kept as passed and
                ' the accumulation is not changed here.
                If (pMaximoHorasExtrasEnUnDia > pDataRow(ResourceStringDecoder3.DecodeResource(712574375, 1626086195, 1464628017))) Then
                    pAcumuladoTemp += pDataRow(ResourceStringDecoder3.DecodeResource(1438225062, 1626086219, 1464628017))
                    pCantidad = CInt(pDataRow(ResourceStringDecoder3.DecodeResource(2107198292, 1626086243, 1464628017)))
                Else
                    pCantidad = cantidad
                End If
                hizoInsercion = ResourceStringDecoder3.DecodeResource(1362035621, 1626086249, 1464628015)
            End If

        ElseIf ((pDataRow(ResourceStringDecoder3.DecodeResource(2106630994, 1626086273, 1464628017)) - pDataRow(ResourceStringDecoder3.DecodeResource(961057554, 1626086291, 1464628027))) > 0 And _
                (pAcumuladoTemp >= pDataRow(ResourceStringDecoder3.DecodeResource(2087655912, 1626086309, 1464628027)) _
                And pAcumuladoTemp <= pDataRow(ResourceStringDecoder3.DecodeResource(2078599208, 1626086333, 1464628017)) Or pAcumuladoTemp = 0)) Then

            If cantidad > cantidadHorasextras Then
                pAcumuladoTemp += cantidadHorasextras
                pCantidad = cantidadHorasextras
                hizoInsercion = ResourceStringDecoder3.DecodeResource(1121559841, 1626086339, 1464628015)
            Else
                If (pMaximoHorasExtrasEnUnDia > pDataRow(ResourceStringDecoder3.DecodeResource(2084912956, 1626086363, 1464628017))) Then
                    pAcumuladoTemp += pDataRow(ResourceStringDecoder3.DecodeResource(1710583201, 1626086387, 1464628017))
                    pCantidad = CInt(pDataRow(ResourceStringDecoder3.DecodeResource(303018708, 1626086411, 1464628017)))
                Else
                    pCantidad = cantidad
                End If
                hizoInsercion = ResourceStringDecoder3.DecodeResource(1708698198, 1626086417, 1464628015)
            End If

        ElseIf ((pDataRow(ResourceStringDecoder3.DecodeResource(486885493, 1626086441, 1464628017)) - pDataRow(ResourceStringDecoder3.DecodeResource(280467081, 1626086459, 1464628027))) > 0 And _
                (pAcumuladoTemp >= pDataRow(ResourceStringDecoder3.DecodeResource(1630449130, 1626086477, 1464628027)) _
                And pAcumuladoTemp <= pDataRow(ResourceStringDecoder3.DecodeResource(1806914574, 1626086501, 1464628017)) Or pAcumuladoTemp = 0)) Then

            If cantidad > cantidadHorasextras Then
                pAcumuladoTemp += cantidadHorasextras
                pCantidad = cantidadHorasextras
                hizoInsercion = ResourceStringDecoder3.DecodeResource(885436300, 1626086507, 1464628015)
            Else
                If (pMaximoHorasExtrasEnUnDia > pDataRow(ResourceStringDecoder3.DecodeResource(443127664, 1626086531, 1464628017))) Then
                    pAcumuladoTemp += pDataRow(ResourceStringDecoder3.DecodeResource(486772207, 1626086555, 1464628017))
                    pCantidad = CInt(pDataRow(ResourceStringDecoder3.DecodeResource(162983103, 1626086579, 1464628017)))
                Else
                    pCantidad = cantidad
                End If
                hizoInsercion = ResourceStringDecoder3.DecodeResource(874385336, 1626086585, 1464628015)
            End If
        End If

        Return hizoInsercion
    End Function
End Class
End Namespace
