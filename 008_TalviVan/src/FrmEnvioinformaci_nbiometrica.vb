' Lets the user pick a biometric terminal, see the cloud employees linked to it, and review or
' delete the commands queued for it. On load, Id_Lector and Nombre are read from Terminales_ZK
' into a DataSet, which fills the combo and a map from name to Id_Lector. Choosing a name fills
' the terminal grid and an employee grid filtered by that Id_Lector. The refresh button finds the
' terminal's id through the terminal API and fetches its commands into a field that the clear
' button later deletes one by one. A refresh enables the process button only when every fetched
' command has a return value.
Namespace TalviVan
Public Class FrmEnvioinformaciónbiometrica
    ''' <summary>
    ''' Holds the Id_Lector/Nombre rows of Terminales_ZK loaded at form load; both the combo fill
    ''' and the terminal filter read its first table.
    ''' </summary>
    Private Data_EmpleadosNuevosNubeTCS As DataSet
    ''' <summary>
    ''' Id_Lector of the currently mapped terminal, used to filter the employee list. It keeps its
    ''' previous value when a selected name is not in the map.
    ''' </summary>
    Private modeloTerminalKey As String
    Private mapeoTerminales As New Dictionary(Of String, String)
    Private IdCliente As Object
    Private EmpleadosNube_Ok As Object
    Private textoBitacora
    ''' <summary>
    ''' Last command list fetched for the selected terminal. The clear button deletes from this
    ''' list, not from the grid rows.
    ''' </summary>
    Private CTCTerminalesCMDTC As IList(Of CTCTerminalesCMD)
    Private Funciones_ComandosTC As New Funciones_Comandos

    Private Sub FrmEnvioinformaciónbiometrica_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The same Terminales_ZK query is passed in several forms to the data helpers, which build
        ' and run the SQL against the configured instance.
        Dim SqlStr As String = modLMDs.SELECT_Extraccion("*", " SELECT Id_Lector, Nombre FROM Terminales_ZK ORDER BY Nombre ", " ", modVariables.ini_Ad.NombreDelSistemaChecador)
        Data_EmpleadosNuevosNubeTCS = modLMDs.Obtener_dsDeSQL(SqlStr, " SELECT Id_Lector, Nombre FROM Terminales_ZK ORDER BY Nombre ", " SELECT Id_Lector, Nombre FROM Terminales_ZK ", "", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
        cbxTerminales_SelectedIndexChanged()
    End Sub

    ''' <summary>
    ''' A plain method despite its name, not bound to any event. It is called once from Load to fill
    ''' the combo and the name map.
    ''' </summary>
    Private Sub cbxTerminales_SelectedIndexChanged()
        For Each row As DataRow In Data_EmpleadosNuevosNubeTCS.Tables(0).Rows
            Dim terminalKey As String = row("Nombre").ToString().Trim()
            Dim terminalModelo As String = row("Id_Lector").ToString().Trim()
            cbxTerminales.Items.Add(terminalKey)

            ' Only the first terminal with a given trimmed name is mapped, and running this
            ' a second time would also add every item to the combo again.
            If Not mapeoTerminales.ContainsKey(terminalKey) Then mapeoTerminales.Add(terminalKey, terminalModelo)
        Next
    End Sub

    ''' <summary>
    ''' Resets both grids and disables the action buttons before reloading. MostrarEmpleados turns
    ''' them back on, so a failed load leaves them off.
    ''' </summary>
    Private Sub cbxTerminales_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTerminales.SelectedIndexChanged
        If cbxTerminales.SelectedIndex <> -1 Then
            dgvEmpleadosNUBE.Rows.Clear()
            dgvComandos.Rows.Clear()
            btnSeleccionarTodos.Enabled = False
            btnActualizarComandos.Enabled = False
            btnProcesar.Enabled = False
            rbtHuellaDactilar.Checked = False

            ' Obtener el nombre seleccionado en el ComboBox
            Dim nombreSeleccionado As String = cbxTerminales.SelectedItem.ToString()

            If mapeoTerminales.ContainsKey(nombreSeleccionado) Then
                modeloTerminalKey = mapeoTerminales(nombreSeleccionado)

                ' Construir la condición de filtrado
                Dim filterCondition As String = " [Nombre] = '" & nombreSeleccionado.Replace("'", "''") & "' "

                ' Filtrar las filas en DataTable
                Dim filasFiltradas As DataRow() = Data_EmpleadosNuevosNubeTCS.Tables(0).Select(filterCondition)

                ' Mostrar los datos filtrados en dgvTerminales
                Call MostrarDatosFiltrados(filasFiltradas)
            End If
            ' Runs even when the name is not mapped, in which case the filter uses the Id_Lector
            ' from the previous selection.
            Call MostrarEmpleados()
        End If
    End Sub

    Private Sub MostrarDatosFiltrados(filasFiltradas As DataRow())
        ' Limpiar el dgvTerminales antes de mostrar los datos filtrados
        dgvTerminales.Rows.Clear()

        ' Mostrar los datos filtrados en dgvTerminales
        For Each row As DataRow In filasFiltradas
            ' The first grid column carries Id_Lector, which btnActualizarComandos later reads
            ' from the selected row.
            dgvTerminales.Rows.Add({row("Id_Lector").ToString(), row("Nombre").ToString()})
        Next

    End Sub

    Private Sub MostrarEmpleados()
        Dim funcEmp As New Funciones_Empleados
        ' EmpleadosNube_Ok is typed Object, so this call and the Select below are late-bound. The
        ' result must expose Select(String) returning DataRows.
        EmpleadosNube_Ok = funcEmp.ObtenerEmpleados(Api_Resources.jwtoken, IdCliente, 0)
        EmpleadosNube_Ok = EmpleadosNube_Ok.Select(" id_lector = '" & Replace(modeloTerminalKey, "'", "''") & "' ")
        For Each rowE As DataRow In EmpleadosNube_Ok
            ' Only the first two columns of each matching employee row are shown.
            dgvEmpleadosNUBE.Rows.Add({rowE.Item(0).ToString, rowE.Item(1).ToString})
        Next
        btnSeleccionarTodos.Enabled = True
        ' Command refresh needs a terminal row to read Id_Lector from, so it stays disabled when
        ' the terminal grid is empty.
        If dgvTerminales.Rows.Count > 0 Then btnActualizarComandos.Enabled = True
        btnProcesar.Enabled = True
        rbtHuellaDactilar.Checked = True
    End Sub

    Private Sub btnSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles btnSeleccionarTodos.Click
        ' Selects all only when the grid holds at least two rows.
        If dgvEmpleadosNUBE.Rows.Count > 1 Then dgvEmpleadosNUBE.SelectAll()
    End Sub

    Private Sub btnProcesar_Click(sender As Object, e As EventArgs) Handles btnProcesar.Click
        ' Llamas a la función de LanzarBitacora
        modZK_Funciones.LanzarBitacora(Me, textoBitacora, "Enviar Información Biométrica")

        ' Stays disabled until another terminal selection, or a command refresh where every
        ' command has a return value.
        btnProcesar.Enabled = False

    End Sub
    Private Sub btnActualizarComandos_Click(sender As Object, e As EventArgs) Handles btnActualizarComandos.Click
        Dim Funciones_Terminales As New Funciones_Terminales
        Dim Terminales_Ok = Funciones_Terminales.ObtenerTerminales_TalviVan_Series_TokenCliente(Api_Resources.jwtoken, Api_Resources.model_TCSerie_Dto.tokenCliente, 1)
        Dim idTerminal As Integer
        If Terminales_Ok IsNot Nothing Then
            For Each rowTerminales As Object In Terminales_Ok
                ' Compares the late-bound tu_id_lector with the Id_Lector in the first selected
                ' terminal row. The first match wins, and if none matches, idTerminal stays 0 and
                ' is sent as is.
                If rowTerminales.tu_id_lector = dgvTerminales.SelectedRows(0).Cells(0).Value.ToString.Trim Then
                    idTerminal = rowTerminales.id_terminal
                    Exit For
                End If
            Next
        Else
            MessageBox.Show("No se pueden obtener las terminales registradas", "Información", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dgvComandos.Rows.Clear()
        ' Fetches the "Sincronizar ZK Time" commands for that terminal and keeps them for the
        ' clear button.
        CTCTerminalesCMDTC = Funciones_ComandosTC.ObtenerComandos(Api_Resources.jwtoken, IdCliente, idTerminal, "Sincronizar ZK Time")
        Dim MensajeDeEstado As String
        Dim Procesados As Integer = 0
        Dim ProcesadosCorrectamente As Integer = 0
        Dim ProcesadosIncorrectamente As Integer = 0
        Dim TotalCMDSend As Integer = 0

        If CTCTerminalesCMDTC IsNot Nothing Then
            TotalCMDSend = CTCTerminalesCMDTC.Count
            lblComandosTotateles.Text = TotalCMDSend
            For Each rowTerminalesCMD As CTCTerminalesCMD In CTCTerminalesCMDTC
                Dim DescripcionComando = rowTerminalesCMD.comando & " - " & rowTerminalesCMD.subcomando & " - " & rowTerminalesCMD.tipoTabla
                ' A command counts as processed when cmdReturn has any value, and as correct only
                ' when it is 0. For example, returns 0, 5 and one empty with no transmission time
                ' give Procesados=2, correct=1, incorrect=2, total=3. Because 2≠3, the process
                ' button is not enabled.
                If rowTerminalesCMD.cmdReturn = 0 Then
                    MensajeDeEstado = "Procesado Correctamente"
                    Procesados += 1
                    ProcesadosCorrectamente += 1
                Else
                    ' An empty return is pending when the command was never transmitted, and "No
                    ' definido" when it was transmitted but has no answer. Both count as incorrect
                    ' but not processed.
                    If rowTerminalesCMD.cmdReturn Is Nothing Then
                        If rowTerminalesCMD.cmdTransTimes Is Nothing Then
                            MensajeDeEstado = "Pendiente por Procesar"
                            ProcesadosIncorrectamente += 1
                        Else
                            MensajeDeEstado = "No definido"
                            ProcesadosIncorrectamente += 1
                        End If
                    Else
                        MensajeDeEstado = "Error Retorno: " & rowTerminalesCMD.cmdReturn
                        Procesados += 1
                        ProcesadosIncorrectamente += 1
                    End If

                End If
                Dim IndiceFila = dgvComandos.Rows.Add(DescripcionComando, rowTerminalesCMD.cmdCommitTimes, rowTerminalesCMD.cmdTransTimes, rowTerminalesCMD.cmdOverTime, MensajeDeEstado)
                Dim CurrentRow As DataGridViewRow = dgvComandos.Rows(IndiceFila)
                ' Labels are rewritten on every pass, so after the loop they show the final
                ' counts.
                lblComandosProcesados.Text = ProcesadosCorrectamente
                lblComandosNoProcesados.Text = ProcesadosIncorrectamente
                ' Row colours: green for return 0, IndianRed for any other return, light gray for
                ' pending, light sky blue for "No definido".
                If rowTerminalesCMD.cmdReturn IsNot Nothing Then
                    Call CambiarColor(CurrentRow, rowTerminalesCMD.cmdReturn)
                ElseIf MensajeDeEstado = "Pendiente por Procesar" Then
                    CurrentRow.DefaultCellStyle.BackColor = Color.LightGray
                Else
                    CurrentRow.DefaultCellStyle.BackColor = Color.LightSkyBlue
                End If
            Next
            ' Clearing is offered only after a non-null fetch, which guarantees CTCTerminalesCMDTC
            ' was set.
            btnLimpiarComandos.Enabled = True
        Else
            lblComandosTotateles.Text = 0
            lblComandosProcesados.Text = 0
            lblComandosNoProcesados.Text = 0
            MessageBox.Show("No existe la comandos a procesar", "Información", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' With no command list, both counters are 0, so the process button is enabled.
        If Procesados = TotalCMDSend Then btnProcesar.Enabled = True
    End Sub

    Private Sub tsbOpcionesAvanzadas_Click(sender As Object, e As EventArgs) Handles tsbOpcionesAvanzadas.Click
        Dim frmOpciones As New FrmOpcionesAvanzadas
        MessageBox.Show("", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Shown modally, then disposed once the dialog closes.
        frmOpciones.ShowDialog()
        frmOpciones.Dispose()
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Estado is the command's return code: 0 means success and any other value means failure.
    ''' </summary>
    Private Sub CambiarColor(fila As DataGridViewRow, Estado As Integer)
        If Estado = 0 Then
            fila.DefaultCellStyle.BackColor = Color.LightGreen
        Else
            fila.DefaultCellStyle.BackColor = Color.IndianRed
        End If
    End Sub

    Private Sub lblComandos_Click(sender As Object, e As EventArgs) Handles lblComandos.Click
        MsgBox("Información de ayuda." & vbCrLf & "" & vbCrLf & "Equivale a UsuarioInfo, en el cual se.", vbInformation, "TalviVan")
    End Sub

    Private Sub btnLimpiarComandos_Click(sender As Object, e As EventArgs) Handles btnLimpiarComandos.Click
        If dgvComandos.Rows.Count > 0 Then
            ' Each command is deleted by its id through the API, one call per command. Failures
            ' are not counted before the confirmation below.
            For Each rowTerminalesCMD As CTCTerminalesCMD In CTCTerminalesCMDTC
                Funciones_ComandosTC.EliminarComandos(Api_Resources.jwtoken, rowTerminalesCMD.id)
            Next

            ' Mensaje o acción cuando se completan todas las operaciones de eliminación
            MessageBox.Show("Comandos eliminados terminados.", "Comandos", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Only the grid is cleared; CTCTerminalesCMDTC keeps the deleted commands until the
            ' next refresh.
            dgvComandos.Rows.Clear()
        Else
            MessageBox.Show("No existen el comando a eliminar", "Proceso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub lblLimpiar_Click(sender As Object, e As EventArgs) Handles lblLimpiar.Click
        MsgBox("Información de ayuda." & vbCrLf & "" & vbCrLf & "Se elimina los comando de la." & vbCrLf & "Terminal.", vbInformation, "TalviVan")
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutaayuda As New RutasTempoAyuda
        ' Opens help using the CarpetaAyuda and ArchivoAyuda values passed to RutasTempoAyuda.
        rutaayuda.ruta_tempoayuda(CarpetaAyuda, ArchivoAyuda)
    End Sub

    Private Sub rbVisibleLightFace_CheckedChanged(sender As Object, e As EventArgs) Handles rbVisibleLightFace.CheckedChanged
        ' Fires on both check and uncheck, but shows the notice only when the option becomes
        ' checked.
        If rbVisibleLightFace.Checked Then MessageBox.Show("Próximamente esta opción de enviar la información biometrica" & vbNewLine & "Con la nueva terminal ZK")
    End Sub
End Class
End Namespace
