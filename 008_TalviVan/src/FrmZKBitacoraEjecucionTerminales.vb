' Shows a terminal execution log in a rich text box, placed near the screen centre on load. Once
' shown, it hides the exit button and closes itself if the log is empty, so the text must be
' filled before the form is shown.
Option Strict Off
Option Explicit On


Imports System.Windows.Forms
Imports System.Drawing

Namespace TalviVan
Public Class FrmZKBitacoraEjecucionTerminales

    Private Sub FrmZKBitacoraEjecucionTerminales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Localiza el formulario en el centro de la pantalla
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub FrmZKBitacoraEjecucionTerminales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.tsbSalir.Visible = False

        If Me.rtbBitacoraEjecucionTerminales.TextLength = 0 Then
            'Sale del formulario si no hay nada en la bitacora
            Me.Close()
        End If

    End Sub

    'Tecla Escape para salir del formulario
    Private Sub FrmZKBitacoraEjecucionTerminales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim obj_RutasTempoAyuda As New RutasTempoAyuda
        ' Passes the "lectoras" help topic and this button's own name to the help helper.
        obj_RutasTempoAyuda.ruta_tempoayuda("lectoras", tsbAyuda.Name)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open-door image while hovering; MouseLeave restores the closed door.
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub
End Class
End Namespace
