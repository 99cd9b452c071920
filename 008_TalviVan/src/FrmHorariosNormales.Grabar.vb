' Saves the normal-schedule form when the Save toolbar button is clicked. It gathers the shift ids
' from the grid, checks them against cached catalog tables, validates the form, then inserts or
' updates the master schedule depending on the current mode. After a successful write the form
' switches to edit mode, remembers the previous master id and reloads its data. It then reworks
' attendance rows that still point at the previous id, setting entry and exit times from punch and
' cycle tables. Finally it shows a summary, and on a Yes answer opens the event-recalculation
' dialog.
Imports System.Data.SqlClient
Imports TalviVan.modLMDs
Imports TalviVan.modGlobales
Imports TalviVan.modVariables
Imports TalviVan.modFunciones

Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

#Region "Botones del ToolStrip"

    ''' <summary>
    ''' Runs on every Save click. The wait cursor set here is put back before each message box and
    ''' again at the very end, which is reached even after a caught exception.
    ''' </summary>
    Private Sub SaveNormalSchedules(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGrabar.Click

        ' Lets pending window messages, such as the button repaint, run before the wait cursor and
        ' the long database work.
        My.Application.DoEvents()
        Cursor = Cursors.WaitCursor
        ' Starts as a one-element array whose slot 0 stays 0. With three grid rows it ends with
        ' four elements: 0 followed by the three shift ids, and that leading 0 is passed on to
        ' AjustesValidos.
        Dim intIdTurnos(0) As Integer
        For Each r As DataGridViewRow In dgvHorariosNormales.Rows
            ' ReDim Preserve to the current length adds one slot and keeps the old values, so a
            ' length of 1 becomes 2 and the new last index is filled next.
            ReDim Preserve intIdTurnos(intIdTurnos.GetLength(0))
            ' Reads the shift id by column constant and row index. An empty (Nothing) cell
            ' converts to 0. This loop runs before the Try, so a failed conversion is not caught
            ' here.
            intIdTurnos(intIdTurnos.GetLength(0) - 1) = CInt(dgvHorariosNormales.Item(cColumnaIdTurno, r.Index).Value)
        Next
        Dim blnAplicacionDeHorario As Boolean = True
        ' The adjustment check runs only when catalog table 3 has rows. Otherwise the flag stays
        ' True and the save goes straight to form validation.
        If CatalogTables.Tables(3).Rows.Count > 0 Then
            ' A False result ends the click without any message from this method; only the cursor
            ' is reset at the end.
            blnAplicacionDeHorario = AjustesValidos(-1, False, intIdTurnos, CatalogTables.Tables(3),
                                                    CatalogTables.Tables(0), CatalogTables.Tables(8), CatalogTables.Tables(9))

        End If
        If blnAplicacionDeHorario Then
            ' When the form data is invalid nothing is written and control falls to the final
            ' cursor reset.
            If DatosValidos() Then
                ' Starts at -1 so that a mode matching neither constant leaves it non-positive and
                ' leads to the failure message.
                Dim lngResultado As Integer = -1
                ' Defaults to True, so only an edit that regenerates the event projection can turn
                ' it False.
                Dim blnProyeccionDeEventos As Boolean = True

                Try
                    If strModo = cModoNuevoRegistro Then

                        ' The returned value is treated as the new master schedule id when it is
                        ' greater than zero (see the assignment below).
                        lngResultado = Ejecutar_Afectacion(INSERT_HorarioNormal(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, cNombreDelModuloReloj, True)

                    ElseIf strModo = cModoCambiarRegistro Then

                        ' An update also returns the id that becomes the current master id, so
                        ' later steps use it the same way as after an insert.
                        lngResultado = Ejecutar_Afectacion(UPDATE_HorarioNormal(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, cNombreDelModuloReloj, True)

                    End If

                    ' Any result of zero or less skips all follow-up work and shows the failure
                    ' message.
                    If lngResultado > 0 Then

                        ' The projection is rebuilt only for edits when _configurableView has
                        ' items. It must run before intIdHorarioMaestro is overwritten, because it
                        ' receives both the old id and the new result.
                        If strModo = cModoCambiarRegistro And _configurableView.Count > 0 Then

                            blnProyeccionDeEventos = Generar_ProyeccionDeEventos(-1, intIdHorarioMaestro, lngResultado, cNombreDelModuloReloj)
                        End If

                        ' After the first successful insert, later clicks on the same form run the
                        ' update path.
                        If strModo = cModoNuevoRegistro Then strModo = cModoCambiarRegistro
                        ' Captured before the overwrite. Example: editing id 12 with an update
                        ' that returns 15 leaves the previous id at 12 and the current id at 15.
                        ' The attendance query below searches by 12.
                        _idHorarioMaestroAnterior = intIdHorarioMaestro
                        intIdHorarioMaestro = lngResultado
                        ' Table 10 is read only after these two reload calls.
                        RefrescaDataSet()
                        PoblarTablaDelServidor()

                        Dim strMensaje As String
                        Dim intBoton As MsgBoxStyle = MsgBoxStyle.Information
                        strMensaje = "Los datos fueron actualizados correctamente."
                        ' With rows in table 10, the message becomes a list of column 2 of each
                        ' row plus a Yes/No question. Otherwise it stays a plain Information
                        ' message.
                        If CatalogTables.Tables(10).Rows.Count > 0 Then

                            strMensaje = "Ajustes en los siguientes empleados." & vbCrLf
                            intBoton = MsgBoxStyle.YesNo Or MsgBoxStyle.Information
                            For Each dr As DataRow In CatalogTables.Tables(10).Rows

                                strMensaje += dr.Item(2) & vbCrLf
                            Next
                            strMensaje += vbCrLf & "¿Desea aplicar estos cambios de horario en las asistencias y operaciones de marcaje afectadas?"

                        End If
                        ' The cursor is reset here, so the attendance loop below runs with the
                        ' default cursor.
                        Cursor = Cursors.Default
                        ' The projection is only attempted when _configurableView has items, so
                        ' with an empty view the flag is still True. This branch is entered
                        ' whenever the projection did not report failure.
                        If blnProyeccionDeEventos Or (blnProyeccionDeEventos = False And _configurableView.Count = 0) Then

                            Dim strComandoDeActualizacion As String = String.Empty
                            ' Every reworked attendance gets Dia 1; nothing in the loop changes
                            ' this value.
                            Dim intDia As Integer = 1
                            Dim strHoraDeRegistro As String = String.Empty
                            Dim strHorasNormales As String = String.Empty
                            Dim intEntradaHorario As Integer = 0
                            Dim intSalidaHorario As Integer = 0
                            Dim intIdEmpleado As Integer
                            Dim strClaveHorario As String
                            ' These dates are declared outside the row loop. Any lookup below that
                            ' returns no row leaves the value from an earlier row, or the default
                            ' Date value on the first row.
                            Dim dtFechaAsistencia, dtHoy As Date
                            Dim dtHoraDeRegistro, dtHoraSalidaHorario, dtHoraIniciaHorario As Date

                            Dim strLunesDeLaSemana As String = String.Empty
                            ' Parameterised query for attendance rows of the previous master id.
                            ' Each row is left-joined to work weeks whose Monday is on or before
                            ' the attendance time. The date comes back as style-103 text, and the
                            ' newest rows come first. An attendance with several earlier weeks
                            ' appears once per week.
                            For Each dr As DataRow In EjecutaConsulta("select A.IdEmpleado,left(convert(varchar,A.HoraFecha,103),10) HoraFecha,A.Modo,            " _
                                                                               & "             Convert(datetime,convert(varchar,C.LunesDeLaSemana,103)  ,103 ) LunesDeLaSemana    " _
                                                                               & "from            Asistencias A     " _
                                                                               & "left join       Horarios B on A.IdHorarioMaestro=B.IdHorarioMaestro        " _
                                                                               & "left join       SemanasLaborales C on  A.IdCalendario=C.IdCalendario        " _
                                                                               & "                        and convert(datetime,convert(varchar,C.LunesDeLaSemana,103)  ,103 )<=A.HoraFecha            " _
                                                                               & "left join       VariosPatrones E on C.IdPatron = E.IdVariosPatrones        " _
                                                                               & "where   A.IdHorarioMaestro=@IdHorarioMaestro        " _
                                                                               & "order   by     A.HoraFecha desc,C.LunesDeLaSemana desc, A.IDAsistencia desc             ",
                                                                                New List(Of SqlParameter) From {New SqlParameter("@IdHorarioMaestro", _idHorarioMaestroAnterior)},
                                                                                ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0).Rows
                                ' Column mapping for the query above: 0 is the employee, 1 the
                                ' date text, 2 the Modo column read as the schedule key, and 3 the
                                ' Monday.
                                intIdEmpleado = CInt(dr.Item(0))
                                strClaveHorario = CStr(dr.Item(2))
                                ' CDate parses the style-103 text by the current culture's date
                                ' order.
                                dtFechaAsistencia = CDate(dr.Item(1))
                                strLunesDeLaSemana = RTrim(CStr(dr.Item(3)))
                                dtHoy = Date.Now.Date
                                ' Only rows whose key is "A" and whose trimmed Monday text is
                                ' empty are reworked; every other row is skipped.
                                If (dtFechaAsistencia.Date <= dtHoy Or dtFechaAsistencia.Date >= dtHoy) AndAlso (strClaveHorario = "A" And strLunesDeLaSemana = "") Then
                                    strComandoDeActualizacion += "Update Asistencias set "
                                    strComandoDeActualizacion = strComandoDeActualizacion & "" & CStr(intIdEmpleado)
                                    strComandoDeActualizacion = strComandoDeActualizacion & "IdHorarioMaestro=" & CStr(lngResultado)
                                    strComandoDeActualizacion = strComandoDeActualizacion & " ,                    Dia=" & CStr(intDia)
                                    ' Only the date part is kept, taken from its year, month and
                                    ' day.
                                    strComandoDeActualizacion = strComandoDeActualizacion & ",ClaveHorario ='" & Format(New Date(dtFechaAsistencia.Year, dtFechaAsistencia.Month, dtFechaAsistencia.Day), cFormatoDeFechaCorta) & "',"
                                    strComandoDeActualizacion += ""
                                    ' The row count returned here is not checked.
                                    Ejecutar_Afectacion(strComandoDeActualizacion, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, cNombreDelModuloReloj, True)

                                    ' Cleared because the next row appends to this string with +=.
                                    strComandoDeActualizacion = String.Empty
                                    ' intEntradaHorario and intSalidaHorario are declared outside
                                    ' the row loop. When this query returns no row they keep the
                                    ' previous row's values, starting from 0 and 0.
                                    For Each drr As DataRow In Obtener_dsDeSQL("select top 1 A.Dia,A.ClaveHorario from Asistencias A     " _
                                                                  & "left join    Horarios B on A.IdHorarioMaestro=B.IdHorarioMaestro         " _
                                                                  & "where IdAsistencia<" & CStr(lngResultado) & "       order by IdAsistencia Desc",
                                                                   "", "", "",
                                                                   ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                        ' The query returns at most one row, so the loop only
                                        ' copies Dia and the schedule key into the two working
                                        ' integers.
                                        intEntradaHorario = CInt(drr.Item(0))
                                        intSalidaHorario = CInt(drr.Item(1))
                                    Next

                                    ' And binds tighter than Or, so the test reads (1 and 2) or (0
                                    ' and 0). Example: Dia 1 with key 2 takes the punch-based
                                    ' branch below, 0 and 0 take the Else branch, and any other
                                    ' pair skips the recalculation for this row.
                                    If intEntradaHorario = 1 And intSalidaHorario = 2 Or intEntradaHorario = 0 And intSalidaHorario = 0 Then

                                        ' Compares only the day of month, taken from the first
                                        ' eight characters of the short-date text. Ascending order
                                        ' with top 1 gives the earliest punch.
                                        For Each drr As DataRow In Obtener_dsDeSQL("Select top 1 HoraRegistro from Checadas " _
                                                                      & "where day(HoraRegistro)=day('" & Mid(Format(dtFechaAsistencia, cFormatoDeFechaCorta), 1, 8) & "')      order by HoraRegistro Asc",
                                                                       "", "", "",
                                                                       ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                            ' Without a matching punch, strHoraDeRegistro keeps
                                            ' the value from an earlier row.
                                            strHoraDeRegistro = CStr(drr.Item(0))
                                        Next
                                        For Each drr As DataRow In Obtener_dsDeSQL("" & strHoraDeRegistro & "" & CStr(lngResultado) & "",
                                                                       "", "", "",
                                                                       ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                            ' Keeps the first column of the last row returned.
                                            ' With no rows, the previous start time stays.
                                            dtHoraIniciaHorario = CDate(drr.Item(0))
                                        Next
                                        ' Keeps the attendance date because dtFechaAsistencia is
                                        ' replaced by the entry date-time on the next step.
                                        Dim dtFechaOriginal As Date = dtFechaAsistencia
                                        ' Only the hour is kept and minutes are dropped, so a
                                        ' start of 7:45 becomes "7:00".
                                        Dim strHoraEntrada As String = CStr(dtHoraIniciaHorario.Hour) & ":00"

                                        'Entrada Normal Del Nuevo Horario
                                        dtFechaAsistencia = CDate(CStr(dtFechaOriginal.Date) & " " & strHoraEntrada)
                                        ' For the 1/2 pair, the exit is based on the day's last
                                        ' punch. For 0/0, it is based on the entry date-time built
                                        ' above.
                                        If intEntradaHorario = 1 And intSalidaHorario = 2 Then

                                            For Each drr As DataRow In Obtener_dsDeSQL("Select HoraRegistro from Checadas " _
                                                                  & "where day(HoraRegistro)=day('" & Mid(Format(dtFechaAsistencia, cFormatoDeFechaCorta), 1, 8) & "')      order by HoraRegistro Asc",
                                                                   "", "", "",
                                                                   ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                                ' Ascending order and overwriting on each row leave
                                                ' the latest punch matching that day of month.
                                                dtHoraDeRegistro = CDate(drr.Item(0))
                                            Next
                                            For Each drr As DataRow In Obtener_dsDeSQL("" & Mid(Format(dtHoraDeRegistro, cFormatoDeFechaCorta), 1, 8) & "",
                                                                               "", "", "",
                                                                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                                strHorasNormales = CStr(drr.Item(0))
                                            Next
                                            For Each drr As DataRow In Obtener_dsDeSQL("select FechaHora from Ciclos where ClaveCiclo='FIN' and '" & strHorasNormales & "' between HoraInicio and HoraFin and IdHorarioMaestro=" & CStr(lngResultado) & "",
                                                                               "", "", "",
                                                                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                                ' Takes FechaHora of the 'FIN' cycle of the new
                                                ' schedule whose range contains the normal-hours
                                                ' value. If several match, the last one wins.
                                                dtHoraSalidaHorario = CDate(drr.Item(0))
                                            Next

                                            'Salida Normal Del Nuevo Horario
                                            Dim strHoras As String = String.Empty
                                            ' Built without zero padding, so 18:05:00 becomes
                                            ' "18:5:0", which CDate still parses.
                                            strHoras = CStr(dtHoraSalidaHorario.Hour) & ":" & CStr(dtHoraSalidaHorario.Minute) & ":" & CStr(dtHoraSalidaHorario.Second)
                                            ' Joins the punch's date with the cycle's end time.
                                            ' Example: a punch at 17:58 and a cycle end at 18:30
                                            ' give that day at 18:30:0.
                                            Dim dtHoraSalidaHorarioComodin As Date = CDate(CStr(dtHoraDeRegistro.Date) & " " & strHoras)

                                            ' Passes the entry date-time, the computed exit, the
                                            ' new and previous master ids and the employee. The
                                            ' result is not checked.
                                            Ejecutar_Afectacion("" & Format(dtFechaAsistencia, cFormatoDeFechaCorta) & "          ClaveHorario= '" & Format(dtHoraSalidaHorarioComodin, cFormatoDeFechaCorta) & "" & CStr(lngResultado) & "" & CStr(_idHorarioMaestroAnterior) & "     and      IdEmpleado=" & CStr(intIdEmpleado) & "" & Format(dtFechaAsistencia, cFormatoDeFechaCorta) & "",
                                                                ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, cNombreDelModuloReloj, True)

                                        Else
                                            ' No punch is looked up in this case; the exit's date
                                            ' comes from the entry date-time built above.
                                            dtHoraDeRegistro = dtFechaAsistencia
                                            For Each drr As DataRow In Obtener_dsDeSQL("" & Mid(Format(dtHoraDeRegistro, cFormatoDeFechaCorta), 1, 8) & "",
                                                                               "", "", "",
                                                                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                                strHorasNormales = CStr(drr.Item(0))
                                            Next
                                            For Each drr As DataRow In Obtener_dsDeSQL("select FechaHora from Ciclos where ClaveCiclo='FIN' and '" & strHorasNormales & "' between HoraInicio and HoraFin and IdHorarioMaestro=" & CStr(lngResultado) & "",
                                                                               "", "", "",
                                                                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0).Rows
                                                ' Same rule as the other branch: the last matching
                                                ' 'FIN' cycle of the new schedule supplies the time.
                                                dtHoraSalidaHorario = CDate(drr.Item(0))
                                            Next
                                            Dim strHora As String = String.Empty
                                            strHora = CStr(dtHoraSalidaHorario.Hour) & ":" & CStr(dtHoraSalidaHorario.Minute) & ":" & CStr(dtHoraSalidaHorario.Second)
                                            ' Example: entry at 7:00 on a given day and a cycle
                                            ' end of 15:0:0 give that day at 15:00.
                                            Dim dtHoraSalidaHorarioComodinAsistencia As Date = CDate(CStr(dtHoraDeRegistro.Date) & " " & strHora)

                                            Ejecutar_Afectacion("" & Format(dtFechaAsistencia, cFormatoDeFechaCorta) & "          ClaveHorario= '" & Format(dtHoraSalidaHorarioComodinAsistencia, cFormatoDeFechaCorta) & "" & CStr(lngResultado) & "" & CStr(_idHorarioMaestroAnterior) & "     and      IdEmpleado=" & CStr(intIdEmpleado) & "" & Format(dtFechaAsistencia, cFormatoDeFechaCorta) & "",
                                                                ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, cNombreDelModuloReloj, True)
                                        End If
                                    End If
                                End If

                            Next
                            ' With the plain Information style the box returns OK, so the
                            ' recalculation dialog opens only when table 10 had rows and the user
                            ' chose Yes.
                            If MsgBox(strMensaje, intBoton, cTituloDeMsgBox) = MsgBoxResult.Yes Then

                                ' IniciarForma runs before ShowDialog, and the dialog is modal, so
                                ' this method waits until it closes.
                                Dim objFrm As New FrmRecalcularEventos()
                                objFrm.IniciarForma()
                                objFrm.ShowDialog()
                            End If

                        Else

                            ' Reached only when the projection reported failure, which needs
                            ' _configurableView to have items.
                            If _configurableView.Count > 0 Then

                                MsgBox("Hubo problemas al afectar la proyección de eventos." & vbCrLf & "Asegúrese de que la nómina no este dispersada a partir de la fecha inicial del modo de horario y posteriormente intente salvar los cambios sobre el horario.", MsgBoxStyle.Exclamation, cTituloDeMsgBox)
                            End If
                        End If

                    Else
                        ' Reset before the message so the box is not shown with the wait cursor.
                        Cursor = Cursors.Default
                        MsgBox("Ha ocurrido una falla, por tal motivo No se pudieron guardar los datos.", MsgBoxStyle.Information, cTituloDeMsgBox)
                    End If

                Catch ex As SqlException
                    ' SqlException is caught before the general handler because it is more
                    ' specific; in the reverse order the general handler would take every
                    ' exception.
                    LanzarFormaDeExcepciones_SQL(ex, cNombreDelModuloReloj)
                Catch ex As Exception
                    ' Any other exception from the write, the reload or the attendance rework ends
                    ' the click here, and the rows not yet processed are left as they are.
                    LanzarFormaDeExcepciones(ex, cNombreDelModuloReloj)
                End Try

            End If
        End If
        ' Also reached when adjustment or form validation failed, so the wait cursor set at the
        ' start is always cleared.
        Cursor = Cursors.Default
    End Sub

#End Region

End Class
End Namespace
