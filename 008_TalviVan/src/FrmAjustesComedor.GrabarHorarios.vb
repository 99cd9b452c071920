Namespace TalviVan
Partial Public Class FrmAjustesComedor
    Inherits Form

    ''' <summary>
    ''' Saves the meal-schedule rows for each selected employee. For each selected employee, every
    ''' row of dgvHorariosComedor is checked. Rows with none of columns 1 to 3 ticked are skipped
    ''' with a warning. At the first valid row, the employee's existing schedule is looked up and
    ''' cleaned. Then every valid row runs two commands, reads contador from a query, and runs one
    ''' more command per ticked column. After the loops, the last command results decide which
    ''' message and refresh follow.
    ''' </summary>
    Private Sub SaveMealSchedules(sender As Object, e As EventArgs)

        ' Tracks one employee at a time: 0 means the existing schedule has not been looked up yet,
        ' 1 means the lookup found nothing, and 2 means the rows it found were processed. It is
        ' reset to 0 after each employee, so only 0 triggers the lookup.
        Dim contador2 As Integer = 0
        ' Holds the value from the most recent Ejecutar_Afectacion in the save pass. It is
        ' overwritten by each command, and only its final value is tested after the loops. It
        ' starts at 0, so if no command runs, the failure branch is taken.
        Dim contedAfect As Integer
        ' The same idea for the cleanup commands. Only its last value matters at the final check
        ' of the cleanup branch. It stays 0 when the schedule grid has no rows, because then no
        ' command runs in the save pass.
        Dim contedAfect2 As Integer
        Dim Id_Empleados_Schedule As DataSet
        Dim Id_Empleados_Schedule2 As DataSet
        Dim IdScheduleParaBorrar As Integer
        Dim Id_ScheduleNoBorrados As Integer

        ' Captured before any work starts. The counter compared against it is never changed from
        ' 0, so that comparison only detects an empty selection.
        Dim numerosFilasEmpleados As Integer = Me.dgvEmpleadosRegistrados.SelectedRows.Count
        Dim verificacionNumerosFilasEmpleados As Integer = 0
        Dim contador As Integer = 0

        ' _selectedEmployeeId is a shared field, not a local. It is set from the Llave cell and
        ' spliced into every command for this employee. It keeps the last employee's value after
        ' the method returns.
        For Each drvSeleccion As DataGridViewRow In Me.dgvEmpleadosRegistrados.SelectedRows
            _selectedEmployeeId = drvSeleccion.Cells("Llave").Value

            ' Every schedule row is applied to each selected employee. For example, 3 selected
            ' employees and 2 valid rows give 6 passes through the save commands.
            For Each drv As DataGridViewRow In Me.dgvHorariosComedor.Rows
                'Debemos validar si al menos hay un ch
                If (Not Convert.ToBoolean(drv.Cells(1).EditedFormattedValue) And Not Convert.ToBoolean(drv.Cells(2).EditedFormattedValue) And Not Convert.ToBoolean(drv.Cells(3).EditedFormattedValue)) Then
                    ' Reached when columns 1, 2 and 3 are all unchecked. EditedFormattedValue
                    ' reads the pending check-box state, so a tick that has not been committed
                    ' still counts. Nothing is written for this row, and the loop goes on to the
                    ' next one.
                    MessageBox.Show("Favor de verificar que tenga al menos un limite activo para el empleado " & drv.Cells("NombreEmpleado").Value.ToString.Trim & ".", "Información", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Else
                    ' The existing-schedule lookup runs only at the first valid row of each
                    ' employee. Setting contador2 to 1 or 2 makes later rows skip it.
                    If contador2 = 0 Then

                        ' The employee id is appended to the EXEC text as it is. The trailing
                        ' empty string adds nothing.
                        _affectationCommand = "EXEC Sel_Ajustes_ComedorSchedule_One " & _selectedEmployeeId & ""
                        ' Tables(0) is read right after this call, so the query must return at
                        ' least one table, even an empty one.
                        Id_Empleados_Schedule2 = modLMDs.Obtener_dsDeSQL(_affectationCommand, EmbeddedStringDecoder2.FetchResourceText(887263880, 41483552, 1053194146), EmbeddedStringDecoder2.FetchResourceText(549817808, 41483552, 1053194146), EmbeddedStringDecoder2.FetchResourceText(718696584, 41483552, 1053194146), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                        _affectationCommand = String.Empty

                        ' When the employee has no stored schedule there is nothing to clean. The
                        ' flag still moves off 0, so the lookup is not repeated for the next row.
                        If Id_Empleados_Schedule2.Tables(0).Rows.Count = 0 Then
                            IdScheduleParaBorrar = 0
                            contador2 = 1
                            _affectationCommand = String.Empty
                        Else
                            ' For each stored row, the Comedor and EmpleadoID values are read. Two
                            ' commands run per row: the first carries IdScheduleParaBorrar, the
                            ' second carries the employee id and Id_ScheduleNoBorrados.
                            For Each filasIdScheduleBorrar2 As DataRow In Id_Empleados_Schedule2.Tables(0).Rows ' RASTREAMOS CON LAS FILAS GUARDADAS EN NUESTRO DS LAS DESCRIPCIONES QUE PERTENECEN AL ELEMENTO
                                IdScheduleParaBorrar = filasIdScheduleBorrar2("Comedor")
                                Id_ScheduleNoBorrados = filasIdScheduleBorrar2("EmpleadoID")

                                ' Commands are built by appending text pieces to
                                ' _affectationCommand. This only works because the field was
                                ' emptied just before. Each command is cleared right after it
                                ' runs, so the next one starts fresh.
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1674203338, 41483432, 1053194142)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(907247140, 41483478, 1053194124)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1261117191, 41483282, 1053194142)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1918648547, 41483314, 1053194114)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(2130564013, 41483378, 1053194210) & IdScheduleParaBorrar
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(5536040, 41483156, 1053194112)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(852410077, 41483162, 1053194148)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(593077919, 41483234, 1053194218)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1113393122, 41483018, 1053194122)

                                ' Overwritten on every iteration, so after the loop it reflects
                                ' only the last cleanup command.
                                contedAfect2 = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(548560430, 41483022, 1053194150), False)
                                _affectationCommand = String.Empty

                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1657358834, 41483082, 1053194142)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(233148593, 41483128, 1053194124)
                                ' The selected employee id and the EmpleadoID of the current
                                ' stored row are spliced between fixed pieces of text.
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(2029666380, 41482766, 1053194036) & _selectedEmployeeId & EmbeddedStringDecoder2.FetchResourceText(1473013777, 41482810, 1053194126) & Id_ScheduleNoBorrados & EmbeddedStringDecoder2.FetchResourceText(1776749056, 41482842, 1053194114)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1773293384, 41482848, 1053194148)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1347014700, 41482666, 1053194216)
                                _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(235484191, 41482706, 1053194122)
                                contedAfect2 = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(888201002, 41482710, 1053194150), False)
                                _affectationCommand = String.Empty
                            Next
                            ' Set after all stored rows are handled, so the remaining rows of this
                            ' employee go straight to the save commands.
                            contador2 = 2
                        End If

                    End If

                    ' Runs for every valid row, whether or not the lookup ran. _affectationCommand
                    ' is empty here in every path, because each earlier command cleared it.
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(15511262, 41482514, 1053194142)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(695336151, 41482560, 1053194124)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(621272985, 41482378, 1053194216)
                    ' Splices in the company id, the employee id, a cell of the row, the user id
                    ' and the first 8 characters of the current time. The time is formatted with a
                    ' fetched pattern, and Mid(..., 1, 8) keeps its first 8 characters. For
                    ' example, a 14-character timestamp is cut to 8; a shorter result is kept
                    ' whole.
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1845498883, 41482392, 1053194156) & gl_Ad.IdEmpresaRegistradaSeleccionada & EmbeddedStringDecoder2.FetchResourceText(1301579765, 41482398, 1053194148) & _selectedEmployeeId & EmbeddedStringDecoder2.FetchResourceText(711895350, 41482404, 1053194148) & drv.Cells(EmbeddedStringDecoder2.FetchResourceText(1946267144, 41482436, 1053194114)).Value & EmbeddedStringDecoder2.FetchResourceText(1117728204, 41482442, 1053194148) & modVariables.gl_Ad.idUsuario & EmbeddedStringDecoder2.FetchResourceText(817879942, 41482452, 1053194152) & Mid(Format(Date.Now, EmbeddedStringDecoder2.FetchResourceText(1839564951, 41482468, 1053194162)), 1, 8) & EmbeddedStringDecoder2.FetchResourceText(272055761, 41482486, 1053194160)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1285427770, 41482492, 1053194148)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(2061270660, 41482308, 1053194218)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(273822063, 41482348, 1053194122)

                    ' This result, or a later one from the same row, is what the final success
                    ' test sees.
                    contedAfect = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(629851291, 41482352, 1053194150), False)
                    _affectationCommand = String.Empty

                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(558709936, 41482156, 1053194142)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1209638586, 41482202, 1053194124)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(606258309, 41482022, 1053194222)
                    ' This second command carries only the employee id.
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(737896259, 41481866, 1053194182) & _selectedEmployeeId & EmbeddedStringDecoder2.FetchResourceText(763250399, 41481914, 1053194130)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1574136133, 41481920, 1053194148)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1147467051, 41481738, 1053194216)
                    _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(764239373, 41481778, 1053194122)

                    contedAfect = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(1703769209, 41481782, 1053194150), False)
                    _affectationCommand = String.Empty

                    ' The query text is used as fetched, with no values spliced in.
                    _affectationCommand = EmbeddedStringDecoder2.FetchResourceText(1149644846, 41481682, 1053194046)
                    Id_Empleados_Schedule = modLMDs.Obtener_dsDeSQL(_affectationCommand, EmbeddedStringDecoder2.FetchResourceText(453009741, 41481682, 1053194146), EmbeddedStringDecoder2.FetchResourceText(260615980, 41481682, 1053194146), EmbeddedStringDecoder2.FetchResourceText(1396009612, 41481682, 1053194146), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

                    ' Each returned row overwrites contador, so the last row wins. For example,
                    ' rows holding 5 and then 7 leave contador at 7. With no rows, contador keeps
                    ' its earlier value, starting at 0.
                    For Each filasIdScheduleBorrar As DataRow In Id_Empleados_Schedule.Tables(0).Rows ' RASTREAMOS CON LAS FILAS GUARDADAS EN NUESTRO DS LAS DESCRIPCIONES QUE PERTENECEN AL ELEMENTO
                        contador = filasIdScheduleBorrar(EmbeddedStringDecoder2.FetchResourceText(390619100, 41481706, 1053194170))
                    Next
                    _affectationCommand = String.Empty

                    ' Each of the three check-box columns runs its own command carrying contador.
                    ' A row with two ticks runs two commands. The comparison with True is
                    ' late-bound on the Object returned by EditedFormattedValue.
                    If drv.Cells("id_cuadrante").EditedFormattedValue = True Then
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(13306623, 41481516, 1053194142)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1955947322, 41481562, 1053194124)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1575439531, 41481380, 1053194216)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1966539501, 41481394, 1053194156) & contador & EmbeddedStringDecoder2.FetchResourceText(849786633, 41481422, 1053194174)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(47312080, 41481428, 1053194148)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1955864795, 41481244, 1053194218)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(782870590, 41481284, 1053194122)

                        contedAfect = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(1607120749, 41481288, 1053194150), False)
                        _affectationCommand = String.Empty
                    End If
                    If drv.Cells("id_sostenimiento_horarios").EditedFormattedValue = True Then
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(2079900973, 41481098, 1053194142)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(228865997, 41481144, 1053194124)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(649511080, 41480962, 1053194216)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(560615501, 41480976, 1053194156) & contador & EmbeddedStringDecoder2.FetchResourceText(409938107, 41481004, 1053194174)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1437934525, 41481010, 1053194148)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(776871839, 41481082, 1053194218)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1844548414, 41480866, 1053194122)

                        contedAfect = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(2074877880, 41480870, 1053194150), False)
                        _affectationCommand = String.Empty
                    End If
                    If drv.Cells("Item_Asignar_Empresa").EditedFormattedValue = True Then
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1631398075, 41480936, 1053194142)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1526343400, 41480726, 1053194124)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1969479814, 41480800, 1053194216)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1013830762, 41480814, 1053194156) & contador & EmbeddedStringDecoder2.FetchResourceText(1503956344, 41480586, 1053194174)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1662431880, 41480592, 1053194148)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(465976392, 41480664, 1053194218)
                        _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1243566869, 41480448, 1053194122)

                        contedAfect = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(1831670242, 41480452, 1053194150), False)
                        _affectationCommand = String.Empty
                    End If
                End If

            Next
            ' Lets the next selected employee get its own existing-schedule lookup.
            contador2 = 0
        Next

        ' Success is judged only by the last save command. LimpiarCampos already calls
        ' RefrescaDataset and clears the schedule grid, so RefrescaDataset runs twice here. The
        ' grid ends empty, because Rows.Clear comes after HorariosComedor.
        If contedAfect > 0 Then

            MsgBox("El empleado ha sido eliminado del registro de Ajustes.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Proceso satisfactorio")
            _affectationCommand = String.Empty

            LimpiarCampos()

            RefrescaDataset()
            HorariosComedor()
            dgvHorariosComedor.Rows.Clear()

        Else
            ' Since the comparison value stays 0, this branch means no employee row was selected.
            ' With rows selected and a non-empty schedule grid, none of these branches shows a
            ' message.
            If numerosFilasEmpleados = verificacionNumerosFilasEmpleados Then
                MsgBox("El movimiento no ha sido completado. Debes seleccionar al menos un empleado", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Favor de Verificar")
            ElseIf dgvHorariosComedor.Rows.Count = 0 And _registeredEmployeeCount = 0 Then
                ' Chosen when the schedule grid is empty and _registeredEmployeeCount is 0. A
                ' count of 1 takes the next branch. Any other count with an empty grid ends with
                ' no message.
                MsgBox("No Se Permite Elimunar A Un Empleado Que No Está Registrado.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Favor de Verificar")
            ElseIf dgvHorariosComedor.Rows.Count = 0 And _registeredEmployeeCount = 1 Then
                ' A cleanup pass with no save step. Each selected employee's stored schedule is
                ' read, and the same two commands per row run as in the lookup above.
                For Each drvSeleccion As DataGridViewRow In Me.dgvEmpleadosRegistrados.SelectedRows
                    _selectedEmployeeId = drvSeleccion.Cells("Llave").Value    'Id Empleado
                    ' The query is built from two fetched pieces with the employee id between
                    ' them.
                    _affectationCommand = EmbeddedStringDecoder2.FetchResourceText(1926291735, 41471628, 1053194106) & _selectedEmployeeId & EmbeddedStringDecoder2.FetchResourceText(2024745412, 41471664, 1053194118)
                    Id_Empleados_Schedule2 = modLMDs.Obtener_dsDeSQL(_affectationCommand, EmbeddedStringDecoder2.FetchResourceText(768045517, 41471664, 1053194146), EmbeddedStringDecoder2.FetchResourceText(1908127732, 41471664, 1053194146), EmbeddedStringDecoder2.FetchResourceText(275506334, 41471664, 1053194146), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                    _affectationCommand = String.Empty

                    If Id_Empleados_Schedule2.Tables(0).Rows.Count = 0 Then
                        IdScheduleParaBorrar = 0
                        contador2 = 1
                        _affectationCommand = String.Empty
                    Else
                        For Each filasIdScheduleBorrar2 As DataRow In Id_Empleados_Schedule2.Tables(0).Rows ' RASTREAMOS CON LAS FILAS GUARDADAS EN NUESTRO DS LAS DESCRIPCIONES QUE PERTENECEN AL ELEMENTO
                            ' The column names are fetched rather than written out. Each read
                            ' value is spliced into the two commands that follow.
                            IdScheduleParaBorrar = filasIdScheduleBorrar2(EmbeddedStringDecoder2.FetchResourceText(433724053, 41471708, 1053194126))
                            Id_ScheduleNoBorrados = filasIdScheduleBorrar2(EmbeddedStringDecoder2.FetchResourceText(781737677, 41471740, 1053194114))

                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1893446826, 41471544, 1053194142)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(963170282, 41471590, 1053194124)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1207651101, 41471394, 1053194142)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(402578195, 41471426, 1053194114)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(433073974, 41471234, 1053194210) & IdScheduleParaBorrar
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(2716718, 41471268, 1053194112)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(36762992, 41471274, 1053194148)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(694663599, 41471346, 1053194218)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(668102122, 41471130, 1053194122)

                            contedAfect2 = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(53976769, 41471134, 1053194150), False)
                            _affectationCommand = String.Empty

                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(1737342198, 41471194, 1053194142)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(525298698, 41470984, 1053194124)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(802908964, 41470878, 1053194036) & _selectedEmployeeId & EmbeddedStringDecoder2.FetchResourceText(2100578695, 41470922, 1053194126) & Id_ScheduleNoBorrados & EmbeddedStringDecoder2.FetchResourceText(1614053730, 41470954, 1053194114)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(509845265, 41470960, 1053194148)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(820598199, 41470778, 1053194216)
                            _affectationCommand += EmbeddedStringDecoder2.FetchResourceText(604567396, 41470818, 1053194122)
                            contedAfect2 = modLMDs.Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(881031193, 41470822, 1053194150), False)
                            _affectationCommand = String.Empty
                        Next
                    End If
                Next
                ' Only the last cleanup command decides this. If no stored rows were found for any
                ' employee, it stays 0 and no message or refresh follows.
                If contedAfect2 > 0 Then

                    MsgBox("El o los Empleados Seleccionados No Tienen Ninguna Información Para Eliminar. Sin Embargo Se Han Corregido Sus Errores.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Favor de Verificar")
                    _affectationCommand = String.Empty

                    LimpiarCampos()

                    RefrescaDataset()
                    HorariosComedor()
                    btnEliminar.Enabled = True
                    dgvHorariosComedor.Rows.Clear()
                End If
            End If
        End If

        ' Runs after every branch, so the count always matches the employee grid. The pattern adds
        ' group separators; for example, 1234 rows show as 1,234 under en-US, and 0 shows as 0.
        Me.tsslNumeroDeRegistros.Text = Format(Me.dgvEmpleadosRegistrados.Rows.Count, "###,##0")

    End Sub

End Class
End Namespace
