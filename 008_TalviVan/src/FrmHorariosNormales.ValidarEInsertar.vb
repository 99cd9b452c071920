' Validates a weekly schedule being edited on the form and builds the SQL that inserts it.
' AjustesValidos filters the employees and rewrites each day's times of the form's schedule table
' as date plus time text. It then passes them to VerificarProyeccion and opens the preliminary
' projection view when errors appear or when asked. DatosValidos checks the form inputs against
' catalog tables, stopping at the first failure with a message and focus on a control.
' INSERT_HorarioNormal keeps the generated script in strUltimoScript and returns it.
Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    Public Function AjustesValidos(ByVal pIdEmpleadoRegistrado As Integer, ByVal pLanzarPreliminar As Boolean, ByVal p_arTurnosSeleccionados As Array, ByVal pDtEmpleados As DataTable, ByVal pDtHorariosDetalle As DataTable, ByVal pDtAjustes As DataTable, ByVal pDtCatalogoEventos As DataTable) As Boolean
        Debug.Print(Deb.SetArgs(pIdEmpleadoRegistrado, pLanzarPreliminar, p_arTurnosSeleccionados, pDtEmpleados, pDtHorariosDetalle, pDtAjustes, pDtCatalogoEventos))

        Dim blAjustesValidos As Boolean = False
        Me.Cursor = Cursors.WaitCursor

        Dim strBusquedaEmpleado As String = String.Empty

        ' An id of -1 leaves the filter empty, so the view keeps every current employee row
        ' instead of a single employee.
        If Not pIdEmpleadoRegistrado = -1 Then
            strBusquedaEmpleado = "IdEmpleado = " & CStr(pIdEmpleadoRegistrado)
        End If

        Dim dvEmpleadosEstePeriodo As DataView = New DataView(pDtEmpleados, strBusquedaEmpleado, "IdEmpleado", DataViewRowState.CurrentRows)


        'obtener dataview horarios
        Dim dtHorarioNuevo As DataTable = New DataView(Me._scheduleTable,
                                                       "", "NumeroDeDiaSemana",
                                                       DataViewRowState.CurrentRows).ToTable

        ' The loop edits a copy made by ToTable, sorted by NumeroDeDiaSemana, so the form's own
        ' schedule table keeps its original time values.
        For Each drHorario In dtHorarioNuevo.Rows
            ' Each time becomes its date, a space, its first five characters and ":00". For
            ' example, a time of 08:30:15 with date D gives "D 08:30:00", so seconds are always
            ' dropped.
            drHorario("Entrada1") = "" & drHorario("FechaEntrada1") & " " & Mid(drHorario("Entrada1"), 1, 5) & ":00"
            drHorario("Entrada2") = "" & drHorario("FechaEntrada2") & " " & Mid(drHorario("Entrada2"), 1, 5) & ":00"
            drHorario("Salida1") = "" & drHorario("FechaSalida1") & " " & Mid(drHorario("Salida1"), 1, 5) & ":00"
            drHorario("Salida2") = "" & drHorario("FechaSalida2") & " " & Mid(drHorario("Salida2"), 1, 5) & ":00"

        Next

        ' Commits the rewritten values so every row of the copy is Unchanged before it is handed
        ' to VerificarProyeccion.
        dtHorarioNuevo.AcceptChanges()


        'Validaciones:
        Dim dtProyecciones As DataTable = VerificarProyeccion(Me, dvEmpleadosEstePeriodo.ToTable, dtHorarioNuevo,
                                                   pDtAjustes, pDtCatalogoEventos)

        ' Any projection row with STRERROR set counts as an error.
        Dim dvProyeccionesConError As DataView = New DataView(dtProyecciones, "STRERROR IS NOT NULL", "IdEmpleado", DataViewRowState.CurrentRows)

        Me.Cursor = Cursors.Default
        ' On errors the preview opens regardless of pLanzarPreliminar, using the unsorted
        ' projections. On success it opens only when requested, with a copy sorted by IdEmpleado.
        If dvProyeccionesConError.Count = 0 Then
            blAjustesValidos = True
            If pLanzarPreliminar Then
                LanzarProyecciones_Preliminar(New DataView(dtProyecciones, "", "IdEmpleado", DataViewRowState.CurrentRows).ToTable, dvEmpleadosEstePeriodo.ToTable, 1)
            End If
        Else
            LanzarProyecciones_Preliminar(dtProyecciones, dvEmpleadosEstePeriodo.ToTable, 1)
        End If

        Return blAjustesValidos

    End Function

    Public Function DatosValidos() As Boolean
        Debug.Print(Deb.SetArgs())

        ' Each Exit Function below returns the function's default value, False, so only passing
        ' every check reaches True.
        Dim blnDatosValidos As Boolean = False

        ' The grid must hold seven rows, one per day of the week.
        If dgvHorariosNormales.Rows.Count < 7 Then
            MsgBox("Aún no se han definido todos los días de la semana laborables.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TalviVan")
            cmbDiaEntradaTurno.Focus()
            Exit Function
        End If

        If txtHorario.Text.Trim().Length = 0 Then
            MsgBox("Es necesario proporcionar un nombre para el horario.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TalviVan")
            txtHorario.Focus()
            Exit Function
        End If

        ' The name is trimmed, uppercased and has single quotes doubled so it can sit inside the
        ' filter literal. Any schedule in the catalog with the same name blocks it.
        Dim intHorariosExistentes As Integer = CatalogTables.Tables(1).Compute("count(IdHorario)", "Horario='" & txtHorario.Text.Trim.ToUpper().Replace("'", "''") & "'")

        If intHorariosExistentes > 0 Then
            MsgBox("El nombre de horario indicado ya existe, por lo que no es posible utilizarlo.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TalviVan")
            txtHorario.Focus()
            Exit Function
        End If

        ' A weekly total that converts to zero seconds means no entry and exit times were set.
        If CalculoEnSegundos(txtSumaHorasLaborales.Text) = 0 Then
            MsgBox("Es necesario especificar el horario de entrada y salida para los días laborables.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TalviVan")
            txtHorario.Focus()
            Exit Function
        End If

        ' Any rows in catalog table 7 already tied to intIdHorarioMaestro block saving. Each
        ' matching day and first entry time is listed in the message.
        Dim intHorariosTurnoExistentes As Integer = CatalogTables.Tables(7).Compute("count(IdHorarioMaestro)", "IdHorarioMaestro = " & intIdHorarioMaestro)

        If intHorariosTurnoExistentes > 0 Then
            Dim strHorarios As String = String.Empty
            For Each drHorario As Object In CatalogTables.Tables(7).Select("IdHorarioMaestro = " & intIdHorarioMaestro)
                strHorarios += "- " & drHorario("Dia") & ": " & drHorario("Entrada1") & vbNewLine
            Next
            MsgBox("El horario indicado ya existe en el siguiente turno(s):" + vbNewLine + strHorarios, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "TalviVan")
            txtHorario.Focus()
            Exit Function
        End If

        blnDatosValidos = True

        Return blnDatosValidos
    End Function

    Public Function INSERT_HorarioNormal() As String
        ' Uses the same quote-escaped uppercase name as DatosValidos and sets the three status
        ' fields to 1. Registration time comes from the server's getdate(), and the modification
        ' fields are null. The weekly hours text from ObtenerDetalleDeHorariosNL is wrapped in
        ' quotes.
        strUltimoScript = String.Empty &
                          "" & vbNewLine &
                          "" & vbNewLine &
                          "" &
                          "INSERT INTO Horarios(IdEmpresa, Horario, Status, Indicador, StatusHorario, IdUsuarioEncargado, FechaDeRegistro, FechaDeModificacion, ModificadoPor, HorasLaborales) " &
                          vbNewLine &
                          "VALUES(" &
                          gl_Ad.IdEmpresaRegistradaSeleccionada.ToString() &
                          "," &
                          "'" & txtHorario.Text.Trim.ToUpper().Replace("'", "''") & "'" &
                          "," &
                          "1," & 'status
                          "1," & 'indicador
                          "1," & 'StatusHorario
                          "" & vbNewLine &
                          gl_Ad.idUsuario &
                          "," & 'IdUsuarioEncargado
                          "getdate()," & 'FechaDeRegistro
                          "null," & 'FechaDeModificacion
                          "null," & 'ModificadoPor
                          vbNewLine &
                          "'" &
                          ObtenerDetalleDeHorariosNL(21) &
                          "'" & 'horas laborales por semana
                          ");" &
                          vbNewLine &
                          "" & vbNewLine &
                          "" & vbNewLine &
                          "" & vbNewLine &
                          ""

        ' The script is returned as text only, and nothing here executes it.
        Return strUltimoScript
    End Function

End Class
End Namespace
