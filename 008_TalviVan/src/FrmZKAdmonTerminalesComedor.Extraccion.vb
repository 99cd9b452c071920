' Loads a terminal's stored settings from the dgvTerminales grid into the form's edit fields,
' shows whether its enablement code verifies, and pulls the employee list from the physical device
' into dgvEmpleados. Obtener_DesdeTalviVan clears the fields, then fills them from the current
' grid row. The extraction button first runs CumpleRequisitosDeConexion on the typed device
' number, IP and port, then calls Extraer_DesdeTerminal. That method picks a device library object
' by the row's equipment type, connects, checks the code against identifiers read from the device
' unless the license is Demostración or Trial, loads employees, disconnects and logs the result.
' Both paths read dgvTerminales.CurrentRow, so a row must be selected.
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits Form

#Region " Métodos Personalizados "

    ' PASO 1 : OBTIENE LA INFORMACION DESDE TALVIVAN
    Sub Obtener_DesdeTalviVan()
        ' With an empty grid nothing is cleared or filled, and the form keeps whatever it showed
        ' before.
        If dgvTerminales.RowCount > 0 Then

            _selectedTerminalId = dgvTerminales.Item("colMNQ", dgvTerminales.CurrentRow.Index).Value

            ' Clearing runs after _selectedTerminalId is read and before the fields are filled, so
            ' defaults such as port 4370 and use index 2 are overwritten by the row's values.
            LimpiarDatosTalviVan()

            lblTerminal.Text = dgvTerminales.Item("colTerminal", dgvTerminales.CurrentRow.Index).Value
            txtDescripcion.Text = dgvTerminales.Item("colDescripcion", dgvTerminales.CurrentRow.Index).Value
            ' The cell value is converted implicitly to an integer index, so the grid stores the
            ' use type as its position in cmbUsoTerminal.
            cmbUsoTerminal.SelectedIndex = dgvTerminales.Item("colUsoTerminal", dgvTerminales.CurrentRow.Index).Value
            txtModelo.Text = dgvTerminales.Item("colModelo", dgvTerminales.CurrentRow.Index).Value
            txtNumeroSerie.Text = dgvTerminales.Item("colNumeroSerie", dgvTerminales.CurrentRow.Index).Value
            txtObservaciones.Text = dgvTerminales.Item("colObservaciones", dgvTerminales.CurrentRow.Index).Value

            ' As with the use type, the connection type is stored as a combo index (0=TCP, 1=COM,
            ' 2=HTTP, 3=USB, 4=Automatico, per the list in LimpiarDatosTalviVan).
            cmbConexion.SelectedIndex = dgvTerminales.Item("colTipoConexion", dgvTerminales.CurrentRow.Index).Value
            txtLlaveCOMM.Text = dgvTerminales.Item("colComKey", dgvTerminales.CurrentRow.Index).Value
            txtIP.Text = dgvTerminales.Item("colIP", dgvTerminales.CurrentRow.Index).Value
            txtNumeroDispositivo.Text = dgvTerminales.Item("colNumeroDispositivo", dgvTerminales.CurrentRow.Index).Value
            txtPuerto.Text = dgvTerminales.Item("colTCP", dgvTerminales.CurrentRow.Index).Value
            txtIP_Publica.Text = dgvTerminales.Item("colIP_Publica", dgvTerminales.CurrentRow.Index).Value

            txtCodigoHabilitacion.Text = dgvTerminales.Item("colCodigoHabilitacion", dgvTerminales.CurrentRow.Index).Value

            ' An empty cell shows as "0", while a value such as "12" is copied unchanged. IIf
            ' evaluates both branches, so the cell is read twice either way.
            txtAlgoritmoDactilar.Text = IIf(dgvTerminales.Item("colAlgoritmoDactilar", dgvTerminales.CurrentRow.Index).Value.ToString.Length = 0, 0, dgvTerminales.Item("colAlgoritmoDactilar", dgvTerminales.CurrentRow.Index).Value)
            txtAlgoritmoFacial.Text = IIf(dgvTerminales.Item("colAlgoritmoFacial", dgvTerminales.CurrentRow.Index).Value.ToString.Length = 0, 0, dgvTerminales.Item("colAlgoritmoFacial", dgvTerminales.CurrentRow.Index).Value)

            ' The blue status with the green flag is the default "valid" look, and only a failed
            ' verification below replaces it.
            AuthStatusLabel.ForeColor = Color.Black
            AuthStatusLabel.BackColor = Color.LightSteelBlue
            AuthStatusLabel.Text = "Terminal Origen Información = Servidor"

            lblInformacionDeHabilitacion.ForeColor = Color.Black
            lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue
            lblInformacionDeHabilitacion.Text = "Código de Habilitación"
            pbHabilitacion.Image = My.Resources.flag_green_cuadrado

            ' Validamos que la licencia instalada no sea de tipo ´Trial´ ni ´Demostración´ 
            If Not ini_Ad.LicTipoLicencia.Equals("Demostración") And Not ini_Ad.LicTipoLicencia.Equals("Trial") Then

                ' Verificamos si el Código de Habilitación es Válido.
                If Not VerificarCodigoHabilitacion(False, False, txtModelo.Text, txtNumeroSerie.Text, txtCodigoHabilitacion.Text) Then

                    AuthStatusLabel.ForeColor = Color.White
                    AuthStatusLabel.BackColor = Color.Red
                    AuthStatusLabel.Text = "Código de Habilitación Invalido"

                    lblInformacionDeHabilitacion.ForeColor = Color.White
                    lblInformacionDeHabilitacion.BackColor = Color.Red
                    lblInformacionDeHabilitacion.Text = "Código de Habilitación Invalido"
                    pbHabilitacion.Image = My.Resources.flag_red_cuadrado

                End If

            End If

        End If
        Return
    End Sub

    ''' <summary>
    ''' Resets the row-bound fields to defaults: use index 2 (Comedor), connection TCP, port 4370,
    ''' COM key 0. txtIP_Publica and the two algorithm boxes are left untouched, since
    ''' Obtener_DesdeTalviVan overwrites them right after.
    ''' </summary>
    Sub LimpiarDatosTalviVan()
        ' Limpia la información que se obtuvo desde TempoAsistencia
        '..................................................................................................
        txtNumeroDispositivo.Text = String.Empty
        lblTerminal.Text = "No. Dispositvo"
        txtDescripcion.Text = String.Empty
        cmbUsoTerminal.SelectedIndex = 2 'Comedor
        txtModelo.Text = String.Empty
        txtNumeroSerie.Text = String.Empty
        txtObservaciones.Text = String.Empty

        cmbConexion.SelectedIndex = 0 ' 0=TCP, 1=COM, 2=HTTP, 3=USB, 4=Automatico
        txtLlaveCOMM.Text = 0
        txtIP.Text = String.Empty
        txtPuerto.Text = "4370" ' Puerto de conecion default 
        txtCodigoHabilitacion.Text = String.Empty

        AuthStatusLabel.Text = String.Empty
        lblInformacionDeHabilitacion.Text = String.Empty

        Return
    End Sub

    ''' <summary>
    ''' Drops the employee grid's binding and count text, so results from an earlier extraction no
    ''' longer show.
    ''' </summary>
    Sub LimpiarDatosInformacion()
        ' PASO 3 : EXTRAEMOS INFORMACION DESDE LA TERMINAL
        '..................................................................................................
        dgvEmpleados.DataSource = Nothing
        EmployeeCountLabel.Text = String.Empty

        Return
    End Sub


    ''' <summary>
    ''' True makes the device number, description, observations and IP editable, and False makes
    ''' them read-only. Other fields keep their current ReadOnly state.
    ''' </summary>
    Sub HabilitarDatosTalviVan(ByVal pAccion As Boolean)
        txtNumeroDispositivo.ReadOnly = Not pAccion
        txtDescripcion.ReadOnly = Not pAccion
        txtObservaciones.ReadOnly = Not pAccion

        txtIP.ReadOnly = Not pAccion

        Return
    End Sub

    ' PASO 3 : EXTRAEMOS TODA LA INFORMACION DESDE LA TERMINAL SELECCIONADA Y COMPARAMOS CON LO QUE YA TENEMOS EN TALVIVAN
    Private Sub OnExtractRequested(sender As Object, e As EventArgs) Handles btnExtraerDesdeTerminal.Click
        ' Lets pending UI messages, such as the button repaint, be handled before validation and
        ' the blocking device connection start.
        My.Application.DoEvents()

        If CumpleRequisitosDeConexion() Then
            Extraer_DesdeTerminal()
        End If

        Return
    End Sub

    Sub Extraer_DesdeTerminal()
        Dim mhrDevObj = New Object() ' Member Has Reference on Device Object : Sirve para referenciar a una libreria con una variable temporal
        ' The equipment type comes from the selected grid row, not from a form field, so editing
        ' the form does not change which library is used.
        Dim mTipoEquipo As String = dgvTerminales.Item("colTipoEquipo", dgvTerminales.CurrentRow.Index).Value.ToString.Trim

        ' Any type other than BYN, TFT or IFA, including an empty cell, falls back to the BYN
        ' library.
        mhrDevObj = ZK_BYN 'Equipo por default, evaluamos que marca se esta utilizando

        If mTipoEquipo = "BYN" Then
            mhrDevObj = ZK_BYN
        ElseIf mTipoEquipo = "TFT" Then
            mhrDevObj = ZK_TFT
        ElseIf mTipoEquipo = "IFA" Then
            mhrDevObj = ZK_IFA
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim mInformacionUsuarios As String = String.Empty
        Dim mCajaTitulo As String = "Extraer Información " + lblTerminal.Text + " : Tempo Asistencia"
        Dim mMensaje As String = String.Empty
        Dim mTipoDeMensaje As MsgBoxStyle = MsgBoxStyle.Critical

        ' mhrDevObj is declared As Object, so Connect_Net and the later device calls are bound at
        ' run time against whichever library object was chosen.
        Dim mResultadoConexion As String = mhrDevObj.Connect_Net("", txtIP.Text, txtPuerto.Text, txtNumeroDispositivo.Text)
        ' Only the first 16 characters are kept. Just the exact texts "True" and "False" select a
        ' branch below; any other result skips both and goes straight to the shared closing steps
        ' with an empty message.
        mResultadoConexion = Mid(mResultadoConexion, 1, 16)

        If mResultadoConexion = "True" Then
            ' Same license rule as Obtener_DesdeTalviVan: Demostración and Trial installs skip the
            ' device-side code check and go straight to extraction.
            If ini_Ad.LicTipoLicencia.Equals("Demostración") = False And ini_Ad.LicTipoLicencia.Equals("Trial") = False Then
                'Obtenemos identificador único del Terminal
                Dim lIdentificadorUnicoTerminal As String = mhrDevObj.GetDeviceInfo(CInt(dgvTerminales.Item("colNumeroDispositivo", dgvTerminales.CurrentRow.Index).Value.ToString.Trim)).Trim.ToString.Trim

                ' An empty device info string is replaced with the literal "ModeloTerminal" so the
                ' verification still gets a model argument.
                lIdentificadorUnicoTerminal = IIf(Trim(lIdentificadorUnicoTerminal).Length = 0, "ModeloTerminal", lIdentificadorUnicoTerminal)
                'Obtenemos identificador único del Terminal
                Dim lCodigoHabilitacionTerminal As String = mhrDevObj.GetSerialNumber(CInt(dgvTerminales.Item("colNumeroDispositivo", dgvTerminales.CurrentRow.Index).Value.ToString.Trim))

                'Verificamos que la terminal a la cual deseamos conectarnos sea una licencia autorizada
                If Not VerificarCodigoHabilitacion(False, False, lIdentificadorUnicoTerminal, lCodigoHabilitacionTerminal, dgvTerminales.Item("colCodigoHabilitacion", dgvTerminales.CurrentRow.Index).Value.ToString.Trim) Then
                    ' On a failed check the session is closed, logged and the count label
                    ' refreshed, and the method exits without extracting. dgvEmpleados keeps
                    ' whatever it was bound to before.
                    mMensaje = "Código de Habilitación Invalido"
                    InhabilitarShowWindow()
                    MsgBox("No se Pudo Establecer la Conexión", MsgBoxStyle.Exclamation, "Validación del Código de Habilitación")

                    mhrDevObj.Disconnect("", txtIP.Text, txtPuerto.Text, txtNumeroDispositivo.Text)

                    InhabilitarShowWindow()

                    LanzarBitacora(Me, mMensaje + mInformacionUsuarios, "Terminal de Asistencia " + lblTerminal.Text)

                    EmployeeCountLabel.Text = "Terminal Origen Información = " & dgvTerminales.Item("colTerminal", dgvTerminales.CurrentRow.Index).Value & "              Total: " & Format(dgvEmpleados.Rows.Count, "###,###,###,##0")
                    Exit Sub
                End If
            End If

            ' Shown only after a good connection, whether or not the license required the code
            ' check.
            HabilitarShowWindow("Conexión Exitosa con la Terminal " + lblTerminal.Text, Color.White, Color.Blue, False, "flag_green")

            ' Extraemos toda la información posible desde la terminal
            mInformacionUsuarios = Extraer_InformacionGeneralTerminal(mhrDevObj)

            ' Employees are bound through a DataView with no row filter, sorted by IdAcceso, so
            ' the grid lists users in access-ID order.
            dgvEmpleados.DataSource = New DataView(Extraer_Empleados(CInt(txtNumeroDispositivo.Text), mhrDevObj), "", "IdAcceso", DataViewRowState.CurrentRows)
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados)

            mResultadoConexion = mhrDevObj.Disconnect("", txtIP.Text, txtPuerto.Text, txtNumeroDispositivo.Text)

            ' Agregamos la información al cuadro de bitácora.
            mMensaje = vbNewLine + vbNewLine + "Información extraida exitosamente :" + vbNewLine + vbNewLine
            ' The log text is built after Disconnect, so the counts reflect the grid as bound
            ' above.
            mMensaje += vbNewLine + vbTab + "Terminal [         " & dgvTerminales.Item("colTerminal", dgvTerminales.CurrentRow.Index).Value & "         ] : "
            mMensaje += vbNewLine & vbNewLine
            ' The format adds thousands separators, for example 1234 becomes "1,234", and the
            ' trailing 0 makes an empty list show "0" rather than blank.
            mMensaje = mMensaje + vbTab + Format(dgvEmpleados.Rows.Count, "###,###,###,##0") + " usuarios encontrados                   "
            mMensaje = mMensaje & vbNewLine & vbNewLine

            mTipoDeMensaje = MsgBoxStyle.Information
        ElseIf mResultadoConexion = "False" Then
            ' A "False" connect shows its own message box, restores the cursor and hides the
            ' banner, then exits before any log entry is written.
            mMensaje += "No se pudo conectar a la terminal, favor de revisar conexiones con la misma." + vbNewLine
            mTipoDeMensaje = MsgBoxStyle.Exclamation
            MsgBox(mMensaje, mTipoDeMensaje + MsgBoxStyle.OkOnly, mCajaTitulo)
            Me.Cursor = Cursors.Default

            InhabilitarShowWindow()

            EmployeeCountLabel.Text = "Terminal Origen Información = " & dgvTerminales.Item("colTerminal", dgvTerminales.CurrentRow.Index).Value & "              Total: " & Format(dgvEmpleados.Rows.Count, "###,###,###,##0")
            Exit Sub
        End If

        ' Shared closing steps reached after a successful extraction, or when the connect result
        ' was neither "True" nor "False".
        Me.Cursor = Cursors.Default

        InhabilitarShowWindow()

        ' The log body is the summary text followed by the device details returned by
        ' Extraer_InformacionGeneralTerminal.
        LanzarBitacora(Me, mMensaje + mInformacionUsuarios, "Terminal de Asistencia " + lblTerminal.Text)

        EmployeeCountLabel.Text = "Terminal Origen Información = " & dgvTerminales.Item("colTerminal", dgvTerminales.CurrentRow.Index).Value & "              Total: " & Format(dgvEmpleados.Rows.Count, "###,###,###,##0")

        Return
    End Sub

    ''' <summary>
    ''' Checks the fields in order: device number present and numeric, IP present, port present and
    ''' numeric. The first failure shows a message, focuses that box and returns False. The public
    ''' IP and connection type are not checked.
    ''' </summary>
    Function CumpleRequisitosDeConexion() As Boolean
        Dim pCumpleRequisitos As Boolean = False

        If txtNumeroDispositivo.TextLength = 0 Then
            MsgBox("Necesitas establecer un número díspositvo identificador de la terminal.", MsgBoxStyle.Information, "Número Identificador")
            txtNumeroDispositivo.Focus()
        ElseIf Not IsNumeric(txtNumeroDispositivo.Text) Then
            MsgBox("El número identificador del dispositvo tiene que ser un número entero.", MsgBoxStyle.Information, "Número Identificador")
            txtNumeroDispositivo.Focus()
        ElseIf txtIP.TextLength = 0 Then
            MsgBox("Necesitas establecer una IP para obtener el contenido de la terminal.", MsgBoxStyle.Information, "Conexión IP")
            txtIP.Focus()
        ElseIf txtPuerto.TextLength = 0 Then
            MsgBox("Necesitas establecer un Puerto para obtener el contenido de la terminal.", MsgBoxStyle.Information, "Conexión Puerto")
            txtPuerto.Focus()
        ElseIf Not IsNumeric(txtPuerto.Text) Then
            MsgBox("El Puerto de la Terminal tiene que ser un número entero.", MsgBoxStyle.Information, "Conexión Puerto")
            txtPuerto.Focus()
        Else
            pCumpleRequisitos = True
        End If

        Return pCumpleRequisitos
    End Function

#End Region

End Class
End Namespace
