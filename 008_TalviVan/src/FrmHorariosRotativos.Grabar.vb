' Fills the day and shift selectors of the rotating-schedule form and saves the schedule.
' SaveSchedules gathers the grid's shift IDs and calls AjustesValidos when Tables(3) has rows. It
' then validates each rotation pass, inserts or updates the master schedule, projects events for
' assigned employees, reloads the data and reports the result. AjustesValidos copies the local
' detail table, turns its times into dated strings and runs the projection check; any row with a
' non-empty colTipoDeAjuste counts as a conflict. The form fields _canNavigate,
' _hasUnsavedChanges, _validationFailed, strModo and intIdHorarioMaestro carry state between these
' steps.
Namespace TalviVan
Partial Public Class FrmHorariosRotativos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each day selector lists weekdays from Lunes to Domingo, so index 0 to 6 is Monday to Sunday,
    ''' and all four start on Lunes. Both shift selectors put vespertino at index 0 and matutino at
    ''' 1. The meal selector defaults to matutino and the shift selector to vespertino.
    ''' </summary>
    Sub InicializarCombos()

        '-------------------------------------------------
        '   Inicio de ComboBoxes Especiales
        '   Generales
        With cmbDiaEntradaTurno
            .Items.Clear()
            .Items.Add("Lunes")
            .Items.Add("Martes")
            .Items.Add("Miércoles")
            .Items.Add("Jueves")
            .Items.Add("Viernes")
            .Items.Add("Sábado")
            .Items.Add("Domingo")
            .SelectedIndex = 0
        End With
        With cmbDiaSalidaTurno
            .Items.Clear()
            .Items.Add("Lunes")
            .Items.Add("Martes")
            .Items.Add("Miércoles")
            .Items.Add("Jueves")
            .Items.Add("Viernes")
            .Items.Add("Sábado")
            .Items.Add("Domingo")
            .SelectedIndex = 0
        End With
        With cmbDiaEntradaComida
            .Items.Clear()
            .Items.Add("Lunes")
            .Items.Add("Martes")
            .Items.Add("Miércoles")
            .Items.Add("Jueves")
            .Items.Add("Viernes")
            .Items.Add("Sábado")
            .Items.Add("Domingo")
            .SelectedIndex = 0
        End With
        With cmbDiaSalidaComida
            .Items.Clear()
            .Items.Add("Lunes")
            .Items.Add("Martes")
            .Items.Add("Miércoles")
            .Items.Add("Jueves")
            .Items.Add("Viernes")
            .Items.Add("Sábado")
            .Items.Add("Domingo")
            .SelectedIndex = 0
        End With
        With cmbAplicaComida
            .Items.Clear()
            .Items.Add("Turno vespertino")
            .Items.Add("Turno matutino")
            .SelectedIndex = 1
        End With
        With cmbAplicaTurno
            .Items.Clear()
            .Items.Add("Turno vespertino")
            .Items.Add("Turno matutino")
            .SelectedIndex = 0
        End With

        '   Fin de ComboBoxes Especiales
        '-------------------------------------------------
    End Sub

#Region "BTN's y Validaciones antes del UDP"

    Private Sub SaveSchedules(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Navigation is blocked first, and DoEvents lets pending UI messages run before the long
        ' save starts.
        _canNavigate = False
        My.Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        ' The array starts with one slot. Each grid row grows it by one and fills the new last
        ' slot, so 3 rows give {0, id1, id2, id3} with index 0 left at its default.
        Dim arTurnosDelGrid(0) As Integer
        For Each drwTurnoSeleccionado As DataGridViewRow In dgvHorariosRotativos.Rows
            ReDim Preserve arTurnosDelGrid(arTurnosDelGrid.GetLength(0))
            arTurnosDelGrid(arTurnosDelGrid.GetLength(0) - 1) = CType(dgvHorariosRotativos.Item("colId", drwTurnoSeleccionado.Index).Value, Integer)
        Next

        ' Assigning 1 to a Boolean gives True, so the save goes ahead when Tables(3) has no rows.
        ' With rows, -1 checks all employees and False skips the preview if there are no
        ' conflicts.
        Dim blnAjusteValido As Boolean = 1
        If _scheduleDataSet.Tables(3).Rows.Count > 0 Then
            blnAjusteValido = AjustesValidos(-1, False, arTurnosDelGrid, _scheduleDataSet.Tables(3), _scheduleDataSet.Tables(0), _scheduleDataSet.Tables(8), _scheduleDataSet.Tables(9))
        End If

        If blnAjusteValido Then
            ' Runs once per rotation count; _currentScheduleIndex tells RelacionarTablaConDGV and
            ' DatosValidos which pass to build and check. A count of 0 skips every check.
            For intContadorDeCorrimientos As Integer = 1 To CInt(nupHorariosRotar.Value)
                _currentScheduleIndex = intContadorDeCorrimientos
                _hasUnsavedChanges = True
                RelacionarTablaConDGV()
                DatosValidos() ' Realiza validaciones de existencia
                ' A value of 1 after validation stops the save. The flag is reset, data is
                ' reloaded from the server and the method exits before any insert or update.
                If _validationFailed = 1 Then
                    _validationFailed = 0
                    _hasUnsavedChanges = False
                    Me._canNavigate = True
                    intIdHorarioMaestro = intIdHorarioMaestro
                    RefrescaDataSet()
                    _localDataTable.Rows.Clear()
                    PoblarTablaDelServidor()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next

            ' The flag is cleared only after every pass has passed validation, before anything is
            ' written.
            _hasUnsavedChanges = False

            ' Stays -1 if strModo is neither "Nuevo" nor "Actualizar", which leads to the "no
            ' change" message below.
            Dim intIDHorarioMaestroNuevo As Integer = -1
            Dim blnExisteCedEve As Boolean = True
            Dim intNumRow As Integer = Me.dgvHorariosRotativos.RowCount

            Try
                If Me.strModo = "Nuevo" Then
                    intIDHorarioMaestroNuevo = Ejecutar_Afectacion(INSERT_HorarioRotativo(), ini_Ad.NombreDelSistemaChecador,
                                                                   ini_Ad.BaseDatosInstanciaTalviVan, "INSERT_HorarioRotativo", True)
                ElseIf Me.strModo = "Actualizar" Then
                    intIDHorarioMaestroNuevo = Ejecutar_Afectacion(UPDATE_HorarioRotativo(), ini_Ad.NombreDelSistemaChecador,
                                                                   ini_Ad.BaseDatosInstanciaTalviVan, "UPDATE_HorarioRotativo", True)
                End If

                ' Ejecutar_Afectacion must return a positive ID for the save to count as done; 0
                ' or less shows the "no change" notice.
                If intIDHorarioMaestroNuevo > 0 Then
                    If Me.strModo = "Actualizar" And _assignmentsView.Count > 0 Then
                        ' Events are projected only when updating a schedule that has assignments.
                        ' Otherwise blnExisteCedEve stays True.
                        blnExisteCedEve = Generar_ProyeccionDeEventos(-1, Me.intIdHorarioMaestro, intIDHorarioMaestroNuevo, "Rotativo")
                    End If


                    If Me.strModo = "Nuevo" Then
                        Me.strModo = "Actualizar"
                    End If
                    ' The old ID is kept and the new one stored before RefrescaDataSet and
                    ' PoblarTablaDelServidor reload the form. After a first save, the mode
                    ' switches to "Actualizar" so later saves run the update.
                    _previousMasterScheduleId = Me.intIdHorarioMaestro
                    Me.intIdHorarioMaestro = intIDHorarioMaestroNuevo
                    Me._canNavigate = True
                    RefrescaDataSet()
                    _localDataTable.Rows.Clear()
                    PoblarTablaDelServidor()

                    Dim vbstyle = MsgBoxStyle.Information
                    Dim strmsj As String = "El horario se guardó con éxito."

                    ' Rows in Tables(10) replace the success text with a Yes/No warning listing
                    ' each colClaveID. Without them the box has only an OK button, so the vbYes
                    ' check below never opens the recalculation form.
                    If _scheduleDataSet.Tables(10).Rows.Count > 0 Then
                        strmsj = ("No podrá guardar el horario debido a que existen empleados con ajustes horarios en los días" & vbCrLf &
                                 "propuestos para el cambio de horario señalado:" & vbCrLf)
                        vbstyle = MsgBoxStyle.Information Or MsgBoxStyle.YesNo
                        For Each drwAjustes As DataRow In _scheduleDataSet.Tables(10).Rows
                            strmsj += drwAjustes("colClaveID") & (" - Fecha: " & vbCrLf)
                        Next
                        strmsj += vbCrLf & vbCrLf & "żDesea aplicar el cambio de horario en caso de existir ajustes horarios? Si selecciona que " & """Si""," & vbCrLf &
                        "tendrį que eliminar los ajustes horarios de forma manual antes de cualquier recálculo de eventos."
                    End If


                    Cursor = Cursors.Default
                    ' Succeeds when the projection returned True, or when there are no assignments
                    ' to project.
                    If blnExisteCedEve = True Or (blnExisteCedEve = False And _assignmentsView.Count = 0) Then
                        ' The value is set to 2 and then 1, so it ends at 1 after passing through
                        ' a different value.
                        bHorarioSeleccionado.Value = 2
                        bHorarioSeleccionado.Value = 1
                        If MsgBox(strmsj, vbstyle, "ATENCION") = vbYes Then
                            Dim frmRecalculoDeEventos As New FrmRecalcularEventos
                            Call frmRecalculoDeEventos.IniciarForma()
                            frmRecalculoDeEventos.ShowDialog()
                        End If
                    Else
                        ' Reached only when the projection returned False for a schedule that has
                        ' assignments, so this warning is shown in that case.
                        If _assignmentsView.Count > 0 Then
                            MsgBox("Partes del horario no ha sido modificado debido al traslape horario generado.  Si necesita modificar o agregar" & vbCrLf &
                                   "días de cambio horario a empleados, use la forma de cambios horarios mostrada arriba.", MsgBoxStyle.Exclamation, "AVISO")
                        End If
                    End If
                Else
                    Cursor = Cursors.Default
                    MsgBox("No se generó ningún cambio." & vbCrLf &
                           "Verifique que no exista un horario repetido o con más días de los permitidos.", MsgBoxStyle.Information, "AVISO")
                End If
            Catch exSQL As SqlClient.SqlException
                ' SQL errors and other errors go to separate handlers, both tagged
                ' "guardar_Horario". Afterwards execution falls through to reset the cursor and
                ' navigation.
                LanzarFormaDeExcepciones_SQL(exSQL, "guardar_Horario")
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "guardar_Horario")
            End Try


        End If
        ' Every path ends here except the validation early exit, which does its own reset.
        Me.Cursor = Cursors.Default
        Me._canNavigate = True
    End Sub

    ''' <summary>
    ''' Returns True only when the projection reports no adjustment conflicts. On conflict, the
    ''' preliminary projection is always shown; with no conflicts, it is shown only when
    ''' pLanzarPreliminar is True.
    ''' </summary>
    Function AjustesValidos(ByVal pIdEmpleadoRegistrado As Integer, ByVal pLanzarPreliminar As Boolean, ByVal p_arTurnosSeleccionados As Array,
                            ByVal pDtEmpleados As DataTable, ByVal pDtHorariosDetalle As DataTable,
                            ByVal pDtAjustes As DataTable, ByVal pDtCatalogoEventos As DataTable) As Boolean

        Dim blnAjusteValido As Boolean = False

        Me.Cursor = Cursors.WaitCursor

        ' ----------------------------------------------------------------------
        ' Bloque para hacer prevalidación de CEDs (Temporal)
        ' ----------------------------------------------------------------------

        Dim strCadenaDeFiltroIDEmpleado As String = String.Empty

        ' -1 leaves the filter empty, so the view keeps every employee row.
        If pIdEmpleadoRegistrado <> -1 Then
            strCadenaDeFiltroIDEmpleado = "colIDEmpleado = " & pIdEmpleadoRegistrado
        End If

        Dim dtvEmpleados As New DataView(pDtEmpleados, strCadenaDeFiltroIDEmpleado, "", DataViewRowState.CurrentRows)
        ' Works on a copy sorted by colOrden, so the string rewrites below leave _localDataTable
        ' unchanged.
        Dim dtbHorariosDetalle As DataTable = New DataView(_localDataTable, "", "colOrden", DataViewRowState.CurrentRows).ToTable

        For Each drwRegistro As Object In dtbHorariosDetalle.Rows
            ' Appends the day number to "1900010" and takes the first five characters of the time.
            ' Day 3 with "08:30:00" gives "19000103 08:30:00", which relies on the day being a
            ' single digit.
            drwRegistro("colHoraEntradaTurno") = "1900010" & drwRegistro("colDiaEntradaTurno") & " " & Mid(drwRegistro("colHoraEntradaTurno"), 1, 5) & ":00"
            drwRegistro("colHoraSalidaTurno") = "1900010" & drwRegistro("colDiaSalidaTurno") & " " & Mid(drwRegistro("colHoraSalidaTurno"), 1, 5) & ":00"
            drwRegistro("colHoraEntradaComida") = "1900010" & drwRegistro("colDiaEntradaComida") & " " & Mid(drwRegistro("colHoraEntradaComida"), 1, 5) & ":00"
            drwRegistro("colHoraSalidaComida") = "1900010" & drwRegistro("colDiaSalidaComida") & " " & Mid(drwRegistro("colHoraSalidaComida"), 1, 5) & ":00"
        Next
        ' Commits the rewritten values so the rows carry no pending changes when passed to
        ' VerificarProyeccion.
        dtbHorariosDetalle.AcceptChanges()

        Dim dtbResultadoPreliminar = modProyeccionEventos.VerificarProyeccion(Me,
                                                                              dtvEmpleados.ToTable,
                                                                              dtbHorariosDetalle,
                                                                              pDtAjustes,
                                                                              pDtCatalogoEventos, "OTL")

        ' Only rows whose colTipoDeAjuste is not empty are conflicts; their count decides the
        ' result.
        Dim dtvEstructuraDeCuadriculaDeAjustes = New DataView(dtbResultadoPreliminar,
                                                              "colTipoDeAjuste <> ''",
                                                              "colTipoDeAjuste",
                                                              DataViewRowState.CurrentRows)

        Me.Cursor = Cursors.Default
        If dtvEstructuraDeCuadriculaDeAjustes.Count = 0 Then
            blnAjusteValido = True
            If pLanzarPreliminar = True Then
                ' With no conflicts, the preview gets the full result sorted by employee and then
                ' by order.
                LanzarProyecciones_Preliminar(New DataView(dtbResultadoPreliminar,
                                                           "",
                                                           "colIDEmpleado, colOrden",
                                                           DataViewRowState.CurrentRows).ToTable, dtvEmpleados.ToTable, 1)
            End If
        Else
            ' With conflicts, the unsorted result is shown, and the function returns False because
            ' the flag is still at its initial value.
            LanzarProyecciones_Preliminar(dtbResultadoPreliminar, dtvEmpleados.ToTable, 1)
        End If

        Return blnAjusteValido
    End Function

#End Region

End Class
End Namespace
