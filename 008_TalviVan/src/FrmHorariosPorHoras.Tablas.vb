' Builds and fills two in-memory DataTables that hold hour-based schedule rows for the form's
' grid. CrearEstructuraDataTable must run first because it defines the 18-column layout that the
' other two methods write to by column name. _scheduleTable and _detailTable get identical
' layouts. PoblarTablaDelServidor copies every row of _scheduleView into _scheduleTable, numbering
' rows and reformatting dates, then marks them unchanged. IntegrarFilaEnTablaTemporal appends one
' row built from the form's input controls, and both filling methods end by calling
' RelacionarTablaConDGV after the table has changed.
Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    'FORMAR LA TABLA VIRTUAL EN DONDE SE CAPTURARÁN LOS HORARIOS A INSERTAR
    Public Sub CrearEstructuraDataTable()
        ' Columns are cleared before adding so the method can run again without
        ' DataColumnCollection.Add throwing a duplicate-name exception for "intId" and the rest.
        _scheduleTable.Columns.Clear()
        ' These names must match the strings used by the two methods below exactly, including the
        ' accent in "Renglón" and the spelling "ApplicaTurno"; a renamed column makes those
        ' assignments fail at run time.
        _scheduleTable.Columns.Add(New DataColumn("intId", GetType(Integer))) '“ intId“,
        _scheduleTable.Columns.Add(New DataColumn("fggID_Empresa", GetType(Integer)))        '“ fggID_Empresa”,
        _scheduleTable.Columns.Add(New DataColumn("Renglón", GetType(String))) '“ Renglón”,
        _scheduleTable.Columns.Add(New DataColumn("id_Horario_Maestro", GetType(Integer))) '“ id_Horario_Maestro”,
        _scheduleTable.Columns.Add(New DataColumn("Horario", GetType(String)))   '“ Horario”,
        _scheduleTable.Columns.Add(New DataColumn("dueDate", GetType(String))) '“ dueDate”,
        _scheduleTable.Columns.Add(New DataColumn("DiaEntrada", GetType(Integer))) '“ DíaEntrada”,
        _scheduleTable.Columns.Add(New DataColumn("DiaEntradaNumero", GetType(Integer))) '“ DíaEntradaNumero”,
        _scheduleTable.Columns.Add(New DataColumn("DiaEntradaLetra", GetType(String))) '“ DíaEntradaLetra”,
        _scheduleTable.Columns.Add(New DataColumn("HorarioEntrada", GetType(String))) '“ HorarioEntrada”,
        _scheduleTable.Columns.Add(New DataColumn("DiaSalida", GetType(Integer))) '“ DíaSalida”,
        _scheduleTable.Columns.Add(New DataColumn("DiaSalidaNumero", GetType(Integer))) '“ DíaSalidaNumero”,
        _scheduleTable.Columns.Add(New DataColumn("DiaSalidaLetra", GetType(String))) '“ DíaSalidaLetra”,
        _scheduleTable.Columns.Add(New DataColumn("HorarioSalida", GetType(String))) '“ HorarioSalida”,
        _scheduleTable.Columns.Add(New DataColumn("reference", GetType(String))) '“ reference”,
        _scheduleTable.Columns.Add(New DataColumn("HorasLaboralesDelDia", GetType(String))) '“ Horas laborales del día”,
        _scheduleTable.Columns.Add(New DataColumn("ApplicaTurno", GetType(String))) '“ AplicaTurno”,
        _scheduleTable.Columns.Add(New DataColumn("Estado", GetType(String))) '“ Estado”
        ' Rows.Clear leaves the table empty, so any rows held before this call are lost.
        _scheduleTable.Rows.Clear()
        ' _detailTable gets the same columns in the same order, so rows of the two tables share
        ' one layout; no method here writes rows into it.
        _detailTable.Columns.Clear()
        _detailTable.Columns.Add(New DataColumn("intId", GetType(Integer)))            '“ intId“,
        _detailTable.Columns.Add(New DataColumn("fggID_Empresa", GetType(Integer)))            '“ fggID_Empresa”,
        _detailTable.Columns.Add(New DataColumn("Renglón", GetType(String))) '“ Renglón”,
        _detailTable.Columns.Add(New DataColumn("id_Horario_Maestro", GetType(Integer))) '“ id_Horario_Maestro”,
        _detailTable.Columns.Add(New DataColumn("Horario", GetType(String)))   '“ Horario”,
        _detailTable.Columns.Add(New DataColumn("dueDate", GetType(String))) '“ dueDate”,
        _detailTable.Columns.Add(New DataColumn("DiaEntrada", GetType(Integer))) '“ DíaEntrada”,
        _detailTable.Columns.Add(New DataColumn("DiaEntradaNumero", GetType(Integer))) '“ DíaEntradaNumero”,
        _detailTable.Columns.Add(New DataColumn("DiaEntradaLetra", GetType(String))) '“ DíaEntradaLetra”,
        _detailTable.Columns.Add(New DataColumn("HorarioEntrada", GetType(String))) '“ HorarioEntrada”,
        _detailTable.Columns.Add(New DataColumn("DiaSalida", GetType(Integer))) '“ DíaSalida”,
        _detailTable.Columns.Add(New DataColumn("DiaSalidaNumero", GetType(Integer))) '“ DíaSalidaNumero”,
        _detailTable.Columns.Add(New DataColumn("DiaSalidaLetra", GetType(String))) '“ DíaSalidaLetra”,
        _detailTable.Columns.Add(New DataColumn("HorarioSalida", GetType(String))) '“ HorarioSalida”,
        _detailTable.Columns.Add(New DataColumn("reference", GetType(String))) '“ reference”,
        _detailTable.Columns.Add(New DataColumn("HorasLaboralesDelDia", GetType(String))) '“ Horas laborales del día”,
        _detailTable.Columns.Add(New DataColumn("ApplicaTurno", GetType(String))) '“ AplicaTurno”,
        _detailTable.Columns.Add(New DataColumn("Estado", GetType(String))) '“ Estado”
        _detailTable.Rows.Clear()
    End Sub

    'POBLAMOS TANTO LA TABLA AUXILIAR COMO EL GRID DE VISUALIZACION
    Public Sub PoblarTablaDelServidor()
        ' drtb stays Nothing when _scheduleView is empty, and the check after the loop relies on
        ' that.
        Dim drtb As DataRow
        '-------------------------------------------------------------------
        If _scheduleView.Count > 0 AndAlso _scheduleView(0).Item("IndexActivo21051117") = "True" Then
            ' Status is read only from the first row of the view, compared with the text "True" or
            ' "False"; with an empty view or any other value, both labels keep their previous text
            ' and image.
            LblStatusHorarioMaestro.Text = "Activo"
            LblStatusHorarioMaestroPic.Image = My.Resources.accept
        ElseIf _scheduleView.Count > 0 AndAlso _scheduleView(0).Item("IndexActivo21051117") = "False" Then
            LblStatusHorarioMaestro.Text = "Horario Inactivo"
            LblStatusHorarioMaestroPic.Image = My.Resources.decline
        End If
        ' Existing rows are dropped before reloading, including rows added by
        ' IntegrarFilaEnTablaTemporal.
        _scheduleTable.Rows.Clear()
        ' For an empty view Count - 1 is -1, so the body never runs; the Int16 counter limits the
        ' highest index to 32,767.
        For intV As Int16 = 0 To _scheduleView.Count - 1
            ' Renglón comes from the loop index padded to three digits, so index 0 gives "001" and
            ' index 11 gives "012". DiaEntradaNumero and DiaSalidaNumero are taken from the day of
            ' HorarioEntrada and HorarioSalida rather than copied, and those times are rewritten
            ' as "dd-MMM-yyyy HH:mm" text, so the number and the "dd" part always agree. A null
            ' time makes CDate throw and stops the load.
            drtb = _scheduleTable.NewRow
            '“ intId“,
            drtb("intId") = _scheduleView.Item(intV).Item("id_tm_horarios_por_hora")
            '“ fggID_Empresa”,
            drtb("fggID_Empresa") = _scheduleView.Item(intV).Item("fggID_Empresa")
            '“ Renglón”,
            drtb("Renglón") = Format(intV + 1, "000")
            '“ id_Horario_Maestro“,
            drtb("id_Horario_Maestro") = _scheduleView.Item(intV).Item("id_Horario_Maestro")
            '“ Horario”,
            drtb("Horario") = _scheduleView.Item(intV).Item("Horario")
            '“ dueDate”,
            drtb("dueDate") = _scheduleView.Item(intV).Item("dueDate")
            '“ DíaEntrada”,
            drtb("DiaEntrada") = _scheduleView.Item(intV).Item("DiaEntrada")
            '“ DíaEntradaNumero”,
            drtb("DiaEntradaNumero") = CDate(_scheduleView.Item(intV).Item("HorarioEntrada")).Day
            '“ DíaEntradaLetra”,
            drtb("DiaEntradaLetra") = _scheduleView.Item(intV).Item("DiaEntradaLetra")
            '“ HorarioEntrada”,
            drtb("HorarioEntrada") = Format(CDate(_scheduleView.Item(intV).Item("HorarioEntrada")), "dd-MMM-yyyy HH:mm")
            '“ DíaSalida”,
            drtb("DiaSalida") = _scheduleView.Item(intV).Item("DiaSalida")
            '“ DíaSalidaNumero”,
            drtb("DiaSalidaNumero") = CDate(_scheduleView.Item(intV).Item("HorarioSalida")).Day
            '“ DíaSalidaLetra”,
            drtb("DiaSalidaLetra") = _scheduleView.Item(intV).Item("DiaSalidaLetra")
            '“ HorarioSalida”,
            drtb("HorarioSalida") = Format(CDate(_scheduleView.Item(intV).Item("HorarioSalida")), "dd-MMM-yyyy HH:mm")
            '“ reference”,
            drtb("reference") = _scheduleView.Item(intV).Item("reference").ToString.Trim
            '“ HorasLaboralesDelDia”,
            drtb("HorasLaboralesDelDia") = _scheduleView.Item(intV).Item("HorasLaboralesDelDia").ToString.Trim
            '“ AplicaTurno”,
            drtb("ApplicaTurno") = _scheduleView.Item(intV).Item("ApplicaTurno").ToString.Trim
            '“ Estado”
            drtb("Estado") = _scheduleView.Item(intV).Item("Estado").ToString.Trim
            _scheduleTable.Rows.Add(drtb)
        Next
        ' AcceptChanges sets every loaded row to Unchanged, so only rows appended later by
        ' IntegrarFilaEnTablaTemporal stay in the Added state.
        _scheduleTable.AcceptChanges()
        ' lblID shows the intId of the last row copied; with no rows it keeps its previous text.
        If drtb IsNot Nothing Then lblID.Text = drtb("intId").ToString
        ' Binding and the hours sum run after AcceptChanges, so both see the fully loaded table.
        Call RelacionarTablaConDGV()
        Call CalcularSumaHorasLaborales()
    End Sub

    Public Sub IntegrarFilaEnTablaTemporal()
        Dim fila As DataRow
        '-------------------------------------------------------------------
        fila = _scheduleTable.NewRow
        ' An intId of -1 and a Renglón of "000" set a captured row apart from loaded rows, which
        ' carry id_tm_horarios_por_hora and are numbered from "001".
        fila.Item("intId") = -1                                            '“ intId“,
        fila.Item("fggID_Empresa") = gl_Ad.IdEmpresaRegistradaSeleccionada '“ fggID_Empresa”,
        fila.Item("Renglón") = Format(0, "000")                            '“ Renglón”,
        fila.Item("id_Horario_Maestro") = intIdHorarioMaestro              '“ id_Horario_Maestro“,
        fila.Item("Horario") = txtHorario.Text.Trim.ToUpper                '“ Horario”,
        ' dueDate is stored as an empty string, not as a null value.
        fila.Item("dueDate") = ""                                          '“ dueDate”,
        ' DiaEntrada holds the number returned by Obtener_DiaNumericoIniciaLunes, while
        ' DiaEntradaLetra keeps the combo text, so both forms of the day are stored.
        fila.Item("DiaEntrada") = Obtener_DiaNumericoIniciaLunes(cmbDiaEntradaTurno.Text) '“ DíaEntrada”,
        ' As in the server load, the day number and the formatted entry time come from one picker
        ' value; MMM writes the month abbreviation of the current culture.
        fila.Item("DiaEntradaNumero") = dtpEntradaTurno.Value.Day          '“ DíaEntradaNumero”,
        fila.Item("DiaEntradaLetra") = cmbDiaEntradaTurno.Text             '“ DíaEntradaLetra”,
        fila.Item("HorarioEntrada") = Format(dtpEntradaTurno.Value, "dd-MMM-yyyy HH:mm") '“ HorarioEntrada”,
        fila.Item("DiaSalida") = Obtener_DiaNumericoIniciaLunes(cmbDiaSalidaTurno.Text) '“ DíaSalida”,
        fila.Item("DiaSalidaNumero") = dtpSalidaTurno.Value.Day            '“ DíaSalidaNumero”,
        fila.Item("DiaSalidaLetra") = cmbDiaSalidaTurno.Text               '“ DíaSalidaLetra”,
        fila.Item("HorarioSalida") = Format(dtpSalidaTurno.Value, "dd-MMM-yyyy HH:mm") '“ HorarioSalida”,
        ' Horario and reference are trimmed and upper-cased, while HorasLaboralesDelDia and
        ' ApplicaTurno keep the raw control text.
        fila.Item("reference") = txtReferencia.Text.Trim.ToUpper           '“ reference”,
        fila.Item("HorasLaboralesDelDia") = txtHorasLaboralesDelDia.Text   '“ HorasLaboralesDelDia”,
        fila.Item("ApplicaTurno") = cmbAplicaTurno.Text                    '“ AplicaTurno”,
        ' Every captured row gets Estado "AD"; loaded rows take Estado from the view.
        fila.Item("Estado") = "AD"                                         '“ Estado”
        '-------------------------------------------------------------------
        _scheduleTable.Rows.Add(fila)                                      'Envía fila
        ' No AcceptChanges is called, so the new row keeps its Added state;
        ' PoblarTablaTemporalCapturada runs before the grid is rebound.
        Call PoblarTablaTemporalCapturada()
        Call RelacionarTablaConDGV()
    End Sub

End Class
End Namespace
