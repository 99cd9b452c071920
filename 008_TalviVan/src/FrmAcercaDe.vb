' Shows an about window with the assembly version and distributor text read from application
' settings, and opens two modal child dialogs from toolbar buttons. Each child form is kept in a
' field and rebuilt only when it is missing or disposed, so one instance is reused across clicks.
' Once the distributor dialog closes, the distributor text is read from settings again so that
' edits made there show at once. Handler errors go to LanzarFormaDeExcepciones with this form's
' name.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports ExcelDataReader
Imports ExcelDataReader.DataSet
Imports DataMatrix.net.DataMatrix
Imports System.Drawing.Imaging
Imports STIMULSOFT

Namespace TalviVan
Public Class FrmAcercaDe
    Public strUsuario As String
    Private objFrmDatosDistribuidor As FrmDatosDistribuidor
    Private objFrmCreadoPor As FrmCreadoPor


    Private Sub FrmAcercaDe_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.tsbSalir.Visible = True
            ' Reload drops the in-memory setting values and rereads the saved ones, so text saved
            ' elsewhere after startup is shown.
            My.Settings.Reload()
            rtbDistribuidor.Text = My.Settings.DatosDistribuidor

            LblVersion.Text = modVariables.ini_Ad.VersionDelEnsamblado

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Me.Name)
        End Try
    End Sub

    Private Sub tsbDistribuidor_Click(sender As Object, e As EventArgs) Handles tsbDistribuidor.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ' The cached dialog is reused unless it was never created or has been disposed, since
            ' a disposed form cannot be shown again.
            If objFrmDatosDistribuidor Is Nothing OrElse objFrmDatosDistribuidor.IsDisposed Then
                objFrmDatosDistribuidor = New FrmDatosDistribuidor()
            Else
                objFrmDatosDistribuidor.BringToFront()
            End If
            Me.Cursor = Cursors.Default
            objFrmDatosDistribuidor.ShowDialog(Me)
            ' ShowDialog blocks until the dialog closes, so this line reads the setting after any
            ' change the dialog made.
            rtbDistribuidor.Text = My.Settings.DatosDistribuidor
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Me.Name)
        End Try
    End Sub

    Private Sub tsbCreadoPor_Click(sender As Object, e As EventArgs) Handles tsbCreadoPor.Click
        Try

            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            If objFrmCreadoPor Is Nothing OrElse objFrmCreadoPor.IsDisposed Then
                objFrmCreadoPor = New FrmCreadoPor()
            Else
                objFrmCreadoPor.BringToFront()
            End If
            Me.Cursor = Cursors.Default
            objFrmCreadoPor.ShowDialog(Me)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Me.Name)
        End Try
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim clsAyudas As New RutasTempoAyuda()
        clsAyudas.ruta_tempoayuda("TalviVan.html", Me.Name)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub AcercaDe_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Only F12 enables the distributor button, and nothing on this form disables it again.
        If e.KeyCode = Keys.F12 Then
            Me.tsbDistribuidor.Enabled = True
        End If
    End Sub
End Class
End Namespace
