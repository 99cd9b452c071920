' Handles the deletion stage, selection events and toolbar/menu actions of the form that pulls
' attendance records from terminals. Picking a date range stores it, applies the employee filter
' and starts extraction. HabilitarBotones then moves the toolbar between a start state, a
' data-pulled state and a delete state, and the delete button runs the per-terminal deletion loop,
' which sends its outcome text to the log form. The form-level _registrosTable,
' _selectedTerminalId and _eventosForm fields are shared across these methods, and moving to a
' different terminal in the grid discards the records already pulled.
Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

#Region "Funciones"
    ''' <summary>
    ''' Builds a SQL batch for one employee id and date. The three SET options come first so they
    ''' apply to the whole batch, and terminal type 2 selects a different opening fragment than any
    ''' other type. pFecha is inserted four times verbatim between fixed fragments, so it must
    ''' already be in the text form the query expects.
    ''' </summary>
    Public Function stringNoRepetirRegistros(ByVal pIdEmpleadoRegistrado As Integer, ByVal pFecha As String, ByVal tipoTerminal As Integer) As String
        Dim strFiltro As String = String.Empty
        Dim strSQL As String = String.Empty

        strSQL += "SET ANSI_PADDING ON " & ControlChars.NewLine
        strSQL += "SET ANSI_WARNINGS ON " & ControlChars.NewLine
        strSQL += "SET ARITHABORT ON " & ControlChars.NewLine
        If tipoTerminal = 2 Then
            strSQL += ResourceStringBank.GetDecodedText(1801997642, 1694194240, 1081720474)
        Else
            strSQL += ResourceStringBank.GetDecodedText(61979964, 1694194190, 1081720552)
        End If
        strSQL += ResourceStringBank.GetDecodedText(1039264594, 1694194178, 1081720530)
        strSQL = strSQL & ResourceStringBank.GetDecodedText(922146537, 1694194642, 1081720558) & pIdEmpleadoRegistrado
        strSQL += ResourceStringBank.GetDecodedText(1441087329, 1694194634, 1081720534)
        strSQL += ResourceStringBank.GetDecodedText(275448894, 1694194018, 1081719990)
        strSQL += ResourceStringBank.GetDecodedText(530770557, 1694194014, 1081720538)
        strSQL = strSQL & ResourceStringBank.GetDecodedText(700168471, 1694193936, 1081720468) & pFecha &
                 ResourceStringBank.GetDecodedText(1281310953, 1694181004, 1081720410) & pFecha &
                 ResourceStringBank.GetDecodedText(981437701, 1694180872, 1081720410) & pFecha &
                 ResourceStringBank.GetDecodedText(2048187078, 1694181252, 1081720410) & pFecha &
                 ResourceStringBank.GetDecodedText(1897667295, 1694181246, 1081720532)
        strSQL += ResourceStringBank.GetDecodedText(1023331401, 1694181192, 1081720556)
        ' The result is assigned to the function name and also returned; both give the same
        ' string.
        stringNoRepetirRegistros = strSQL
        Return stringNoRepetirRegistros
    End Function

    Public Sub LanzarFormaEventosGenerados()
        ' The body runs exactly once, because Exit Do ends the loop on the first pass; the Do only
        ' serves as a block.
        Do
            ' Lets pending window messages run before the query below blocks the UI thread.
            My.Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor
            'Catalogo de Registros de la Tabla
            Dim dsRegistros As DataSet = Obtener_dsDeSQL("" & ResourceStringBank.GetDecodedText(1448971633, 1694194412, 1081720464),
                                                         "ZK_IdRegistro",
                                                         "ZK_IdRegistro",
                                                         "ZK_IdRegistro",
                                                         ini_Ad.NombreDelSistemaChecador,
                                                         ini_Ad.BaseDatosInstanciaTalviVan,
                                                         True)
            ' No row filter, sorted by ZK_IdRegistro over current rows only, so the events form
            ' receives the records in id order.
            Dim dvEventosGenerados As New DataView(dsRegistros.Tables(0),
                                                   String.Empty,
                                                   "ZK_IdRegistro",
                                                   DataViewRowState.CurrentRows)
            ' The events form opens only when the query returned rows; otherwise only the cursor
            ' is reset.
            If dsRegistros.Tables(0).Rows.Count <> 0 Then
                ' The stored events form is reused unless it was never created or has already been
                ' disposed, in which case a new one is built.
                If _eventosForm Is Nothing OrElse _eventosForm.IsDisposed Then
                    _eventosForm = New FrmZKEventosGenerados
                Else
                    _eventosForm.BringToFront()
                End If
                _eventosForm.IniciarForma(dvEventosGenerados)
                _eventosForm.ShowDialog()
                _eventosForm.Close()
            End If
            Me.Cursor = Cursors.Default
            Exit Do
        Loop
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then handles each selected terminal row: it picks a terminal object
    ''' by the row's Clave, shows a progress window, asks the terminal to delete, and appends a
    ''' result line to strMensaje. Answering No shows a single "nothing deleted" box; answering Yes
    ''' sends the accumulated text to the log form instead.
    ''' </summary>
    Public Sub EliminarRegistrosDeLasTerminales()
        Me.Cursor = Cursors.WaitCursor
        ' Declared as Object, so every call on zkTerminal is late-bound, and each of the three
        ' terminal objects must expose the methods called below.
        Dim zkTerminal As New Object
        Dim strNumTerminal As String = String.Empty
        Dim strMensaje As String = String.Empty
        Dim strMensajeSinEliminar As String = String.Empty
        Dim EliminacionCorrecta As String

        ' vbDefaultButton2 makes No the default button, so pressing Enter cancels the deletion.
        If MsgBox("Está a punto de eliminar los registros del rango de fechas y terminales elegidos. ¿Seguro que es necesario hacerlo?", vbYesNo + vbDefaultButton2, "Eliminación de los Registros de las Terminales") = MsgBoxResult.Yes Then
            EliminacionCorrecta = String.Empty
            For Each rFila In dgvTerminales.SelectedRows
                strNumTerminal = dgvTerminales.Item("Clave", rFila.Index).Value.ToString.Trim
                ' ZK_BYN is the default; only the two other Clave values below switch to ZK_TFT or
                ' ZK_IFA, so any unlisted terminal is handled by ZK_BYN.
                zkTerminal = ZK_BYN
                If strNumTerminal = "100224100108" Then
                    zkTerminal = ZK_BYN
                ElseIf strNumTerminal = "1679364001130002" Then
                    zkTerminal = ZK_TFT
                ElseIf strNumTerminal = "1402364031000006" Then
                    zkTerminal = ZK_IFA
                End If
                Call HabilitarShowWindow("Eliminando registro(s) de la terminal : " & dgvTerminales.Item("Clave", rFila.Index).Value, Color.White, Color.Blue, False, "Eliminación de Registros de una Terminal")
                'eliminando los registros del empleados dado
                EliminacionCorrecta = zkTerminal.EliminarRegistroDeLaTerminalV2(ResourceStringBank.GetDecodedText(1173187248, 1694191718, 1081720526),
                                                          dgvTerminales.Item("Clave", rFila.Index).Value,
                                                          dgvTerminales.Item("Nombre", rFila.Index).Value,
                                                          dgvTerminales.Item("Nombre", rFila.Index).Value)
                ' Only the first 16 characters are compared, so a reply such as "Eliminación
                ' exitosa..." is cut to "Eliminación exit" and matches below. A reply with neither
                ' prefix adds no line to the message.
                EliminacionCorrecta = Mid(EliminacionCorrecta, 1, 16)
                ' For this prefix the record is read back to check what happened: "No Verify Code"
                ' counts as deleted, "Ok" as still present, and any other reply adds nothing. CLng
                ' throws if Clave is not numeric.
                If EliminacionCorrecta = "Medio de comunic" Then 'No se conecto con la terminal
                    Dim strNumRegistro As String = zkTerminal.Leer_Registro_EmpleadoV2(CLng(dgvTerminales.Item("Clave", rFila.Index).Value)) 'Verificando que se haya borrado el registro
                    If strNumRegistro = "No Verify Code" Then 'Se Borro el Registro
                        ' Select returns an array, so removing rows inside this loop does not
                        ' disturb the enumeration. The grid is unbound and the count refreshed so
                        ' the screen matches the reduced table.
                        For Each r As DataRow In _registrosTable.Select("ZK_IdRegistro=" & dgvTerminales.Item("Clave", rFila.Index).Value)
                            _registrosTable.Rows.Remove(r)
                        Next
                        dgvRegistros.DataSource = Nothing
                        ' The "000" format pads the count to three digits, for example 7 becomes
                        ' "007".
                        Me.tsslNumRegistrosTodasTerminales.Text = Format(_registrosTable.Rows.Count, "000")
                        ' Right(…, 3) keeps only the last three characters of the prefix plus
                        ' Clave, so a Clave ending in 108 is shown as "108".
                        strMensaje += ControlChars.NewLine & "El Registro:  " & Microsoft.VisualBasic.Right(ResourceStringBank.GetDecodedText(1070007018, 1694195454, 1081720536) & dgvTerminales.Item("Clave", rFila.Index).Value, 3) &
                                            " ...fue eliminado correctamente"
                    ElseIf strNumRegistro = "Ok" Then 'No se borro
                        strMensaje += ControlChars.NewLine & "El Registro:  " & Microsoft.VisualBasic.Right(ResourceStringBank.GetDecodedText(652126677, 1694195266, 1081720536) & dgvTerminales.Item("Clave", rFila.Index).Value, 3) &
                                            " NO fue eliminado, es momento de intentarlo de nuevo..."
                    End If
                ElseIf EliminacionCorrecta = "Eliminación exit" Then 'se logro borrar
                    strMensaje += ControlChars.NewLine & "El registro:  " & Microsoft.VisualBasic.Right(ResourceStringBank.GetDecodedText(1627304942, 1694195626, 1081720536) & dgvTerminales.Item("Clave", rFila.Index).Value, 3) &
                                        " Fue eliminado correctamente"
                End If
                ' A second call on the same terminal object, with the method name resolved at run
                ' time by CallByName and three grid column values as arguments; its reply is
                ' converted to String and overwrites EliminacionCorrecta.
                EliminacionCorrecta = CStr(CallByName(zkTerminal, ResourceStringBank.GetDecodedText(1691582779, 1694195480, 1081720568), CallType.Method,
                                                      ResourceStringBank.GetDecodedText(1764943500, 1694195462, 1081720520),
                                                      dgvTerminales.Item(ResourceStringBank.GetDecodedText(748088730, 1694194924, 1081720520), rFila.Index).Value,
                                                      dgvTerminales.Item(ResourceStringBank.GetDecodedText(116442768, 1694194890, 1081720514), rFila.Index).Value,
                                                      dgvTerminales.Item(ResourceStringBank.GetDecodedText(373087766, 1694194846, 1081720572), rFila.Index).Value))
                ' The progress window is closed once per terminal, after both calls for that row.
                Call InhabilitarShowWindow()

            Next
            Call HabilitarBotones(ResourceStringBank.GetDecodedText(515693218, 1694194804, 1081720514))
        Else
            strMensajeSinEliminar = "No se Borró ningún registro... "
            Call HabilitarBotones("L")
        End If

        Me.Cursor = Cursors.Default

        ' strMensajeSinEliminar is filled only on the No branch, so its length decides which
        ' report is shown.
        If Len(strMensajeSinEliminar) > 0 Then
            MsgBox(strMensajeSinEliminar, vbInformation + vbDefaultButton1, "Eliminación de Registros")
        Else
            LanzarBitacora(Me, strMensaje, "Borrado de Registros de Terminales")
        End If

    End Sub

#End Region

#Region "Form"


    ''' <summary>
    ''' Sorting reorders the rows, so the grid is repainted in the two colors after every sort.
    ''' </summary>
    Private Sub HandleGridColoring(sender As Object, e As EventArgs) Handles dgvTerminales.Sorted
        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
    End Sub

#Region "Control de los Eventos de Seleccion"
    ''' <summary>
    ''' Runs on CellEnter, not only on clicks. It acts only when AccessibleDescription is set and is
    ''' not "Ninguno". The pulled records are cleared only when the current row's Clave differs from
    ''' the stored one, so re-entering the same terminal keeps them.
    ''' </summary>
    Private Sub HandleTerminalCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTerminales.CellEnter
        If dgvTerminales.AccessibleDescription <> Nothing And dgvTerminales.AccessibleDescription <> "Ninguno" Then
            If _selectedTerminalId <> dgvTerminales.Item("Clave", dgvTerminales.CurrentRow.Index).Value Then
                _selectedTerminalId = dgvTerminales.Item("Clave", dgvTerminales.CurrentRow.Index).Value
                Call LimpiarVentana()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the pulled-data view: empties the table, unbinds the grid, sets both counters to
    ''' "000" and restores the caption.
    ''' </summary>
    Public Sub LimpiarVentana()
        _registrosTable.Rows.Clear()
        dgvRegistros.DataSource = Nothing
        Me.tsslNumRegistrosTodasTerminales.Text = "000"
        Me.tsslNumRegistrosNoSincronizados.Text = "000"
        Me.lblRegistrosDeLasTerminales.Text = "Registros de las Terminales de Asistencia "
    End Sub

    ''' <summary>
    ''' Action codes other than I, P and G fall through the Select and leave every button as it is.
    ''' </summary>
    Public Sub HabilitarBotones(ByVal pAccion As String)
        'Acciones: L, I, P, G
        Select Case pAccion
            Case "I" 'Inicio
                ' The terminal count is parsed from the status label text. Both branches keep the
                ' terminal grid enabled and turn off save, back and delete.
                If CInt(tsslNumeroDeTerminales.Text) > 0 Then
                    tsbSeleccionarTodas.Enabled = True
                    tsbExtraer.Enabled = True
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                    tsbEliminar.Enabled = False
                    dgvTerminales.Enabled = True
                Else
                    tsbSeleccionarTodas.Enabled = False
                    tsbExtraer.Enabled = False
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                    tsbEliminar.Enabled = False
                    dgvTerminales.Enabled = True
                End If
                ' Returning to the start state always discards any records already pulled.
                Call LimpiarVentana()
                dgvTerminales.Focus()
            Case "P" 'Jalando o Muestreando datos de la terminal
                ' When rows were pulled, the terminal grid is locked and save/back are enabled;
                ' when none were, the form returns to selection. Delete is off in either case.
                If dgvRegistros.Rows.Count > 0 Then
                    tsbSeleccionarTodas.Enabled = False
                    tsbExtraer.Enabled = False
                    tsbGrabar.Enabled = True
                    tsbVolver.Enabled = True
                    dgvTerminales.Enabled = False
                    dgvRegistros.Focus()
                Else
                    tsbSeleccionarTodas.Enabled = True
                    tsbExtraer.Enabled = True
                    tsbGrabar.Enabled = False
                    tsbVolver.Enabled = False
                    dgvTerminales.Enabled = True
                    dgvTerminales.Focus()
                End If
                tsbEliminar.Enabled = False
            ' Only back and delete stay enabled, and the terminal grid is locked so the selection
            ' cannot change while records are being deleted.
            Case "G" 'Borrar registros de una terminal
                tsbSeleccionarTodas.Enabled = False
                tsbExtraer.Enabled = False
                tsbGrabar.Enabled = False
                tsbVolver.Enabled = True
                tsbEliminar.Enabled = True
                dgvTerminales.Enabled = False
                dgvRegistros.Focus()
        End Select
    End Sub

#End Region

#Region "OPCIONES DE MENÚ"
    Private Sub HandleDeleteClick(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        ' Deletion runs only when the records grid has rows.
        If dgvRegistros.Rows.Count > 0 Then
            Call EliminarRegistrosDeLasTerminales()
        End If
    End Sub

    Private Sub HandleBackClick(sender As Object, e As EventArgs) Handles tsbVolver.Click
        ' The start state clears the pulled records; the date labels are then blanked as well.
        Call HabilitarBotones("I")
        Me.lblFechaInicial.Text = ""
        Me.lblFechaFinal.Text = ""
    End Sub
#End Region

#End Region

#Region "Tool Bar "
    ''' <summary>
    ''' In Debug builds this handler returns immediately.
    ''' </summary>
    Private Sub HandleHelpClick(sender As Object, e As EventArgs) Handles tsbAyuda.Click
#If Debug Then
Exit Sub
#End If
        Dim ZKAyuda As New RutasTempoAyuda
        ZKAyuda.ruta_tempoayuda("ZKExtraccionDeRegistrosDesdeTerminales.pdf", "Catálogo de Terminales y Registros de Asistencia")
    End Sub
    ''' <summary>
    ''' In Debug builds the exit button does not close the form.
    ''' </summary>
    Private Sub HandleExitClick(sender As Object, e As EventArgs) Handles tsbSalir.Click
#If Debug Then
        Exit Sub
#End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles MouseMove rather than MouseEnter, so the image is set again on every pointer
    ''' movement over the button.
    ''' </summary>
    Private Sub HandleExitButtonMouseEnter(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub HandleExitButtonMouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub

#End Region

#Region "MENÚ DE RANGO DE FECHAS "

    Private Sub HandleDateRangeClick(sender As Object, e As EventArgs) Handles tsmiRangoDeFechas.Click

        Dim RangoDeFechas As New FrmRangoDeFechas
        ' The dialog opens with both ends of the range set to the current date and time.
        Call RangoDeFechas.IniciarForma(Now, Now)
        RangoDeFechas.ShowDialog()
        ' Only OK stores the range. Any other result leaves the previous dates and does nothing
        ' else. The dates are stored before the filter and extraction calls run.
        If RangoDeFechas.DialogResult = Windows.Forms.DialogResult.OK Then
            _fechaInicial = RangoDeFechas.dtpDesde.Value
            _endDate = RangoDeFechas.dtpHasta.Value
            Me.lblFechaInicial.Text = Format(_fechaInicial, "dd/MM/yyyy")
            Me.lblFechaFinal.Text = Format(_endDate, "dd/MM/yyyy")
            Call ApplyEmployeeFilter(False)
            Call StartExtraction()
        Else
            Exit Sub
        End If
    End Sub

#End Region

End Class

End Namespace
