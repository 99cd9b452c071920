' Maintains per-company dining-hall schedules in a grid: each entry has a description, a cost, a
' start and end time and a next-day flag. RefrescaDataset reloads the grid from the database. The
' combo box's Enter key appends an edited row, and the grid's Enter key pulls a row back into the
' editors and removes it from the grid. The save, delete and adjust buttons then act on grid rows.
' Save and delete build their SQL batch in the shared field _consultaIncidencain, send it through
' Ejecutar_Afectacion, and clear it and reload the grid afterwards.
Imports TalviVan.modLMDs
Imports TalviVan.modVariables
Imports TalviVan.modFunciones

Namespace TalviVan
Public Class FrmComedor
    Dim DSInit As DataSet
    Dim DSHorarioExistente As DataSet
    Dim DSIncidenciasDelHorario As DataSet
    ''' <summary>
    ''' SQL buffer shared by the save and delete handlers. Statements are appended to it, so it must
    ''' be emptied after each execution or the next batch would repeat earlier statements.
    ''' </summary>
    Private _consultaIncidencain As String = String.Empty
    ''' <summary>
    ''' Picks the save path. "INSERT" builds one statement per grid row; any other value, including
    ''' the "UPDATE" and empty values set by the grid's Enter handler, takes the description-checked
    ''' path.
    ''' </summary>
    Private _modoGrabado As String = String.Empty
    ''' <summary>
    ''' Value from column 6 of the row last pulled into the editors with Enter, stored as
    ''' Incidencia_Por_Registro for new rows on the "INSERT" save path.
    ''' </summary>
    Dim eliminarhorario As Integer = 0

    ''' <summary>
    ''' Discards every grid row, saved or not, and refills the grid from the database. Grid columns:
    ''' 0 description, 1 cost, 2 start time, 3 end time, 4 taken from result column 3, 5 next-day
    ''' flag, 6 taken from result column 12.
    ''' </summary>
    Public Sub RefrescaDataset()
        Dim consulta As String = String.Empty
        Dim dia As String = "0"
        consulta = SELECT_Extraccion("HorariosComedoresBD", If(gl_Ad.QueryEmpleados, ""), idUsuario, ini_Ad.NombreDelSistemaChecador)
        ' The company filter is appended as text, so the query built by SELECT_Extraccion must end
        ' in a WHERE clause that can take another AND condition.
        consulta = consulta & " AND ID_EMPRESA=" & IdEmpresaRegistradaSeleccionada
        DSInit = Obtener_dsDeSQL(consulta, idUsuario, ClaveUsuario, IdEmpresaRegistradaSeleccionada, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        dgvHorasComedor.Rows.Clear()
        For Each row As DataRow In DSInit.Tables(0).Rows
            ' Column 5 becomes "1" when the short-date text of result column 2 sorts before that
            ' of result column 3. It is reset to "0" after each row so one flagged row does not
            ' carry over to the next.
            If CDate(row(2)).ToShortDateString < CDate(row(3)).ToShortDateString Then dia = "1"
            dgvHorasComedor.Rows.Add(row(0), row(1), row(6), row(7), row(3), dia, row(12))
            dia = "0"
        Next
        dgvHorasComedor.Columns(0).Width = 180
        dgvHorasComedor.Columns(1).Width = 70
        dgvHorasComedor.Columns(2).Width = 100
        dgvHorasComedor.Columns(3).Width = 100
        ColorearGRILLA(Me.dgvHorasComedor, System.Drawing.Color.White, System.Drawing.Color.Lavender)

        ' With no rows the adjustments button is disabled, since its handler reads the current
        ' row. Only a successful save turns it back on.
        If DSInit.Tables(0).Rows.Count = 0 Then tlsbAjustes.Enabled = False
    End Sub

    ''' <summary>
    ''' Saves the grid rows in a single batch. SET DATEFORMAT mdy is placed first so the server
    ''' reads the "MM-dd-yyyy HH:mm" literals as month-day-year.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        Dim horainiciocom As Date
        Dim horafincom As Date
        Dim incidencia As String = String.Empty
        ' DateDiff between today and today is always 0, so the loop over 0 To _diaactual on the
        ' description-checked path runs exactly once per row.
        Dim _diaactual As Int16 = DateDiff(DateInterval.Day, Date.Now.Date, Date.Now.Date)
        If _modoGrabado = "INSERT" Then
            _consultaIncidencain += "SET DATEFORMAT mdy; "
            _consultaIncidencain += "SET NOCOUNT OFF; "
            For Each par As DataGridViewRow In dgvHorasComedor.Rows
                ' A row with an empty column 4 stores eliminarhorario as Incidencia_Por_Registro.
                ' Otherwise the column 4 value is written into that position as is.
                If par.Cells(4).Value = Nothing Then
                    ' Times are anchored to fixed dates so they can be stored as datetimes. An end
                    ' time flagged "1" is put on the later date "02/01/1900", so a 22:00–06:00
                    ' shift still ends after it starts.
                    horainiciocom = CDate("01/01/1900 " & par.Cells(2).Value)
                    If par.Cells(5).Value = "1" Then
                        horafincom = CDate("02/01/1900 " & par.Cells(3).Value)
                    Else
                        horafincom = CDate("01/01/1900 " & par.Cells(3).Value)
                    End If

                    _consultaIncidencain += "INSERT INTO HORARIO_COMEDOR (ID_EMPRESA, Usuario, Descripcion, HoraInicial, HoraFinal, AplicaComedor, Costo, Incidencia_Por_Registro) "
                    _consultaIncidencain += "VALUES (" & gl_Ad.IdEmpresaRegistradaSeleccionada & ", '" & gl_Ad.idUsuario & "', '" & TextoSQL(par.Cells(0).Value) & "', '" & Format(horainiciocom, "MM-dd-yyyy HH:mm") & "', '" & Format(horafincom, "MM-dd-yyyy HH:mm") & "', " & "'POR ASISTENCIA', '" & TextoSQL(par.Cells(1).Value) & "',"
                    _consultaIncidencain = String.Concat(_consultaIncidencain, " " + CStr(eliminarhorario))
                    _consultaIncidencain += ")"
                    _consultaIncidencain += "; "
                Else
                    horainiciocom = CDate("01/01/1900 " & par.Cells(2).Value)
                    If par.Cells(5).Value = "1" Then
                        horafincom = CDate("02/01/1900 " & par.Cells(3).Value)
                    Else
                        horafincom = CDate("01/01/1900 " & par.Cells(3).Value)
                    End If

                    _consultaIncidencain += "INSERT INTO HORARIO_COMEDOR (ID_EMPRESA, Usuario, Descripcion, HoraInicial, HoraFinal, AplicaComedor, Costo, Incidencia_Por_Registro) "
                    _consultaIncidencain += "VALUES (" & gl_Ad.IdEmpresaRegistradaSeleccionada & ", '" & gl_Ad.idUsuario & "', '" & TextoSQL(par.Cells(0).Value) & "', '" & Format(horainiciocom, "MM-dd-yyyy HH:mm") & "', '" & Format(horafincom, "MM-dd-yyyy HH:mm") & "', " & "'POR ASISTENCIA', '" & TextoSQL(par.Cells(1).Value) & "',"
                    _consultaIncidencain += " " & par.Cells(4).Value & ""
                    _consultaIncidencain += ")"
                    _consultaIncidencain += "; "
                End If
            Next
        Else
            _consultaIncidencain += "SET DATEFORMAT mdy; "
            _consultaIncidencain += "SET NOCOUNT OFF; "
            For Each par As DataGridViewRow In dgvHorasComedor.Rows
                ' A row whose description already exists for this company is skipped, so saving
                ' the same description twice adds nothing.
                incidencia = "SELECT * FROM HORARIO_COMEDOR WHERE ID_EMPRESA = " & gl_Ad.IdEmpresaRegistradaSeleccionada & " AND Descripcion = '" & TextoSQL(par.Cells(0).Value) & "'"
                DSHorarioExistente = Obtener_dsDeSQL(incidencia, idUsuario, ClaveUsuario, IdEmpresaRegistradaSeleccionada, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                If DSHorarioExistente.Tables(0).Rows.Count > 0 Then
                    incidencia = String.Empty
                Else
                    For index As Integer = 0 To _diaactual
                        horainiciocom = CDate("01/01/1900 " & par.Cells(2).Value)
                        If par.Cells(5).Value = "1" Then
                            horafincom = CDate("02/01/1900 " & par.Cells(3).Value)
                        Else
                            horafincom = CDate("01/01/1900 " & par.Cells(3).Value)
                        End If
                        _consultaIncidencain += "INSERT INTO HORARIO_COMEDOR (ID_EMPRESA, Usuario, Descripcion, HoraInicial, HoraFinal, AplicaComedor, Costo, Incidencia_Por_Registro) "
                        _consultaIncidencain += "VALUES (" & gl_Ad.IdEmpresaRegistradaSeleccionada & ", '" & gl_Ad.idUsuario & "', '" & TextoSQL(par.Cells(0).Value) & "', '" & Format(horainiciocom, "MM-dd-yyyy HH:mm") & "', '" & Format(horafincom, "MM-dd-yyyy HH:mm") & "', " & "'POR ASISTENCIA', '" & TextoSQL(par.Cells(1).Value) & "', 0"
                        _consultaIncidencain += ")"
                        _consultaIncidencain += "; "
                    Next
                End If
            Next
        End If

        ' When every row was skipped, the batch holds only the SET statements. Any result that is
        ' not positive goes to the "already captured" message.
        _consultaIncidencain += ";"
        ' On success the buffer and mode are cleared, and the grid is reloaded so the saved rows
        ' show their database values.
        If Ejecutar_Afectacion(_consultaIncidencain, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, idUsuario, False) > 0 Then
            MsgBox("Horario guardado satisfactoriamente. ¡Gracias!", MsgBoxStyle.Information, "¡Guardando!")
            _consultaIncidencain = String.Empty
            RefrescaDataset()
            _modoGrabado = String.Empty
            tlsbAjustes.Enabled = True
        Else
            ' On failure the grid is also reloaded, so rows typed but not saved are lost.
            MsgBox("El registro que intenta guardar ya fue capturado.", MsgBoxStyle.Information, "¡Faltan datos!")
            _consultaIncidencain = String.Empty
            RefrescaDataset()
        End If
    End Sub

    ''' <summary>
    ''' Deletes selected schedules that no COMEDOR_INCIDENCIAS row refers to. Rows with an empty
    ''' column 4 get an error message instead of a delete.
    ''' </summary>
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        Dim contador As Integer = 0
        For Each par As DataGridViewRow In dgvHorasComedor.SelectedRows
            If par.Cells(4).Value = Nothing Then
                MsgBox("No es posible realizar esta acción.", MsgBoxStyle.Critical, "¡Faltan datos!")
            Else
                ' The count query reuses the shared buffer, so the buffer is overwritten or
                ' cleared in both branches below before any DELETE is built.
                _consultaIncidencain = "SELECT COUNT(*) AS _Contax FROM COMEDOR_INCIDENCIAS WHERE IdRegistro = " & par.Cells(4).Value & ""
                DSIncidenciasDelHorario = Obtener_dsDeSQL(_consultaIncidencain, idUsuario, ClaveUsuario, IdEmpresaRegistradaSeleccionada, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                If DSIncidenciasDelHorario.Tables(0).Rows.Count > 0 Then
                    For Each row As DataRow In DSIncidenciasDelHorario.Tables(0).Rows
                        ' COUNT(*) returns a single row, so contador ends up holding the number of
                        ' incidences linked to this schedule id.
                        contador = row(0)
                    Next row
                    If contador > 0 Then
                        MsgBox("Hay " & contador.ToString & " registros asignados que usan este Ajuste del Horario." & vbCrLf & "Para completar esta acción, desvincule los registros e intente nuevamente.", MsgBoxStyle.Critical, "¡Conflicto en proceso!")
                        _consultaIncidencain = String.Empty
                    Else
                        ' The buffer is reset before the DELETE text is built, so the count query
                        ' just run is not sent again with it.
                        _consultaIncidencain = String.Empty
                        _consultaIncidencain += "SET DATEFORMAT mdy; "
                        _consultaIncidencain += "SET NOCOUNT OFF; "
                        _consultaIncidencain += "DELETE FROM HORARIO_COMEDOR WHERE Id_Horario_Comedor = '" & par.Cells(4).Value & "'" & " "
                        _consultaIncidencain += ";"
                        _consultaIncidencain += " "
                    End If
                End If
            End If
        Next
        _consultaIncidencain += ";"
        If Ejecutar_Afectacion(_consultaIncidencain, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, idUsuario, False) > 0 Then
            MsgBox("El Registro ha sido eliminado exitosamente.", MsgBoxStyle.Information, "¡Registro eliminado!")
            _consultaIncidencain = String.Empty
            RefrescaDataset()
        End If
        ' The buffer is cleared even when nothing was deleted, so a failed delete leaves no
        ' statements behind for the next save.
        _consultaIncidencain = String.Empty
    End Sub

    ''' <summary>
    ''' Clears the description and cost editors and reloads the grid, discarding unsaved edits.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        txtDescripcion.Clear()
        txtCosto.Clear()
        txtDescripcion.Focus()
        RefrescaDataset()
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    Public Sub CalcularSumaHorasLaborales()
        If dgvHorasComedor.Rows.Count > 0 Then
            For indice As Integer = 0 To dgvHorasComedor.Rows.Count - 1
            Next
        End If
    End Sub

    Private Sub FrmComedor_Load(sender As Object, e As EventArgs) Handles Me.Load
        RefrescaDataset()
    End Sub

    ''' <summary>
    ''' Copies the entered row into the editors only while the grid's AccessibleDescription is
    ''' empty. The Enter handler leaves it as "0", and from then on entering a cell no longer copies
    ''' values.
    ''' </summary>
    Private Sub dgvHorasComedor_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvHorasComedor.CellEnter
        If dgvHorasComedor.AccessibleDescription.Length = 0 Then
            dtpHoraInicial.AccessibleDescription = "1"
            Call DisponerDeCapturaParaSuModificacion()
            dtpHoraInicial.AccessibleDescription = "0"
        End If
    End Sub

    ''' <summary>
    ''' Fills the editors from the current row. Both times are parsed onto 01/01/1900 whatever the
    ''' next-day flag, so the checkbox alone carries the overnight case.
    ''' </summary>
    Public Sub DisponerDeCapturaParaSuModificacion()
        txtDescripcion.Text = dgvHorasComedor.Item(0, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim
        txtCosto.Text = dgvHorasComedor.Item(1, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim
        dtpHoraInicial.Value = CDate("01/01/1900 " & dgvHorasComedor.Item(2, dgvHorasComedor.CurrentRow.Index).Value)
        dtpHoraFinal.Value = CDate("01/01/1900 " & dgvHorasComedor.Item(3, dgvHorasComedor.CurrentRow.Index).Value)
        If dgvHorasComedor.Item(5, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim = "1" Then
            chkDiaSiguiente.Checked = True
        Else
            chkDiaSiguiente.Checked = False
        End If
        cmbAplicaComedor.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Enter pulls the current row into the editors for changing. The row is removed from the grid,
    ''' and the edited copy is added back when Enter is pressed in the combo box. Any exception,
    ''' such as there being no current row, is swallowed.
    ''' </summary>
    Private Sub dgvHorasComedor_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvHorasComedor.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' Set to "1" while the editors are filled, so the CellEnter handler does not
                ' overwrite them when the grid's current cell changes.
                dgvHorasComedor.AccessibleDescription = "1"
                txtDescripcion.Text = dgvHorasComedor.Item(0, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim
                txtCosto.Text = dgvHorasComedor.Item(1, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim
                dtpHoraInicial.Value = CDate("01/01/1900 " & dgvHorasComedor.Item(2, dgvHorasComedor.CurrentRow.Index).Value)
                dtpHoraFinal.Value = CDate("01/01/1900 " & dgvHorasComedor.Item(3, dgvHorasComedor.CurrentRow.Index).Value)

                cmbAplicaComedor.SelectedIndex = 0
                ' An empty column 6 maps to 0. Otherwise the trimmed text is converted to Integer,
                ' and a value that cannot convert ends in the empty Catch.
                If Convert.ToString(dgvHorasComedor.Item(6, dgvHorasComedor.CurrentRow.Index).Value).Trim.Length = 0 Then
                    eliminarhorario = 0
                Else
                    eliminarhorario = dgvHorasComedor.Item(6, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim
                End If

                If dgvHorasComedor.Item(5, dgvHorasComedor.CurrentRow.Index).Value.ToString.Trim = "1" Then
                    chkDiaSiguiente.Checked = True
                Else
                    chkDiaSiguiente.Checked = False
                End If
                dgvHorasComedor.Rows.Remove(dgvHorasComedor.CurrentRow)
                Dim r As Integer = dgvHorasComedor.RowCount
                ' A nonzero column 6 value switches the save mode to "UPDATE"; zero clears it.
                If eliminarhorario = 0 Then
                    _modoGrabado = String.Empty
                Else
                    _modoGrabado = "UPDATE"
                End If

                dgvHorasComedor.AccessibleDescription = "0"
                CalcularSumaHorasLaborales()
                txtDescripcion.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validation runs on every key press in the combo box, not only Enter. Only Enter appends a
    ''' row, and every key is marked handled, so typed text never reaches the combo box.
    ''' </summary>
    Private Sub cmbAplicaComedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbAplicaComedor.KeyPress
        If txtDescripcion.Text.Trim = "" Then
            MsgBox("Tiene que capturar un nombre valido al horario." & vbCrLf & "Verifique y vuelva a intentar.", MsgBoxStyle.Information, "¡Faltan datos!")
            txtDescripcion.Focus()
            Return
        ElseIf txtCosto.Text.Length = 0 Then
            MsgBox("Tiene que capturar un costo valido para este horario." & vbCrLf & "Verifique y vuelva a intentar.", MsgBoxStyle.Information, "¡Faltan datos!")
            txtCosto.Focus()
            Return
        ElseIf dtpHoraInicial.Value >= dtpHoraFinal.Value And chkDiaSiguiente.Checked = False Then
            MsgBox("La hora fin del horario no puede ser menor a la hora inicial." & vbCrLf & "Verifique y vuelva a intentar.", MsgBoxStyle.Exclamation, "!Error en horario!")
            Exit Sub
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim verifdiasiguiente As String = "0"
            Dim vericontahora As String = Format(dtpHoraInicial.Value, "HH:mm")
            Dim verirealhora As String = Format(dtpHoraFinal.Value, "HH:mm")
            If chkDiaSiguiente.Checked = True Then verifdiasiguiente = "1"
            ' New rows carry "0" in column 4 rather than an empty value, so the save and delete
            ' handlers take their non-empty branches for them.
            dgvHorasComedor.Rows.Add(txtDescripcion.Text.Trim, txtCosto.Text.Trim, vericontahora, verirealhora, "0", verifdiasiguiente)
            txtDescripcion.Clear()
            txtCosto.Clear()
            txtDescripcion.Focus()
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens the help topic for this toolbar, identified by the two fixed strings.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim mostrarayuda As New RutasTempoAyuda()
        mostrarayuda.ruta_tempoayuda("TOOLBAR HORARIOS COMEDOR", "Menu Procesos/Horarios comedor")
    End Sub

    ''' <summary>
    ''' Allows digits, control keys such as Backspace, and at most one decimal point in the cost
    ''' box, and rejects every other character.
    ''' </summary>
    Private Sub txtCosto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCosto.KeyPress
        If Char.IsDigit(e.KeyChar) Then
            e.Handled = False
            Return
        End If

        If Char.IsControl(e.KeyChar) Then
            e.Handled = False
            Return
        End If

        ' Not is applied to the Integer returned by IndexOf. With no point, IndexOf is -1 and Not
        ' -1 is 0 (False), so the point is allowed below. For "12.5", IndexOf is 2 and Not 2 is -3
        ' (True), so a second point is rejected.
        If (e.KeyChar) = "." And Not txtCosto.Text.IndexOf(".") Then
            e.Handled = True
            Return
        End If

        If e.KeyChar = "." Then
            e.Handled = False
            Return
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Opens the adjustments dialog for the current row. Column 6 is passed as a Boolean and column
    ''' 4 as the schedule id, and IniciarForma runs before ShowDialog so the dialog is set up before
    ''' it appears.
    ''' </summary>
    Private Sub tlsbAjustes_Click(sender As Object, e As EventArgs) Handles tlsbAjustes.Click
        Dim ajustediasig As Boolean = dgvHorasComedor.CurrentRow.Cells(6).Value
        Dim rowindex As Integer = dgvHorasComedor.CurrentRow.Cells(4).Value
        Dim MostrarFrmHorasComedor As New FrmAjustesHorarioComedor()
        MostrarFrmHorasComedor.IniciarForma(ajustediasig, rowindex)
        MostrarFrmHorasComedor.ShowDialog()
    End Sub

    ''' <summary>
    ''' Doubles single quotes so text can sit inside a quoted SQL literal, for example a'b becomes
    ''' a''b. Prefixing "" makes a Nothing value an empty string.
    ''' </summary>
    Private Function TextoSQL(valor As Object) As String
        Return Replace("" & valor, "'", "''")
    End Function
End Class
End Namespace
