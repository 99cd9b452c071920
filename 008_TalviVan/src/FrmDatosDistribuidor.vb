' Lets the user edit the distributor text held in My.Settings.DatosDistribuidor, where loading and
' cancelling copy the setting into the rich text box and saving copies the box back into the
' setting and persists it.
Imports System.Windows.Forms
Namespace TalviVan
Public Class FrmDatosDistribuidor

    Private Sub FrmDatosDistribuidor_MouseMove(sender As Object, e As EventArgs)
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
    End Sub

    Private Sub FrmDatosDistribuidor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The exit button starts hidden, so its image swaps and Close below do nothing until it is
        ' made visible.
        tsbSalir.Visible = False
        rtbDatosDistribuidor.Text = My.Settings.DatosDistribuidor
    End Sub

    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        My.Settings.DatosDistribuidor = rtbDatosDistribuidor.Text
        ' Without Save the new text would stay in memory only and be lost when the program ends.
        My.Settings.Save()
        MsgBox("Datos grabados correctamente.", MsgBoxStyle.Information, "Datos del Distribuidor:")
    End Sub

    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        ' Discards unsaved edits by reloading the value last stored in the setting.
        rtbDatosDistribuidor.Text = My.Settings.DatosDistribuidor
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Fires on every move over the button; MouseLeave restores the closed-door image.
        tsbSalir.Image = My.Resources.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.Resources.door
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim L_RutasTempoAyuda As New RutasTempoAyuda
        L_RutasTempoAyuda.ruta_tempoayuda("CatalogodeOperaciones", "TEMPO_Operadores")
    End Sub
End Class
End Namespace
