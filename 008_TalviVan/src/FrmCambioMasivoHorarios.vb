' Lets the user apply one work schedule to many active employees at once. Iniciarforma must be
' called first: it loads the employee view into the grid and fills the schedule combo from the
' array it receives. The harHorarios array is filled alongside the combo so that the chosen
' description can later be turned back into a schedule id. On save, GrabacionExitosa calls the
' stored procedure once for each selected grid row, builds a per-employee result message and
' writes it to the log.
Namespace TalviVan
Public Class FrmCambioMasivoHorarios
    Public Structure stHorarios
        Dim idHorario As Integer
        Dim DescripcionHorario As String
    End Structure

    ''' <summary>
    ''' Index 0 is always left empty, so index k here matches index k of the array passed to
    ''' LlenarCombo.
    ''' </summary>
    Dim harHorarios As stHorarios()
    Dim dstHorariosEmpleado As DataSet

    Dim StrSQL As String

    ''' <summary>
    ''' The grid is loaded before the combo. Both steps are needed before the form is usable for
    ''' saving.
    ''' </summary>
    Public Sub Iniciarforma(pArHorarios As Array)
        RefrescaDataSet()
        LlenarCombo(pArHorarios)
    End Sub

    Private Sub FrmCambioMasivoHorarios_Load(sender As Object, e As EventArgs) Handles Me.Load

        '--centrar el formulario actual
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        ' Centers the form horizontally; for example, a 1920 working width and an 800 form give
        ' Left = 560.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

    End Sub

    Private Sub FrmCambioMasivoHorarios_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The exit button is hidden once the form is shown, so its mouse handlers only matter if
        ' something shows it again.
        tsbSalir.Visible = False

        '--Reestar indice del combo
        cmbHorarios.SelectedIndex = -1

        '--Enviar foco a la grilla
        dgvEmpleadosActivos.Focus()
    End Sub

    Private Sub FrmCambioMasivoHorarios_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        '--Detectar pulsado de tecla ENTER.
        If e.KeyCode = Keys.Enter Then
            ' Turns Enter into Tab so focus moves to the next control instead of triggering a
            ' default action.
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub FrmCambioMasivoHorarios_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        '--Anular ding que produce la pulsaicón de la tecla ENTER.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Public Sub RefrescaDataSet()

        Try
            StrSQL = String.Empty 'Limpiar instrucción SQL
            StrSQL = modLMDs.SELECT_Extraccion("Nomina", "vwEmpleadosActivos_API", "idEmpleado", modVariables.ini_Ad.NombreDelSistemaChecador) 'Generar instrucción SQL

            dstHorariosEmpleado = modLMDs.Obtener_dsDeSQL(StrSQL, "Nomina", "vwEmpleadosActivos_API", "Nomina", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
            ' Marks every loaded row as unchanged, so the CurrentRows view in LlenaGrid sees them
            ' as plain current rows.
            dstHorariosEmpleado.Tables(0).AcceptChanges()

            LlenaGrid(dstHorariosEmpleado.Tables(0)) 'Llenar la grilla de empleados

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, StrSQL)
        End Try

    End Sub
    Public Sub LlenaGrid(ByVal pDT As DataTable)

        Try
            ' Unbinds first so the grid drops the old view's columns before the new view and
            ' ConfiguraDgv are applied.
            dgvEmpleadosActivos.DataSource = Nothing

            ' Shows only rows with activo = 1, sorted by idEmpleado. The caller's table is left
            ' unfiltered.
            Dim dvEmpleadosActivos As New DataView(pDT, "activo=1", "idEmpleado", DataViewRowState.CurrentRows) 'Filtrar por activos.

            'Enlazar el filtro contra la grilla           
            dgvEmpleadosActivos.DataSource = dvEmpleadosActivos
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosActivos, "CambioMasivoHorarios")
            ' Counts the filtered rows the grid shows, not all rows of the table.
            tsslNumeroDeRegistros.Text = dgvEmpleadosActivos.RowCount

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Iniciando lista de empleados activos.")
        End Try


    End Sub

    Public Sub LlenarCombo(pArHorarios As Array)
        Try
            cmbHorarios.Items.Clear()
            ' Starts with one empty slot. Each loop pass grows the array by one and fills the new
            ' last slot.
            ReDim harHorarios(0)

            ' Element 0 of the incoming array is skipped. For an input of length 3, the combo gets
            ' 2 items and harHorarios ends with length 3, using slots 1 and 2.
            For x As Integer = 1 To pArHorarios.GetLength(0) - 1
                cmbHorarios.Items.Add(pArHorarios(x).descripcion)
                cmbHorarios.SelectedIndex = cmbHorarios.Items.Count - 1

                '--Etiqueta
                cmbHorarios.DisplayMember = pArHorarios(x).descripcion

                '--Valor
                cmbHorarios.ValueMember = pArHorarios(x).id_horario

                '--HORARIO
                ReDim Preserve harHorarios(harHorarios.GetLength(0))
                harHorarios(harHorarios.GetLength(0) - 1).idHorario = pArHorarios(x).id_horario
                harHorarios(harHorarios.GetLength(0) - 1).DescripcionHorario = pArHorarios(x).descripcion
            Next x

            '--Reestar indice del combo
            cmbHorarios.SelectedIndex = -1
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "llenado de combo")
        End Try
    End Sub

    ''' <summary>
    ''' Matches the trimmed text against stored descriptions, skipping slot 0. If nothing matches,
    ''' it falls through and returns 0, the Integer default.
    ''' </summary>
    Public Function ExtraerIdHorario(pTexto As String) As Integer

        '--Buscar horario en el array
        For x As Integer = 1 To harHorarios.GetLength(0) - 1
            If harHorarios(x).DescripcionHorario = pTexto.Trim Then
                Return harHorarios(x).idHorario
            End If
        Next x

        '--Aún no detecto nada

    End Function

    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        ' Saving needs a schedule; SelectedIndex is reset to -1 on show and after the combo is
        ' filled.
        If cmbHorarios.SelectedIndex = -1 Then
            cmbHorarios.Focus()
            MsgBox("Seleccione el horario deseado.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, FrmPrincipal.Text)
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The form closes only when the save loop finished without an exception.
        If GrabacionExitosa() Then
            lblCambioMasivoRealizado.Text = "Cambio masivo realizado"

            Cursor = System.Windows.Forms.Cursors.Default '<--reestablecer puntero del mouse
            Close()

        End If
        Cursor = Cursors.Default

    End Sub

    Public Function GrabacionExitosa() As Boolean
        ' Stays False unless the whole loop completes.
        Dim blnRegrear As Boolean = False
        Dim strMensaje As String = String.Empty

        Try
            '--Aplicar cambios al los empleados seleccionados
            For Each r As DataGridViewRow In dgvEmpleadosActivos.SelectedRows


                ' Passes the company id, the employee id from the row, the fixed value 10 and the
                ' schedule id. A return value of 0 counts as success for that employee.
                If Ejecutar_Afectacion("EXEC SP_NOMINA_AGREGAR_MOVIMIENTOS " & gl_Ad.IdEmpresaRegistradaSeleccionada & ", " & dgvEmpleadosActivos("idEmpleado", r.Index).Value & ", 10, " & ExtraerIdHorario(cmbHorarios.Text), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Nomina", True) = 0 Then
                    strMensaje &= "Cambio horario del empleado " & dgvEmpleadosActivos("idEmpleado", r.Index).Value & " exitosamente." & vbNewLine
                Else
                    strMensaje &= "A completado el ciclo, pero NO SE PUDO hacer el cambio masivo del empleado " & dgvEmpleadosActivos("idEmpleado", r.Index).Value & vbNewLine
                End If

            Next

            ' Set even when some employees failed; those failures appear only in the message.
            blnRegrear = True

        Catch ex As SqlClient.SqlException
            LanzarFormaDeExcepciones(ex, "Ocurrió un error al ejecutar el UPDATE o alguna función CLR.")
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Ocurrió un error al ejecutar el UPDATE o alguna función CLR.")
        End Try

        ' Runs after success or after a caught exception, so the log gets whatever messages were
        ' built before any failure.
        LanzarBitacora(Me, strMensaje, "Cambio de horario aplicado masivamente.")

        Return blnRegrear
    End Function

    Private Sub dgvEmpleadosActivos_GotFocus(sender As Object, e As EventArgs) Handles dgvEmpleadosActivos.GotFocus
        tsslMensaje.Text = "Despliegue todas las opciones que necesite. Clic en el botón Aplicar para añadir incidencias y elementos a nómina."
    End Sub

    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click
        ' Selects every row, so a save then applies to all active employees in the grid.
        dgvEmpleadosActivos.SelectAll()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutasAyuda As New RutasTempoAyuda
        rutasAyuda.ruta_tempoayuda("Introduccion_y_caracteristicas_del_sistema.htm", "Al_ingresar_al_sistema.htm")
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open-door image while the pointer is over the button; MouseLeave restores the
        ' closed one.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub
End Class
End Namespace
