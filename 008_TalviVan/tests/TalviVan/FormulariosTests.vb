''' <summary>
''' Rules the forms' own helpers hold and the jobs rest on: the note written for each worked
''' interval of a manual incidence, the condition that keeps a mobile attendance from being stored
''' twice, the date, day, month and size texts the screens and queries use, the by-hours
''' schedule's check for a name already taken and the schedule list's projections with no row.
''' </summary>
Public Class FormulariosTests

    <Xunit.Fact>
    Public Sub LaObservacionAnotaCadaIntervaloTrabajado()
        Dim sObservacion As String = ""

        TalviVan.FrmInterfazIncidencias.AgregaObservacion(sObservacion, 470, 480, "08:00", "16:00", "08:10", "16:00")
        Xunit.Assert.Equal("08:10-16:00 470/480 min (turno 08:00-16:00)", sObservacion)

        ' A second interval follows the first after "; ".
        TalviVan.FrmInterfazIncidencias.AgregaObservacion(sObservacion, 60, 60, "17:00", "18:00", "17:00", "18:00")
        Xunit.Assert.Equal("08:10-16:00 470/480 min (turno 08:00-16:00); 17:00-18:00 60/60 min (turno 17:00-18:00)", sObservacion)

        ' An interval without positive minutes adds nothing.
        TalviVan.FrmInterfazIncidencias.AgregaObservacion(sObservacion, 0, 480, "08:00", "16:00", "16:00", "16:00")
        TalviVan.FrmInterfazIncidencias.AgregaObservacion(sObservacion, -5, 480, "08:00", "16:00", "16:05", "16:00")
        Xunit.Assert.Equal("08:10-16:00 470/480 min (turno 08:00-16:00); 17:00-18:00 60/60 min (turno 17:00-18:00)", sObservacion)
    End Sub

    ''' <summary>Minutes turn into h.mm hours the same way under Spanish culture.</summary>
    <Xunit.Fact>
    Public Sub LasHorasDeUnaIncidenciaSeLeenIgualEnEspanol()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' The form itself switches to Spanish, where "," is the decimal separator.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            Using frm As New TalviVan.FrmInterfazIncidencias
                ' 135 minutes are 2 h 15 min, written 2.15.
                Xunit.Assert.Equal(2.15, frm.ConvertirMinutosEnHoras(135))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    ''' <summary>Entering a row of the day's incidences names that row's day in the status bar.</summary>
    <Xunit.Fact>
    Public Sub AlEntrarEnUnaIncidenciaLaBarraNombraSuDia()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Using frm As New TalviVan.FrmInterfazIncidencias
                ' Entering the row also fills the status label from these columns.
                For Each sColumna As String In {"Dia", "DIASTRABAJADOS", "INCIDENCIAFALTOAJUSTADO", "INCIDENCIAFALTOINJUACTUALIZADO", "INCIDENCIALATENAJUSTADO", "INCIDENCIARETARDOSACTUALIZADO", "INCAPACIDAD"}
                    frm.dgvIncidenciasSegunEventos.Columns.Add(sColumna, sColumna)
                Next
                frm.dgvIncidenciasSegunEventos.Rows.Add("05/03/2024", "0", False, False, False, False, False)
                frm.dgvIncidenciasSegunEventos.CurrentCell = frm.dgvIncidenciasSegunEventos(0, 0)
                Xunit.Assert.EndsWith("MARTES DEL05/03/2024", frm.tsslMensaje.Text)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    ''' <summary>
    ''' Overtime spread over tiers: a day without its own allowance takes nothing left over from
    ''' the day before.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnDiaSinHorasExtrasNoTomaLoQueSobroDelDiaAnterior()
        Dim horas As New DataTable
        For Each sColumna As String In {"Día ID", "Orden", "Horas", "Empleado_ID"}
            horas.Columns.Add(sColumna, GetType(Integer))
        Next
        horas.Columns.Add("Fecha", GetType(Date))
        For Each sColumna As String In {"Horas_H1", "Horas_H1_texto", "Tipo_Incidencia"}
            horas.Columns.Add(sColumna)
        Next
        ' Day 1 allows 40 minutes and its row uses 10; day 2 allows none, so its 50 minutes all
        ' stay in H1 and nothing left over from day 1 is taken.
        horas.Rows.Add(1, 40, 10, 7, New Date(2024, 3, 4))
        horas.Rows.Add(2, 0, 50, 7, New Date(2024, 3, 5))
        Dim limites As New DataTable
        limites.Columns.Add("Día ID", GetType(Integer))
        For Each sColumna As String In {"Desde_H1", "Hasta_H1", "Desde_H2", "Hasta_H2", "Desde_H3", "Hasta_H3"}
            limites.Columns.Add("Permisos_Horas_" & sColumna, GetType(Integer))
        Next
        limites.Rows.Add(1, 1, 60, 61, 120, 0, 0)
        limites.Rows.Add(2, 1, 60, 61, 120, 0, 0)

        Using frm As New TalviVan.FrmInterfazIncidencias
            Dim campos As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(TalviVan.FrmInterfazIncidencias).GetField("TimeEntryTable", campos).SetValue(frm, horas)
            GetType(TalviVan.FrmInterfazIncidencias).GetField("IncidentTable", campos).SetValue(frm, limites)
            frm.Obtener_H1_H2_H3()
            Dim resultado As DataTable = CType(GetType(TalviVan.FrmInterfazIncidencias).GetField("TimeEntryTable", campos).GetValue(frm), DataTable)
            Xunit.Assert.Equal(10, CInt(resultado.Select("[Día ID] = 1")(0)("Horas_H1")))
            Xunit.Assert.Equal(50, CInt(resultado.Select("[Día ID] = 2")(0)("Horas_H1")))
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub UnaAsistenciaMovilNoSeGuardaDosVecesElMismoDia()
        Dim sEsperado As String = " WHERE NOT EXISTS (SELECT 1 FROM Tempo_Asistencias WHERE IdEmpleado = 7 AND CONVERT(CHAR(8), Fecha, 112) = '20240305')"

        ' The day comes as yyyyMMdd or yyyy-MM-dd: the same key either way.
        Xunit.Assert.Equal(sEsperado, TalviVan.FrmMovilExtraccionAsistencias.stringNoRepetirRegistros(7, "20240305"))
        Xunit.Assert.Equal(sEsperado, TalviVan.FrmMovilExtraccionAsistencias.stringNoRepetirRegistros(7, "2024-03-05"))
        ' Text that is no day never reaches the SQL.
        Xunit.Assert.Throws(Of ArgumentException)(Function() TalviVan.FrmMovilExtraccionAsistencias.stringNoRepetirRegistros(7, "05/03/24' OR 1=1"))
    End Sub

    <Xunit.Fact>
    Public Sub LasFechasSeEscribenYSeLeenIgualEnCualquierCultura()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            Dim dDia As New Date(2024, 3, 5, 14, 30, 0)

            ' Fix_Fecha keeps the day alone and CDate reads it back as that day.
            Xunit.Assert.Equal("2024-03-05", TalviVan.FrmOpcionesAvanzadas.Fix_Fecha(dDia))
            Xunit.Assert.Equal(dDia.Date, CDate(TalviVan.FrmOpcionesAvanzadas.Fix_Fecha(dDia)))

            ' An ANSI date comes as text or as a number.
            Xunit.Assert.Equal(New Date(2024, 3, 5), TalviVan.FrmPrincipal.Convertir_FechaANSI_en_ddMMMMyyyy("20240305"))
            Xunit.Assert.Equal(New Date(2024, 3, 5), TalviVan.FrmPrincipal.Convertir_FechaANSI_en_ddMMMMyyyy(20240305))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub LosDiasYLosMesesSeNombranEnEspanol()
        Dim lPosiciones As New List(Of Integer)
        Dim lNombres As New List(Of String)
        For iDia As Integer = 0 To 6
            ' 2024-03-04 is a Monday; the rest pattern runs Monday (1) to Sunday (7).
            lPosiciones.Add(TalviVan.FrmDescansosRotativos_Ciclos.ObtenerDiaDeLaSemanaNumerico_DesdeDateTime(New Date(2024, 3, 4).AddDays(iDia)))
            lNombres.Add(TalviVan.FrmZKExtraccionDeRegistrosDesdePenDrive.DiaDeNumeroHaciaLetraSinAcento(New Date(2024, 3, 4).AddDays(iDia)))
        Next
        Xunit.Assert.Equal({1, 2, 3, 4, 5, 6, 7}, lPosiciones.ToArray)
        Xunit.Assert.Equal({"Lunes", "Martes", "Miercoles", "Jueves", "Viernes", "Sabado", "Domingo"}, lNombres.ToArray)

        Xunit.Assert.Equal("enero", TalviVan.FrmObservacionDeIncidencia.MesDeNumeroHaciaLetra(New Date(2024, 1, 31)))
        Xunit.Assert.Equal("marzo", TalviVan.FrmObservacionDeIncidencia.MesDeNumeroHaciaLetra(New Date(2024, 3, 5)))
        Xunit.Assert.Equal("diciembre", TalviVan.FrmObservacionDeIncidencia.MesDeNumeroHaciaLetra(New Date(2024, 12, 1)))
    End Sub

    ''' <summary>
    ''' A rest day added in the calendar (its date kept as yyyyMMdd text) shows in bold on the
    ''' refresh (mend of FrmDescansosRotativos_Dias.vb).
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnDescansoAgregadoSeMarcaEnElCalendario()
        Dim dtFechas As New DataTable
        dtFechas.Columns.Add("IdEmpleadoReloj", GetType(Integer))
        dtFechas.Columns.Add("cds_Fecha")
        dtFechas.Rows.Add(0, "20240305")
        Using frmDias As New TalviVan.FrmDescansosRotativos_Dias With {.dtFechas = dtFechas}
            frmDias.RefrescarFechasEnMC()
            Xunit.Assert.Equal({New Date(2024, 3, 5)}, frmDias.mcDescansos.BoldedDates)
            Xunit.Assert.Equal("001", frmDias.tsslNumeroDeElementos.Text)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub ElTamanoDeLaDescargaSeMuestraEnLaUnidadQueCabe()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
            Xunit.Assert.Equal("0 B", TalviVan.FrmDescargaVersion.FormatFileSize(0))
            Xunit.Assert.Equal("1023 B", TalviVan.FrmDescargaVersion.FormatFileSize(1023))
            Xunit.Assert.Equal("1.00 KB", TalviVan.FrmDescargaVersion.FormatFileSize(1024))
            Xunit.Assert.Equal("1.50 KB", TalviVan.FrmDescargaVersion.FormatFileSize(1536))
            Xunit.Assert.Equal("5.00 MB", TalviVan.FrmDescargaVersion.FormatFileSize(5L * 1024 * 1024))
            Xunit.Assert.Equal("2.00 GB", TalviVan.FrmDescargaVersion.FormatFileSize(2L * 1024 * 1024 * 1024))
            ' Past GB it stays in GB.
            Xunit.Assert.Equal("2048.00 GB", TalviVan.FrmDescargaVersion.FormatFileSize(2L * 1024 * 1024 * 1024 * 1024))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    ''' <summary>Enter in a grid with no current cell, as when it holds no rows, keeps the default move.</summary>
    <Xunit.Fact>
    Public Sub EnterEnUnaRejillaSinCeldaActualNoFalla()
        Using dgv As New TalviVan.DataGridViewEnter
            dgv.Columns.Add("Concepto", "Concepto")
            dgv.AllowUserToAddRows = False
            Xunit.Assert.Null(dgv.CurrentCell)
            dgv.ProcessRightKey(System.Windows.Forms.Keys.Return)
        End Using
    End Sub

    ''' <summary>
    ''' The settings checked for one employee take that employee's rows and none of another
    ''' employee.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LosAjustesDeUnEmpleadoTomanSusRenglones()
        Dim dtAjustes As New DataTable
        For Each sColumna As String In {"IdAjuste", "IdTurno", "IdEmpleado"}
            dtAjustes.Columns.Add(sColumna, GetType(Integer))
        Next
        dtAjustes.Columns.Add("Nombre", GetType(String))
        dtAjustes.Rows.Add(1, 0, 5, "GENERAL")
        dtAjustes.Rows.Add(2, 3, 5, "MATUTINO")
        dtAjustes.Rows.Add(3, 3, 9, "MATUTINO")
        dtAjustes.AcceptChanges()
        Using frmAjustes As New TalviVan.FrmHorariosAjustes
            Dim dtEmpleado As DataTable = frmAjustes.ObtenerTabla_tbAjustes(5, New String() {"", "VESPERTINO"}, dtAjustes)
            Xunit.Assert.Equal({1, 2}, dtEmpleado.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("IdAjuste"))).ToArray)
        End Using
    End Sub

    ''' <summary>
    ''' Ticking the exclusion of overtime before the shift's entry time marks that column of the
    ''' shift's settings, and not the one of the box for after its exit time.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaExclusionAntesDeLaEntradaVaASuColumna()
        Dim dtAjustes As New DataTable
        For Each sColumna As String In {"IdAjuste", "IdTurno", "IdEmpleado"}
            dtAjustes.Columns.Add(sColumna, GetType(Integer))
        Next
        ' Every column the form writes for a shift.
        For Each sColumna As String In ("Nombre MinutosToleradosRetardo_ToleranciaEntrada MinutosToleradosRetardo_DespuesSalida MinutosToleradosRetardo_AntesSalida " &
                "MinutosToleradosRetardo_AntesEntradaComida MinutosToleradosRetardo_DespuesEntradaComida MinutosToleradosRetardo_AntesSalidaComida " &
                "CriteriosNoFalta_ComidaAbierta CriteriosNoFalta_NoAplica MinutosExentosDeRetardo_InicioSeniaMinima MinutosExentosDeRetardo_FinSeniaMinima " &
                "MinutosExentosDeRetardo_InicioDobletes MinutosExentosDeRetardo_FinDobletes MinutosExentosDeRetardo_InicioTriples MinutosExentosDeRetardo_FinTriples " &
                "MaximoHorasExtrasEnUnDia MaximoHorasExtrasEnUnPeriodo IncidenciaHorasExtrasExcedentes MultiplosHorasExtras AplicarMultiplosDespues " &
                "NoAplicarHorasExtras_AnterioresHet NoAplicarHorasExtras_ComidaNoRegistrada NoAplicarHorasExtras_EnDiaDeDescanso NoAplicarHorasExtras_EnDiasInhabiles " &
                "MaximoNumeroRetardosParaNoAplicarFalta MinutosToleradosRetardo_AlEntrar MinutosToleradosFalta_AlEntrar MinutosToleradosRetardo_RegresoComida " &
                "AplicarRetardoDeSAT FaltaSinSalidas FaltaSinChecadaDiaria ComisionDiasAntesMinutosRetardo ComisionDiasAntesMinutosRetardoComida").Split(" "c)
            dtAjustes.Columns.Add(sColumna)
        Next
        dtAjustes.Rows.Add(1, 3, 0, "MATUTINO")
        dtAjustes.AcceptChanges()
        Using frmAjustes As New TalviVan.FrmHorariosAjustes
            frmAjustes.chkHrExAntesHET.Checked = True
            Dim rowTurno As DataRow = frmAjustes.ObtenerTabla_tbAjustes(-1, New String() {"", "MATUTINO"}, dtAjustes).Rows(0)
            Xunit.Assert.True(CBool(rowTurno("NoAplicarHorasExtras_AnterioresHet")))
            Xunit.Assert.False(CBool(rowTurno("AplicarMultiplosDespues")))
        End Using
    End Sub

    ''' <summary>
    ''' The save-by-level dialog keeps the user's choice of all employees and of every shift when
    ''' the user goes to another window and comes back before pressing Grabar; opened again, it
    ''' starts on the current employee.
    ''' </summary>
    <Xunit.Fact>
    Public Sub GrabarSegunNivelConservaLaEleccionAlVolverALaVentana()
        Dim dtTurnos As New DataTable
        dtTurnos.Columns.Add("Fecha", GetType(Date))
        dtTurnos.Columns.Add("Dia Descanso", GetType(Date))
        dtTurnos.Columns.Add("IdTurno", GetType(Integer))
        dtTurnos.Columns.Add("IndVarWorTurno", GetType(Integer))
        For iTurno As Integer = 1 To 3
            dtTurnos.Rows.Add(New Date(2024, 3, 3 + iTurno), New Date(2024, 3, 3 + iTurno), iTurno, 10 + iTurno)
        Next
        ' The window system raises Activated each time the dialog gets the focus; with no window
        ' manager under Xvfb it does not, so the test raises it where Windows would.
        Dim alActivar As Reflection.MethodInfo = GetType(System.Windows.Forms.Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using frmNivel As New TalviVan.FrmGrabarSegunNivel, reloj As New System.Windows.Forms.Timer With {.Interval = 50}
            ' The dialog is modal, as its caller shows it: the user chooses all employees and
            ' every shift, goes to another window, comes back and presses Grabar.
            Dim iPaso As Integer = 0
            Dim bActualAlAbrir As Boolean = False
            AddHandler reloj.Tick, Sub()
                                       If Not frmNivel.Visible Then Return
                                       iPaso += 1
                                       Select Case iPaso
                                           Case 1
                                               alActivar.Invoke(frmNivel, {EventArgs.Empty})
                                               bActualAlAbrir = frmNivel.rbEmpleadoActual.Checked
                                               frmNivel.rbTodosLosEmpleados.Checked = True
                                               frmNivel.Button_SeleccionarTodo.PerformClick()
                                           Case 2
                                               alActivar.Invoke(frmNivel, {EventArgs.Empty})
                                           Case 3
                                               reloj.Stop()
                                               frmNivel.btnGrabar.PerformClick()
                                       End Select
                                   End Sub
            frmNivel.IniciarForma(dtTurnos, 2, "LÓPEZ, ANA")
            reloj.Start()
            Xunit.Assert.Equal(System.Windows.Forms.DialogResult.OK, frmNivel.ShowDialog())

            Xunit.Assert.True(bActualAlAbrir)
            Xunit.Assert.True(frmNivel.rbTodosLosEmpleados.Checked)
            Xunit.Assert.Equal(3, frmNivel.dgvSeleccionarTurnos.SelectedRows.Count)

            ' The caller reuses the dialog: opened again, it starts on the current employee.
            frmNivel.IniciarForma(dtTurnos, 2, "LÓPEZ, ANA")
            alActivar.Invoke(frmNivel, {EventArgs.Empty})
            Xunit.Assert.True(frmNivel.rbEmpleadoActual.Checked)
        End Using
    End Sub

    ''' <summary>
    ''' Saving an edited by-hours schedule again under its own name is no duplicate; the name of
    ''' another schedule still is.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnHorarioPorHorasEditadoSeGuardaConSuPropioNombre()
        Dim dsHorarios As New DataSet
        For i As Integer = 0 To 7
            dsHorarios.Tables.Add()
        Next
        dsHorarios.Tables(1).Columns.Add("IdHorarioMaestro", GetType(Integer))
        dsHorarios.Tables(1).Columns.Add("Horario", GetType(String))
        dsHorarios.Tables(1).Rows.Add(5, "TURNOS A")
        dsHorarios.Tables(1).Rows.Add(6, "TURNOS B")
        dsHorarios.Tables(7).Columns.Add("IdEvento", GetType(Integer))
        dsHorarios.Tables(7).Columns.Add("IdHorarioEsp", GetType(Integer))
        Using respuestas As New Mensajes, frmPorHoras As New TalviVan.FrmHorariosPorHoras
            GetType(TalviVan.FrmHorariosPorHoras).GetField("_dataSetHorarios", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frmPorHoras, dsHorarios)
            frmPorHoras.strModo = "Edicion"
            frmPorHoras.intIdHorarioMaestro = 5
            frmPorHoras.dgvHorariosPorHoras.Columns.Add("IdTurno", "IdTurno")
            frmPorHoras.dgvHorariosPorHoras.Rows.Add(1)
            frmPorHoras.txtHorario.Text = "Turnos A"
            Xunit.Assert.True(frmPorHoras.DatosValidos())
            frmPorHoras.txtHorario.Text = "Turnos B"
            Xunit.Assert.False(frmPorHoras.DatosValidos())
        End Using
    End Sub

    ''' <summary>
    ''' With no schedule in the list (a type filter that matches none), the projections button does
    ''' nothing.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LasProyeccionesSinHorariosEnLaListaNoHacenNada()
        Using frmMaestro As New TalviVan.FrmHorariosMaestro
            frmMaestro.tsbProyeccion.PerformClick()
            Xunit.Assert.Equal(System.Windows.Forms.Cursors.Default, frmMaestro.Cursor)
        End Using
    End Sub

    ''' <summary>
    ''' A leave already listed, its dates held as date and time text as Agregar writes them, stops a
    ''' new leave that starts inside it with the overlap message.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaAusenciaQueEmpiezaDentroDeOtraSeRechaza()
        Using respuestas As New Mensajes, frmAusencias As New TalviVan.FrmVacacionesIncapacidades
            frmAusencias.dgvVacInc.Columns.Add("Fecha_Inicio", "Fecha_Inicio")
            frmAusencias.dgvVacInc.Columns.Add("Fecha_Termina", "Fecha_Termina")
            frmAusencias.dgvVacInc.Rows.Add("2024-03-04 00:00:00", "2024-03-08 00:00:00")
            frmAusencias.dtpFechaInicio.Value = New Date(2024, 3, 6)
            frmAusencias.dtpFechaTermina.Value = New Date(2024, 3, 10)
            Dim oValidar As Reflection.MethodInfo = GetType(TalviVan.FrmVacacionesIncapacidades).GetMethod("ValidarDatos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Xunit.Assert.False(CBool(oValidar.Invoke(frmAusencias, Nothing)))
            Xunit.Assert.Equal({"Existe al menos 1 registro cuya fecha de inicio supera el rango que desea registrar"}, respuestas.Textos)
        End Using
    End Sub

    ''' <summary>
    ''' Opened for the selected employees, the events window lists only them at once, and its button
    ''' then switches to every employee.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LosEventosDeLosEmpleadosSeleccionadosSeMuestranAlAbrir()
        Dim dtEmpleados As New DataTable
        dtEmpleados.Columns.Add("Clave", GetType(Integer))
        dtEmpleados.Columns.Add("Nombre", GetType(String))
        dtEmpleados.Columns.Add("Seleccion", GetType(Boolean))
        dtEmpleados.Rows.Add(1, "ANA", True)
        dtEmpleados.Rows.Add(2, "BETO", False)
        Dim dtEventos As New DataTable
        dtEventos.Columns.Add("Fecha", GetType(Date))
        dtEventos.Columns.Add("Seleccion", GetType(Boolean))
        dtEventos.Rows.Add(New Date(2024, 3, 4), True)
        Using frmEventos As New TalviVan.FrmRecalcularEventos_VerTodosLosEventos
            frmEventos.IniciarForma(dtEmpleados, dtEventos, "VerEventosEmpleadosSeleccionados")
            Xunit.Assert.Equal(1, CType(frmEventos.dgvEmpleados.DataSource, DataView).Count)
            frmEventos.LanzarEmpleadosEventos()
            Xunit.Assert.Same(dtEmpleados, frmEventos.dgvEmpleados.DataSource)
        End Using
    End Sub

    ''' <summary>
    ''' The query viewer's incremental filter: a number column compares by value, and a date typed
    ''' in the user's culture finds that day.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElVisorDeConsultasFiltraNumerosPorValorYFechasEnLaCulturaDelUsuario()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
            Using frmVisor As New TalviVan.FrmVisorDeConsultas
                frmVisor.dtConsulta = New DataTable
                frmVisor.dtConsulta.Columns.Add("Clave", GetType(Integer))
                frmVisor.dtConsulta.Columns.Add("Alta", GetType(Date))
                frmVisor.dtConsulta.Rows.Add(5, New Date(2024, 3, 5))
                frmVisor.dtConsulta.Rows.Add(10, New Date(2024, 5, 3))
                frmVisor.dtConsulta.Rows.Add(40, New Date(2024, 5, 3))
                frmVisor.LlenaCombo()
                Dim filtrar = Function(pCampo As String, pTipo As String, pOperador As String, pCriterio As String) As Integer()
                                  frmVisor.txtCriterio.Text = String.Empty
                                  frmVisor.txtCampo.Text = pCampo
                                  frmVisor.LblTipoDeDatoDelCampo.Text = pTipo
                                  frmVisor.cmbOperador.SelectedItem = pOperador
                                  frmVisor.AgregarLineaEnFiltros()
                                  frmVisor.txtCriterio.Text = pCriterio
                                  Return frmVisor.dtConsulta.DefaultView.Cast(Of DataRowView).Select(Function(r) CInt(r("Clave"))).ToArray
                              End Function
                ' 10 sorts before 5 as text.
                Xunit.Assert.Equal({5}, filtrar("Clave", "System.Int32", "<", "10"))
                ' 03/05/2024 is the 3rd of May in this culture.
                Xunit.Assert.Equal({10, 40}, filtrar("Alta", "System.DateTime", "=", "03/05/2024"))
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    ''' <summary>The overtime cap writes minutes as h.mm hours, under Spanish culture too.</summary>
    <Xunit.Fact>
    Public Sub ElTopeDeHorasExtrasEscribeLasHorasComoHorasYMinutos()
        Dim oCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            ' 135 minutes are 2 h 15 min, written 2.15.
            Xunit.Assert.Equal(2.15, New TalviVan.Funciones_Incidencias_HorasExtrasTope().ConvertirMinutosEnHoras(135))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oCultura
        End Try
    End Sub

    ''' <summary>
    ''' The general settings' key filter keeps letters out of their minute boxes, which the
    ''' checks and the save read as whole numbers; digits and backspace still reach the box.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LasCajasDeMinutosDeLaConfiguracionSoloAceptanDigitos()
        Using frmConfiguracion As New TalviVan.FrmConfiguraSistema
            Dim tipo As Type = GetType(TalviVan.FrmConfiguraSistema)
            ' The form's controls, as its designer code builds them.
            tipo.GetMethod("InitializeControls", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmConfiguracion, Nothing)
            Dim filtro As Reflection.MethodInfo = tipo.GetMethod("HandleNumericKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim retenida = Function(pTecla As Char) As Boolean
                               Dim tecla As New System.Windows.Forms.KeyPressEventArgs(pTecla)
                               filtro.Invoke(frmConfiguracion, {frmConfiguracion.txtMinsAnterioresHoraTurnoEntrada, tecla})
                               Return tecla.Handled
                           End Function
            Xunit.Assert.True(retenida("a"c))
            Xunit.Assert.False(retenida("5"c))
            Xunit.Assert.False(retenida(ControlChars.Back))
        End Using
    End Sub

    ''' <summary>
    ''' The search for a free day to prorate overtime on ends when every day of the period already
    ''' holds a captured HE1, also when it starts from a day with its time.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaBusquedaDeUnDiaLibreTerminaConElPeriodoOcupado()
        Dim dgvDias As New System.Windows.Forms.DataGridView
        Dim dsIncidencias As New DataSet
        For i As Integer = 0 To 3
            dsIncidencias.Tables.Add()
        Next
        For Each sColumna As String In {"IdEmpleadoRegistrado", "Fecha", "IdConcepto", "Capturada"}
            dsIncidencias.Tables(3).Columns.Add(sColumna)
        Next
        For iDia As Integer = 6 To 12
            Dim dDia As New Date(2024, 5, iDia)
            ' The search reads the date two characters after the line break starts.
            dgvDias.Columns.Add("Dia" & Environment.NewLine.PadRight(2) & dDia.ToString("yyyy-MM-dd"), "")
            ' The captured mark the search compares with is hidden and reads empty here.
            dsIncidencias.Tables(3).Rows.Add(7, dDia.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture), "HE1", "")
        Next
        Dim prorrateo As New TalviVan.Funciones_Incidencias_ProrrateoHorasExtras With {.dsInterfazDeIncidenciasTOPE = dsIncidencias}
        GetType(TalviVan.Funciones_Incidencias_ProrrateoHorasExtras).GetField("dgvInterfazIncidencias", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(prorrateo, dgvDias)

        Dim busqueda As Threading.Tasks.Task(Of String) = Threading.Tasks.Task.Run(Function() prorrateo.UbicarHHenFechaDisponible(7, CStr(New Date(2024, 5, 8, 10, 30, 0))))
        Xunit.Assert.True(busqueda.Wait(10000))
        ' No day is free: the fallback date comes back.
        Xunit.Assert.Equal(New Date(2001, 1, 1), CDate(busqueda.Result))
        dgvDias.Dispose()
    End Sub

    ''' <summary>
    ''' The users screen keeps what is typed in its password box: a key pressed there does not
    ''' clear the form and reload the selected user.
    ''' </summary>
    <Xunit.Fact>
    Public Sub LaContrasenaQueSeEscribeEnUsuariosSeConserva()
        Using respuestas As New Mensajes, frmUsuarios As New TalviVan.FrmUsuarios
            frmUsuarios.Show()
            System.Windows.Forms.Application.DoEvents()
            frmUsuarios.txtUsuario.Text = "ANA"
            frmUsuarios.txtPasswordUsuario.Text = "clave"
            GetType(System.Windows.Forms.Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(frmUsuarios.txtPasswordUsuario, {New System.Windows.Forms.KeyPressEventArgs("e"c)})
            Xunit.Assert.Equal("ANA", frmUsuarios.txtUsuario.Text)
            Xunit.Assert.Equal("clave", frmUsuarios.txtPasswordUsuario.Text)
        End Using
    End Sub

End Class
