''' <summary>
''' Rules of the members written for the forms and modules that the incidence and schedule jobs
''' rest on: which punches close a block of shifts, the day an incidence is recorded on and the
''' shift text of the schedule swap.
''' </summary>
Public Class MiembrosTests

    Private Shared Function Ponches(ParamArray pHoras() As String) As DataView
        Dim tabla As New DataTable
        tabla.Columns.Add("AESB_HORA_ENTRADA", GetType(Date))
        For Each hora As String In pHoras
            tabla.Rows.Add(Date.ParseExact(hora, "yyyy-MM-dd HH:mm", Globalization.CultureInfo.InvariantCulture))
        Next
        Return New DataView(tabla, "", "AESB_HORA_ENTRADA", DataViewRowState.CurrentRows)
    End Function

    <Xunit.Fact>
    Public Sub LaEntradaEsElPrimerPoncheDesdeLaToleranciaYLaSalidaElUltimoHastaElDescanso()
        Dim tolerancias As New DataTable
        tolerancias.Columns.Add("HATO_ID_TOLERANCIA", GetType(Integer))
        tolerancias.Columns.Add("HATO_TIEMPO_TOLERANCIA_ENTRADA", GetType(Integer))
        tolerancias.Rows.Add(3, 15)
        Dim dia As DataView = Ponches("2024-03-05 07:40", "2024-03-05 07:50", "2024-03-05 16:20", "2024-03-05 18:00")

        ' With 15 minutes of tolerance the 07:40 punch is too early; without the tolerance row
        ' only punches from the entry on count.
        Xunit.Assert.Equal("2024-03-05 07:50", TalviVan.FrmInterfazIncidencias.BuscaENTPorTurno(dia, 3, New DataView(tolerancias), "2024-03-05 08:00"))
        Xunit.Assert.Equal("2024-03-05 16:20", TalviVan.FrmInterfazIncidencias.BuscaENTPorTurno(dia, 9, New DataView(tolerancias), "2024-03-05 08:00"))

        ' The exit takes the last punch up to the end plus the break minutes: 16:20 fits in 30
        ' minutes after 16:00, 18:00 does not.
        Xunit.Assert.Equal("2024-03-05 16:20", TalviVan.FrmInterfazIncidencias.BuscaSNTPorTurno(dia, 4, 30, "2024-03-05 16:00"))

        ' No punch in the window gives an empty text, which the block walk skips.
        Xunit.Assert.Equal("", TalviVan.FrmInterfazIncidencias.BuscaENTPorTurno(dia, 3, New DataView(tolerancias), "2024-03-05 19:00"))
        Xunit.Assert.Equal("", TalviVan.FrmInterfazIncidencias.BuscaSNTPorTurno(dia, 4, DBNull.Value, "2024-03-05 07:00"))
    End Sub

    <Xunit.Fact>
    Public Sub LaIncidenciaSeFechaIgualVengaLaFechaComoVenga()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim dia As New Date(2024, 3, 5)

            ' Day first, year first and a date all give the same day, even in a month-first culture.
            Xunit.Assert.Equal(dia, TalviVan.modFunciones.FechaDeIncidencia("05/03/2024"))
            Xunit.Assert.Equal(dia, TalviVan.modFunciones.FechaDeIncidencia("2024-03-05"))
            Xunit.Assert.Equal(dia, TalviVan.modFunciones.FechaDeIncidencia(New Date(2024, 3, 5, 14, 30, 0)))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub ElTurnoDelPrimerEmpleadoMuestraSusTramos()
        Dim entrada As New Date(2024, 3, 5, 8, 0, 0)
        Dim salida As New Date(2024, 3, 5, 17, 0, 0)

        ' A break splits the shift in two spans; without one the shift is a single span.
        Xunit.Assert.Equal("MATUTINO (Planta) 08:00 - 13:00 / 14:00 - 17:00",
                           TalviVan.FrmPermutarHorarios.VerificaValor("MATUTINO", "Planta", entrada, salida, entrada.AddHours(5), entrada.AddHours(6)))
        Xunit.Assert.Equal("MATUTINO 08:00 - 17:00",
                           TalviVan.FrmPermutarHorarios.VerificaValor("MATUTINO", DBNull.Value, entrada, salida, entrada.AddHours(5), entrada.AddHours(5)))
    End Sub

End Class
