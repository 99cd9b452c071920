' Lets the user manage canteen meal schedules for employees: it guards the schedule grid, adds
' schedules picked in a child dialog, syncs the day checkboxes with the main checkbox, and opens
' the related integration, query and incident dialogs. Employee lookups by code, name or PIN all
' go through ConsultaF3F4F5COMEDOR, which returns -999 when no employee was chosen; otherwise
' EnfocarEmpleadoEnGrid moves the grid's current cell to that employee. The employee grid and the
' schedule grid share state: changing the employee filter or running an adjustment reloads one of
' three datasets and clears the schedule rows. Database changes go through Ejecutar_Afectacion
' with a command text built into _affectationCommand, both for a single employee and, on closing,
' for every registered row.
Imports System.Data
Imports TalviVan.modFunciones
Imports TalviVan.modLMDs
Imports TalviVan.modVariables

Namespace TalviVan
Partial Public Class FrmAjustesComedor
    Inherits System.Windows.Forms.Form

#Region "Declaracion de Forms"

    ''' <summary>
    ''' Cached dialog instances. Each handler reuses one until it is disposed, so the state a dialog
    ''' held after its last ShowDialog carries into the next opening.
    ''' </summary>
    Private _saveForm As FrmGrabarComedor
    Private _integrationQueryForm As FrmConsultaIntegracionComedor
    Private _integrationForm As FrmIntegracionComedor

#End Region

#Region "Variables Locales"

#End Region

#Region "Evento Nuevo"

    ''' <summary>
    ''' Adds schedules chosen in FrmGrabarComedor to dgvHorariosComedor. It works only when at least
    ''' one employee is registered and the dialog returns OK. Selected names already in the grid are
    ''' dropped from Seleccionados and reported, and the rest are appended as rows. Example: the
    ''' grid holds "Comida" and the user picks "Comida" and "Cena"; "Comida" is removed and listed
    ''' in the message, and only "Cena" is added.
    ''' </summary>
    Private Sub OnAddSchedulesClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cadena As String = String.Empty

        If dgvEmpleadosRegistrados.Rows.Count = 0 Then
            MsgBox("No Hay Empleados Registrados ", MsgBoxStyle.Exclamation, "TalviVan")
        Else
            Try
                ' A form that was shown modally and then closed is hidden, not disposed, so the
                ' instance is rebuilt only after it has really been disposed.
                If _saveForm Is Nothing OrElse _saveForm.IsDisposed Then
                    _saveForm = New FrmGrabarComedor
                Else
                    _saveForm.BringToFront()
                End If

                _saveForm.ShowDialog(Me)

                'Evento Agregar horario de comedor  
                If _saveForm.DialogResult = Windows.Forms.DialogResult.OK Then
                    ' With an empty grid there is nothing to clash with, so the duplicate scan is
                    ' skipped and an empty selection gets its own message.
                    If dgvHorariosComedor.Rows.Count > 0 Then 'Existen horarios
                        ' An empty selection here is reported as all repeated, even if the user
                        ' picked nothing at all.
                        If _saveForm.Seleccionados.Rows.Count = 0 Then
                            MsgBox("Horarios de comida repetidos. No se registró ningun horario", MsgBoxStyle.Critical, "TalviVan")
                        Else ' no se encuentra el horario de comida seleccionado por el usuaria
                            ' Compares every grid row with every selected row by name. Select()
                            ' returns an array, so removing a matched row from Seleccionados does
                            ' not change the set being iterated.
                            For Each rowgrid As DataGridViewRow In dgvHorariosComedor.Rows
                                For Each rowtabla As DataRow In _saveForm.Seleccionados.Select
                                    ' The grid column header contains spaces, while the table
                                    ' column uses the joined name; both must stay as written for
                                    ' the match to work.
                                    If CStr(rowgrid.Cells("Nombre del horario").Value = rowtabla("NombreDelHorario")) Then
                                        cadena += rowtabla("NombreDelHorario") & " no se registro. El horario de comida ya existe" & vbCr
                                        _saveForm.Seleccionados.Rows.Remove(rowtabla)
                                    End If
                                Next
                            Next
                            ' Duplicates were found: they are reported first, then any remaining
                            ' selections are added below.
                            If cadena.Length > 0 Then
                                cadena = cadena & "  "
                                MsgBox(cadena, MsgBoxStyle.Critical, "TalviVan")
                                If _saveForm.Seleccionados.Rows.Count > 0 Then
                                    For i As Int16 = 0 To _saveForm.Seleccionados.Rows.Count - 1
                                        ' The nine values fill the grid columns in order: four
                                        ' True checkboxes for columns 0 to 3, then name, entry
                                        ' time, exit time and grace time for columns 4 to 7, and a
                                        ' final True for column 8.
                                        dgvHorariosComedor.Rows.Add(True, True, True, True, _saveForm.Seleccionados.Rows(i)("NombreDelHorario"), _saveForm.Seleccionados.Rows(i)("HoraDeEntrada"), _saveForm.Seleccionados.Rows(i)("HoraDeSalida"), _saveForm.Seleccionados.Rows(i)("TiempoDeGracia"), True)
                                    Next
                                    dgvHorariosComedor.Refresh()
                                    dgvHorariosComedor.Update()
                                    ' The column layout is set again after each add. Only the four
                                    ' checkbox columns stay editable, columns 4 and 8 are hidden,
                                    ' and the time columns are read-only.
                                    dgvHorariosComedor.Columns(0).Visible = True
                                    dgvHorariosComedor.Columns(4).Visible = False
                                    dgvHorariosComedor.Columns(8).Visible = False
                                    dgvHorariosComedor.Columns(1).ReadOnly = False
                                    dgvHorariosComedor.Columns(2).ReadOnly = False
                                    dgvHorariosComedor.Columns(3).ReadOnly = False
                                    dgvHorariosComedor.Columns(4).ReadOnly = True
                                    dgvHorariosComedor.Columns(5).ReadOnly = True
                                    dgvHorariosComedor.Columns(6).ReadOnly = True
                                    dgvHorariosComedor.Columns(7).ReadOnly = True
                                    dgvHorariosComedor.Columns(0).Width = 68
                                    dgvHorariosComedor.Columns(1).Width = 40
                                    dgvHorariosComedor.Columns(2).Width = 40
                                    dgvHorariosComedor.Columns(3).Width = 40
                                    dgvHorariosComedor.Columns(5).Width = 200
                                    dgvHorariosComedor.Columns(6).Width = 118
                                    dgvHorariosComedor.Columns(7).Width = 118
                                End If
                            Else
                                If _saveForm.Seleccionados.Rows.Count = 0 Then
                                    MsgBox("Horarios de comida repetidos. No se registró ningun horario", MsgBoxStyle.Critical, "TalviVan")
                                Else
                                    For i As Int16 = 0 To _saveForm.Seleccionados.Rows.Count - 1
                                        dgvHorariosComedor.Rows.Add(True, True, True, True, _saveForm.Seleccionados.Rows(i)("NombreDelHorario"), _saveForm.Seleccionados.Rows(i)("HoraDeEntrada"), _saveForm.Seleccionados.Rows(i)("HoraDeSalida"), _saveForm.Seleccionados.Rows(i)("TiempoDeGracia"), True)
                                    Next
                                    dgvHorariosComedor.Refresh()
                                    dgvHorariosComedor.Update()
                                    dgvHorariosComedor.Columns(0).Visible = True
                                    dgvHorariosComedor.Columns(4).Visible = False
                                    dgvHorariosComedor.Columns(8).Visible = False
                                    dgvHorariosComedor.Columns(1).ReadOnly = False
                                    dgvHorariosComedor.Columns(2).ReadOnly = False
                                    dgvHorariosComedor.Columns(3).ReadOnly = False
                                    dgvHorariosComedor.Columns(4).ReadOnly = True
                                    dgvHorariosComedor.Columns(5).ReadOnly = True
                                    dgvHorariosComedor.Columns(6).ReadOnly = True
                                    dgvHorariosComedor.Columns(7).ReadOnly = True
                                    dgvHorariosComedor.Columns(0).Width = 68
                                    dgvHorariosComedor.Columns(1).Width = 40
                                    dgvHorariosComedor.Columns(2).Width = 40
                                    dgvHorariosComedor.Columns(3).Width = 40
                                    dgvHorariosComedor.Columns(5).Width = 200
                                    dgvHorariosComedor.Columns(6).Width = 118
                                    dgvHorariosComedor.Columns(7).Width = 118
                                End If
                            End If

                        End If
                    Else ' no hay horarios registrados
                        If _saveForm.Seleccionados.Rows.Count = 0 Then
                            MsgBox("No ha seleccionado ningun horario de comida para registrar", MsgBoxStyle.Critical, "TalviVan")
                        Else
                            For i As Int16 = 0 To _saveForm.Seleccionados.Rows.Count - 1
                                dgvHorariosComedor.Rows.Add(True, True, True, True, _saveForm.Seleccionados.Rows(i)("NombreDelHorario"), _saveForm.Seleccionados.Rows(i)("HoraDeEntrada"), _saveForm.Seleccionados.Rows(i)("HoraDeSalida"), _saveForm.Seleccionados.Rows(i)("TiempoDeGracia"), True)
                            Next
                            dgvHorariosComedor.Refresh()
                            dgvHorariosComedor.Update()
                            dgvHorariosComedor.Columns(0).Visible = True
                            dgvHorariosComedor.Columns(4).Visible = False
                            dgvHorariosComedor.Columns(8).Visible = False
                            dgvHorariosComedor.Columns(1).ReadOnly = False
                            dgvHorariosComedor.Columns(2).ReadOnly = False
                            dgvHorariosComedor.Columns(3).ReadOnly = False
                            dgvHorariosComedor.Columns(4).ReadOnly = True
                            dgvHorariosComedor.Columns(5).ReadOnly = True
                            dgvHorariosComedor.Columns(6).ReadOnly = True
                            dgvHorariosComedor.Columns(7).ReadOnly = True
                            dgvHorariosComedor.Columns(0).Width = 68
                            dgvHorariosComedor.Columns(1).Width = 40
                            dgvHorariosComedor.Columns(2).Width = 40
                            dgvHorariosComedor.Columns(3).Width = 40
                            dgvHorariosComedor.Columns(5).Width = 200
                            dgvHorariosComedor.Columns(6).Width = 118
                            dgvHorariosComedor.Columns(7).Width = 118
                        End If
                    End If

                End If

            Catch ex As System.Exception
                ' Any failure while showing the dialog or adding rows is passed to the shared
                ' exception form with this context label.
                LanzarFormaDeExcepciones(ex, "Seleccionar Horario De Comedor")
            End Try
        End If ' dgvEmpleadosRegistrados.Rows.Count
        ' Runs even when no employees exist or an exception occurred, so the grid is recolored
        ' after every click.
        ColorearGRILLA(dgvHorariosComedor, Color.White, Color.Lavender)
    End Sub


#End Region

#Region "Evento Guardar"

#End Region

#Region "Evento Eliminar"

    ''' <summary>
    ''' Removes the selected schedule rows from the grid only; no database command is issued here.
    ''' </summary>
    Private Sub OnRemoveSelectedRowsClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim renglon As DataGridViewRow
        Dim dgvSeleccion As DataGridViewSelectedRowCollection

        ' SelectedRows builds a new collection each time it is read, so capturing it once lets the
        ' loop remove rows without changing what it iterates.
        dgvSeleccion = dgvHorariosComedor.SelectedRows
        For Each renglon In dgvSeleccion
            dgvHorariosComedor.Rows.Remove(renglon)
        Next

    End Sub
#End Region

#Region "Evento Consulta"

    ''' <summary>
    ''' Shows the integration query dialog modally, reusing the cached instance like the other
    ''' dialogs.
    ''' </summary>
    Private Sub OnConsultIntegrationClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _integrationQueryForm Is Nothing OrElse _integrationQueryForm.IsDisposed Then
            _integrationQueryForm = New FrmConsultaIntegracionComedor
        Else
            _integrationQueryForm.BringToFront()
        End If

        _integrationQueryForm.ShowDialog(Me)

    End Sub

#End Region

#Region "Evento Imprimir"

#End Region


#Region "Evento Cancelar"

#End Region

#Region "Evento Salir"


#End Region

#Region "Evento RowsEnter Detalle Horario de acceso"

    ''' <summary>
    ''' Keeps checkbox column 0 consistent with day columns 1 to 3. It reads EditedFormattedValue so
    ''' the value the user just toggled counts before it is committed.
    ''' </summary>
    Private Sub OnScheduleCellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Try

            If dgvHorariosComedor.Rows.Count > 0 Then
                Dim blvalida As Boolean = True
                Dim vPrincipal As Boolean = CType(dgvHorariosComedor.CurrentRow.Cells(0).EditedFormattedValue, Boolean)
                Dim vLunes As Boolean = CType(dgvHorariosComedor.CurrentRow.Cells(1).EditedFormattedValue, Boolean)
                Dim vMartes As Boolean = CType(dgvHorariosComedor.CurrentRow.Cells(2).EditedFormattedValue, Boolean)
                Dim vSemana As Boolean = CType(dgvHorariosComedor.CurrentRow.Cells(3).EditedFormattedValue, Boolean)
                ' This is the value of whichever cell was clicked, not of a fixed column.
                Dim vValue As Boolean = Convert.ToBoolean(dgvHorariosComedor.CurrentCell.EditedFormattedValue)

                ' If any day box is unchecked, the main box is cleared and blvalida records that
                ' not all days were on.
                If vLunes = False Then
                    dgvHorariosComedor.CurrentRow.Cells(0).Value = False
                    blvalida = False
                End If

                If vMartes = False Then
                    dgvHorariosComedor.CurrentRow.Cells(0).Value = False
                    blvalida = False
                End If

                If vSemana = False Then
                    dgvHorariosComedor.CurrentRow.Cells(0).Value = False
                    blvalida = False
                End If

                ' Checking the main box turns all three day boxes on. This runs after the day
                ' checks above, so it wins over them for the day cells.
                If vPrincipal = True Then
                    dgvHorariosComedor.CurrentRow.Cells(1).Value = True
                    dgvHorariosComedor.CurrentRow.Cells(2).Value = True
                    dgvHorariosComedor.CurrentRow.Cells(3).Value = True
                End If
                ' Clears all days only when the main box is off, the clicked cell is off, and
                ' every day was on. Example: unchecking column 0 while columns 1 to 3 are checked
                ' clears columns 1 to 3, but unchecking column 2 only clears column 0.
                If vPrincipal = False And vValue = False And blvalida = True Then
                    dgvHorariosComedor.CurrentRow.Cells(1).Value = False
                    dgvHorariosComedor.CurrentRow.Cells(2).Value = False
                    dgvHorariosComedor.CurrentRow.Cells(3).Value = False
                End If

            End If

        Catch ex As System.Exception

        Finally

        End Try

    End Sub

    Private Sub HandleNoOpClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' After the integration dialog closes, reloads the employee list that matches the filter
    ''' combo's position. Index 0 is all, 1 is with schedules, and anything else is without
    ''' schedules.
    ''' </summary>
    Private Sub OnIntegrationClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If _integrationForm Is Nothing OrElse _integrationForm.IsDisposed Then
            _integrationForm = New FrmIntegracionComedor
        Else
            _integrationForm.BringToFront()
        End If

        _integrationForm.ShowDialog(Me)

        ' The index order must match the text order checked in OnEmployeeFilterChanged, or the two
        ' paths load different lists.
        If cmbempleadoshorarios.SelectedIndex = 0 Then
            RefrescaDataset()
        ElseIf cmbempleadoshorarios.SelectedIndex = 1 Then
            RefrescaDatasetConHorarios()
        Else
            RefrescaDatasetSinHorarios()
        End If


    End Sub

    ''' <summary>
    ''' Opens the canteen incident change (FrmCambioIncidenciasComedor), which lists the canteen
    ''' schedules of the company as it is shown.
    ''' </summary>
    Private Sub OnChangeIncidentsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCambioIncidencias.Click
        ' Unlike the cached dialogs, a new instance is created each time and disposed when Using
        ' ends.
        Using frmCambio As New FrmCambioIncidenciasComedor
            frmCambio.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Loads the schedules of the employee in the clicked row. It is the same call
    ''' OnRegisteredEmployeeCellClick makes.
    ''' </summary>
    Private Sub OnEmployeeCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ObtenerHorariosSegunEmpleadoSeleccionado()
    End Sub

#End Region


    ''' <summary>
    ''' Chooses the dataset by the combo's text. Any text other than the two literals loads
    ''' employees without schedules. The schedule grid is cleared first so rows from the previous
    ''' employee do not stay.
    ''' </summary>
    Private Sub OnEmployeeFilterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cadena As String = String.Empty
        cadena = cmbempleadoshorarios.Text
        If cadena = "Todos los empleados" Then
            dgvHorariosComedor.Rows.Clear()
            RefrescaDataset()

        ElseIf cadena = "Empleados con horarios" Then
            dgvHorariosComedor.Rows.Clear()
            RefrescaDatasetConHorarios()
        Else
            dgvHorariosComedor.Rows.Clear()
            RefrescaDatasetSinHorarios()
        End If

    End Sub

    Private Sub OnRegisteredEmployeeCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ObtenerHorariosSegunEmpleadoSeleccionado()
    End Sub

    Private Sub HandleCellNoOp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub


    Public Sub edicioncelda()

    End Sub

    ''' <summary>
    ''' Asks the user to pick an employee. Unless the result is -999, it runs one command for that
    ''' id, reloads the list of employees without schedules and empties the schedule grid.
    ''' </summary>
    Private Sub OnApplyAdjustmentClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        Dim idEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, EmbeddedStringDecoder2.FetchResourceText(610497607, 41457514, 1053194150), True, EmbeddedStringDecoder2.FetchResourceText(349291554, 41457528, 1053194156))
        If idEmpleado <> -999 Then
            _affectationCommand = EmbeddedStringDecoder2.FetchResourceText(2014138863, 41457188, 1053193998) & CStr(idEmpleado)
            Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(844466942, 41457192, 1053194150), False)
            RefrescaDatasetSinHorarios()
            dgvHorariosComedor.Rows.Clear()
        End If
        ' The record count is refreshed even when the lookup was cancelled.
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, EmbeddedStringDecoder2.FetchResourceText(297093376, 41457200, 1053194154))
    End Sub

    Private Sub OnEmployeeGridShown(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)
    End Sub

    ''' <summary>
    ''' On closing, runs one command for every registered employee row, built from a prefix, the
    ''' row's cell value and a suffix, and then calls ClearMemory.
    ''' </summary>
    Private Sub ApplyEmployeeChangesOnClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If dgvEmpleadosRegistrados.RowCount > 0 Then
            For Each renglon As DataGridViewRow In dgvEmpleadosRegistrados.Rows
                _affectationCommand = EmbeddedStringDecoder2.FetchResourceText(2096294132, 41457450, 1053193998) & renglon.Cells(EmbeddedStringDecoder2.FetchResourceText(1842558802, 41457456, 1053194148)).Value & EmbeddedStringDecoder2.FetchResourceText(1483757263, 41457506, 1053194128)
                Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedStringDecoder2.FetchResourceText(397930942, 41457510, 1053194150), False)
            Next
        End If
        ClearMemory()
    End Sub

    ''' <summary>
    ''' Moves the current cell of the employee grid to the employee with the given id. The value
    ''' 99999 selects the row with the highest id instead. An id that is not found falls back to the
    ''' first row, and the grid receives focus in every case with rows.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(ByVal pIdEmpleadoRegistrado As Integer)
        If dgvEmpleadosRegistrados.RowCount > 0 Then
            Dim encontrado As Boolean = False
            Dim idMayor As Integer = -1
            Dim renglonMayor As Integer = -1
            For i As Integer = 0 To dgvEmpleadosRegistrados.RowCount - 1
                ' In 99999 mode the loop scans every row, keeping the largest value seen and its
                ' row index, with -1 as the starting floor.
                If pIdEmpleadoRegistrado = 99999 Then
                    If dgvEmpleadosRegistrados(EmbeddedStringDecoder2.FetchResourceText(1815346168, 41457736, 1053194148), i).Value > idMayor Then
                        idMayor = CInt(dgvEmpleadosRegistrados(0, i).Value)
                        renglonMayor = i
                    End If
                ElseIf dgvEmpleadosRegistrados(EmbeddedStringDecoder2.FetchResourceText(1307517862, 41457742, 1053194148), i).Value = pIdEmpleadoRegistrado Then
                    encontrado = True
                    dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados(EmbeddedStringDecoder2.FetchResourceText(2131150270, 41457758, 1053194162), i)
                    ' A match ends the scan at once, so with duplicate ids the first row wins.
                    Exit For
                End If
            Next
            If pIdEmpleadoRegistrado = 99999 Then
                dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados(EmbeddedStringDecoder2.FetchResourceText(1949370263, 41457774, 1053194162), renglonMayor)
            ElseIf Not encontrado Then
                dgvEmpleadosRegistrados.CurrentCell = dgvEmpleadosRegistrados(EmbeddedStringDecoder2.FetchResourceText(600698277, 41457790, 1053194162), 0)
            End If
            dgvEmpleadosRegistrados.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up an employee by code and focuses it in the grid. The name and PIN lookups below
    ''' follow the same pattern with different search arguments.
    ''' </summary>
    Private Sub OnLookupByCodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaCodigoF3.Click
        Dim idEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, EmbeddedStringDecoder2.FetchResourceText(1221312873, 41457722, 1053194150), True, EmbeddedStringDecoder2.FetchResourceText(331443673, 41457722, 1053194146))
        If idEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(idEmpleado)
        End If
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, EmbeddedStringDecoder2.FetchResourceText(991829828, 41457730, 1053194154))
    End Sub

    Private Sub OnLookupByNameClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaNombreF4.Click
        Dim idEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, EmbeddedStringDecoder2.FetchResourceText(1766339291, 41457710, 1053194150), True, EmbeddedStringDecoder2.FetchResourceText(261948276, 41457710, 1053194146))
        If idEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(idEmpleado)
        End If
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, EmbeddedStringDecoder2.FetchResourceText(336260378, 41457718, 1053194154))
    End Sub

    Private Sub OnLookupByPinClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusquedaPINF5.Click
        Dim idEmpleado As Integer = ConsultaF3F4F5COMEDOR(Me, EmbeddedStringDecoder2.FetchResourceText(990634312, 41457698, 1053194150), True, EmbeddedStringDecoder2.FetchResourceText(241609792, 41457698, 1053194146))
        If idEmpleado <> -999 Then
            EnfocarEmpleadoEnGrid(idEmpleado)
        End If
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, EmbeddedStringDecoder2.FetchResourceText(1790995946, 41457706, 1053194154))
    End Sub

    ''' <summary>
    ''' Opens the help content through RutasTempoAyuda, using the two texts passed to
    ''' ruta_tempoayuda.
    ''' </summary>
    Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim rutaAyuda As New RutasTempoAyuda()
        rutaAyuda.ruta_tempoayuda(EmbeddedStringDecoder2.FetchResourceText(843429147, 41457904, 1053194156), EmbeddedStringDecoder2.FetchResourceText(965353123, 41457694, 1053194124))
    End Sub
End Class
End Namespace
