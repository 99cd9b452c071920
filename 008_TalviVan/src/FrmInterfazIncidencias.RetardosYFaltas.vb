' Records incidence rows into two in-memory tables and turns an employee's accumulated delays into
' generated absences for one grid row. The two Integrar methods each append one DataRow: one goes
' to SplitRowsTable and the other to _delaysTable. The delay rows carry the per-employee threshold
' that AplicarFaltaSiSeExcedeCantidadRetardosEnPeriodo later reads. That method counts the
' employee's rows in _delaysTable and walks each day of the period covered by the grid's date
' columns. For every full block of threshold delays it passes one cFalta to
' InsertarIncidenciaGenerada, preferring a day with no entry in table 3 of _incidenceData, so
' _delaysTable must be filled before it runs.
Imports ExcelDataReader
Imports TalviVan.AutoUpdate
Imports TalviVan.PaqueteContpaq
Imports TalviVan.CSDK
Imports System.Globalization.CultureInfo
Imports System.Data.SqlClient

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends one row to SplitRowsTable built from the arguments. HorasExcedentesPermitidas,
    ''' HorasAptasParaTiempoExtra, TiempoAutorizado and CantidadOriginal start at 0, and
    ''' HorarioRegistrado starts as the string "0", so any later step must overwrite these defaults.
    ''' </summary>
    Public Sub IntegrarFilaEnTabla_Restantes(pColumna As Integer, pFila As Integer, pIdEmpleadoRegistrado As Integer, pIdEmpleadoNOMINA As Integer, pFecha As String, pCantidad As Double, pIncidencia As String, pTipoIncidencia As String, pAplicado As String, pObservaciones As String, pMaximoHorasExtrasEnUnDia As Integer, pMaximoHorasExtrasEnUnPeriodo As Integer, pIncidenciaHorasExtrasExcedentes As String, pEmpleadoRegistrado As String, pCantidadDecimal As Double)
        Dim row As DataRow
        row = SplitRowsTable.NewRow()

        row("Columna") = pColumna
        row("Fila") = pFila
        row("IdEmpleadoRegistrado") = pIdEmpleadoRegistrado
        row("IdEmpleadoNOMINA") = pIdEmpleadoNOMINA
        row("Fecha") = pFecha
        row("Cantidad") = pCantidad
        row("Incidencia") = pIncidencia
        row("TipoIncidencia") = pTipoIncidencia
        row("Aplicado") = pAplicado
        row("Observaciones") = pObservaciones
        row("MaximoHorasExtrasEnUnDia") = pMaximoHorasExtrasEnUnDia
        row("MaximoHorasExtrasEnUnPeriodo") = pMaximoHorasExtrasEnUnPeriodo
        row("IncidenciaHorasExtrasExcedentes") = pIncidenciaHorasExtrasExcedentes
        row("EmpleadoRegistrado") = pEmpleadoRegistrado

        row("HorasExcedentesPermitidas") = 0
        row("HorasAptasParaTiempoExtra") = 0
        row("TiempoAutorizado") = 0
        row("CantidadOriginal") = 0

        row("Observaciones") = pObservaciones
        row("HorarioRegistrado") = "0"
        ' CantidadDecimal is stored apart from Cantidad, so one incidence can carry two different
        ' quantities.
        row("CantidadDecimal") = pCantidadDecimal


        SplitRowsTable.Rows.Add(row)
    End Sub



    ''' <summary>
    ''' Appends one delay to _delaysTable. Each row repeats the employee's threshold, but only the
    ''' first row found for an employee is read when absences are applied.
    ''' </summary>
    Public Sub IntegrarFilaEnTablaRets(pColumna As Integer, pFila As Integer, pIdEmpleadoRegistrado As Integer, pIdEmpleadoNOMINA As Integer, pFecha As String, pCantidad As Double, pIncidencia As String, pTipoIncidencia As String, pAplicado As String, pObservaciones As String, pMaxRetardosEnPeriodoParaNoAplicarFalta As Integer)
        Dim row As DataRow
        row = _delaysTable.NewRow()

        row("Columna") = pColumna
        row("Fila") = pFila
        row("IdEmpleadoRegistrado") = pIdEmpleadoRegistrado
        row("IdEmpleadoNOMINA") = pIdEmpleadoNOMINA
        row("Fecha") = pFecha
        row("Cantidad") = pCantidad
        row("Incidencia") = pIncidencia
        row("TipoIncidencia") = pTipoIncidencia
        row("Aplicado") = pAplicado
        row("Observaciones") = pObservaciones
        row("MaxRetardosEnPeriodoParaNoAplicarFalta") = pMaxRetardosEnPeriodoParaNoAplicarFalta

        _delaysTable.Rows.Add(row)
    End Sub


    Public Sub AplicarFaltaSiSeExcedeCantidadRetardosEnPeriodo(pFila As Integer)
        ' The period start is the header text after the line break in the first data column. InStr
        ' is 1-based, so for "ABC" followed by a two-character break it returns 4, and
        ' Substring(5) starts right after the break. The remaining text is converted to Date using
        ' the current culture.
        Dim FechaInicio As Date = dgvInterfaz.Columns(_firstColumnIndex).Name.Substring(InStr(dgvInterfaz.Columns(_firstColumnIndex).Name, Environment.NewLine) + 1)
        ' The period end is read the same way from the last grid column, so that column must also
        ' carry a date after a line break.
        Dim FechaFin As Date = dgvInterfaz.Columns(dgvInterfaz.Columns.Count - 1).Name.Substring(InStr(dgvInterfaz.Columns(dgvInterfaz.Columns.Count - 1).Name, Environment.NewLine) + 1)
        ' Keeps the original start, which later serves as the fallback day once the walk has moved
        ' past it.
        Dim FechaInicioConst As Date = FechaInicio

        If _delaysTable.Rows.Count <> 0 Then
            Dim rh As DataRow = _delaysTable.Rows(0)
            Dim cantidadPermitidaRetardosPeriodo As Integer = 0
            Dim empleadoPivote As String = CType(dgvInterfaz.Item(dgvInterfaz.Columns("EmpleadoRegistrado").Index, pFila).Value, String)
            ' Every delay row for this employee counts once. This filter uses the trimmed name,
            ' while the per-day filters below use the cell value unchanged.
            Dim rf() As DataRow = _delaysTable.Select("EmpleadoRegistrado = '" & empleadoPivote.Trim & "'")

            Dim cantidadRetardosPeriodo As Integer = rf.Length
            If cantidadRetardosPeriodo > 0 Then
                ' With no matching rows the threshold stays 0, and the check before the loop then
                ' skips all work.
                cantidadPermitidaRetardosPeriodo = CType(rf(0)("MaxRetardosEnPeriodoParaNoAplicarFalta"), Integer)
            End If

            If cantidadRetardosPeriodo >= cantidadPermitidaRetardosPeriodo Then

                Dim dv As New DataTable
                dv = _incidenceData.Tables(0)
                ' A zero threshold is excluded because subtracting it would never lower the count.
                If cantidadRetardosPeriodo >= cantidadPermitidaRetardosPeriodo And cantidadPermitidaRetardosPeriodo > 0 Then


                    ' Each pass handles one day. With 7 delays and a threshold of 3, the first
                    ' free day gets an absence (7 becomes 4) and the next free day gets another (4
                    ' becomes 1). The following pass exits because 1 is below 3.
                    Do While FechaInicio <= FechaFin

                        Dim empleadoRegistrado As String = String.Empty

                        empleadoRegistrado += "EmpleadoRegistrado = '" & dgvInterfaz.Item(dgvInterfaz.Columns("EmpleadoRegistrado").Index, pFila).Value
                        empleadoRegistrado += "'"

                        ' The date is formatted dd/MM/yyyy so it matches Fecha, which the rows
                        ' hold as a string.
                        empleadoRegistrado += " AND Fecha= '" + Format(FechaInicio, "dd/MM/yyyy") + "'"

                        Dim dv2 As New DataView(_incidenceData.Tables(3), "", "", DataViewRowState.CurrentRows)
                        ' valorComprobar comes from the first row of table 3 as a whole, not from
                        ' this employee or day. Table 3 must have at least one row, or the indexer
                        ' throws.
                        Dim valorComprobar As String = CType(dv2(0)("Incidencia"), String)

                        ' Dia has no initializer, so under VB rules it keeps the value 7 on later
                        ' passes once a Sunday has been seen. It is 0 only before the first Sunday
                        ' of the walk.
                        Dim Dia As Integer

                        If FechaInicio.DayOfWeek.ToString = "Sunday" Then
                            Dia = 7
                        End If

                        ' Stops once fewer delays remain than one full block.
                        If cantidadRetardosPeriodo < cantidadPermitidaRetardosPeriodo Then
                            Exit Do
                        End If


                        ' Only days that have no table 3 entry for this employee take part in
                        ' placing an absence.
                        If _incidenceData.Tables(3).Compute("Count(ID)",
                            empleadoRegistrado) = 0 Then

                            If valorComprobar <> Constantes.cFalta Then


                                ' The message is built before the subtraction, so it reports the
                                ' count as it stood before this absence.
                                Dim mensaje As String = "PARA LLEGAR A " + cantidadRetardosPeriodo.ToString + " RETARDOS SE LE APLICO UN DESCUENTO POR " + CType(cantidadPermitidaRetardosPeriodo, String) + " " + Constantes.cFalta + " DE " + Constantes.cRetardoSI + "S"


                                InsertarIncidenciaGenerada(dgvInterfaz.Item(dgvInterfaz.Columns("Columna").Index, pFila).Value, dgvInterfaz.Item(dgvInterfaz.Columns("IdEmpleadoRegistrado").Index, pFila).Value, Format(FechaInicio, "dd/MM/yyyy"), 1, Constantes.cFalta, Constantes.cTablaIncidencia, "SISTEMA", mensaje, 0)


                                ' Each absence uses up one threshold-sized block of delays.
                                cantidadRetardosPeriodo -= cantidadPermitidaRetardosPeriodo

                            ElseIf valorComprobar = Constantes.cFalta AndAlso Dia <> 0 Then
                                Dim mnsj As String = "PARA LLEGAR A " + cantidadRetardosPeriodo.ToString + " RETARDOS SE LE APLICO UN DESCUENTO POR " + CType(cantidadPermitidaRetardosPeriodo, String) + " " + Constantes.cFalta + " DE " + Constantes.cRetardoSI + "S"


                                ' When table 3's first incidence is cFalta and a Sunday has been
                                ' passed, the absence goes on the next later day with no entry for
                                ' the employee. If no such day exists up to FechaFin, it falls
                                ' back to the period's first day.
                                If FechaInicio < FechaFin Then
                                    Dim fechaInicio2 As Date = FechaInicio

                                    Do While fechaInicio2 < FechaFin
                                        Dim sigDia As Date = fechaInicio2.AddDays(1.0)
                                        empleadoRegistrado = String.Empty

                                        empleadoRegistrado += "EmpleadoRegistrado = '" & dgvInterfaz.Item(dgvInterfaz.Columns("EmpleadoRegistrado").Index, pFila).Value
                                        empleadoRegistrado += "'"

                                        empleadoRegistrado += " AND Fecha= '" + Format(sigDia, "dd/MM/yyyy") + "'"

                                        If _incidenceData.Tables(3).Compute("Count(ID)",
                                            empleadoRegistrado) = 0 Then

                                            InsertarIncidenciaGenerada(dgvInterfaz.Item(dgvInterfaz.Columns("Columna").Index, pFila).Value, dgvInterfaz.Item(dgvInterfaz.Columns("IdEmpleadoRegistrado").Index, pFila).Value, Format(sigDia, "dd/MM/yyyy"), 1, Constantes.cFalta, Constantes.cTablaIncidencia, "SISTEMA", mnsj, 0)

                                            ' Only one absence is placed per block, so the search
                                            ' stops at the first free day.
                                            Exit Do
                                        End If

                                        fechaInicio2 = DateAdd(DateInterval.Day, 1.0, fechaInicio2)

                                        ' Reaching FechaFin without finding a free day puts the
                                        ' absence on FechaInicioConst, and the loop condition then
                                        ' ends the search.
                                        If fechaInicio2 >= FechaFin Then

                                            InsertarIncidenciaGenerada(dgvInterfaz.Item(dgvInterfaz.Columns("Columna").Index, pFila).Value, dgvInterfaz.Item(dgvInterfaz.Columns("IdEmpleadoRegistrado").Index, pFila).Value, Format(FechaInicioConst, "dd/MM/yyyy"), 1, Constantes.cFalta, Constantes.cTablaIncidencia, "SISTEMA", mnsj, 0)

                                        End If


                                    Loop
                                Else

                                    ' A period whose start is not before its end has no later day
                                    ' to search, so the period's first day is used.
                                    InsertarIncidenciaGenerada(dgvInterfaz.Item(dgvInterfaz.Columns("Columna").Index, pFila).Value, dgvInterfaz.Item(dgvInterfaz.Columns("IdEmpleadoRegistrado").Index, pFila).Value, Format(FechaInicioConst, "dd/MM/yyyy"), 1, Constantes.cFalta, Constantes.cTablaIncidencia, "SISTEMA", mnsj, 0)

                                End If


                                cantidadRetardosPeriodo -= cantidadPermitidaRetardosPeriodo
                                If cantidadRetardosPeriodo >= cantidadPermitidaRetardosPeriodo Then
                                    ' Stepping back one day cancels the increment below, so the
                                    ' same day is examined again for the next block.
                                    FechaInicio = DateAdd(DateInterval.Day, -1.0, FechaInicio)


                                End If

                            Else

                                ' When table 3's first incidence is cFalta but no Sunday has been
                                ' passed yet, the absence is placed on the current day.
                                Dim mje As String = "PARA LLEGAR A " + cantidadRetardosPeriodo.ToString + " RETARDOS SE LE APLICO UN DESCUENTO POR " + CType(cantidadPermitidaRetardosPeriodo, String) + " " + Constantes.cFalta + " DE " + Constantes.cRetardoSI + "S"
                                InsertarIncidenciaGenerada(dgvInterfaz.Item(dgvInterfaz.Columns("Columna").Index, pFila).Value, dgvInterfaz.Item(dgvInterfaz.Columns("IdEmpleadoRegistrado").Index, pFila).Value, Format(FechaInicio, "dd/MM/yyyy"), 1, Constantes.cFalta, Constantes.cTablaIncidencia, "SISTEMA", mje, 0)

                                cantidadRetardosPeriodo -= cantidadPermitidaRetardosPeriodo
                            End If


                        End If

                        FechaInicio = DateAdd(DateInterval.Day, 1.0, FechaInicio)

                        ' After the last day, if table 3's first incidence is not cFalta, one more
                        ' absence is placed on the period's first day and the count is reduced.
                        If FechaInicio > FechaFin Then

                            If valorComprobar <> Constantes.cFalta Then
                                Dim mnj As String = "PARA LLEGAR A " + cantidadRetardosPeriodo.ToString + " RETARDOS SE LE APLICO UN DESCUENTO POR " + CType(cantidadPermitidaRetardosPeriodo, String) + " " + Constantes.cFalta + " DE " + Constantes.cRetardoSI + "S"
                                InsertarIncidenciaGenerada(dgvInterfaz.Item(dgvInterfaz.Columns("Columna").Index, pFila).Value, dgvInterfaz.Item(dgvInterfaz.Columns("IdEmpleadoRegistrado").Index, pFila).Value, Format(FechaInicioConst, "dd/MM/yyyy"), 1, Constantes.cFalta, Constantes.cTablaIncidencia, "SISTEMA", mnj, 0)
                                cantidadRetardosPeriodo -= cantidadPermitidaRetardosPeriodo
                                If cantidadRetardosPeriodo >= cantidadPermitidaRetardosPeriodo Then
                                    ' Moving back from the day after FechaFin to FechaFin keeps
                                    ' the loop condition true for another pass.
                                    FechaInicio = DateAdd(DateInterval.Day, -1.0, FechaInicio)

                                End If
                            End If


                        End If
                        ' The walk also ends when the count lands exactly on -1. For example, 5
                        ' delays with a threshold of 3 reduced twice gives 5, then 2, then -1.
                        If cantidadRetardosPeriodo = -1 Then
                            Exit Do

                        End If
                    Loop

                End If
            End If
        End If

    End Sub
End Class
End Namespace
