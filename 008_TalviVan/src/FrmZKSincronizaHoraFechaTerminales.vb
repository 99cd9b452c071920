' Lets the user read, set or synchronize the date and time of attendance terminals listed in a
' grid. IniciarForma must run before the form is shown: it loads the terminals of the requested
' type into myDataset, flags unlicensed ones, binds the grid and writes the terminal count into
' the status label. The Shown handler then sets defaults and uses that count to enable or disable
' every action button. The button handlers pass the grid and the date, time and format controls to
' shared helpers.
Namespace TalviVan
Public Class FrmZKSincronizaHoraFechaTerminales

    ''' <summary>
    ''' Shared by all the setup steps; filled by RefrescaDataSet and read by the license check and
    ''' the grid binding.
    ''' </summary>
    Dim myDataset As DataSet

#Region "INICIO forma"
    ''' <summary>
    ''' Order matters: the license check edits rows of the freshly loaded table, and binding happens
    ''' last so the grid shows those edits.
    ''' </summary>
    Sub IniciarForma(pTipoTerminal As String)
        RefrescaDataSet(pTipoTerminal)
        VerificarTerminalesHabilitadas()
        LlenarElGridDeTerminales()
    End Sub
#End Region

    Private Sub AgregarTerminales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub AgregarTerminales_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        tsbSalir.Visible = False
        dtpFecha.Value = Now
        dtpHora.Value = Now
        ' Preselects the combo entry at index 9, so reordering the combo's items changes the
        ' default format.
        cmbFormatoFecha.SelectedIndex = 9
        ColorearGRILLA(dgvTerminalesDestino, Color.White, Color.Lavender)
        HabilitarBotones()
        ' Parses the label set by LlenarElGridDeTerminales, so IniciarForma must have run or CInt
        ' fails on non-numeric text.
        If CInt(tsslNumeroDeTerminales.Text) = 0 Then
            MsgBox("No se han incorporado Terminales de Reloj839id", MsgBoxStyle.Information, msgEtiquetaInformacionGeneral.Titulo)
        End If
        dgvTerminalesDestino.Focus()
    End Sub


    Sub RefrescaDataSet(pTipoTerminal As String)
        Me.Cursor = Cursors.WaitCursor
        Dim Filtra_terminales_tipo_dispositivo_huellas As String
        ' Picks which device type the query filters on: ZK terminals for the ZKTime terminal type,
        ' fingerprint devices for any other value.
        If pTipoTerminal = Sistemas.TipoTerminalControlAsistencia.TerminalZKTime Then
            Filtra_terminales_tipo_dispositivo_huellas = Sistemas.TipoDispositivo.Terminal_ZK
        Else
            Filtra_terminales_tipo_dispositivo_huellas = Sistemas.TipoDispositivo.Huellas
        End If
        Dim strSQL As String = String.Empty
        strSQL += SELECT_Extraccion("RA.ID",
                                    Filtra_terminales_tipo_dispositivo_huellas,
                                    String.Empty,
                                    modVariables.ini_Ad.NombreDelSistemaChecador)
        myDataset = Obtener_dsDeSQL(strSQL, msgEtiquetaError, msgEtiquetaInformacionGeneral, msgEtiquetaAdvertencia,
                                    modVariables.ini_Ad.NombreDelSistemaChecador,
                                    modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
        Me.Cursor = Cursors.Default
    End Sub

    Sub VerificarTerminalesHabilitadas()
        ' Both unlimited license schemes skip the per-terminal check entirely; every other scheme
        ' verifies each row.
        If ini_Ad.LicTipoLicencia.Equals(EsquemasDeLicenciamiento.Turnos_ilimitados_Versión_Pro) _
            Or ini_Ad.LicTipoLicencia.Equals(EsquemasDeLicenciamiento.Turnos_Ilimitados_Versión_Standar) Then
        Else
            For Each terminal In myDataset.Tables(0).Rows
                If VerificarCodigoHabilitacion(False, True, terminal.Item("CódigoHabilitaciónSw"),
                                               terminal.Item("CódigoHabilitaciónDePruebas"),
                                               terminal.Item("CodigoActivaciónÚnico")) = False Then
                    ' Only the in-memory row is changed, marking that terminal as disabled in the
                    ' grid.
                    terminal.Item("DébitosPorTransponder") = HuellaDigital.TipoAcceso.Inhabilitado
                End If
            Next
        End If
    End Sub

    Sub LlenarElGridDeTerminales()
        ' Empty filter and sort with CurrentRows shows every non-deleted row, and grid sorting
        ' acts on the view rather than the table.
        dgvTerminalesDestino.DataSource = New DataView(myDataset.Tables(0), String.Empty, String.Empty, DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTerminalesDestino, "TerminalesSincronizaHora")
        ' Two-digit text, e.g. 3 rows become "03"; HabilitarBotones and the Shown handler parse it
        ' back with CInt.
        tsslNumeroDeTerminales.Text = Format(dgvTerminalesDestino.Rows.Count, "00")
    End Sub

    ''' <summary>
    ''' Sorting reorders rows, so the alternating white and lavender colors are reapplied.
    ''' </summary>
    Private Sub dgvTerminalesDestino_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTerminalesDestino.Sorted
        ColorearGRILLA(dgvTerminalesDestino, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbSeleccionarTodas_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodas.Click
        ' Full-row mode makes SelectAll select whole rows instead of individual cells.
        dgvTerminalesDestino.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvTerminalesDestino.Select()
        dgvTerminalesDestino.SelectAll()
    End Sub

    Private Sub btnExtraerFechaHoraDesdeTerminal_Click(sender As Object, e As EventArgs) Handles btnExtraerFechaHoraDesdeTerminal.Click
        ' Reads connection values from the current row only, regardless of how many rows are
        ' selected.
        Extraer_FechaHora(Me,
                          dgvTerminalesDestino.Item("ID", dgvTerminalesDestino.CurrentRow.Index).Value.ToString.Trim, "ID",
                          dgvTerminalesDestino.Item("LectorZK", dgvTerminalesDestino.CurrentRow.Index).Value,
                          dgvTerminalesDestino.Item("IP", dgvTerminalesDestino.CurrentRow.Index).Value,
                          dgvTerminalesDestino.Item("Puerto", dgvTerminalesDestino.CurrentRow.Index).Value,
                          dgvTerminalesDestino.Item("ClaveAcceso", dgvTerminalesDestino.CurrentRow.Index).Value,
                          dtpFecha, cmbFormatoFecha, dtpHora)
    End Sub

    Private Sub btnEstablecerFechaHora_Click(sender As Object, e As EventArgs) Handles btnEstablecerFechaHora.Click
        ' Only day, month and year are compared, so any time on 1 January 1900 is rejected; the
        ' day-first pattern is unambiguous here because day and month are both 01.
        If Format(dtpFecha.Value, "dd/MM/yyyy") = Format(CDate("01/01/1900"), "dd/MM/yyyy") Then
            dtpFecha.Focus()
            MsgBox("La fecha no puede ser 01 de enero de 1900.",
                   MsgBoxStyle.Information, msgEtiquetaInformacionGeneral.Titulo)
            Exit Sub
        Else
            Establecer_Hora_Fecha_Formato(Me, "Terminal", dtpFecha, cmbFormatoFecha, dtpHora, dgvTerminalesDestino)
        End If
    End Sub
    ''' <summary>
    ''' Loads the server's date and time into the pickers, then immediately applies them with the
    ''' same helper as the manual button.
    ''' </summary>
    Private Sub btnDesdeElServidor_Click(sender As Object, e As EventArgs) Handles btnDesdeElServidor.Click
        ObtenerFechaDesdeServidor(Me, dtpFecha, dtpHora)
        Establecer_Hora_Fecha_Formato(Me, "Terminal", dtpFecha, cmbFormatoFecha, dtpHora, dgvTerminalesDestino)
    End Sub

    Sub HabilitarBotones()
        ' With zero terminals every action button is disabled, so no handler can run against an
        ' empty grid.
        If CInt(tsslNumeroDeTerminales.Text) > 0 Then
            btnEstablecerFechaHora.Enabled = True
            btnDesdeElServidor.Enabled = True
            tsbSeleccionarTodas.Enabled = True
            btnExtraerFechaHoraDesdeTerminal.Enabled = True
        Else
            btnEstablecerFechaHora.Enabled = False
            btnDesdeElServidor.Enabled = False
            tsbSeleccionarTodas.Enabled = False

            btnExtraerFechaHoraDesdeTerminal.Enabled = False
        End If
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutaAyuda As New RutasTempoAyuda
        rutaAyuda.ruta_tempoayuda("TerminalesZK", "SincronizarHoraFecha")
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

End Class
End Namespace
