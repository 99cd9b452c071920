' Opens the rotating-breaks and event-projection windows, copies a grid's data to the clipboard,
' and moves incidence data between the TalviVan database and payroll company databases. Each of
' the three window launchers keeps one form instance in a module field and reuses it while it is
' not disposed. It initializes and shows that form modally only when the form's window handle has
' not been created yet. The data routines build SQL text and run it through Ejecutar_Afectacion or
' Obtener_dsDeSQL against the TalviVan instance named in ini_Ad. They report failures with a
' message box instead of throwing. Several queries are scoped by
' gl_Ad.IdEmpresaRegistradaSeleccionada, so a company must be selected before they run.
Namespace TalviVan
Partial Module modFunciones

    ''' <summary>
    ''' Cached form instances, one per launcher; a launcher builds a new instance when its field is
    ''' Nothing or disposed and reuses it otherwise.
    ''' </summary>
    Private _rotatingBreaksForm As FrmDescansosRotativos
    Private _eventProjectionForm As FrmProyeccionDeEventos
    Private _preliminaryProjectionForm As FrmProyeccionDeEventos_Preliminar
    ''' <summary>
    ''' Holds the last built incidence batch at module level so the catch block in
    ''' ActualizarVacaciones_e_Incapacidades_DesdeNominas can pass the exact SQL to
    ''' LanzarFormaDeExcepciones.
    ''' </summary>
    Private _affectationQuery As String

    ''' <summary>
    ''' pForm is typed Object, so setting Cursor is late-bound and needs an object with a Cursor
    ''' property; it is also passed as the owner of the modal dialog.
    ''' </summary>
    Public Sub Lanzar_DescansosRotativos(ByVal pForm As Object)

        ' A company id of 0 means no company is selected; in that case only the message and the
        ' final cursor reset run.
        If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
            MsgBox("Se Debe Seleccionar una Empresa", MsgBoxStyle.Information, "Selecciona una Empresa.")
        Else
            ' Processes pending window messages so the screen repaints before the wait cursor
            ' appears and the form starts loading.
            My.Application.DoEvents()
            pForm.Cursor = Cursors.WaitCursor

            If _rotatingBreaksForm Is Nothing OrElse _rotatingBreaksForm.IsDisposed Then
                ' se crea el formulario
                _rotatingBreaksForm = New FrmDescansosRotativos
            Else
                ' se trae  el formulario  al frente
                _rotatingBreaksForm.BringToFront()
            End If


            ' A newly constructed form has no handle yet, so setup and display run only for a form
            ' that has never been shown.
            If _rotatingBreaksForm.IsHandleCreated = False Then
                If _rotatingBreaksForm IsNot Nothing AndAlso Not _rotatingBreaksForm.IsDisposed Then

                    _rotatingBreaksForm.IniciarForma()

                    ' IniciarForma is expected to leave a numeric employee count in the status
                    ' label; CInt throws on non-numeric text and the exception leaves this Sub.
                    If CInt(_rotatingBreaksForm.tsslNumeroDeEmpleados.Text) > 0 Then
                        _rotatingBreaksForm.ShowDialog(pForm)
                    Else
                        pForm.Cursor = Cursors.Default
                        MsgBox("No Hay Empleados Con Descansos Rotativos Capturados En Esta Empresa", MsgBoxStyle.Information, "Sin Capturas")
                    End If


                    ' Disposing after the dialog closes, or after the empty-result message, makes
                    ' the next call construct a fresh form.
                    _rotatingBreaksForm.Dispose()

                End If
            End If
        End If


        ' Runs on every path, including the no-company branch, so the wait cursor never stays set
        ' after a normal return.
        pForm.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The three ids are copied into the form before IniciarForma runs, and pPerfilesRotativos is
    ''' passed straight to IniciarForma.
    ''' </summary>
    Public Sub LanzarProyecciones(pForm As Form, pIdEmpleadoRegistrado As Integer, pIdHorarioMaestro As Integer, pIdHorarioDetalle As Integer, pPerfilesRotativos As Integer)

        My.Application.DoEvents()
        pForm.Cursor = Cursors.WaitCursor

        If _eventProjectionForm Is Nothing OrElse _eventProjectionForm.IsDisposed Then
            ' se crea el formulario
            _eventProjectionForm = New FrmProyeccionDeEventos
        Else
            ' se trae  el formulario  al frente
            _eventProjectionForm.BringToFront()
        End If


        If _eventProjectionForm.IsHandleCreated = False Then

            _eventProjectionForm.intIdHorarioMaestro = pIdHorarioMaestro
            _eventProjectionForm.intIdHorarioDetalle = pIdHorarioDetalle
            _eventProjectionForm.intIdEmpleadoRegistrado = pIdEmpleadoRegistrado

            ' A detail id of -1 marks a master schedule and only changes the window title text.
            If pIdHorarioDetalle = -1 Then
                _eventProjectionForm.strNombreVentana = "Horario MAESTRO"
            Else
                _eventProjectionForm.strNombreVentana = "Horario"
            End If

            _eventProjectionForm.IniciarForma(pPerfilesRotativos)



            ' Same count check as the rotating-breaks launcher, but this dialog has no owner
            ' argument and the form is not disposed afterwards.
            If CInt(_eventProjectionForm.tsslNumeroDeEmpleados.Text) > 0 Then
                _eventProjectionForm.ShowDialog()
            Else
                MsgBox("No Hay Empleados ", MsgBoxStyle.Information, "Sin Capturas")
            End If


        End If
        pForm.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' No company check, wait cursor or employee-count check; both tables go straight to
    ''' IniciarForma, and pPerfilesRotacion defaults to 1.
    ''' </summary>
    Public Sub LanzarProyecciones_Preliminar(p_dtProyeccionDeEventos As DataTable, p_Empleados As DataTable, Optional pPerfilesRotacion As Integer = 1)


        My.Application.DoEvents()

        If _preliminaryProjectionForm Is Nothing OrElse _preliminaryProjectionForm.IsDisposed Then
            ' se crea el formulario
            _preliminaryProjectionForm = New FrmProyeccionDeEventos_Preliminar
        Else
            ' se trae  el formulario  al frente
            _preliminaryProjectionForm.BringToFront()
        End If

        If _preliminaryProjectionForm.IsHandleCreated = False Then

            _preliminaryProjectionForm.IniciarForma(p_dtProyeccionDeEventos, p_Empleados, pPerfilesRotacion)

            _preliminaryProjectionForm.ShowDialog()

        End If


    End Sub

    ''' <summary>
    ''' Copies grid data to the clipboard as text for pasting into Excel; pConcepto is used only in
    ''' the empty-grid message.
    ''' </summary>
    Public Sub EnviarDGV_aMemoria(pForm As Form, pDGV As DataGridView, pDGVcopiar As DataGridView, pConcepto As String)

        If pDGV.RowCount = 0 Then
            MsgBox("No Hay " & pConcepto & " Capturadas", MsgBoxStyle.Information, "Sin Capturas")
        ElseIf pDGV.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            Try
                pForm.Cursor = Cursors.WaitCursor

                pDGVcopiar.MultiSelect = True

                ' Binding the helper grid to the same DataSource puts every bound row on the
                ' clipboard, not only the cells selected in pDGV.
                pDGVcopiar.DataSource = pDGV.DataSource

                pDGVcopiar.SelectAll()

                ' GetClipboardContent formats the helper grid's selected cells according to its
                ' ClipboardCopyMode.
                Clipboard.SetDataObject(pDGVcopiar.GetClipboardContent())

                ' Unbinding releases the shared data source so the helper grid does not keep
                ' showing it.
                pDGVcopiar.DataSource = Nothing
                pForm.Cursor = Cursors.Default

                MsgBox("La Informacion de Incidencias se ha Almacenado en MEMORIA   " &
                vbCrLf & "    Para PEGARLA, en Excel Mueva el Cursor a la Celda donde comenzara y Presione las Teclas   Ctrl + V", MsgBoxStyle.Information, "Copiado a Memoria")

            Catch ex As System.Runtime.InteropServices.ExternalException
                ' Clipboard.SetDataObject raises ExternalException when the clipboard cannot be
                ' opened, for example while another process holds it.
                MsgBox("This operation failed. " &
                "This can be caused by another active application.")

            End Try

        End If


        ' Also restores the cursor after the catch path, because the Try block's own reset is
        ' skipped once an exception is thrown.
        pForm.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds vacation and leave incidences for the selected company in one SQL batch, then
    ''' returns all incidence rows for that company; on failure it returns an empty DataView.
    ''' </summary>
    Public Function ActualizarVacaciones_e_Incapacidades_DesdeNominas(pEmpresaNominas As String, pFechaInicio As DateTime, pFechaFin As DateTime) As DataView

        Dim dvDatos As DataView

        dvDatos = New DataView

        Try

            ' The delete comes first in the same batch so re-importing does not duplicate rows
            ' that an earlier run inserted.
            _affectationQuery = "delete from tbInformacion_Incidencias where idEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada

            ' The delete also clears 'C' and 'Falta' rows, which none of the inserts below
            ' recreate.
            _affectationQuery += " and Concepto in ('C','Vacaciones','Falta','Incapacidad_Riesgo Trabajo', 'Incapacidad General') "
            ' The employee filter for the delete reads vacation employees from the payroll company's
            ' database and leave employees from sistemas.dbo, which the inserts also read.
            _affectationQuery = _affectationQuery & " and (idEmpleadoRegistrado in (select idEmpleado_Rotacion from " & CitarNombreBaseDatos(pEmpresaNominas) & ".dbo.registrBG_vacaciones) or idEmpleadoRegistrado in (select idEmpleado_Rotacion from sistemas.dbo.registrBG_Incapacidad)) "

            'Actualizar las Vacaciones
            _affectationQuery += " insert into tbInformacion_Incidencias "
            ' Each vacation gives one row dated on its FechaInicio, with FechaFin carried in the
            ' last column and diasGoceSueldo as Valor_Entero.
            _affectationQuery += " select idEmpresa, ef_ReglasDeNegocio.Obtener_FechaServidor() as fechoyHora, idEmpleado_Rotacion, idEmpleadoRegistrado,'Vacaciones',FechaInicio as Fecha, idLeftDimesion1, idLeftDimesion2, idLeftDimesion3, Motivo as Comentarios,0 as Cantidad, itembmgo, idTurnoParaPermisos "
            _affectationQuery += " ,1 as idEstatus_IncidenciasAsignadas,idFMLS as idLoteAsisgnacion,1 as moduloSistema,diasGoceSueldo as Valor_Entero,FechaFin "
            _affectationQuery += "from sistemas.dbo.registrBG_vacaciones "
            _affectationQuery += " where idEmpleado_Rotacion in "
            _affectationQuery += " (select idEmpleadoRegistrado from tbEmpleados_Registrados "
            _affectationQuery = _affectationQuery & " where IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")  "

            'Actualizar las Incapacidades
            _affectationQuery += " insert into tbInformacion_Incidencias "
            ' Work-risk leaves are type 1 whose catalog type contains 'Riesgo'; this insert writes
            ' the row dated on FechaInicio.
            _affectationQuery += " select idEmpresa, ef_ReglasDeNegocio.Obtener_FechaServidor() as fechoyHora, idEmpleado_Rotacion, idEmpleadoRegistrado,'Incapacidad_Riesgo Trabajo',FechaInicio as Fecha, idLeftDimesion1, idLeftDimesion2, idLeftDimesion3, Motivo as Comentarios,0 as Cantidad, itembmgo, idTurnoParaPermisos "
            _affectationQuery += " ,1 as idEstatus_IncidenciasAsignadas,idFMLS as idLoteAsisgnacion,1 as moduloSistema,diasGoceSueldo as Valor_Entero,FechaFin "
            _affectationQuery += "from sistemas.dbo.registrBG_Incapacidad where idTipoIncapacidad = 1 "
            _affectationQuery += " and NumeroIncapacidad in "
            _affectationQuery += " (Select Numero from sistemas.dbo.CatBG_Incapacidad where TipoDeIncapacidad like '%Riesgo%') "
            _affectationQuery += " and idEmpleado_Rotacion in "
            _affectationQuery = _affectationQuery & " (select idEmpleadoRegistrado from tbEmpleados_Registrados where IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")  "
            _affectationQuery += " insert into tbInformacion_Incidencias "
            _affectationQuery += " select idEmpresa, ef_ReglasDeNegocio.Obtener_FechaServidor() as fechoyHora, idEmpleado_Rotacion, idEmpleadoRegistrado,'Incapacidad_Riesgo Trabajo',FechaFin as Fecha, idLeftDimesion1, idLeftDimesion2, idLeftDimesion3, Motivo as Comentarios,0 as Cantidad, itembmgo, idTurnoParaPermisos "
            _affectationQuery += " ,1 as idEstatus_IncidenciasAsignadas,idFMLS as idLoteAsisgnacion,1 as moduloSistema,diasGoceSueldo as Valor_Entero,FechaInicio "
            ' A second row dated on FechaFin is added only when the dates differ, so a 3-to-7
            ' leave yields rows on days 3 and 7, while a one-day leave yields one row.
            _affectationQuery += "from sistemas.dbo.registrBG_Incapacidad where idTipoIncapacidad = 1 and FechaInicio <> FechaFin "
            _affectationQuery += " and NumeroIncapacidad in "
            _affectationQuery += " (Select Numero from sistemas.dbo.CatBG_Incapacidad where TipoDeIncapacidad like '%Riesgo%') "
            _affectationQuery += " and idEmpleado_Rotacion in "
            _affectationQuery = _affectationQuery & " (select idEmpleadoRegistrado from tbEmpleados_Registrados where IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")  "

            'Actualizar las Incapacidades Generales
            _affectationQuery += " insert into tbInformacion_Incidencias "
            ' General leaves are type 2 whose catalog type contains 'General', and they follow the
            ' same start and end row pair as work-risk leaves.
            _affectationQuery += " select idEmpresa, ef_ReglasDeNegocio.Obtener_FechaServidor() as fechoyHora, idEmpleado_Rotacion, idEmpleadoRegistrado,'Incapacidad General',FechaInicio as Fecha, idLeftDimesion1, idLeftDimesion2, idLeftDimesion3, Motivo as Comentarios,0 as Cantidad, itembmgo, idTurnoParaPermisos "
            _affectationQuery += " ,1 as idEstatus_IncidenciasAsignadas,idFMLS as idLoteAsisgnacion,1 as moduloSistema,diasGoceSueldo as Valor_Entero,FechaFin "
            _affectationQuery += "from sistemas.dbo.registrBG_Incapacidad where idTipoIncapacidad = 2 "
            _affectationQuery += " and NumeroIncapacidad in "
            _affectationQuery += " (Select Numero from sistemas.dbo.CatBG_Incapacidad where TipoDeIncapacidad like '%General%') "
            _affectationQuery += " and idEmpleado_Rotacion in "
            _affectationQuery = _affectationQuery & " (select idEmpleadoRegistrado from tbEmpleados_Registrados where IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")  "
            _affectationQuery += " insert into tbInformacion_Incidencias "
            _affectationQuery += " select idEmpresa, ef_ReglasDeNegocio.Obtener_FechaServidor() as fechoyHora, idEmpleado_Rotacion, idEmpleadoRegistrado,'Incapacidad General',FechaFin as Fecha, idLeftDimesion1, idLeftDimesion2, idLeftDimesion3, Motivo as Comentarios,0 as Cantidad, itembmgo, idTurnoParaPermisos "
            _affectationQuery += " ,1 as idEstatus_IncidenciasAsignadas,idFMLS as idLoteAsisgnacion,1 as moduloSistema,diasGoceSueldo as Valor_Entero,FechaInicio "
            _affectationQuery += "from sistemas.dbo.registrBG_Incapacidad where idTipoIncapacidad = 2 and FechaInicio <> FechaFin "
            _affectationQuery += " and NumeroIncapacidad in "
            _affectationQuery += " (Select Numero from sistemas.dbo.CatBG_Incapacidad where TipoDeIncapacidad like '%General%') "
            _affectationQuery += " and idEmpleado_Rotacion in "
            _affectationQuery = _affectationQuery & " (select idEmpleadoRegistrado from tbEmpleados_Registrados where IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")  "
            _affectationQuery += " insert into tbInformacion_Incidencias "
            ' For multi-day general leaves a third row is dated by
            ' tempohorariodelempleado.Obtener_FechaDelPeriodo_Procesar from the employee and start
            ' date, with Valor_Entero forced to 0.
            _affectationQuery += " select idEmpresa, ef_ReglasDeNegocio.Obtener_FechaServidor() as fechoyHora, idEmpleado_Rotacion, idEmpleadoRegistrado,'Incapacidad General',(select tempohorariodelempleado.Obtener_FechaDelPeriodo_Procesar(idEmpleadoRegistrado,FechaInicio)) as Fecha, idLeftDimesion1, idLeftDimesion2, idLeftDimesion3, Motivo as Comentarios,0 as Cantidad, itembmgo, idTurnoParaPermisos "
            _affectationQuery += " ,1 as idEstatus_IncidenciasAsignadas,idFMLS as idLoteAsisgnacion,1 as moduloSistema,0 as Valor_Entero,FechaFin "
            _affectationQuery += "from sistemas.dbo.registrBG_Incapacidad where idTipoIncapacidad = 2 "
            _affectationQuery += " and NumeroIncapacidad in "
            _affectationQuery += " (Select Numero from sistemas.dbo.CatBG_Incapacidad where TipoDeIncapacidad like '%General%') "
            _affectationQuery += " and idEmpleado_Rotacion in "
            _affectationQuery = _affectationQuery & " (select idEmpleadoRegistrado from tbEmpleados_Registrados where IdEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada & ")  "
            _affectationQuery += " and FechaInicio <> FechaFin "


            ' The delete and all six inserts are sent as one command text in a single call.
            Ejecutar_Afectacion(_affectationQuery, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", True)

            Dim strSQL As String = String.Empty
            ' Reads every concept and date for the company, not only the rows just inserted.
            strSQL = "select * from tbInformacion_Incidencias where idEmpresa =" & gl_Ad.IdEmpresaRegistradaSeleccionada


            dvDatos = New DataView(Obtener_dsDeSQL(strSQL, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

        Catch ex As Exception

            MsgBox("se ha Detectado: ", vbCritical, "ATENCION")
            ' The failing batch text goes to the exception form alongside the exception.
            LanzarFormaDeExcepciones(ex, _affectationQuery)

        End Try


        Return dvDatos

    End Function


    ''' <summary>
    ''' No As clause is given, so the DataView comes back typed as Object; an empty DataView is
    ''' returned on failure.
    ''' </summary>
    Public Function ActualizarIncidencias_DesdeTalviVan_Historicos(empresa As Integer, periodo As String)

        Dim strSQL As String = String.Empty
        Dim dvDatos As DataView

        dvDatos = New DataView

        Try

            ' The period is prefixed, so "12" matches only Periodo = 'SEMANA 12'; single quotes in
            ' periodo are doubled before being embedded.
            strSQL = "SELECT v.empNumEmple as 'nomina', " &
                "v.fecha as 'fecha', v.concepto as 'concepto', v.cantidad as 'cantidad' " &
                "FROM dbINS_Vacaciones as v " &
                "WHERE v.idEmpresa = " & Convert.ToString(empresa) &
                " AND v.Periodo = 'SEMANA " & If(periodo, "").Replace("'", "''") & "'"

            ' If the query fails, dvDatos keeps the empty DataView created above.
            dvDatos = New DataView(Obtener_dsDeSQL(strSQL, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

        Catch ex As Exception

            MsgBox("se ha Detectado: ", vbCritical, "ATENCION")

        End Try

        Return dvDatos

    End Function

    Public Function ActualizarIncidencias_DesdeNominas(pEmpresaNominas As String, periodo As String) As DataView

        Dim dvDatos As DataView

        dvDatos = New DataView

        Try

            Dim strSQL As String = String.Empty
            ' The period matches whole, or as the last word, so "12" matches "SEMANA 12" but not
            ' "SEMANA 112". Only rows flagged 1 are read.
            strSQL = "select * from " & CitarNombreBaseDatos(pEmpresaNominas) & ".dbo.dbINS_Vacaciones where (periodo = '" & If(periodo, "").Replace("'", "''") & "' or periodo like '% " & If(periodo, "").Replace("'", "''") & "') and doDatosBaseTalviVan_bg = 1"

            dvDatos = New DataView(Obtener_dsDeSQL(strSQL, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

        Catch ex As Exception

            MsgBox("se ha Detectado: ", vbCritical, "ATENCION")

        End Try


        Return dvDatos

    End Function


    ''' <summary>
    ''' Rows are not deleted but flagged -1, which drops them from
    ''' ActualizarIncidencias_DesdeNominas because that function reads only rows flagged 1.
    ''' </summary>
    Public Function EliminarIncidencias_Nominas(pEmpresaNominas As String, periodo As String, empleado As Integer, fecha As Date)

        Try

            Dim strSQL As String = String.Empty
            ' Fecha must match exactly, including time; the unseparated invariant format yyyyMMdd
            ' HH:mm:ss is read the same way by SQL Server whatever the session language.
            Ejecutar_Afectacion("update " & CitarNombreBaseDatos(pEmpresaNominas) & ".dbo.dbINS_Vacaciones set doDatosBaseTalviVan_bg =-1  where (periodo = '" & If(periodo, "").Replace("'", "''") & "' or periodo like '% " & If(periodo, "").Replace("'", "''") & "') and empnumemple =" & empleado & " and Fecha ='" & fecha.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "", True)


        Catch ex As Exception

            MsgBox("se ha Detectado: ", vbCritical, "ATENCION")

        End Try

    End Function

    ''' <summary>
    ''' Wraps a database name in brackets and doubles any closing bracket, so "a]b" becomes "[a]]b]"
    ''' and Nothing becomes "[]".
    ''' </summary>
    Private Function CitarNombreBaseDatos(pNombre As String) As String
        Return "[" & If(pNombre, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Looks up an employee by PIN across all companies and returns the first row's
    ''' idEmpleadoRegistrado.
    ''' </summary>
    Public Function ObtenerIdEmpleadoNominas(PIN As Integer) As Integer

        Try

            Dim strSQL As String = String.Empty
            Dim dvDatos As DataView
            ' The integer PIN is compared as quoted text.
            strSQL = "select * from tbEmpleados_Registrados where pin = '" & PIN & "'"

            dvDatos = New DataView(Obtener_dsDeSQL(strSQL, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

            ' With no matching row, dvDatos(0) throws; the catch shows a message and the function
            ' falls through, returning 0.
            Return Convert.ToInt32(dvDatos(0)("idEmpleadoRegistrado"))

        Catch ex As Exception

            MsgBox("se ha Detectado: ", vbCritical, "ATENCION")

        End Try

    End Function
    ''' <summary>
    ''' Like the PIN lookup, but matches the employee code and is limited to the selected company;
    ''' it also returns 0 when nothing matches or the query fails.
    ''' </summary>
    Public Function ObtenerIdEmpleadoRegistrado_CodigoEmpleado(codigoEmpleado As String) As Integer

        Try

            Dim strSQL As String = String.Empty
            Dim dvDatos As DataView
            ' Single quotes in the code are doubled, and a Nothing code is treated as an empty
            ' string.
            strSQL = "select * from tbEmpleados_Registrados where CodigoEmpleadoRegistrado = '" & If(codigoEmpleado, "").Replace("'", "''") & "' and idEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & ""

            dvDatos = New DataView(Obtener_dsDeSQL(strSQL, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

            Return Convert.ToInt32(dvDatos(0)("idEmpleadoRegistrado"))

        Catch ex As Exception

            MsgBox("se ha Detectado: ", vbCritical, "ATENCION")

        End Try

    End Function

End Module
End Namespace
