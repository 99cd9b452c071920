' Builds, for every shift row and its matching adjustment rows, the time windows in which each
' clock event is expected, and stores them as rows of one DataTable. Then, except in ENTRADA
' SALIDA mode, it checks each employee's windows for overlaps, marks the overlapping rows and
' shows a log. VerificarProyeccion drives everything: it stores the event catalog in the module
' field, gets the empty table from CrearEstructura_tbProyeccionDeEventos, and calls
' InsertarProyeccion once per window. InsertarProyeccion reads that catalog field, so the field
' must be assigned before any insert runs. Any exception leaves the returned table empty.
Namespace TalviVan
Module modProyeccionEventos

    ''' <summary>
    ''' Event catalog shared by the two main methods. VerificarProyeccion assigns it on every call,
    ''' and InsertarProyeccion filters it by event name to fill Id_Evento and the description.
    ''' Calling InsertarProyeccion on its own uses whatever catalog the most recent
    ''' VerificarProyeccion call left here.
    ''' </summary>
    Dim dtCatalogoEventos As DataTable
    ''' <summary>
    ''' Mediante los parametros ingresados verifica si un empleado por horario debe de checar entradas y salidas dentro de alguna tolerancia a un evento
    ''' </summary>
    ''' <param name="p_Empleados"></param>
    ''' <param name="p_Turnos"></param>
    ''' <param name="p_Ajustes"></param>
    ''' <param name="p_CatalogoEventos"></param>
    ''' <returns></returns>
    Public Function VerificarProyeccion(ByVal pForm As Form, p_Empleados As DataTable, p_Turnos As DataTable, p_Ajustes As DataTable, p_CatalogoEventos As DataTable, Optional strTipoHorario As String = "NORMAL") As DataTable
        ' Assigned before any window is inserted because InsertarProyeccion takes the catalog from
        ' this module field, not from a parameter.
        dtCatalogoEventos = p_CatalogoEventos
        Dim dt_ProyeccionDeEventos As New DataTable
        Dim detalleBitacora As String = String.Empty
        Try
            ' The same table is returned at the end in every case: filled, emptied by the Catch,
            ' or left with no rows when no turno has a matching ajuste.
            dt_ProyeccionDeEventos = modProyeccionEventos.CrearEstructura_tbProyeccionDeEventos
            For Each row_Turno In p_Turnos.Rows
                Dim tbAjustesPeriodoHorario As DataRow()
                ' The filter text is the constant followed directly by the turno's
                ' idPeriodoHorario value, so the constant has to carry the column name and
                ' comparison. A turno with no matching ajuste adds nothing. Each matching ajuste
                ' adds its own full set of windows, with the employee id taken from the ajuste row
                ' and the dates and schedule ids from the turno.
                tbAjustesPeriodoHorario = p_Ajustes.Select(gl_key_Periodo_Horarios & row_Turno(gl_key_idPeriodoHorario))
                For Each row_Aju In tbAjustesPeriodoHorario
                    ' Tolerances are multiplied by 60, so they are read as minutes and
                    ' InsertarProyeccion receives second offsets. The -1 on each end offset,
                    ' together with the 999 ms added in InsertarProyeccion, makes every window end
                    ' one millisecond before the next one starts. A strTipoHorario other than the
                    ' three tested values adds no windows.
                    If strTipoHorario = "NORMAL" Then
                        If row_Turno(gl_key_byPerfilRotativo) = False Then
                            ' Example used below: fechaInicio 09:00, fechaComida 14:00,
                            ' fechaTermina 18:00, EntradaInicia 15 and EntradaTermina 10. With
                            ' these values Entrada runs from 08:45:00 to 09:09:59.999.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Entrada",
                                               CInt(-(row_Aju.Item(gl_key_ToleranciaEntradaInicia) * 60)),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(-1 + row_Aju.Item(gl_key_ToleranciaEntradaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)

                            ' Starts at the point where Entrada's end falls before its -1
                            ' (09:10:00 in the example) and ends one second before
                            ' SalidaComida1Inicia minutes after fechaInicio. With 30 minutes it
                            ' ends at 09:29:59.999.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Sal_Comida1",
                                               CInt(row_Aju.Item(gl_key_ToleranciaEntradaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(-1 + row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)

                            ' When the lunch is not rotating it is split into fixed windows around
                            ' fechaComida. When it is rotating, the branch below replaces them all
                            ' with a single T_Entrada.
                            If row_Turno(gl_key_byComidaRotativa) = False Then
                                ' Starts where Sal_Comida1 ends (09:30:00 with 30 minutes) but
                                ' ends relative to fechaComida, one second before
                                ' SalidaComida1Inicia minutes ahead of it (13:29:59.999). The
                                ' window therefore has positive length only when fechaComida is
                                ' more than twice that tolerance after fechaInicio.
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "Regreso_Comida",
                                                   CInt(row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaInicio)),
                                                   CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaComida)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)), 1)

                                ' The ajuste flag picks between two layouts. When it is set,
                                ' Sal_Comida2 runs from 13:30:00 straight to one second before the
                                ' T_Salida point (17:44:59.999 with SalidaInicia 15), and no
                                ' Regreso_Comida2 or T_Entrada window is added.
                                If row_Aju.Item(gl_key_AjusteDeComida1) Then
                                    InsertarProyeccion(dt_ProyeccionDeEventos,
                                                       "Sal_Comida2",
                                                       CInt(-(row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60)),
                                                       CDate(row_Turno(gl_key_fechaComida)),
                                                       CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                                       CDate(row_Turno(gl_key_fechaTermina)),
                                                       CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                       CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                       CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                                Else
                                    ' Here Sal_Comida2 ends RegresoComida1Termina minutes after
                                    ' fechaComida. With 30 minutes it runs from 13:30:00 to
                                    ' 14:29:59.999.
                                    InsertarProyeccion(dt_ProyeccionDeEventos,
                                                       "Sal_Comida2",
                                                       CInt(-(row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60)),
                                                       CDate(row_Turno(gl_key_fechaComida)),
                                                       CInt(-1 + row_Aju.Item(gl_key_ToleranciaRegresoComida1Termina) * 60),
                                                       CDate(row_Turno(gl_key_fechaComida)),
                                                       CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                       CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                       CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                                    ' Starts relative to fechaComida but ends relative to
                                    ' fechaInicio, at SalidaComida1Inicia plus
                                    ' RegresoComida1Inicia minutes after it. With 30 and 330 and
                                    ' the 09:00 start, it runs from 14:30:00 to 14:59:59.999.
                                    InsertarProyeccion(dt_ProyeccionDeEventos,
                                                       "Regreso_Comida2",
                                                       CInt(+(row_Aju.Item(gl_key_ToleranciaRegresoComida1Termina) * 60)),
                                                       CDate(row_Turno(gl_key_fechaComida)),
                                                       CInt(-1 + (row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) + row_Aju.Item(gl_key_ToleranciaRegresoComida1Inicia)) * 60),
                                                       CDate(row_Turno(gl_key_fechaInicio)),
                                                       CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                       CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                       CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                                    ' Begins at that same fechaInicio-based point (15:00:00 in the
                                    ' example) and runs to one second before SalidaInicia minutes
                                    ' ahead of fechaTermina, which is 17:44:59.999.
                                    InsertarProyeccion(dt_ProyeccionDeEventos,
                                                       "T_Entrada",
                                                       CInt((row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) + row_Aju.Item(gl_key_ToleranciaRegresoComida1Inicia)) * 60),
                                                       CDate(row_Turno(gl_key_fechaInicio)),
                                                       CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                                       CDate(row_Turno(gl_key_fechaTermina)),
                                                       CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                       CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                       CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                                End If
                            ElseIf row_Turno(gl_key_byComidaRotativa) = True Then
                                ' With a rotating lunch, everything after Sal_Comida1 collapses
                                ' into this one window. Its start offset adds one second instead
                                ' of subtracting it, so with SalidaComida1Inicia 30 it starts at
                                ' 09:30:01.
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "T_Entrada",
                                                   CInt(1 + row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaInicio)),
                                                   CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaTermina)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                            End If

                            'SALIDA
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "T_Salida",
                                               CInt(-row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               -1,
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                            ' The preceding T_Salida covers SalidaInicia minutes before
                            ' fechaTermina up to 17:59:59.999, and Salida starts exactly at
                            ' fechaTermina. Its end adds 59 seconds to the SalidaTermina minutes,
                            ' so 30 gives 18:00:00 to 18:30:59.999, covering the whole last minute
                            ' of the tolerance.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Salida",
                                               0,
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(59 + row_Aju.Item(gl_key_ToleranciaSalidaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)

                        ElseIf row_Turno(gl_key_byPerfilRotativo) = True Then 'PERFIL ROTATIVO
                            ' A rotating profile gets one Entrada window that spans the turno
                            ' exactly, from fechaInicio to fechaTermina plus 999 ms. It uses no
                            ' tolerance from the ajuste, only its employee id.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Entrada",
                                               0,
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               0,
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                        End If
                    ElseIf strTipoHorario = "ENTRADA SALIDA" Then
                        ' ENTRADA SALIDA produces only two windows per ajuste for fixed profiles,
                        ' and no lunch windows.
                        If row_Turno(gl_key_byPerfilRotativo) = False Then
                            ' Runs from EntradaInicia minutes before fechaInicio to one second
                            ' before the Salida point, for example 08:45:00 to 17:44:59.999.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Entrada",
                                               CInt(-(row_Aju.Item(gl_key_ToleranciaEntradaInicia) * 60)),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)

                            ' Covers the span that T_Salida and Salida cover together in NORMAL,
                            ' for example 17:45:00 to 18:30:59.999.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Salida",
                                               CInt(-row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(59 + row_Aju.Item(gl_key_ToleranciaSalidaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                        ElseIf row_Turno(gl_key_byPerfilRotativo) = True AndAlso row_Turno(gl_key_byChecadaLibre) = True Then
                            ' A rotating profile gets its full-turno window only when
                            ' byChecadaLibre is also True. Rotating turnos without it add nothing
                            ' in this mode.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Entrada",
                                               0,
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               0,
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)), 1)
                        End If
                    ElseIf strTipoHorario = "NOCTURNO" Then
                        ' NOCTURNO builds the same windows as NORMAL with a non-rotating lunch and
                        ' AjusteDeComida1 off, with two differences. It has no AjusteDeComida1
                        ' branch, and a single Salida replaces T_Salida and Salida. Each call also
                        ' passes the turno's PerfilRotativo_idHorarioMaestro as the group key used
                        ' by the overlap pass.
                        If row_Turno(gl_key_byPerfilRotativo) = False Then
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Entrada",
                                               CInt(-(row_Aju.Item(gl_key_ToleranciaEntradaInicia) * 60)),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(-1 + row_Aju.Item(gl_key_ToleranciaEntradaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)),
                                               CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))

                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Sal_Comida1",
                                               CInt(row_Aju.Item(gl_key_ToleranciaEntradaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(-1 + row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)),
                                               CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))

                            ' The lunch is always split into the four windows here, whatever
                            ' AjusteDeComida1 holds. With the example values they run from
                            ' 09:30:00 to 14:59:59.999 and T_Entrada then runs to 17:44:59.999.
                            If row_Turno(gl_key_byComidaRotativa) = False Then
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "Regreso_Comida",
                                                   CInt(row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaInicio)),
                                                   CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaComida)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)),
                                                   CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "Sal_Comida2",
                                                   CInt(-(row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60)),
                                                   CDate(row_Turno(gl_key_fechaComida)),
                                                   CInt(-1 + row_Aju.Item(gl_key_ToleranciaRegresoComida1Termina) * 60),
                                                   CDate(row_Turno(gl_key_fechaComida)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)),
                                                   CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "Regreso_Comida2",
                                                   CInt(+(row_Aju.Item(gl_key_ToleranciaRegresoComida1Termina) * 60)),
                                                   CDate(row_Turno(gl_key_fechaComida)),
                                                   CInt(-1 + (row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) + row_Aju.Item(gl_key_ToleranciaRegresoComida1Inicia)) * 60),
                                                   CDate(row_Turno(gl_key_fechaInicio)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)),
                                                   CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "T_Entrada",
                                                   CInt((row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) + row_Aju.Item(gl_key_ToleranciaRegresoComida1Inicia)) * 60),
                                                   CDate(row_Turno(gl_key_fechaInicio)),
                                                   CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaTermina)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)),
                                                   CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                            ElseIf row_Turno(gl_key_byComidaRotativa) = True Then
                                ' Same single-window layout as NORMAL's rotating lunch, starting
                                ' one second after SalidaComida1Inicia minutes past fechaInicio.
                                InsertarProyeccion(dt_ProyeccionDeEventos,
                                                   "T_Entrada",
                                                   CInt(1 + row_Aju.Item(gl_key_ToleranciaSalidaComida1Inicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaInicio)),
                                                   CInt(-1 - row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                                   CDate(row_Turno(gl_key_fechaTermina)),
                                                   CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                                   CInt(row_Turno(gl_key_idHorarioMaestro)),
                                                   CInt(row_Turno(gl_key_idHorarioDetalle)),
                                                   CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                            End If

                            'SALIDA
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Salida",
                                               CInt(-row_Aju.Item(gl_key_ToleranciaSalidaInicia) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(59 + row_Aju.Item(gl_key_ToleranciaSalidaTermina) * 60),
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)),
                                               CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                        ElseIf row_Turno(gl_key_byPerfilRotativo) = True Then 'PERFIL ROTATIVO
                            ' A rotating NOCTURNO profile gets one full-turno window carrying the
                            ' turno's group key.
                            InsertarProyeccion(dt_ProyeccionDeEventos,
                                               "Entrada",
                                               0,
                                               CDate(row_Turno(gl_key_fechaInicio)),
                                               0,
                                               CDate(row_Turno(gl_key_fechaTermina)),
                                               CInt(row_Aju.Item(gl_key_idEmpleadoRegistrado)),
                                               CInt(row_Turno(gl_key_idHorarioMaestro)),
                                               CInt(row_Turno(gl_key_idHorarioDetalle)),
                                               CInt(row_Turno(gl_key_PerfilRotativo_idHorarioMaestro)))
                        End If
                    End If
                Next
            Next
            ' ENTRADA SALIDA skips the overlap pass. Its rows keep the catalog description in
            ' ConcurrenciaDeEventos and no log is shown.
            If strTipoHorario <> "ENTRADA SALIDA" Then
                Dim byExisteIncidenciaDuplicidad As Boolean = False
                ' Holds the last employee for whom a header line was written. This keeps the
                ' header to one line per employee, placed before that employee's first flagged
                ' window.
                Dim row_Evento_AnteriorIdEmpleado As Integer = -1
                ' Sort is employee, then end time, both ascending. Each employee's windows are
                ' therefore walked from the earliest end to the latest, so chained windows each start
                ' after the latest time seen.
                Dim dv_ProyeccionEventos As New DataView(dt_ProyeccionDeEventos, "", gl_key_idEmpleadoRegistrado & ", " & gl_key_FechaHoraTermina, DataViewRowState.CurrentRows)
                ' Starts at 1, the key NORMAL always passes, so under NORMAL the reset inside the
                ' loop never fires.
                Dim idPerfilRotativoActual As Integer = 1

                Dim i_fechaUltimoEvento As DateTime
                For Each row_Emp In p_Empleados.Rows
                    ' The latest time seen restarts at 1990-01-01 for each employee, so the first
                    ' window passes both checks whenever it lies after that date.
                    i_fechaUltimoEvento = CDate("1990-01-01")

                    ' Employees in p_Empleados with no windows give an empty view and are skipped.
                    ' Windows for employees missing from p_Empleados are never checked.
                    dv_ProyeccionEventos.RowFilter = gl_key_idEmpleadoRegistrado & "=" & row_Emp(gl_key_idEmpleadoRegistrado)
                    For Each row In dv_ProyeccionEventos

                        ' The last argument given to InsertarProyeccion works as a group key. When
                        ' it changes, the running latest time resets, so overlaps are only
                        ' detected between windows of the same group. NORMAL and ENTRADA SALIDA
                        ' always pass 1; only NOCTURNO passes the turno's
                        ' PerfilRotativo_idHorarioMaestro. idPerfilRotativoActual is not reset between
                        ' employees; the per-employee reset above covers that.
                        If idPerfilRotativoActual <> row(gl_key_PerfilRotativo_idHorarioMaestro) Then
                            i_fechaUltimoEvento = CDate("1990-01-01")
                            idPerfilRotativoActual = row(gl_key_PerfilRotativo_idHorarioMaestro)
                        End If
                        ' Cleared for each window, so the flag and the log line below refer only
                        ' to the current row.
                        byExisteIncidenciaDuplicidad = False

                        ' The start must be strictly later than the latest start or end seen so
                        ' far in the group, so equal times also count as overlap. Example: after a
                        ' Salida ending 18:30:59.999, a later turno's Entrada starting 18:15:00
                        ' fails here.
                        If CDate(row(gl_key_FechaHoraInicia)) > i_fechaUltimoEvento Then
                            i_fechaUltimoEvento = CDate(row(gl_key_FechaHoraInicia))
                        Else
                            ' Overwrites the catalog description written by InsertarProyeccion.
                            ' The row stays in the table, and callers recognise flagged rows by
                            ' "RDC" in this column.
                            row(gl_key_ConcurrenciaDeEventos) = "RDC"
                            byExisteIncidenciaDuplicidad = True
                        End If

                        ' The end is checked on its own, so a window flagged for its start still
                        ' advances the latest time when its end is later. An exact duplicate
                        ' window fails both checks because its end equals the latest time.
                        If CDate(row(gl_key_FechaHoraTermina)) > i_fechaUltimoEvento Then
                            i_fechaUltimoEvento = CDate(row(gl_key_FechaHoraTermina))
                        Else
                            row(gl_key_ConcurrenciaDeEventos) = "RDC"
                            byExisteIncidenciaDuplicidad = True
                        End If

                        If byExisteIncidenciaDuplicidad = True Then
                            If row_Evento_AnteriorIdEmpleado <> row_Emp(gl_key_idEmpleadoRegistrado) Then
                                row_Evento_AnteriorIdEmpleado = row_Emp(gl_key_idEmpleadoRegistrado)
                                ' The header shows the employee row's IdDeEmpleado value, a
                                ' different column from the idEmpleadoRegistrado used for
                                ' filtering.
                                detalleBitacora += vbNewLine & row_Emp(gl_key_IdDeEmpleado) & ":" & Space(5) & "Posible Duplicidad en eventos" & vbNewLine
                            End If
                            ' Each flagged window adds one indented line. Day names are padded or
                            ' cut to 10 characters by Left(name & " " & Space(10), 10), and both
                            ' dates are parsed back from the _str columns and reformatted with the
                            ' same pattern, so the columns line up.
                            detalleBitacora += Space(10) & row(gl_key_Evento) & ":" & "  " & Left(row(gl_key_NombreDeDia) & " " & Space(10), 10) & " " & Format(CDate(row(gl_key_FechaHoraInicia_str)), gl_FormatFechaHoraSegundos_yyyy_mm_dd_HH_nn_ss) & "   " & Left(row(gl_key_NombreDeDiaTermina) & " " & Space(10), 10) & " " & Format(CDate(row(gl_key_FechaHoraTermina_str)), gl_FormatFechaHoraSegundos_yyyy_mm_dd_HH_nn_ss) & vbNewLine
                        End If

                    Next
                Next

                ' The log is shown only when at least one window was flagged.
                If Len(detalleBitacora) > 0 Then
                    Dim encabezadoBitacora As String = "Situación de intervalos;"
                    encabezadoBitacora &= vbNewLine & "Total de empleados: "
                    ' The view has no filter, so Count is the number of current rows in the whole
                    ' projection table. The descending sort does not affect it.
                    encabezadoBitacora &= New DataView(dt_ProyeccionDeEventos, "", gl_key_idEmpleadoRegistrado & " desc", DataViewRowState.CurrentRows).Count.ToString()
                    encabezadoBitacora &= vbNewLine & vbNewLine & vbNewLine
                    encabezadoBitacora &= "Descripción del resultado: "
                    encabezadoBitacora &= "(Se detectaron empelados con eventos en intervalos no concurrentes, Favor de revisar)"
                    encabezadoBitacora &= vbNewLine & vbNewLine
                    ' Receives the form passed in by the caller, with the header and the
                    ' per-employee details joined into a single text.
                    modZK_Funciones.LanzarBitacora(pForm, encabezadoBitacora & detalleBitacora, "Verificador de intervalos de empleados")

                End If
            End If

        Catch ex As Exception
            ' Any exception empties the table but keeps its columns, so callers get an empty
            ' projection rather than a partial one. Causes include an event name missing from the
            ' catalog or a turno or ajuste value that fails to convert.
            dt_ProyeccionDeEventos.Rows.Clear()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error al verificar la proyección de los eventos")
            LanzarFormaDeExcepciones(ex, "Error al verificar la proyección de los eventos")
        End Try
        ' Assigning to the function name returns the table on both the normal path and the
        ' exception path.
        VerificarProyeccion = dt_ProyeccionDeEventos
    End Function
    ''' <summary>
    ''' Builds the empty 20-column projection schema. It holds integer ids, Date-typed start and end
    ''' times used for sorting and comparing, string copies of those times for display, the event id
    ''' and name, and ConcurrenciaDeEventos, which holds the description or "RDC". Audit columns
    ''' follow, with the group key last. Code reading these rows must use the same gl_key constants
    ''' as the column names.
    ''' </summary>
    Public Function CrearEstructura_tbProyeccionDeEventos() As DataTable
        Dim dt_ProyeccionDeEventos As New DataTable
        dt_ProyeccionDeEventos.Columns.Clear()

        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_idEmpresaRegistrada, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_idEmpleadoRegistrado, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_idHorarioMaestro, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_idHorarioDetalle, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_NumeroDeDiaSemana, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_NombreDeDia, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_FechaHoraInicia, GetType(Date)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_FechaHoraInicia_str, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_NumeroDeDiaSemanaTermina, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_NombreDeDiaTermina, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_FechaHoraTermina, GetType(Date)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_FechaHoraTermina_str, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_Id_Evento, GetType(Integer)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_Evento, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_ConcurrenciaDeEventos, GetType(String)))

        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_FechaHoraInsercion, GetType(Date)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_FechaHoraUltimaModificacion, GetType(Date)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_idUsuarioInserto, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_idUsuarioModifico, GetType(String)))
        dt_ProyeccionDeEventos.Columns.Add(New DataColumn(gl_key_PerfilRotativo_idHorarioMaestro, GetType(Integer)))
        Return dt_ProyeccionDeEventos
    End Function
    ''' <summary>
    ''' Adds one window row to the given table. Each offset is in seconds and applies to its own
    ''' base date, so the start and end of a window can be measured from different turno dates.
    ''' pPerfilRotativo is the group key, 1 unless given.
    ''' </summary>
    Public Sub InsertarProyeccion(ByVal p_dtProyeccionDeEventos As DataTable,
                                  pEvento As String,
                                  pNumeroIntervaloInicia As Integer,
                                  pFechaInicia As DateTime,
                                  pNumeroIntervaloTermina As Integer,
                                  pFechaTermina As DateTime,
                                  p_idEmpleadoRegistrado As Integer,
                                  p_idHorarioMaestro As Integer,
                                  p_idHorarioDetalle As Integer,
                                  Optional pPerfilRotativo As Integer = 1)

        Dim convertirAFechaHoraInicia As DateTime = DateAdd(DateInterval.Second, pNumeroIntervaloInicia, pFechaInicia)
        ' With Monday as the first day, DatePart returns 1 for Monday through 7 for Sunday, which
        ' is the order of the names passed to Choose.
        Dim numeroDiaSemanaInicia As Integer = DatePart(DateInterval.Weekday, convertirAFechaHoraInicia, FirstDayOfWeek.Monday)
        Dim nombreDiaSemanaInicia As String = Choose(numeroDiaSemanaInicia, Nombre_DiasSemana_Lunes_3_letras, Nombre_DiasSemana_Martes_3_letras, Nombre_DiasSemana_Miercoles_3_letras, Nombre_DiasSemana_Jueves_3_letras, Nombre_DiasSemana_Viernes_3_letras, Nombre_DiasSemana_Sabado_3_letras, Nombre_DiasSemana_Domingo_3_letras)

        Dim convertirAFechaHoraTermina As DateTime = DateAdd(DateInterval.Second, pNumeroIntervaloTermina, pFechaTermina)
        ' The 999 ms makes the end cover its whole last second. Callers pass end offsets one
        ' second short of the next window's start, so an end at 09:09:59.999 touches a start at
        ' 09:10:00 without meeting the strict comparisons in VerificarProyeccion.
        convertirAFechaHoraTermina = convertirAFechaHoraTermina.AddMilliseconds(999)
        Dim numeroDiaSemanaTermina As Integer = DatePart(DateInterval.Weekday, convertirAFechaHoraTermina, FirstDayOfWeek.Monday)
        Dim nombreDiaSemanaTermina As String = Choose(numeroDiaSemanaTermina, Nombre_DiasSemana_Lunes_3_letras, Nombre_DiasSemana_Martes_3_letras, Nombre_DiasSemana_Miercoles_3_letras, Nombre_DiasSemana_Jueves_3_letras, Nombre_DiasSemana_Viernes_3_letras, Nombre_DiasSemana_Sabado_3_letras, Nombre_DiasSemana_Domingo_3_letras)

        Dim idEvento As Integer = 0
        Dim descripEvento As String = String.Empty
        If pEvento <> gl_NombreDetipoDeEvento_Proxima Then
            ' The catalog is filtered by event name and sorted by Id_Evento, so when several
            ' catalog rows share a name the lowest id is used. No match makes Item(0) throw, and
            ' VerificarProyeccion's Catch then empties the whole result.
            Dim dvEvento As New DataView(dtCatalogoEventos, gl_key_Evento & "='" & pEvento & "'", "Id_Evento", DataViewRowState.CurrentRows)
            idEvento = dvEvento.Item(0).Item(gl_key_Id_Evento)
            descripEvento = dvEvento.Item(0).Item(gl_key_Descripcion).ToString.Trim
        Else
            ' The Proxima name skips the catalog lookup and uses a fixed id, with the name itself
            ' as the description.
            idEvento = 4
            descripEvento = gl_NombreDetipoDeEvento_Proxima
        End If

        Dim rowInsert As DataRow = p_dtProyeccionDeEventos.NewRow
        rowInsert.Item(gl_key_idEmpresaRegistrada) = gl_Ad.IdEmpresaRegistradaSeleccionada
        rowInsert.Item(gl_key_idEmpleadoRegistrado) = p_idEmpleadoRegistrado
        rowInsert.Item(gl_key_idHorarioMaestro) = p_idHorarioMaestro
        rowInsert.Item(gl_key_idHorarioDetalle) = p_idHorarioDetalle
        rowInsert.Item(gl_key_NumeroDeDiaSemana) = numeroDiaSemanaInicia
        rowInsert.Item(gl_key_NombreDeDia) = nombreDiaSemanaInicia
        rowInsert.Item(gl_key_FechaHoraInicia) = convertirAFechaHoraInicia
        rowInsert.Item(gl_key_FechaHoraInicia_str) = Format(convertirAFechaHoraInicia, gl_FormatFechaHoraSegundos_yyyy_mm_dd_HH_nn_ss)
        rowInsert.Item(gl_key_NumeroDeDiaSemanaTermina) = numeroDiaSemanaTermina
        rowInsert.Item(gl_key_NombreDeDiaTermina) = nombreDiaSemanaTermina
        rowInsert.Item(gl_key_FechaHoraTermina) = convertirAFechaHoraTermina
        rowInsert.Item(gl_key_FechaHoraTermina_str) = Format(convertirAFechaHoraTermina, gl_FormatFechaHoraSegundos_yyyy_mm_dd_HH_nn_ss)
        rowInsert.Item(gl_key_Id_Evento) = idEvento
        rowInsert.Item(gl_key_Evento) = pEvento
        ' The catalog description is stored in ConcurrenciaDeEventos, where the overlap pass may
        ' later replace it with "RDC".
        rowInsert.Item(gl_key_ConcurrenciaDeEventos) = descripEvento
        ' Now is read separately for each audit column, so the two stored times can differ
        ' slightly.
        rowInsert.Item(gl_key_FechaHoraInsercion) = Now
        rowInsert.Item(gl_key_FechaHoraUltimaModificacion) = Now
        rowInsert.Item(gl_key_idUsuarioInserto) = "Sys_Usr_Verificador_Proyeccion_Eventos"
        rowInsert.Item(gl_key_idUsuarioModifico) = "Sys_Usr_Verificador_Proyeccion_Eventos"
        ' The group key compared in the overlap pass; rows with different keys never count as
        ' overlapping each other.
        rowInsert.Item(gl_key_PerfilRotativo_idHorarioMaestro) = pPerfilRotativo
        p_dtProyeccionDeEventos.Rows.Add(rowInsert)
    End Sub

End Module
End Namespace
