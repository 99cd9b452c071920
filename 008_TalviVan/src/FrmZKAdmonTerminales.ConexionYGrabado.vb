' Windows form for managing ZK attendance terminals: it tests a terminal's TCP connection, reads
' the model, serial number and algorithms into the capture fields, and runs the grid and toolbar
' actions to pick, create, modify, delete and save terminals. The grid's CellEnter loads the
' selected row's details and remembers its Id in _currentTerminalId, which GrabarTerminal later
' uses for an UPDATE. New and Modify set the text of lblOrigenInformacion_1, and GrabarTerminal
' reads that text to choose between INSERT and UPDATE. Saving runs ProbarConexion first and then
' the enabling-code check, and writes through parameters. Extraer_InformacionGeneralTerminal
' separately builds an EVOREADERS INSERT from a late-bound device object.
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminales
    Inherits System.Windows.Forms.Form

#Region "Constructores"

    ''' <summary>
    ''' Only builds and returns the INSERT text; nothing is executed here. Every getter on the
    ''' late-bound pZK receives the device number from txtNumeroDispositivo, which must parse as an
    ''' integer.
    ''' </summary>
    Public Function Extraer_InformacionGeneralTerminal(ByVal pZK As Object) As String

        ' Guardando información en la tabla de Terminales de Acceso
        Dim sInformacionGeneral As String = String.Empty
        Dim sNombreDelTerminal As Object = pZK.ObtenerNombreTerminal(CInt(txtNumeroDispositivo.Text))

        ' A blank or whitespace-only name is stored as "<Sin Nombre>".
        sNombreDelTerminal = IIf(Trim(CStr(sNombreDelTerminal)).Length = 0, "<Sin Nombre>", sNombreDelTerminal)

        Dim sNumeroSerieTerminal As Object = pZK.ObtenerNumeroSerieTerminal(CInt(txtNumeroDispositivo.Text))

        Dim sInfoTerminal(6) As Object
        ' The array pZK returns replaces the one dimensioned above, so it must hold at least 7
        ' items, because the loop below reads indexes 0 to 6.
        sInfoTerminal = pZK.ObtenerInformacionDispositivo(CInt(txtNumeroDispositivo.Text))

        Dim sInfoAccedenciaTerminal(34) As Object
        sInfoAccedenciaTerminal = pZK.ObtenerInformacionEspecificaDeAcceso(CInt(txtNumeroDispositivo.Text))

        Dim sSqlInfoTerminales As String = String.Empty

        ' The column list has 52 names: 5 leading columns, NF01-NF07, 3 counters, name, serial and
        ' N01-N35. The VALUES part below must supply them in this exact order.
        sSqlInfoTerminales = "INSERT INTO [EVOREADERS]([PUERTO], [IP], [MODELO], [ALG_DACTILAR], [ALG_FACIAL], " &
            "[NF01], [NF02], [NF03], [NF04], [NF05], [NF06], [NF07], "
        sSqlInfoTerminales += "[NUMERO_USUARIOS], [NUMERO_HUELLAS], [NUMERO_REGISTROS], [NOMBRE], [NUMERO_SERIE], " &
            "[N01], [N02], [N03], [N04], [N05], [N06], [N07], [N08], [N09], [N10], " &
            "[N11], [N12], [N13], [N14], [N15], [N16], [N17], [N18], [N19], [N20], " &
            "[N21], [N22], [N23], [N24], [N25], [N26], [N27], [N28], [N29], [N30], " &
            "[N31], [N32], [N33], [N34], [N35]"
        ' PUERTO, IP, MODELO, ALG_DACTILAR and ALG_FACIAL are always written as empty strings.
        sSqlInfoTerminales += " ) VALUES ('', '', '', '', '', "

        'Caracteristicas del Registro
        For iC = 0 To 6
            sSqlInfoTerminales += TextoLiteralSql(sInfoTerminal(iC)) & ", "
        Next iC

        ' NUMERO_USUARIOS, NUMERO_HUELLAS and NUMERO_REGISTROS are likewise written as empty
        ' strings.
        sSqlInfoTerminales += "'', "
        sSqlInfoTerminales += "'', "
        sSqlInfoTerminales += "'', "
        sSqlInfoTerminales += TextoLiteralSql(sNombreDelTerminal) & ","
        sSqlInfoTerminales += TextoLiteralSql(sNumeroSerieTerminal) & ","

        For iA = 0 To 34
            ' The access array must hold 35 items. Each value is followed by a comma except the
            ' last one, which closes the list: index 33 appends "," and index 34 appends ")".
            sSqlInfoTerminales += TextoLiteralSql(sInfoAccedenciaTerminal(iA)) & If(iA < 34, ",", ")")
        Next iA

        sInformacionGeneral = sSqlInfoTerminales
        Return sInformacionGeneral

    End Function

    ''' <summary>
    ''' Wraps the value in single quotes and doubles any quote inside it, so O'Neil becomes
    ''' 'O''Neil'. A Nothing value becomes '' because Convert.ToString returns an empty string for
    ''' null.
    ''' </summary>
    Private Shared Function TextoLiteralSql(ByVal pValor As Object) As String
        Return "'" & Convert.ToString(pValor).Replace("'", "''") & "'"
    End Function

#End Region

#Region "Tool Strip"

    ''' <summary>
    ''' Hides the status window opened by HabilitarShowWindow when the form closes.
    ''' </summary>
    Private Sub HandleFormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        'No bloquea el sistema en el Minimize del Formulario
        InhabilitarShowWindow()
    End Sub

    Private Sub OnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim rutaAyuda As New RutasTempoAyuda
        ' Help is located by the system name from the ini settings together with this form's Name.
        rutaAyuda.ruta_tempoayuda(ini_Ad.NombreDelSistemaChecador, Me.Name)
    End Sub

    Private Sub OnExitClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub OnExitMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        ' Restores the toolbar exit button's resting image when the mouse leaves it.
        tsbSalir.Image = My.Resources.Resources.door
    End Sub

#End Region


#Region "Pestaña Terminales"

    Private Sub OnConnectButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbarConexion.Click
        ' Passing "SI" sends the outcome message to the bitácora when the test ends.
        ProbarConexion("SI")
    End Sub

    Private Sub OnConnectButtonMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnProbarConexion.MouseMove
        ' While the mouse is over the button it shows the connect image, and the leave handler
        ' puts the disconnect image back.
        btnProbarConexion.Image = My.Resources.connect
    End Sub

    Private Sub OnConnectButtonMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProbarConexion.MouseLeave
        btnProbarConexion.Image = My.Resources.disconnect
    End Sub

    ''' <summary>
    ''' Returns True only when the device answers with a known code and its number is accepted. On
    ''' the way it fills the model, serial and algorithm fields and sets _connectionStatus.
    ''' pConBitacora is passed ByVal, so setting it to "NO" below only suppresses the bitácora for
    ''' this call.
    ''' </summary>
    Public Function ProbarConexion(ByVal pConBitacora As String) As Boolean

        ' False is the default result; only the success path further down sets True.
        ProbarConexion = False
        If CumpleRequisitosDeConexion() = True Then

            Me.Cursor = Cursors.WaitCursor

            Dim sMensaje As String = String.Empty
            Dim bConexionSatisfactoria As Boolean = False
            ' Cleared first so that a failed test leaves no status from an earlier one.
            _connectionStatus = String.Empty

            HabilitarShowWindow("Probando Conexion " & lblTerminal.Text, Color.White, Color.Blue, False, "15")

            Dim sConectarDispositivo As String = String.Empty

            Try
                'Probar la Conexion
                sConectarDispositivo = ZK_BYN.ConectarDispositivo("TCP", ObtenerIP(txtIP.Text), txtPuerto.Text, CInt(txtNumeroDispositivo.Text))
            Catch ex As Exception
                ' The match ignores case (CompareMethod.Text). Any other exception falls through
                ' with sConectarDispositivo still empty, so no Case below matches and the failure
                ' message is produced.
                If InStr(ex.Message, "Proceso cancelado por el usuario", CompareMethod.Text) > 0 Then
                    MsgBox("Proceso cancelado por el Usuario!!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, "Proceso cancelado...")
                    GoTo Fin_Conexion
                End If
            End Try

            ' T4000, VF30 and TP50 map to status 1, 2 and 3. UF200 and any unlisted or empty code
            ' count as a failed connection.
            Select Case sConectarDispositivo

                Case "BT_SN_T4000"
                    bConexionSatisfactoria = True
                    _connectionStatus = "1"

                Case "BT_SN_VF30"
                    bConexionSatisfactoria = True
                    _connectionStatus = "2"

                Case "BT_SN_TP50"
                    bConexionSatisfactoria = True
                    _connectionStatus = "3"

                Case "BT_SN_UF200"
                    bConexionSatisfactoria = False
                    _connectionStatus = String.Empty

            End Select

            If bConexionSatisfactoria = True Then

                ' The device checks its own number: "BT_CD_OC" means the number is occupied and
                ' "BT_CD_NC" means it is wrong. Any other answer continues.
                Select Case ZK_BYN.EsCorrectoNumeroDispositivo(CInt(txtNumeroDispositivo.Text))
                    Case "BT_CD_OC"

                        sMensaje = sMensaje & vbNewLine & "El N° Asignado al '" &
                        lblTerminal.Text & "' ya esta Ocupado !!" & vbNewLine
                        ' Because pConBitacora becomes "NO", this message is not passed to
                        ' LanzarBitacora at Fin_Conexion.
                        pConBitacora = "NO"
                        txtNumeroDispositivo.Focus()
                        GoTo Fin_Conexion

                    Case "BT_CD_NC"

                        sMensaje = sMensaje & vbNewLine & "El N° Asignado al '" &
                        lblTerminal.Text & "' es Incorrecto !!" & vbNewLine
                        pConBitacora = "NO"
                        txtNumeroDispositivo.Focus()
                        GoTo Fin_Conexion
                End Select

                'Extraer el Modelo del dispositivo
                Dim sModeloDispositivo As String = ZK_BYN.ModeloDispositivo(CInt(txtNumeroDispositivo.Text))
                ' A blank model is shown as "<SIN MODELO>". The TextChanged handler then trims
                ' whatever is written here.
                txtModelo.Text = IIf(Trim(sModeloDispositivo).Length = 0, "<SIN MODELO>", sModeloDispositivo)

                'Obtener el Numero de Serie
                txtNumeroSerie.Text = ZK_BYN.NumeroSerieDispositivo(CInt(txtNumeroDispositivo.Text))

                'Extraer el Algoritmo Dactilar
                Dim iAlgoritmoDactilar As Integer = Nothing
                ' The fingerprint algorithm version is returned through the ByRef integer
                ' argument.
                ZK_BYN.ObtenerZKFPVersion(CInt(txtNumeroDispositivo.Text), iAlgoritmoDactilar)
                txtAlgoritmoDactilar.Text = CStr(iAlgoritmoDactilar)

                ' For these models _connectionStatus is overwritten with "2527", replacing the 1,
                ' 2 or 3 set above, and that value decides the facial algorithm.
                If Trim(sModeloDispositivo) = "TP50" Or Trim(sModeloDispositivo) = "VF30" Or
                   Trim(sModeloDispositivo) = "UF200-RTU-BK" Or Trim(sModeloDispositivo) = "MB10-VL" Or
                   Trim(sModeloDispositivo) = "MB30-VL" Or Trim(sModeloDispositivo) = "MB20-VL" Then

                    _connectionStatus = "2527"
                End If

                'Extraer el Algoritmo Facial
                If _connectionStatus = "2527" Then
                    ' MB20-VL reports facial algorithm 11, the other listed models 7, and every
                    ' remaining model "NA".
                    If Trim(sModeloDispositivo) = "MB20-VL" Then
                        txtAlgoritmoFacial.Text = "11"
                    Else
                        txtAlgoritmoFacial.Text = CStr(7)
                    End If
                Else
                    txtAlgoritmoFacial.Text = "NA"
                End If

                ' The serial is left-padded with zeros to 13 characters, so "12345" becomes
                ' "0000000012345". Longer serials are kept unchanged, because PadLeft never
                ' truncates.
                txtNumeroSerie.Text = txtNumeroSerie.Text.PadLeft(13, "0"c)

                ' Right(..., 3) keeps the last three characters, so a label "Terminal 007" gives
                ' "007". The "ZK " prefix guarantees three characters even when the label is
                ' shorter.
                sMensaje = sMensaje & vbNewLine & "La Conexión del '" &
                Microsoft.VisualBasic.Right("ZK " & lblTerminal.Text, 3) & "' Se estableció satisfactoriamente !!" & vbNewLine

                'Visualizar los datos correspondientes del dispositivo
                sConectarDispositivo = ZK_BYN.ConectarDispositivo("TCP", txtIP.Text, txtPuerto.Text, CInt(txtNumeroDispositivo.Text))

            Else
                ' Failure path: the message is built, but with pConBitacora set to "NO" it is not
                ' logged, and the result stays False.
                If bConexionSatisfactoria = False Then
                    sMensaje = sMensaje & vbNewLine & "No es posible establecer la Conexión con el '" & Microsoft.VisualBasic.Right("ZK " & lblTerminal.Text, 3) & "' !!" & vbNewLine
                    pConBitacora = "NO"
                    GoTo Fin_Conexion
                End If
            End If

            ProbarConexion = True

' Every exit meets here, so the cursor and the status window are always restored.
Fin_Conexion:

            Me.Cursor = Cursors.Default
            InhabilitarShowWindow()

            ' Only a successful test with the caller's "SI" reaches LanzarBitacora.
            If pConBitacora = "SI" Then
                LanzarBitacora(Me, sMensaje, "Informacion")
            End If

        End If
    End Function

    Private Sub HandleConexionSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConexion.SelectedIndexChanged

        ' Index 0 shows the IP and port text boxes, and index 1 shows the baud-rate and
        ' serial-port combos instead. Any other index, such as -1, leaves the controls as they
        ' are.
        If Me.cmbConexion.SelectedIndex = 0 Then
            lbl_IP_Rate.Text = "Conexion - IP"
            'Visualiza IP
            txtIP.Visible = True
            txtIP.Enabled = True
            txtPuerto.Visible = True
            txtPuerto.Enabled = True
            'Oculta Baud Rate y Puerto
            cmbBaudRate.Visible = False
            cmbBaudRate.Enabled = False
            cmbPuerto.Visible = False
            cmbPuerto.Enabled = False
        ElseIf Me.cmbConexion.SelectedIndex = 1 Then
            lbl_IP_Rate.Text = "Conexion - Rate"
            'Oculta IP
            txtIP.Visible = False
            txtIP.Enabled = False
            txtPuerto.Visible = False
            txtPuerto.Enabled = False
            'Visualiza Baud Rate y Puerto
            cmbBaudRate.Visible = True
            cmbBaudRate.Enabled = True
            cmbPuerto.Visible = True
            cmbPuerto.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The model goes into the enabling code check and into the saved terminal, so it is kept
    ''' without the blanks a terminal or a grid cell may pad it with.
    ''' </summary>
    Private Sub OnModeloTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtModelo.TextChanged
        ' Assigning the trimmed text raises TextChanged once more, but that second pass finds
        ' nothing left to trim.
        txtModelo.Text = txtModelo.Text.Trim
    End Sub

    ''' <summary>
    ''' The status bar names the tab in use, on entering the tabs and on changing tab.
    ''' </summary>
    Private Sub OnTabStatus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcTerminalesAdmon.Enter, tcTerminalesAdmon.SelectedIndexChanged
        tsslMensaje.Text = "Pestaña " & tcTerminalesAdmon.SelectedTab.Text & "."
    End Sub

#End Region

#Region "Datos de la Grilla"

    Private Sub ColorizeTerminalesGrid(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTerminales.Sorted

        ' Colors are applied again after every sort, since sorting changes the order of the rows.
        ColorearGRILLA(Me.dgvTerminales, Color.White, Color.Lavender)

    End Sub

    Private Sub OnTerminalesGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTerminales.GotFocus
        tsslMensaje.Text = "GridView de terminales."
    End Sub

    Private Sub OnTerminalCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTerminales.CellEnter
        ' Raised on CellEnter, so moving the current cell with the keyboard also loads the row.
        Entrada_a_dgvTerminales()
    End Sub

    Public Sub Entrada_a_dgvTerminales()

        ' AccessibleDescription works as a flag here. An empty value or "NO_DATA" means the grid
        ' has no real rows, so Id is not read.
        If dgvTerminales.AccessibleDescription <> Nothing And dgvTerminales.AccessibleDescription <> "NO_DATA" Then

            ' Details reload only when the row's Id differs from the loaded one (the Id that
            ' Obtener_DesdeTalviVan keeps), so moving between cells of the same row does not reload
            ' them.
            If _currentTerminalId <> dgvTerminales.Item("Id", dgvTerminales.CurrentRow.Index).Value Then

                ' This Id is the one GrabarTerminal binds as @Id in the UPDATE's WHERE clause when
                ' a modified terminal is saved.
                _currentTerminalId = CInt(dgvTerminales.Item("Id", dgvTerminales.CurrentRow.Index).Value)

                Me.LimpiarDatosInformacion()

                ' The first tab is selected before loading, so the details appear on the
                ' Terminales tab.
                tcTerminalesAdmon.SelectedIndex = 0 'Terminales

                Obtener_DesdeTalviVan()

            End If

        End If

    End Sub

#End Region

#Region "Tool Strip"

    Private Sub OnNewTerminalClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click

        LimpiarDatosTalviVan()

        Me.lblOrigenInformacion_1.ForeColor = Color.Black
        Me.lblOrigenInformacion_1.BackColor = Color.LightSteelBlue
        ' GrabarTerminal compares this exact text, "NUEVO INGRESO", to decide on an INSERT, so the
        ' wording must stay the same.
        Me.lblOrigenInformacion_1.Text = "NUEVO INGRESO"

        lblInformacionDeHabilitacion.ForeColor = Color.Black
        lblInformacionDeHabilitacion.BackColor = Color.LightSteelBlue

        lblInformacionDeHabilitacion.Text = "NUEVO INGRESO"

        Me.LimpiarDatosInformacion()

        HabilitarControles("NUEVO")

        Me.txtDescripcion.Focus()

    End Sub

    Private Sub OnModifyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModificar.Click
        ' Any text other than "NUEVO INGRESO" makes GrabarTerminal run an UPDATE of the row with
        ' _currentTerminalId.
        Me.lblOrigenInformacion_1.Text = "MODIFICACION DE INFORMACION"
        lblInformacionDeHabilitacion.Text = "MODIFICACION"

        HabilitarControles("MODIFICAR")

        txtDescripcion.Focus()

    End Sub

    Private Sub OnDeleteTerminalClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click

        ' DefaultButton2 makes No the default, so pressing Enter does not delete.
        If MsgBox("Esta seguro de Eliminar el '" & lblTerminal.Text & "' ?", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "Confirme la Eliminacion...") = MsgBoxResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            ' The row to delete is found through the grid's N01 column. It is read before the Try,
            ' so a value that cannot be converted to an integer is not caught by the handler
            ' below.
            Dim iNumeroLibro As Integer = CInt(dgvTerminales.Item("N01", dgvTerminales.CurrentRow.Index).Value)

            Dim sMensaje As String = String.Empty

            Try

                ' A return of 0 is treated as nothing deleted; any other value refreshes the data
                ' set before the grid is filled again below.
                If Ejecutar_Afectacion(String.Empty &
                                       "DELETE FROM EVOREADERS WHERE N01 = " & CStr(iNumeroLibro),
                                       ini_Ad.NombreDelSistemaChecador,
                                       ini_Ad.BaseDatosInstanciaTalviVan, "SI", True) = 0 Then

                    sMensaje = sMensaje & vbNewLine & "No fue posible Eliminar la Información :("
                    GoTo Fin_Eliminacion

                Else

                    RefrescaDataSet()

                End If

            Catch ex As Exception
                ' The exception text and stack trace go into the message that is logged at
                ' Fin_Eliminacion.
                sMensaje = sMensaje & vbNewLine & vbNewLine & "Error al eliminar : " & ex.Message & vbNewLine & "Reporte: Se produjo en : " & ex.StackTrace.Trim() & vbNewLine
                GoTo Fin_Eliminacion
            End Try

            ' The number is shown as three digits: 7 becomes "007", and 1234 keeps only "234".
            sMensaje = sMensaje & vbNewLine & vbNewLine & "La eliminacion del '" &
            Microsoft.VisualBasic.Right("000" & CStr(iNumeroLibro), 3) & "' se hizo satisfactoriamente !!"

Fin_Eliminacion:

            Me.Cursor = Cursors.Default

            ' Logs whichever message was built, whether it reports success, a failed delete or an
            ' error.
            modZK_Funciones.LanzarBitacora(Me, sMensaje, "Informacion")

            ' Both branches refill the grid. When the table has no rows left, the capture fields
            ' first receive "<SIN ASIGNAR ...>" placeholders.
            If _terminalData.Tables(0).Rows.Count > 0 Then
                LlenarElGridDeTerminales()
            Else

                txtDescripcion.Text = "<SIN ASIGNAR DESCRIPCION>"
                cmbUsoTerminal.SelectedIndex = 0
                cmbConexion.SelectedIndex = 0
                cmbBaudRate.SelectedIndex = 0
                cmbPuerto.SelectedIndex = 0
                txtModelo.Text = "<SIN ASIGNAR MODELO>"
                txtNumeroSerie.Text = "<SIN ASIGNAR NUMERO DE SERIE>"
                txtAlgoritmoDactilar.Text = "<SIN ASIGNAR ALGORITMO>"
                txtAlgoritmoFacial.Text = "<SIN ASIGNAR ALGORITMO>"
                txtIP.Text = "<SIN ASIGNAR IP>"
                txtNumeroDispositivo.Text = "<SIN ASIGNAR N°>"

                LlenarElGridDeTerminales()
            End If

        End If

        ' Also runs when the user answers No, where the cursor was never changed.
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Saves the terminal in capture once the device answers the connection test, which reads its
    ''' model, serial and algorithms, and its enabling code is right; the DESARROLLO and DEMO WEB
    ''' licences need no code, as when a terminal is shown (Obtener_DesdeTalviVan).
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGrabar.Click
        ' AndAlso runs the connection test first, silently ("NO"), and skips everything else if it
        ' fails. OrElse calls VerificarCodigoHabilitacion only when the licence is neither
        ' DESARROLLO nor DEMO WEB.
        If ProbarConexion("NO") AndAlso
           ((ini_Ad.LicTipoLicencia.Equals("DESARROLLO") Or ini_Ad.LicTipoLicencia.Equals("DEMO WEB")) OrElse
            VerificarCodigoHabilitacion(True, True, txtModelo.Text, txtNumeroSerie.Text, txtCodigoHabilitacion.Text)) Then
            If GrabarTerminal() Then
                ' After a successful save, OnCancelarClick clears the capture and returns the form
                ' to browsing.
                OnCancelarClick(sender, e)
            Else
                txtDescripcion.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the terminal in capture to ZK_TerminalesAdmon, in the columns Obtener_DesdeTalviVan
    ''' reads, and lists the table again. A new one (tsbNuevo) is a terminal of this screen, the
    ''' TipoChecador that LlenarElGridDeTerminales shows; a modified one is written over its row.
    ''' An error is reported and gives False.
    ''' </summary>
    Public Function GrabarTerminal() As Boolean
        ' Each key is both a column name and a parameter name. Combo boxes are stored by
        ' SelectedIndex, and Numero_Dispositivo must parse as an integer, since CInt runs here
        ' before the Try.
        Dim lColumnas As New Dictionary(Of String, Object) From {
            {"Terminal", lblTerminal.Text}, {"Terminal_Desc", txtDescripcion.Text}, {"Uso_Terminal", cmbUsoTerminal.SelectedIndex},
            {"Modelo", txtModelo.Text}, {"NumeroSerie", txtNumeroSerie.Text}, {"Observaciones", txtObservaciones.Text.Trim},
            {"Tipo_Conexion", cmbConexion.SelectedIndex}, {"Llave_COMM", txtLlaveCOMM.Text}, {"IP_Local", txtIP.Text},
            {"Numero_Dispositivo", CInt(txtNumeroDispositivo.Text)}, {"Puerto", txtPuerto.Text}, {"IP_Publica", txtIP_Publica.Text},
            {"Codigo_de_Habilitacion", txtCodigoHabilitacion.Text}, {"Algoritmo_Dactilar", txtAlgoritmoDactilar.Text},
            {"Algoritmo_Facial", txtAlgoritmoFacial.Text}}
        Dim sSql As String

        If lblOrigenInformacion_1.Text = "NUEVO INGRESO" Then
            ' New terminals are tagged with this TipoChecador value, the one
            ' LlenarElGridDeTerminales lists for this screen.
            lColumnas.Add("TipoChecador", "ZK_PosicionCP")
            ' Both joins walk the same Keys collection, so the columns and the @ names line up, as
            ' in (Terminal, Terminal_Desc, ...) VALUES (@Terminal, @Terminal_Desc, ...).
            sSql = "INSERT INTO ZK_TerminalesAdmon (" & String.Join(", ", lColumnas.Keys) & ") VALUES (@" & String.Join(", @", lColumnas.Keys) & ")"
        Else
            ' The SET list is built before Id is added, so Id appears only in the WHERE clause.
            ' Adding it afterwards still gets it bound by the parameter loop below.
            sSql = "UPDATE ZK_TerminalesAdmon SET " & String.Join(", ", lColumnas.Keys.Select(Function(c) c & " = @" & c)) & " WHERE Id = @Id"
            lColumnas.Add("Id", _currentTerminalId)
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)),
                  cmd As New SqlClient.SqlCommand(sSql, con)
                For Each lColumna As KeyValuePair(Of String, Object) In lColumnas
                    cmd.Parameters.AddWithValue("@" & lColumna.Key, lColumna.Value)
                Next
                con.Open()
                ' Succeeds only when at least one row is affected; an UPDATE whose Id matches no
                ' row returns False.
                GrabarTerminal = cmd.ExecuteNonQuery() > 0
            End Using
        Catch ex As Exception
            ' After an exception the result keeps its default False, and the SQL text is passed
            ' along for the report.
            LanzarFormaDeExcepciones(ex, sSql)
        End Try
        Me.Cursor = Cursors.Default

        ' Reloads the data set and the grid only after a successful write.
        If GrabarTerminal Then
            RefrescaDataSet()
            LlenarElGridDeTerminales()
        End If
    End Function

    ''' <summary>
    ''' Leaves the capture: back to browsing, with the current terminal shown again.
    ''' </summary>
    Private Sub OnCancelarClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        ' _currentTerminalId is not changed, so Obtener_DesdeTalviVan shows the terminal last
        ' picked in the grid again, even after a new one has been inserted.
        LimpiarDatosTalviVan()
        HabilitarControles("BASICO")
        Obtener_DesdeTalviVan()
        dgvTerminales.Focus()
    End Sub

#End Region


End Class
End Namespace
