' Sets up the comedor terminal admin form and lets privileged users remove administrators from a
' terminal. IniciarForma registers two driver DLLs once per settings flag in a 64-bit process. It
' then reloads the terminal table from SQL into _terminalDataSet, binds the grid to it and sets
' the combo defaults. RefrescaDataSet must run before LlenarElGridDeTerminales, because the grid
' binds to _terminalDataSet.Tables(0). Pressing Ctrl+F9 in the terminal grid picks a driver object
' from the selected row and deletes that terminal's administrators.
Imports System.Data.SqlClient
Imports DataMatrix.net
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports System.Net.Http
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace TalviVan
Partial Public Class FrmZKAdmonTerminalesComedor
    Inherits System.Windows.Forms.Form

    Public Sub IniciarForma()
        ' IntPtr.Size is 8 only in a 64-bit process. The flag is cleared only after both Shell
        ' calls return, so if either throws it stays True and registration is tried again on the
        ' next start.
        If IntPtr.Size = 8 And My.Settings.InstalaDriverX64 = True Then
            Try
                ' Chr(34) quotes the DLL path so spaces survive, and /s silences regsvr32 dialogs.
                ' Shell does not wait by default, so the flag is saved once both processes start,
                ' not when they finish.
                Shell("regsvr32 " & Chr(34) & rutaMDBs() & dllZkemkeeper & Chr(34) & " /s", AppWinStyle.Hide)
                Shell("regsvr32 " & Chr(34) & rutaMDBs() & dllZkemsdk & Chr(34) & " /s", AppWinStyle.Hide)
                My.Settings.InstalaDriverX64 = False
                My.Settings.Save()
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "cargar los DLL del sistema operativo x64")
            End Try
        End If

        ' The grid's AccessibleDescription holds a mode string, and LlenarElGridDeTerminales
        ' passes the same value to ConfiguraDgv.
        dgvTerminales.AccessibleDescription = "TODAS_LAS_TERMINALES"
        RefrescaDataSet()
        LlenarElGridDeTerminales()

        cmbConexion.SelectedIndex = 0
        cmbBaudRate.SelectedIndex = 0
        cmbPuerto.SelectedIndex = 0
        ' Index 2 selects the third entry, so cmbUsoTerminal must hold at least three items or
        ' this throws.
        cmbUsoTerminal.SelectedIndex = 2


        AuthStatusLabel.Text = ""

        EmployeeCountLabel.Text = String.Empty
        lblInformacionDeHabilitacion.Text = ""
        txtIP_Publica.ReadOnly = True
    End Sub


    Private Sub HandleFormLoad(sender As Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: both grids are recoloured, controls are set to
    ''' "INACTIVO", the first tab is selected and focus goes back to the terminal grid.
    ''' </summary>
    Private Sub HandleExitButtonMouseMove(sender As Object, e As System.EventArgs)
        tsbSalir.Visible = False
        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
        dgvTerminales.AccessibleDescription = "TODAS_LAS_TERMINALES"
        HabilitarControles("INACTIVO")
        tcTerminalesAdmon.SelectedIndex = 0
        dgvTerminales.Focus()
        Obtener_DesdeTalviVan()
    End Sub


    Public Sub RefrescaDataSet()
        Cursor = Cursors.WaitCursor
        Dim sSql As String = String.Empty
        ' Only rows whose NombreDelSistemaChecador equals the configured system name are selected.
        sSql &= SELECT_Extraccion("BaseDeDatos,RutaArchivoMDB,IP_Publica", TablaTerminales, "NombreDelSistemaChecador", ini_Ad.NombreDelSistemaChecador)
        _terminalDataSet = Obtener_dsDeSQL(sSql, TablaTerminales, TablaTerminales, TablaTerminales, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Cursor = Cursors.Default
    End Sub

    Private Sub HandleFormKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvTerminales.KeyDown
        If e.Control And e.KeyCode = Keys.F9 Then
            ' Only these three user names, compared in upper case, may delete administrators.
            If FrmPrincipal.tsslNombreUsuario.Text.ToUpper = "SISTEMAS" Or FrmPrincipal.tsslNombreUsuario.Text.ToUpper = "USUARIO_SOPORTE" Or FrmPrincipal.tsslNombreUsuario.Text.ToUpper = "USUARIO_TECNICO" Then
                EliminarAdministradoresDeLaTerminal()
            End If
        End If
    End Sub

    Public Sub EliminarAdministradoresDeLaTerminal()
        Cursor = Cursors.WaitCursor
        Try
        ' This needs a selected row, since CurrentRow is used directly. Any exception skips the
        ' rest, but Finally still restores the cursor.
        Dim DriverSeleccionado As String = dgvTerminales.Item("DriverSeleccionado", dgvTerminales.CurrentRow.Index).Value.ToString.Trim
        Dim objetoZK As New Object

        ' ZK_BYN is the fallback when the driver text matches none of the three known drivers.
        objetoZK = ZK_BYN
        If DriverSeleccionado = ZK_Bio_Nimo Then
            objetoZK = ZK_BYN
        ElseIf DriverSeleccionado = ZK_Bio_Time Then
            objetoZK = ZK_TFT
        ElseIf DriverSeleccionado = ZK_Bio_Metrico_IFace700 Then
            objetoZK = ZK_IFA
        End If

        Dim retorno As String
        retorno = objetoZK.Obtener_Empleado_Administrador("", dgvTerminales.Item("NumeroDeConexion", dgvTerminales.CurrentRow.Index).Value, dgvTerminales.Item("", dgvTerminales.CurrentRow.Index).Value, dgvTerminales.Item("", dgvTerminales.CurrentRow.Index).Value)
        ' Only the first 17 characters of the reply are kept, so anything after them is ignored
        ' when it is compared with the status strings.
        retorno = Mid(retorno, 1, 17)

        ' Any other status string ends the method without a message.
        If retorno = "TODO_NORMAL" Then
            Dim respuesta As String = String.Empty
            respuesta = objetoZK.Eliminar_Empleado_Administrador(CInt(dgvTerminales.Item("NumeroDeConexion", dgvTerminales.CurrentRow.Index).Value))
            If respuesta = "ADMINISTRADOR_ELIMINADO" Then
                retorno = objetoZK.Obtener_Empleado_Administrador("", dgvTerminales.Item("NumeroDeConexion", dgvTerminales.CurrentRow.Index).Value, dgvTerminales.Item("", dgvTerminales.CurrentRow.Index).Value, dgvTerminales.Item("", dgvTerminales.CurrentRow.Index).Value)
                MsgBox("Los administradores han sido eliminados de la terminal", vbInformation, "Eliminando EmpleadosAdm_ZK")
            ElseIf respuesta = "NO_HAY_ADMINISTRADORES" Then
            End If

        ElseIf retorno = "ERROR_DE_CONEXION" Then
            MsgBox("No se pudo conectar con la terminal", vbExclamation, "Obteniendo EmpleadosAdm_ZK")
        End If
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub LlenarElGridDeTerminales()
        ' The view has no filter or sort, and CurrentRows leaves out deleted rows.
        dgvTerminales.DataSource = New System.Data.DataView(_terminalDataSet.Tables(0), "", "", DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTerminales, "TODAS_LAS_TERMINALES")
        ' "#00" pads the count to at least two digits, for example 7 becomes "07" and 120 stays
        ' "120".
        tsslNumeroDeTerminales.Text = Format(dgvTerminales.Rows.Count, "#00")
    End Sub

End Class
End Namespace
