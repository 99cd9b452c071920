' Sets up the terminal administration form. On start it may run the 64-bit driver installers once,
' loads terminal and employee data into two datasets, binds a filtered view of the terminals to
' the grid and sets the combo defaults. The grid's AccessibleDescription switches between
' "Administracion" and "TerminalesAdmon" depending on which routine ran last. For three user
' names, Ctrl+F9 on the grid sends a backup command to the selected terminal and, when authorized
' and the device is available, removes its administrators. RefrescaDataSet must run before
' LlenarElGridDeTerminales, which reads _terminalData.
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminales
    Inherits System.Windows.Forms.Form

    Public Sub IniciarForma()
        ' IntPtr.Size is 8 only in a 64-bit process, so the installers run only there and only
        ' while the saved setting is still True.
        If IntPtr.Size = 8 And My.Settings.InstalaDriverX64 Then
            InstalarDriverZK()
        End If

        dgvTerminales.AccessibleDescription = "Administracion"

        ' The datasets must be filled first, because the grid fill reads Tables(0) of
        ' _terminalData.
        Call RefrescaDataSet()

        Call LlenarElGridDeTerminales()

        ' Setting index 0 requires each combo to hold at least one item, otherwise an
        ' ArgumentOutOfRangeException is raised.
        Me.cmbConexion.SelectedIndex = 0
        Me.cmbBaudRate.SelectedIndex = 0
        Me.cmbPuerto.SelectedIndex = 0
        Me.cmbUsoTerminal.SelectedIndex = 0

        lblOrigenInformacion_1.Text = "Tomada desde Las Terminales"
        lblOrigenInformacion_3.Text = String.Empty
        lblInformacionDeHabilitacion.Text = "Tomada desde el Sistema"
        txtIP_Publica.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Installs the ZK fingerprint and face drivers; True once both installers were started.
    ''' </summary>
    Private Function InstalarDriverZK() As Boolean
        Try
            ' Shell starts msiexec hidden and returns without waiting, and /qn runs it with no UI,
            ' so a True result means both installers were launched, not that they finished.
            Shell("msiexec /i " & ini_Ad.RutaProcesosExe & "\ZKFingerprintSDK_V3.0_black.msi" & " /qn", AppWinStyle.Hide)
            Shell("msiexec /i " & ini_Ad.RutaProcesosExe & "\ZKFaceSDK_V2.4.msi" & " /qn", AppWinStyle.Hide)
            ' Clearing and saving the flag keeps later starts from installing again; an exception
            ' from Shell skips this, so the flag stays set.
            My.Settings.InstalaDriverX64 = False
            My.Settings.Save()
            Return True
        Catch ex As Exception
            ' The exception is reported here and False is returned, so the reinstall button shows
            ' no success message.
            LanzarFormaDeExcepciones(ex, "Al instalar Driver ZKteco 64 bit")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Runs the drivers' installation of the first start again, whatever the settings flag says.
    ''' </summary>
    Private Sub OnReinstallDriverClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbReinstalarDriver.Click
        If InstalarDriverZK() Then
            MsgBox("Re-instalación exitosa. Cerrar el sistema e ingresar nuevamente para que los cambios se reflejen.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    Private Sub HandleNoOp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvTerminales.CellEnter, btnProbarConexion.MouseMove

    End Sub

    Private Sub OnExitMouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseMove
        ' A hidden tool strip item gets no more mouse moves, so the steps below run once until the
        ' button is shown again.
        tsbSalir.Visible = False

        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)

        dgvTerminales.AccessibleDescription = "TerminalesAdmon"

        Call HabilitarControles("BASICO")

        Me.tcTerminalesAdmon.SelectedIndex = 0

        Me.dgvTerminales.Focus()

        Call Obtener_DesdeTalviVan()
    End Sub

    ''' <summary>
    ''' Both datasets are replaced on each call rather than merged.
    ''' </summary>
    Public Sub RefrescaDataSet()
        Me.Cursor = Cursors.WaitCursor

        Dim sSql As String = String.Empty

        ' Each SELECT names its table (the employees ordered by Nombre), and Obtener_dsDeSQL runs it
        ' as it is: an extraction named there would replace it.
        sSql += SELECT_Extraccion("ZK_TerminalesAdmon", "", "", ini_Ad.NombreDelSistemaChecador)
        _terminalData = Obtener_dsDeSQL(sSql, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        sSql = String.Empty
        sSql += SELECT_Extraccion("Empleados", "", "Nombre", ini_Ad.NombreDelSistemaChecador)
        _empleadosDataSet = Obtener_dsDeSQL(sSql, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub HandleAdminKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTerminales.KeyDown
        If e.Control And e.KeyCode = Keys.F9 Then
            ' ToUpper makes the user name check case-insensitive.
            If FrmPrincipal.tsslNombreUsuario.Text.ToUpper = "ADMON" Or _
                FrmPrincipal.tsslNombreUsuario.Text.ToUpper = "SOPORTE" Or _
                FrmPrincipal.tsslNombreUsuario.Text.ToUpper = "SUPERVISOR" _
            Then
                Call EliminarAdministradoresDeLaTerminal()
            End If
        End If
    End Sub

    Public Sub EliminarAdministradoresDeLaTerminal()
        Me.Cursor = Cursors.WaitCursor

        ' With no current row the grid access throws, so this expects a selected terminal.
        Dim sModeloDeTerminal As String = Me.dgvTerminales.Item("MODELO", Me.dgvTerminales.CurrentRow.Index).Value.ToString.Trim
        Dim oTerminal As New Object
        Dim sResultado As String
        Dim varNumeroDeUsuario As Integer = 1
        ' Any model not listed below keeps this default terminal object.
        oTerminal = ZK_BYN
        Select Case sModeloDeTerminal
            Case "ZK - 5SMA/D"
                oTerminal = ZK_BYN
            Case "ZK - F702/F20"
                oTerminal = ZK_TFT
            Case "ZK - iFace702"
                oTerminal = ZK_IFA
        End Select

        sResultado = oTerminal.ESC51_SubeRespaldo(varNumeroDeUsuario, dgvTerminales.Item("Nombre_de_Usuario", dgvTerminales.CurrentRow.Index).Value, dgvTerminales.Item("Clave", dgvTerminales.CurrentRow.Index).Value, dgvTerminales.Item("Permiso", dgvTerminales.CurrentRow.Index).Value)
        ' Only the first 16 characters are compared, which is exactly the length of
        ' "ESC50-AUTORIZADO", so any trailing text after it is ignored.
        sResultado = Mid(sResultado, 1, 16)

        If sResultado = "ESC50-AUTORIZADO" Then
            Dim sResultadoConexion As String = String.Empty
            sResultadoConexion = oTerminal.EstadoDeDisponibilidadDelDispositivo(CInt(Me.dgvTerminales.Item("NumeroDeDispositivo", dgvTerminales.CurrentRow.Index).Value))

            ' Any other availability result ends silently without deleting or showing a message.
            If sResultadoConexion = "DISPONIBLE" Then
                sResultado = oTerminal.ESC52_EliminaAdministradores(varNumeroDeUsuario, Me.dgvTerminales.Item("Clave", dgvTerminales.CurrentRow.Index).Value, Me.dgvTerminales.Item("Nombre_de_Usuario", dgvTerminales.CurrentRow.Index).Value, Me.dgvTerminales.Item("Permiso", dgvTerminales.CurrentRow.Index).Value)
                MsgBox("Se eliminaron los Usuarios con permisos de Administrador en la Terminal . . .", MsgBoxStyle.Information, "Advertencia")
            End If
        Else
            If sResultado = "ESC50_NO_AUTORIZADO" Then
                MsgBox("El Usuario no tiene Permisos para Configurar al Terminal . . .", MsgBoxStyle.Exclamation, "Advertencia")
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub LlenarElGridDeTerminales()

        Dim dv As DataView

        ' Only rows whose TipoChecador is 'ZK_PosicionCP' are shown, sorted by that same column.
        dv = New DataView(_terminalData.Tables(0), "TipoChecador = 'ZK_PosicionCP'", "TipoChecador", DataViewRowState.CurrentRows)
        dgvTerminales.DataSource = dv

        Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvTerminales, "TerminalesAdmon")

        ' Format with an empty pattern gives the plain row count as text for the status bar.
        Me.tsslNumeroDeTerminales.Text = Format(dgvTerminales.Rows.Count, "")

    End Sub

End Class
End Namespace
