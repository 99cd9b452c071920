' Shows and edits system configuration values held in the shared ini_Ad object, including license
' and date-tracking fields. The Shown handler copies ini_Ad fields into text boxes and unlocks
' three of them only for the user "pueblo". Saving first logs in again through
' FrmPrincipal.InicioSesion. It then writes non-empty box values back into ini_Ad and hands the
' whole object to csInicializacion.ActualizarConfiguracionesSistema. A separate button fills the
' disk serial box from ObtenerNSDD.
Imports System.Windows.Forms
Imports ERP_Security_Audit.ADC_Security_Audit
Imports TempoMantenimiento
Imports TempoMantenimiento.modFunciones
Imports TalviVan.modCSFunciones
Imports TalviVan.modCSVariables
Imports TalviVan.modVariables


Namespace TalviVan
Public Class FrmRecursos
    Public strNU As String
    Public strNS_TC As String
    Public strSitio As String
    Public strActivacion As String
    Private formaInicioSesion As FrmInicioSesion
    ''' <summary>
    ''' Stores the three values in public fields, so call it before the form is shown.
    ''' </summary>
    Public Sub IniciarForma(pNU As String, pNS_TC As String, pSitio As String)
        strNU = pNU
        strNS_TC = pNS_TC
        strSitio = pSitio
    End Sub
    Private Sub FrmRecursos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centers horizontally, but adds 27 twice to the working area height, which puts the form
        ' 27 pixels below true center. For example, a working area 1040 high and a form 500 high
        ' give (1040+27-500+27)/2 = 297 instead of 270.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

    End Sub


    Private Sub FrmRecursos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        tsbSalir.Visible = False

        txtNombreDelSistemaChecador.Text = ini_Ad.NombreDelSistemaChecador
        txtNombreDelSistemaDeNominas.Text = ini_Ad.NombreDelSistemaDeNominas
        txtLicNS_DiscoDuro.Text = ini_Ad.LicNS_DiscoDuro
        txtDiasDePermiso.Text = ini_Ad.DiasDePermiso
        txtDiasRestantes.Text = ini_Ad.DiasRestantes
        txtPrimeraFechaDeOperacionANSI.Text = ini_Ad.PrimeraFechaDeOperacionANSI
        txtUltimaFechaANSI.Text = ini_Ad.UltimaFechaANSI
        txtUltimaHora.Text = ini_Ad.UltimaHora
        txtUltimoMinuto.Text = ini_Ad.UltimoMinuto
        txtUltimoSegundo.Text = ini_Ad.UltimoSegundo
        txtFechaMaximaSinLicenciaANSI.Text = ini_Ad.FechaMaximaSinLicenciaANSI

        ' These three fields stay read-only unless the status bar user name, after Trim, is
        ' exactly "pueblo".
        txtDiasRestantes.Enabled = False
        txtPrimeraFechaDeOperacionANSI.Enabled = False
        txtFechaMaximaSinLicenciaANSI.Enabled = False

        If FrmPrincipal.tsslNombreUsuario.Text.Trim = "pueblo" Then
            txtDiasRestantes.Enabled = True
            txtPrimeraFechaDeOperacionANSI.Enabled = True
            txtFechaMaximaSinLicenciaANSI.Enabled = True
        End If


        strActivacion = String.Empty
    End Sub

    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        ' Logs in again with a fixed login before anything is written. If that fails, the form
        ' shows a message and closes without saving.
        If FrmPrincipal.InicioSesion("temposql", "laforjadoradelhombrenuevo") Then

            ' This check compares the name without Trim, so a name with surrounding spaces that
            ' unlocked the fields on Shown is still refused here.
            If FrmPrincipal.tsslNombreUsuario.Text = "pueblo" Or FrmPrincipal.tsslNombreUsuario.Text = "pueblo" Then

                ' Each setting keeps its current ini_Ad value when its box is empty, so clearing a
                ' box never blanks a setting. IIf evaluates both branches, which is harmless
                ' because both are plain reads.
                ini_Ad.NombreDelSistemaChecador = IIf(txtNombreDelSistemaChecador.TextLength = 0, ini_Ad.NombreDelSistemaChecador, txtNombreDelSistemaChecador.Text)
                ini_Ad.NombreDelSistemaDeNominas = IIf(txtNombreDelSistemaDeNominas.TextLength = 0, ini_Ad.NombreDelSistemaDeNominas, txtNombreDelSistemaDeNominas.Text)
                ini_Ad.DiasDePermiso = IIf(txtDiasDePermiso.TextLength = 0, ini_Ad.DiasDePermiso, txtDiasDePermiso.Text)
                ini_Ad.DiasRestantes = IIf(txtDiasRestantes.TextLength = 0, ini_Ad.DiasRestantes, txtDiasRestantes.Text)
                ini_Ad.PrimeraFechaDeOperacionANSI = IIf(txtPrimeraFechaDeOperacionANSI.TextLength = 0, ini_Ad.PrimeraFechaDeOperacionANSI, txtPrimeraFechaDeOperacionANSI.Text)
                ini_Ad.UltimaFechaANSI = IIf(txtUltimaFechaANSI.TextLength = 0, ini_Ad.UltimaFechaANSI, txtUltimaFechaANSI.Text)
                ini_Ad.UltimaHora = IIf(txtUltimaHora.TextLength = 0, ini_Ad.UltimaHora, txtUltimaHora.Text)
                ini_Ad.UltimoMinuto = IIf(txtUltimoMinuto.TextLength = 0, ini_Ad.UltimoMinuto, txtUltimoMinuto.Text)
                ini_Ad.UltimoSegundo = IIf(txtUltimoSegundo.TextLength = 0, ini_Ad.UltimoSegundo, txtUltimoSegundo.Text)
                ini_Ad.FechaMaximaSinLicenciaANSI = IIf(txtFechaMaximaSinLicenciaANSI.TextLength = 0, ini_Ad.FechaMaximaSinLicenciaANSI, txtFechaMaximaSinLicenciaANSI.Text)

                ' Saves the whole updated ini_Ad object in one call, after every field has been
                ' assigned.
                csInicializacion.ActualizarConfiguracionesSistema("temposql", ini_Ad)
                MsgBox("Se actualizaron las configuraciones del sistema tempo.", vbInformation, gc_NombreAplicacion)

            Else
                ' A login that succeeds for a user other than "pueblo" saves nothing and also
                ' closes the form.
                MsgBox("No tiene el nivel de seguridad suficiente para actualizar los parámetros del sistema.", vbInformation, gc_NombreAplicacion)
                Me.Close()
            End If

        Else
            MsgBox("No es posible autorizar la configuración del sistema.", vbInformation, gc_NombreAplicacion)
            Me.Close()
        End If

    End Sub

#Region "Eventos de control"

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub
    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Swaps in the open-door icon while the pointer is over the exit button. MouseLeave
        ' restores the closed one.
        tsbSalir.Image = My.Resources.door_open
    End Sub
    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

#End Region

    Private Sub tsbObtenerNSDD_Click(sender As Object, e As EventArgs) Handles tsbObtenerNSDD.Click
        ' Shows a wait cursor while ObtenerNSDD runs with the administrator profile, then puts its
        ' result in the disk serial box.
        Me.Cursor = Cursors.WaitCursor
        txtLicNS_DiscoDuro.Text = ObtenerNSDD(ADC_Security_Audit.enumPerfil.Administrador_del_Tempo)
        Me.Cursor = Cursors.Default
    End Sub
End Class
End Namespace
