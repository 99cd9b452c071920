' Manages the terminals listed in this form's grid. It tests the connection to a device, reads the
' device's identity and dumps its general options as text, and handles the grid and the toolbar's
' add, edit and delete actions. ProbarConexion is the main path. It checks the form's
' prerequisites and connects through ZK_BYN using the IP, port and device number typed in the
' form. It then classifies the reader model that comes back, fills the model, serial and algorithm
' fields, and can write a log through LanzarBitacora. Entering a grid row stores its Entrada_ID in
' _selectedTerminalId and reloads the detail fields, and deleting runs a stored procedure before
' refreshing the dataset and grid.
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a text report from pZK for the device number in txtNumeroDispositivo: six option
    ''' lines, empty "Fingerprint" and "WorkCode" headings, identification, date/time, then the 35
    ''' WorkCode entries. The returned arrays must hold at least 6 and 35 elements, because the
    ''' loops index 0..5 and 0..34 and a shorter array raises IndexOutOfRangeException.
    ''' </summary>
    Public Function Extraer_InformacionGeneralTerminal(pZK As Object) As String

        Dim pInformacionUsuarioALM As String = String.Empty

        Dim OpcionGeneral As Object = pZK.ObtenerOpcion(CInt(txtNumeroDispositivo.Text))
        ' A blank or whitespace-only option is shown as "No especificado" instead of an empty
        ' field.
        OpcionGeneral = IIf(Trim(OpcionGeneral).Length = 0, "No especificado", OpcionGeneral)

        Dim FechayHora As Object = pZK.ObtenerFechayHora(CInt(txtNumeroDispositivo.Text))
        Dim OpcionGeneral_Mas_TramaHorario(5) As Object
        ' The declared bounds are discarded; the variable takes whatever array the call returns,
        ' and the same holds for WorkCode below.
        OpcionGeneral_Mas_TramaHorario = pZK.ObtenerOpcionGeneral_Mas_TramaHorario(CInt(txtNumeroDispositivo.Text))

        Dim WorkCode(34) As Object
        WorkCode = pZK.ObtenerWorkCode(CInt(txtNumeroDispositivo.Text))

        Dim Usuario_Employee As String = String.Empty

        Usuario_Employee = "Opciones generales........: "
        Usuario_Employee += vbNewLine
        Usuario_Employee += vbNewLine
        For i = 0 To 5
            Usuario_Employee += "" & OpcionGeneral_Mas_TramaHorario(i) & vbNewLine
        Next
        Usuario_Employee += vbNewLine

        Usuario_Employee += "Fingerprint........: " & vbNewLine & vbNewLine

        Usuario_Employee += "WorkCode...........: " & vbNewLine & vbNewLine
        Usuario_Employee += "Identificacion.....: " & OpcionGeneral & vbNewLine
        Usuario_Employee += "Fecha y Hora.......: " & FechayHora & vbNewLine

        ' The WorkCode values come after the date line, not under the "WorkCode" heading, which is
        ' printed empty above.
        For i = 0 To 34
            Usuario_Employee += "" & WorkCode(i) & vbNewLine
        Next

        pInformacionUsuarioALM = Usuario_Employee

        Return pInformacionUsuarioALM

    End Function

    ''' <summary>
    ''' Hides the status window that ProbarConexion shows while connecting.
    ''' </summary>
    Private Sub HandleFormClosed(sender As Object, e As FormClosedEventArgs)

        InhabilitarShowWindow()

    End Sub

    Private Sub HandleTestConnectionClick(sender As Object, e As EventArgs) Handles btnProbarConexion.Click
        ProbarConexion("SiEscribeBitacora")
    End Sub

    ''' <summary>
    ''' Together with the MouseLeave handler this swaps the test button icon: connect while the
    ''' pointer moves over it, disconnect once it leaves.
    ''' </summary>
    Private Sub HandleTestButtonMouseEnter(sender As Object, e As MouseEventArgs) Handles btnProbarConexion.MouseMove

        btnProbarConexion.Image = My.Resources.connect

    End Sub

    Private Sub HandleTestButtonMouseLeave(sender As Object, e As EventArgs) Handles btnProbarConexion.MouseLeave

        btnProbarConexion.Image = My.Resources.disconnect

    End Sub

    ''' <summary>
    ''' Returns True only when the connect result is an accepted model and the device-number check
    ''' answers neither "SI" nor "NO"; every other outcome returns False. If
    ''' CumpleRequisitosDeConexion fails, nothing is shown or logged. The argument decides logging
    ''' only on paths that do not overwrite pConBitacora.
    ''' </summary>
    Public Function ProbarConexion(ByVal pConBitacora As String) As Boolean

        ProbarConexion = False

        If CumpleRequisitosDeConexion() Then
            Me.Cursor = Cursors.WaitCursor
            Dim mMaquinas As String = String.Empty
            Dim Conectado As Boolean = False
            ' Cleared before each attempt so a model from an earlier test cannot carry into the
            ' facial-algorithm choice below.
            _connectionStatus = String.Empty
            HabilitarShowWindow("Intentando conectar con el terminal " & lblTerminal.Text, Color.White, Color.Blue, False, "SiQuedaRecordatorio")
            Dim eConectado As String = String.Empty
            Try
                eConectado = ZK_BYN.ConectarDispositivo("TCP", ObtenerIP(txtIP.Text), txtPuerto.Text, CInt(txtNumeroDispositivo.Text))
            Catch ex As Exception
                ' Only the "cannot connect" message gets the power-cycle advice and the jump out.
                ' Any other exception is swallowed, eConectado stays empty, no model matches, and
                ' the method ends in the not-connected branch without a log.
                If InStr(ex.Message, "No es posible conectar con el dispositivo", CompareMethod.Text) > 0 Then
                    MsgBox("SU APP NO PUDO ESTABLECER LA CONEXION:" & vbNewLine & vbNewLine _
                    & "El equipo que desea conectar esta apagado," & vbNewLine _
                    & "apague su equipo (presione el ícono verde de encendido/apagado)," & vbNewLine _
                    & "espere 15 segundos, conecte el equipo a la corriente eléctrica" & vbNewLine _
                    & "espere otros15 segundos y pruebe nuevamente.", MsgBoxStyle.Information, "TalviVan")
                    GoTo SalirProbar
                End If
            End Try
            ' MB20-VL, MB360 and SF100 count as connected; HUELLA_NG or any other value leaves
            ' Conectado False.
            If eConectado = "MB20-VL" Then
                Conectado = True
                _connectionStatus = "Modelo lector: MB20-VL"
            ElseIf eConectado = "MB360" Then
                Conectado = True
                _connectionStatus = "Modelo Lector: MB360"
            ElseIf eConectado = "SF100" Then
                Conectado = True
                _connectionStatus = "Modelo Lector: SF100"
            ElseIf eConectado = "HUELLA_NG" Then
                Conectado = False
                _connectionStatus = String.Empty
            End If
            If Conectado Then
                Dim esCorrecto As String = ZK_BYN.EsCorrectoNumeroDispositivo(CInt(txtNumeroDispositivo.Text))
                ' Both "SI" and "NO" write a log line and leave with False; only another answer
                ' goes on to read the model and serial below.
                If esCorrecto = "SI" Then
                    mMaquinas = mMaquinas & vbNewLine & "Terminal " & lblTerminal.Text & vbNewLine
                    pConBitacora = "SiEscribeBitacora"
                    txtNumeroDispositivo.Focus()
                    GoTo SalirProbar
                ElseIf esCorrecto = "NO" Then
                    mMaquinas = mMaquinas & vbNewLine & "Numero de terminal " & lblTerminal.Text & vbNewLine
                    pConBitacora = "SiEscribeBitacora"
                    txtNumeroDispositivo.Focus()
                    GoTo SalirProbar
                End If
                'Se supone exito, recupera modelo y número de serie
                Dim ModeloTerminal As String = ZK_BYN.ModeloDispositivo(CInt(txtNumeroDispositivo.Text))
                txtModelo.Text = IIf(Trim(ModeloTerminal).Length = 0, "No especificado", ModeloTerminal)
                txtNumeroSerie.Text = ZK_BYN.NumeroSerieDispositivo(CInt(txtNumeroDispositivo.Text))

                Dim pVersion As Integer = 0

                ' Here the device number is passed as text, and pVersion is filled by reference.
                ZK_BYN.ObtenerZKFPVersion(txtNumeroDispositivo.Text, pVersion)
                txtAlgoritmoDactilar.Text = pVersion
                ' Five model names are folded into the MB20-VL status, overriding the status set
                ' from the connect result.
                If Trim(ModeloTerminal) = "MB20-VL" Or Trim(ModeloTerminal) = "MB360" Or
                   Trim(ModeloTerminal) = "ZMM220_TFT" Or Trim(ModeloTerminal) = "MB10-VL" Or
                   Trim(ModeloTerminal) = "MB160-VL" Then
                    _connectionStatus = "Modelo Lector: MB20-VL"
                End If
                ' Facial algorithm is 7 for MB20-VL or SF100 status and "252" otherwise. Example:
                ' model MB160-VL becomes MB20-VL status and gets 7. An SF100 connect whose model
                ' is outside the list first gets "252" here, then the next block changes it to 7.
                If _connectionStatus = "Modelo Lector: MB20-VL" Then
                    txtAlgoritmoFacial.Text = 7 'El Algoritmo Facial de los equipos modelo ZKFaceVL, en el ZKBio es 7
                Else
                    txtAlgoritmoFacial.Text = "252"
                End If
                If _connectionStatus = "Modelo Lector: SF100" Then
                    txtAlgoritmoFacial.Text = 7
                ElseIf _connectionStatus <> "Modelo Lector: MB20-VL" Then
                    txtAlgoritmoFacial.Text = "252"
                End If
                ' Pads the serial to 13 characters: "12345" becomes "0000000012345", and longer
                ' serials stay as they are.
                txtNumeroSerie.Text = txtNumeroSerie.Text.PadLeft(13, "0"c)
                ' Right("000" & text, 3) yields three characters: "7" becomes "007", but "1234"
                ' becomes "234".
                mMaquinas = mMaquinas & vbNewLine & "Terminal " & Strings.Right("000" & lblTerminal.Text, 3) & vbNewLine
                'Conecta definitivamente, existe la maquina
                eConectado = ZK_BYN.ConectarDispositivo("TCP", txtIP.Text, txtPuerto.Text, CInt(txtNumeroDispositivo.Text))
            ElseIf Not Conectado Then
                mMaquinas = mMaquinas & vbNewLine & "Terminal " & Strings.Right("000" & lblTerminal.Text, 3) & vbNewLine
                ' A failed connect suppresses the log whatever the caller passed.
                pConBitacora = "NoEscribeBitacora"
                GoTo SalirProbar
            End If
            'Exito
            ProbarConexion = True
' Every exit after the wait cursor, including the GoTo jumps, passes here to restore the cursor
' and hide the status window.
SalirProbar:
            Me.Cursor = Cursors.Default
            InhabilitarShowWindow()
            If pConBitacora = "SiEscribeBitacora" Then
                LanzarBitacora(Me, mMaquinas, "Bitácora")
            End If
        End If

    End Function

    Private Sub HandleConnectionTypeChanged(sender As Object, e As EventArgs) Handles cmbConexion.SelectedIndexChanged

        ' Index 0 shows the IP and port text boxes; index 1 shows the baud-rate and port combos
        ' instead; any other index leaves the controls unchanged.
        If cmbConexion.SelectedIndex = 0 Then
            lbl_IP_Rate.Text = "IP Address..........:"
            txtIP.Visible = True
            txtIP.Enabled = True
            txtPuerto.Visible = True
            txtPuerto.Enabled = True
            cmbBaudRate.Visible = False
            cmbBaudRate.Enabled = False
            cmbPuerto.Visible = False
            cmbPuerto.Enabled = False
        ElseIf cmbConexion.SelectedIndex = 1 Then
            lbl_IP_Rate.Text = "Baud Rate...........:"
            txtIP.Visible = False
            txtIP.Enabled = False
            txtPuerto.Visible = False
            txtPuerto.Enabled = False
            cmbBaudRate.Visible = True
            cmbBaudRate.Enabled = True
            cmbPuerto.Visible = True
            cmbPuerto.Enabled = True
        End If

    End Sub

    Private Sub HandleTerminalGridSorted(sender As Object, e As EventArgs) Handles dgvTerminales.Sorted

        ' Sorting reorders the rows, so the grid colouring is applied again.
        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)

    End Sub

    ''' <summary>
    ''' Bound to CellEnter, so moving between cells with the keyboard also loads the row.
    ''' </summary>
    Private Sub HandleTerminalGridCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTerminales.CellEnter

        Entrada_a_dgvTerminales()

    End Sub

    Public Sub Entrada_a_dgvTerminales()
        ' Skips when AccessibleDescription is empty or "Empty", so CurrentRow is not read on a
        ' grid flagged that way.
        If dgvTerminales.AccessibleDescription <> vbNullString And dgvTerminales.AccessibleDescription <> "Empty" Then
            ' Reloads only when the row's Entrada_ID differs from _selectedTerminalId, so entering
            ' another cell of the same row neither clears nor reloads the details.
            If _selectedTerminalId <> dgvTerminales.Item("Entrada_ID", dgvTerminales.CurrentRow.Index).Value Then
                _selectedTerminalId = CInt(dgvTerminales.Item("Entrada_ID", dgvTerminales.CurrentRow.Index).Value)
                LimpiarDatosInformacion()
                tcTerminalesAdmon.SelectedIndex = 0
                Obtener_DesdeTalviVan()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts add mode: clears both groups of fields, sets the status labels and enables the
    ''' controls for "Agregando".
    ''' </summary>
    Private Sub HandleNewTerminalClick(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        LimpiarDatosTalviVan()
        AuthStatusLabel.ForeColor = Color.Black
        AuthStatusLabel.BackColor = Color.LightSteelBlue
        AuthStatusLabel.Text = "Agregando información"
        lblInformacionDeHabilitacion.ForeColor = Color.Black
        lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue
        lblInformacionDeHabilitacion.Text = "Captura describiendo"
        LimpiarDatosInformacion()
        HabilitarControles("Agregando")
        txtDescripcion.Focus()
    End Sub

    ''' <summary>
    ''' Edit mode keeps the loaded values and only switches the labels and controls to "Editando".
    ''' </summary>
    Private Sub HandleModifyClick(sender As Object, e As EventArgs) Handles tsbModificar.Click
        AuthStatusLabel.Text = "Editando información"
        lblInformacionDeHabilitacion.Text = "Editando información"
        HabilitarControles("Editando")
        txtDescripcion.Focus()
    End Sub

    Private Sub HandleDeleteTerminalClick(sender As Object, e As EventArgs) Handles tsbEliminar.Click
        ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
        If MsgBox("Se borrará la terminal " & lblTerminal.Text & vbNewLine _
                  & "¿Está seguro de borrar esta información?",
                  MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "TalviVan") = MsgBoxResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            ' The ID comes from the current grid row, not from _selectedTerminalId.
            Dim numero_ID As Integer = dgvTerminales.Item("Entrada_ID", dgvTerminales.CurrentRow.Index).Value
            Dim bitacora As String = String.Empty
            Try
                ' Zero affected rows counts as not deleted. It shows the log and jumps past the
                ' grid refresh.
                If Ejecutar_Afectacion("exec sp_ZK_Borrar_TerminalesComedor " & numero_ID,
                                       ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Disponibles", True) = 0 Then
                    bitacora = bitacora & vbNewLine & "Borrado no efectuado por SP"
                    LanzarBitacora(Me, bitacora, "Bitácora")
                    GoTo SalirBorrar
                End If
                RefrescaDataSet()
            Catch ex As Exception
                ' Exceptions, including any from RefrescaDataSet, are logged with message and
                ' stack trace and skip the grid update.
                bitacora = bitacora & vbNewLine & "No se borró la información porque se produjo la siguiente situación, repórtela a su pesado de ventas:" _
                                        & vbNewLine & vbNewLine _
                                        & ex.Message & vbNewLine _
                                        & ex.StackTrace.Trim & vbNewLine
                LanzarBitacora(Me, bitacora, "Bitácora")
                GoTo SalirBorrar
            End Try
            ' For ID 5 this logs "Borrada con éxito la terminal 005".
            bitacora = bitacora & vbNewLine & "Borrada con éxito la terminal " & Strings.Right("000" & numero_ID, 3) & vbNewLine
            Me.Cursor = Cursors.Default
            LanzarBitacora(Me, bitacora, "Bitácora")
            ' If the refreshed dataset still has rows the grid is refilled; otherwise the detail
            ' fields are set to "Empty" and the combos to their first item before the grid is
            ' filled.
            If _terminalDataSet.Tables(0).Rows.Count > 0 Then
                LlenarElGridDeTerminales()
            Else
                txtDescripcion.Text = "Empty"
                cmbUsoTerminal.SelectedIndex = 0
                cmbConexion.SelectedIndex = 0
                cmbBaudRate.SelectedIndex = 0
                cmbPuerto.SelectedIndex = 0
                txtModelo.Text = "Empty"
                txtNumeroSerie.Text = "Empty"
                txtAlgoritmoDactilar.Text = "Empty"
                txtAlgoritmoFacial.Text = "Empty"
                txtIP.Text = "Empty"
                txtNumeroDispositivo.Text = "Empty"
                LlenarElGridDeTerminales()
            End If
        End If
' Every path, including a declined confirmation, resets the cursor here.
SalirBorrar:
        Me.Cursor = Cursors.Default
    End Sub

End Class
End Namespace
