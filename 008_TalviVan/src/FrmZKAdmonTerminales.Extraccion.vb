' Loads the terminal row selected in dgvTerminales into the editing controls, extracts the
' registered employees from the physical terminal, and offers their export to Excel.
' Obtener_DesdeTalviVan first clears the fields through LimpiarDatosTalviVan and then fills them
' from the grid row, turning the status labels red when the enabling code fails for a licence type
' that needs it. Extraer_DesdeTerminal runs only after CumpleRequisitosDeConexion accepts the
' device number, IP and port. It picks the terminal object from the row's Software column,
' connects, checks the licence, and fills dgvEmpleados. The label it sets afterwards is cleared
' again by LimpiarDatosInformacion.
Imports System.Data.SqlClient
Imports PdfSharp.Drawing
Imports System.ComponentModel
Imports csHamsterII
Imports ZKBYN

Namespace TalviVan
Partial Public Class FrmZKAdmonTerminales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current grid row into the form, then sets the origin and enabling labels to blue
    ''' with a green flag, or to red with a red flag when the licence check fails.
    ''' </summary>
    Public Sub Obtener_DesdeTalviVan()


        ' The loop body ends with Exit While, so it runs at most once. With an empty grid nothing
        ' is loaded and the fields keep their previous values.
        While dgvTerminales.RowCount > 0
            ' The Id is stored before clearing because LimpiarDatosTalviVan does not reset
            ' _currentTerminalId.
            _currentTerminalId = dgvTerminales("Id", dgvTerminales.CurrentRow.Index).Value
            LimpiarDatosTalviVan()

            lblTerminal.Text = dgvTerminales("Terminal", dgvTerminales.CurrentRow.Index).Value
            txtDescripcion.Text = dgvTerminales("Terminal_Desc", dgvTerminales.CurrentRow.Index).Value

            ' The stored Uso_Terminal value is used directly as the combo index, so it must lie
            ' within the combo's item range.
            cmbUsoTerminal.SelectedIndex = dgvTerminales("Uso_Terminal", dgvTerminales.CurrentRow.Index).Value
            txtModelo.Text = dgvTerminales("Modelo", dgvTerminales.CurrentRow.Index).Value
            txtNumeroSerie.Text = dgvTerminales("NumeroSerie", dgvTerminales.CurrentRow.Index).Value
            txtObservaciones.Text = dgvTerminales("Observaciones", dgvTerminales.CurrentRow.Index).Value
            cmbConexion.SelectedIndex = dgvTerminales("Tipo_Conexion", dgvTerminales.CurrentRow.Index).Value
            txtLlaveCOMM.Text = dgvTerminales("Llave_COMM", dgvTerminales.CurrentRow.Index).Value

            txtIP.Text = dgvTerminales("IP_Local", dgvTerminales.CurrentRow.Index).Value
            txtNumeroDispositivo.Text = dgvTerminales("Numero_Dispositivo", dgvTerminales.CurrentRow.Index).Value
            txtPuerto.Text = dgvTerminales("Puerto", dgvTerminales.CurrentRow.Index).Value
            txtIP_Publica.Text = dgvTerminales("IP_Publica", dgvTerminales.CurrentRow.Index).Value

            '=========================
            txtCodigoHabilitacion.Text = dgvTerminales("Codigo_de_Habilitacion", dgvTerminales.CurrentRow.Index).Value
            ' IIf evaluates both branches every time. An empty Algoritmo_Dactilar shows "0"; a
            ' value such as 10 shows "10".
            txtAlgoritmoDactilar.Text = IIf(dgvTerminales("Algoritmo_Dactilar", dgvTerminales.CurrentRow.Index).Value.ToString.Length = 0, 0, dgvTerminales("Algoritmo_Dactilar", dgvTerminales.CurrentRow.Index).Value)
            txtAlgoritmoFacial.Text = IIf(dgvTerminales("Algoritmo_Facial", dgvTerminales.CurrentRow.Index).Value.ToString.Length = 0, 0, dgvTerminales("Algoritmo_Facial", dgvTerminales.CurrentRow.Index).Value)
            '=========================

            lblOrigenInformacion_1.ForeColor = Color.Black
            lblOrigenInformacion_1.BackColor = Color.LightSteelBlue
            lblOrigenInformacion_1.Text = "REGISTRO EN ["
            lblInformacionDeHabilitacion.ForeColor = Color.Black
            lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue
            lblInformacionDeHabilitacion.Text = "INFORMACIÓN DE HABILITACIÓN EN ["
            ' Green is the default. Only the failed-licence branch below replaces it.
            pbHabilitacion.Image = My.Resources.flag_green_cuadrado

            'Mostrar informe de licenciamiento
            If Not (ini_Ad.LicTipoLicencia.Equals("DESARROLLO") Or ini_Ad.LicTipoLicencia.Equals("DEMO WEB")) AndAlso _
                Not VerificarCodigoHabilitacion(False, False, txtModelo.Text, txtNumeroSerie.Text, txtCodigoHabilitacion.Text) Then
                ' The condition uses AndAlso, so VerificarCodigoHabilitacion is called only when
                ' the licence type is neither DESARROLLO nor DEMO WEB.
                lblOrigenInformacion_1.ForeColor = Color.White
                lblOrigenInformacion_1.BackColor = Color.Red
                lblOrigenInformacion_1.Text = "REGISTRO CON ERROR EN ["

                lblInformacionDeHabilitacion.ForeColor = Color.White
                lblInformacionDeHabilitacion.BackColor = Color.Red
                lblInformacionDeHabilitacion.Text = "INFORMACIÓN NO DEFINIDA EN ["
                pbHabilitacion.Image = My.Resources.flag_red_cuadrado
            End If

            ' Ends the single pass through the row copy.
            Exit While
        End While

    End Sub

    ''' <summary>
    ''' The algorithm boxes, txtIP_Publica and the terminal Id are not reset here.
    ''' Obtener_DesdeTalviVan writes them right after calling this.
    ''' </summary>
    Public Sub LimpiarDatosTalviVan()

        ' Resets the connection fields to neutral values. The port returns to 4370 and the COMM
        ' key to "0".
        txtNumeroDispositivo.Text = String.Empty
        lblTerminal.Text = "NO DEFINIDA"
        txtDescripcion.Text = String.Empty

        cmbUsoTerminal.SelectedIndex = 0
        txtModelo.Text = String.Empty
        txtNumeroSerie.Text = String.Empty
        txtObservaciones.Text = String.Empty
        cmbConexion.SelectedIndex = 0
        ' The number 0 is implicitly converted to the text "0".
        txtLlaveCOMM.Text = 0
        txtIP.Text = String.Empty
        txtPuerto.Text = "4370"
        txtCodigoHabilitacion.Text = String.Empty

        lblOrigenInformacion_1.Text = String.Empty
        lblInformacionDeHabilitacion.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Empties the employee grid and the extraction label that Extraer_DesdeTerminal fills.
    ''' </summary>
    Public Sub LimpiarDatosInformacion()

        dgvEmpleados.DataSource = Nothing
        lblOrigenInformacion_3.Text = String.Empty

    End Sub

    ''' <summary>
    ''' True makes the device number, description, observations and IP boxes editable, and False
    ''' locks them. The port, model and serial boxes keep whatever state they already have.
    ''' </summary>
    Public Sub HabilitarDatosTalviVan(ByVal pAccion As Boolean)

        txtNumeroDispositivo.ReadOnly = Not pAccion
        txtDescripcion.ReadOnly = Not pAccion
        txtObservaciones.ReadOnly = Not pAccion

        txtIP.ReadOnly = Not pAccion

    End Sub

    Private Sub OnExtractFromTerminalClick(sender As System.Object, e As System.EventArgs) Handles btnExtraerDesdeTerminal.Click

        ' Processes pending window messages before the connection work blocks the UI thread.
        My.Application.DoEvents()

        If CumpleRequisitosDeConexion() Then
            Extraer_DesdeTerminal()
        End If

    End Sub

    ''' <summary>
    ''' The users extracted from the terminal go to an Excel book through the canteen terminals'
    ''' export.
    ''' </summary>
    Private Sub OnExcelClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        ' With no extracted rows, only an informational message is shown.
        If dgvEmpleados.Rows.Count = 0 Then
            MsgBox("No hay datos para exportar a Excel", MsgBoxStyle.Information, Me.Text)
        Else
            FrmZKAdmonTerminalesComedor.GridAExcel(dgvEmpleados)
        End If
    End Sub

    ''' <summary>
    ''' Checks the typed enabling code against the model and serial the terminal answers with; the
    ''' flag shows the result, and only a wrong or missing code gives a message.
    ''' </summary>
    Private Sub OnVerificarCodigoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerificarCodigo.Click
        ' The code is verified only when ProbarConexion returns True. Otherwise the flag keeps its
        ' previous image.
        If ProbarConexion("NO") Then
            ' The If operator evaluates only the chosen image, after one call to
            ' VerificarCodigoHabilitacion.
            pbHabilitacion.Image = If(VerificarCodigoHabilitacion(True, True, txtModelo.Text, txtNumeroSerie.Text, txtCodigoHabilitacion.Text), My.Resources.flag_green_cuadrado, My.Resources.flag_red_cuadrado)
        End If
    End Sub

    ''' <summary>
    ''' Connects to the selected terminal, checks its licence unless the licence type is exempt,
    ''' extracts general information and employees, and logs the outcome. The GoTo labels at the end
    ''' decide which closing steps run.
    ''' </summary>
    Public Sub Extraer_DesdeTerminal()

        Dim iZK_Terminal As Object = New Object
        ' Selects the device library from the row's Software column. Any value other than ZK_TFT
        ' or ZK_IFA keeps the ZK_BYN object assigned just below.
        Dim mSoftware As String = dgvTerminales("Software", dgvTerminales.CurrentRow.Index).Value.ToString.Trim

        iZK_Terminal = ZK_BYN
        Select Case mSoftware
            Case "ZK_BYN"
                iZK_Terminal = ZK_BYN
            Case "ZK_TFT"
                iZK_Terminal = ZK_TFT
            Case "ZK_IFA"
                iZK_Terminal = ZK_IFA
        End Select

        Me.Cursor = Cursors.WaitCursor
        Dim lRespuesta As String = String.Empty
        Dim Title As String = "Extracción de datos [" & Me.lblTerminal.Text & "]"
        Dim mensaje As String = String.Empty
        Dim iTipoMensaje As MsgBoxStyle = MsgBoxStyle.Critical

        ' The connection uses the text in the form's IP, port and device-number boxes, not the
        ' grid row, so edits the user has not saved still take effect.
        Dim sRespuesta As String = iZK_Terminal.IniciarTerminal("COM", txtIP.Text, txtPuerto.Text, txtNumeroDispositivo.Text)
        ' Both answers compared below are 18 characters long; anything after them is ignored.
        sRespuesta = Mid(sRespuesta, 1, 18)

        ' An answer other than the two tested here skips both branches. It reaches Fin with an
        ' empty message, and logs only the empty extraction answer.
        If sRespuesta = "TERMINAL CONECTADA" Then

            ' This exemption list is DESARROLLO and CLIENTE WEB. The load-time check in
            ' Obtener_DesdeTalviVan exempts DESARROLLO and DEMO WEB.
            If Not (ini_Ad.LicTipoLicencia.Equals("DESARROLLO") Or ini_Ad.LicTipoLicencia.Equals("CLIENTE WEB")) Then
                'Verificar licencia de ZK_BYN... ZK_TFT.. Etc
                Dim iLicenciasPermitidas As String = iZK_Terminal.ObtenerLicenciasDisponibles(CInt(dgvTerminales("Algoritmo_Dactilar", dgvTerminales.CurrentRow.Index).Value.ToString.Trim)).Trim.ToString.Trim
                ' An empty licence answer becomes "0" before it is verified.
                iLicenciasPermitidas = IIf(Trim(iLicenciasPermitidas).Length = 0, "0", iLicenciasPermitidas)
                ' The device number here comes from the grid row, while the connection above used
                ' the text box.
                Dim iNumeroSerieZkTeco As String = iZK_Terminal.ObtenerMACAddress(CInt(dgvTerminales("Numero_Dispositivo", dgvTerminales.CurrentRow.Index).Value.ToString.Trim))

                ' At load time these argument positions receive the model and serial. Here they
                ' receive the licence count and the device's MAC answer, checked against the
                ' stored enabling code.
                If Not VerificarCodigoHabilitacion(False, False, iLicenciasPermitidas, iNumeroSerieZkTeco, dgvTerminales("Codigo_de_Habilitacion", dgvTerminales.CurrentRow.Index).Value.ToString.Trim) Then
                    mensaje = "Al dispositivo no se le ha instalado la licencia del software.!Verifique!!"
                    InhabilitarShowWindow()
                    MsgBox("El dispositivo no tiene licencia para el uso de este software." & vbNewLine & "[ Verifique ]", MsgBoxStyle.Exclamation, "Advertencia en la licencia de uso")
                    iZK_Terminal.IniciarTerminal("COM", txtIP.Text, txtPuerto.Text, txtNumeroDispositivo.Text)
                    Me.Cursor = Cursors.Default
                    ' Skips the extraction and jumps to logging with the licence message.
                    GoTo Fin
                End If
            End If

            'Mostrar ventana de espera
            HabilitarShowWindow("Extracción de datos en terminal: " & Me.lblTerminal.Text, Color.White, Color.Blue, False, "Espere un momento por favor...")
            'Extracción de información
            lRespuesta = Extraer_InformacionGeneralTerminal(iZK_Terminal)

            ' Employees are shown sorted by paternal surname, with no row filter, and only current
            ' rows are included.
            dgvEmpleados.DataSource = New DataView(Extraer_Empleados(Me.txtNumeroDispositivo.Text, iZK_Terminal), "", "Empleado_Apellido_Paterno", DataViewRowState.CurrentRows)
            'Configurar las columnas del control
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, "XXS")

            sRespuesta = iZK_Terminal.IniciarTerminal("COM", txtIP.Text, txtPuerto.Text, txtNumeroDispositivo.Text)

            mensaje = "Lista completa, la información que ha sido extraida de la terminal de registros ahora se encuentra disponible en los listados para su explotación y generación de archivos que serán victimas del computo de Nómina, Vacaciones, Reportes operativos, Alertas e inspecciones" & vbNewLine & vbNewLine
            mensaje += "Terminal: [ " & dgvTerminales("Terminal", dgvTerminales.CurrentRow.Index).Value & " ]"
            mensaje += vbNewLine & vbNewLine
            ' Formats the row count with group separators, for example 1500 becomes "1,500" and 0
            ' becomes "0".
            mensaje += "Número total de empleados registrados en dispositivo es de: [ " & Format(dgvEmpleados.Rows.Count, "###,###,##0") & " ]"
            mensaje += vbNewLine & vbNewLine

            iTipoMensaje = MsgBoxStyle.Information

        ElseIf sRespuesta = "ERROR DE CONEXION." Then
            ' A connection error shows its message immediately and then jumps past the log entry.
            mensaje = "Sucedió un problema al intentar establecer conección con el dispositivo."
            iTipoMensaje = MsgBoxStyle.Exclamation
            MsgBox(mensaje, iTipoMensaje + MsgBoxStyle.OkOnly, Title)
            Me.Cursor = Cursors.Default
            InhabilitarShowWindow()
            GoTo MostrarResultado
        End If

        Me.Cursor = Cursors.Default
' Reached both after a successful extraction and after a licence failure. Each path hides the wait
' window and writes its message plus the extraction answer to the log.
Fin:
        InhabilitarShowWindow()
        LanzarBitacora(Me, mensaje & lRespuesta, "Configuración de datos en terminal: " & Me.lblTerminal.Text)
' All paths end here, so the label always reports the current grid count, formatted with
' "###,##0".
MostrarResultado:
        lblOrigenInformacion_3.Text = "DATOS EXTRAIDOS DESDE LA TERMINAL ID: " & dgvTerminales("Terminal", dgvTerminales.CurrentRow.Index).Value & " MIENTRAS EXISTA EN EL SISTEMA: [" & Format(dgvEmpleados.Rows.Count, "###,##0")

    End Sub

    ''' <summary>
    ''' Checks the connection fields in order: device number present, then numeric, then IP present,
    ''' then port present, then numeric. The first failure shows its message, focuses the offending
    ''' box, and leaves the result False.
    ''' </summary>
    Public Function CumpleRequisitosDeConexion() As Boolean

        ' The False default stays in place for every early jump to fin.
        CumpleRequisitosDeConexion = False

        If Me.txtNumeroDispositivo.TextLength = 0 Then
            MsgBox("Ingrese el número de la terminal, necesario para proceder con la conexión al dispositvo.", MsgBoxStyle.Information, Title:="Conexión con la terminal")
            Me.txtNumeroDispositivo.Focus()
            GoTo fin
        End If

        If Not IsNumeric(Me.txtNumeroDispositivo.Text) Then
            MsgBox("El número de la terminal, debe ser un valor numérico.", MsgBoxStyle.Information, Title:="Conexión con la terminal")
            Me.txtNumeroDispositivo.Focus()
            GoTo fin
        End If

        ' Only emptiness is checked here; the format of the IP address is not validated.
        If Me.txtIP.TextLength = 0 Then
            MsgBox("Ingrese la dirección IP de la terminal, necesario para proceder con la conexión al dispositvo.", MsgBoxStyle.Information, Title:="Conexión con la terminal")
            Me.txtIP.Focus()
            GoTo fin
        End If

        If Me.txtPuerto.TextLength = 0 Then
            MsgBox("Ingrese el puerto de conexión al dispositivo ZKTECO, Ej: 4370 / 5005.", MsgBoxStyle.Information, Title:="Conexión con la terminal")
            Me.txtPuerto.Focus()
            GoTo fin
        End If

        If Not IsNumeric(Me.txtPuerto.Text) Then
            MsgBox("El puerto de conexión al dispositivo, debe contener un valor numerico y no cadena de texto.", MsgBoxStyle.Information, Title:="Conexión con la terminal")
            Me.txtPuerto.Focus()
            GoTo fin
        End If

        ' Reached only when every check has passed.
        CumpleRequisitosDeConexion = True

fin:
    End Function

End Class
End Namespace
