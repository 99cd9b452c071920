' Saves a shift-by-hours schedule from the form and decides what the user is told afterwards. The
' save handler builds the list of selected shift ids from the grid, runs the adjustment check and
' then the form checks, and only then sends either an INSERT or an UPDATE through
' Ejecutar_Afectacion. The order matters: the mode, the master schedule id and the dataset tables
' are read first, then updated after a successful write and before the result messages are built.
' The insert text comes from INSERT_HorarioPorHoras, with the detail statements from
' ObtenerDetalleDeHorariosPH appended.
Imports System.Data.SqlClient
Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    Private Sub GuardarHorario_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        ' Pending window messages are processed before the wait cursor is set, so the cursor
        ' change shows at once.
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        ' The array starts with one slot (index 0, value 0) and grows by one for each grid row.
        ' For three rows it ends with length 4: slot 0 stays 0 and slots 1 to 3 hold the IdTurno
        ' values.
        Dim arTurnosSeleccionados(0) As Integer

        For Each r As DataGridViewRow In dgvHorariosPorHoras.Rows
            ReDim Preserve arTurnosSeleccionados(arTurnosSeleccionados.GetLength(0)) : arTurnosSeleccionados(arTurnosSeleccionados.GetLength(0) - 1) = dgvHorariosPorHoras.Item("IdTurno", r.Index).Value
        Next
        Dim blnDatosValidosHorario As Boolean = True
        ' The adjustment check runs only when table 3 has rows; otherwise the flag stays True and
        ' the save goes on.
        If _dataSetHorarios.Tables(3).Rows.Count > 0 Then
            ' Passing -1 leaves the employee view unfiltered, and False asks for no preliminary
            ' run.
            blnDatosValidosHorario = AjustesValidos(-1, False, arTurnosSeleccionados, _dataSetHorarios.Tables(3), _dataSetHorarios.Tables(0), _dataSetHorarios.Tables(8), _dataSetHorarios.Tables(9))
        End If
        If blnDatosValidosHorario Then
            If DatosValidos() Then
                Dim intIdRegistroAfectado As Integer = -1
                Dim blnProyeccionGenerada As Boolean = True
                Try
                    ' Any mode other than "Nuevo" or "Edicion" leaves the id at -1, which leads to
                    ' the error message below.
                    If strModo = "Nuevo" Then
                        intIdRegistroAfectado = Ejecutar_Afectacion(INSERT_HorarioPorHoras(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "FrmHorariosPorHoras/tsbGrabarClick", True)
                    ElseIf strModo = "Edicion" Then
                        intIdRegistroAfectado = Ejecutar_Afectacion(UPDATE_HorarioPorHoras(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "FrmHorariosPorHoras/tsbGrabarClick", True)
                    End If

                    ' The value returned by Ejecutar_Afectacion is used as the id of the saved
                    ' record, and only a positive value counts as success.
                    If intIdRegistroAfectado > 0 Then
                        ' Events are projected only when an existing schedule is edited and the
                        ' configuration view has rows.
                        If strModo = "Edicion" And _configuracionView.Count > 0 Then
                            'Ok, ahora si, todo listo, generemos los eventos 
                            blnProyeccionGenerada = Generar_ProyeccionDeEventos(-1, intIdHorarioMaestro, intIdRegistroAfectado, "FrmHorariosPorHoras/tsbGrabarClick")
                        End If
                        ' Switching to "Edicion" makes the next save run an UPDATE on the record
                        ' just created. The old id is kept before the new one replaces it, and
                        ' both steps come before the refresh calls.
                        If strModo = "Nuevo" Then strModo = "Edicion"
                        _previousIdHorarioMaestro = intIdHorarioMaestro
                        intIdHorarioMaestro = intIdRegistroAfectado
                        RefrescaDataSet()
                        PoblarTablaDelServidor()

                        Dim intIconoMsg As MsgBoxStyle = MsgBoxStyle.Information
                        Dim strMsgYesNo As String = "El horario de turnos ha sido guardado exitosamente." & vbNewLine & "Se recomienda RECALCULAR sus eventos para reflejar la nueva programación de Horarios por Turno asignada."
                        ' When table 10 has rows, the message lists each Recas value and switches
                        ' to Yes/No buttons. With the plain Information style the box returns OK,
                        ' so the recalculation form opens only in this case.
                        If _dataSetHorarios.Tables(10).Rows.Count > 0 Then
                            strMsgYesNo = "ERROR. No se generaró algún EVENTO a favor de los empleados. Posiciones incorrectas en: " & vbNewLine
                            intIconoMsg = MsgBoxStyle.YesNo + MsgBoxStyle.Information
                            For Each dr As DataRow In _dataSetHorarios.Tables(10).Rows
                                strMsgYesNo += dr("Recas") & " al día " & vbNewLine
                            Next
                            strMsgYesNo += ". ¿Desea recalcular sus eventos ahora?"
                        End If
                        Me.Cursor = Cursors.Default
                        ' If the configuration view is empty, the flag was never changed and stays
                        ' True. So the else branch runs only when a projection was attempted and
                        ' failed.
                        If blnProyeccionGenerada Or (Not blnProyeccionGenerada And _configuracionView.Count = 0) Then
                            If MsgBox(strMsgYesNo, intIconoMsg, "Validación") = MsgBoxResult.Yes Then
                                Dim frmRecalculoDeEventos As New FrmRecalcularEventos
                                frmRecalculoDeEventos.IniciarForma()
                                frmRecalculoDeEventos.ShowDialog()
                            End If
                        ElseIf _configuracionView.Count > 0 Then 'Error en la generación de la proyección de eventos debido a que no se actualizaron registros en Programación de turnos
                            MsgBox("Error al aplicar el formato de horario especial. ¿Ha actualizado la programación de turnos con este mismo ID? Contacte con soporte técnico.", MsgBoxStyle.Exclamation, "Detección de error")
                        End If
                    Else
                        Me.Cursor = Cursors.Default
                        MsgBox("Ocurrió un error al registrar los cambios. Contacte con Soporte Técnico", MsgBoxStyle.Information, "Un momento...")
                    End If
                Catch exs As SqlException
                    LanzarFormaDeExcepciones_SQL(exs, "tsbGrabarClick(Forma de horarios)")
                Catch ex As Exception
                    LanzarFormaDeExcepciones(ex, "tsbGrabarClick(Forma de horarios)")
                End Try
            End If
        End If
        ' The cursor is reset on every path, including when validation fails and nothing is saved.
        Me.Cursor = Cursors.Default
    End Sub

    Public Function AjustesValidos(ByVal pIdEmpleadoRegistrado As Integer, ByVal pLanzarPreliminar As Boolean, ByVal p_arTurnosSeleccionados As Array, ByVal pDtEmpleados As DataTable, ByVal pDtHorariosDetalle As DataTable, ByVal pDtAjustes As DataTable, ByVal pDtCatalogoEventos As DataTable) As Boolean
        AjustesValidos = False
        Me.Cursor = Cursors.WaitCursor
        Dim strFiltroEmpleados As String = String.Empty
        ' An id of -1 gives an empty filter, so every employee row is kept.
        If pIdEmpleadoRegistrado <> -1 Then strFiltroEmpleados = "IdEmpleadoCT = " + pIdEmpleadoRegistrado.ToString
        ' The view holds only current rows, sorted by Status descending and then NombreCompleto.
        Dim dvEmpleados As New DataView(pDtEmpleados, strFiltroEmpleados, "Status desc, NombreCompleto", DataViewRowState.CurrentRows)
        Dim dtEventos As New DataTable


        ' The function returns True once the view and table are created without raising an
        ' exception.
        AjustesValidos = True
    End Function

    Public Function DatosValidos() As Boolean
        DatosValidos = False
        ' Each check shows its own message, moves focus to the related control and returns False
        ' at the first failure.
        If dgvHorariosPorHoras.Rows.Count = 0 Then
            MsgBox("Aún no ha seleccionado ningúm turno a integrar en el horario.", MsgBoxStyle.Information, "Validación")
            cmbDiaEntradaTurno.Focus() : Exit Function
        End If
        If txtHorario.Text.Trim.Length = 0 Then
            MsgBox("Defina o escriba un nombre al Horario que está configurando.", MsgBoxStyle.Information, "Validación") : txtHorario.Focus() : Exit Function
        End If
        ' The name is trimmed and uppercased, and quotes are doubled for the filter expression
        ' (O'Hara becomes O''HARA). In "Edicion" mode the current record is left out, so keeping
        ' the same name is allowed.
        If CInt(_dataSetHorarios.Tables(1).Compute("count(IdHorarioMaestro)", "Horario = '" & txtHorario.Text.Trim.ToUpper().Replace("'", "''") & "'" & If(strModo = "Edicion", " AND IdHorarioMaestro <> " & intIdHorarioMaestro, ""))) > 0 Then
            MsgBox("El nombre asignado a este nuevo horario ya está ocupado, por favor defina un nombre o escriba de manera distinta '" & txtHorario.Text.Trim.ToUpper() & "'" & " (No importa el uso de mayúsculas o minúsculas)", MsgBoxStyle.Information, "Validación") : txtHorario.Focus() : Exit Function
        End If
        ' Any row in table 7 tied to this schedule id blocks the save; the message lists each
        ' Evento with its Dia_del_Mes.
        Dim intContador As Integer = CInt(_dataSetHorarios.Tables(7).Compute("count(IdEvento)", "IdHorarioEsp = " & intIdHorarioMaestro))
        If intContador > 0 Then
            Dim strHorariosCreados As String = String.Empty
            For Each dr In _dataSetHorarios.Tables(7).Select("IdHorarioEsp = " & intIdHorarioMaestro)
                strHorariosCreados += dr("Evento") & " del día " & dr("Dia_del_Mes") & vbNewLine
            Next
            MsgBox("Ya se han creado horarios fuera de horario, por lo cual el formato de horario especial siguiente: " & vbNewLine & strHorariosCreados, MsgBoxStyle.Information, "Validación") : txtHorario.Focus() : Exit Function
        End If
        DatosValidos = True
    End Function


    ''' <summary>
    ''' Builds one SQL batch: a HorariosMaestros insert with fixed values for every column except
    ''' the company, name and user, followed by the detail text from ObtenerDetalleDeHorariosPH. The
    ''' name gets the same trim, uppercase and quote doubling as the uniqueness check.
    ''' </summary>
    Public Function INSERT_HorarioPorHoras() As String
        INSERT_HorarioPorHoras = String.Empty
        INSERT_HorarioPorHoras += "INSERT INTO HorariosMaestros (Status, IdEmpresaRegistrada, Horario ,EntradaOpcional,EntradaAntes,EntradaDespues, " &
                                                               "SalidaOpcional,SalidaAntes,SalidaDespues, " &
                                                               "RetardoIntermedio, NumMaxRetardos, IntervalosRetardos, " &
                                                               "ToleranciaEntrada, ToleranciaSalida,Status_Dotacion,  FechaHoraCreacion, IdEnrolado, UltimoUsuario,TipoHorarioDinamico, ResetearFaltasAbril) " &
                                                "VALUES (1, " & gl_Ad.IdEmpresaRegistradaSeleccionada.ToString & ", '" & txtHorario.Text.Trim().ToUpper().Replace("'", "''") & "', 0,0,0, " &
                                                             "0,0,0, " &
                                                             "0,0,NULL, " &
                                                             "0,0,2, GETDATE()," & gl_Ad.idUsuario & ", 'SIP', 'Duracion por días', 1)" &
                                                ObtenerDetalleDeHorariosPH("")
        Return INSERT_HorarioPorHoras
    End Function


End Class
End Namespace
