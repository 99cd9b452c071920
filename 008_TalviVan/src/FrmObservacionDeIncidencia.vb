Namespace TalviVan
Public Class FrmObservacionDeIncidencia
    Public strObservaciones As String
    Public strIncidencia As String
    Public strFecha As String

    ''' <summary>
    ''' Callers must set strObservaciones, strIncidencia and strFecha before calling this; strFecha
    ''' must convert with CDate or the call throws, and a Nothing strIncidencia fails at Trim.
    ''' </summary>
    Public Sub IniciarForma()
        Me.rtbObservacionDeIncidencia.Text = strObservaciones
        ' The title joins the trimmed incidence name, the day and month text from
        ' DiaDeNumeroHaciaLetra and MesDeNumeroHaciaLetra, and the day and year digits.
        Me.Text = "Fecha de Observaciones para " & strIncidencia.Trim & " " & DiaDeNumeroHaciaLetra(CDate(strFecha)) & " " &
                  Format(CDate(strFecha).Day) & " de " & MesDeNumeroHaciaLetra(CDate(strFecha)) & " del " & Format(CDate(strFecha).Year)
    End Sub
    Private Sub FrmObservacionDeIncidencia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adding 27 twice lowers the form by 27 pixels from true vertical centre: with a working
        ' height of 1000 and a form height of 400, the result is (1000+27-400+27)/2 = 327 instead
        ' of 300.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub FrmObservacionDeIncidencia_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Once the exit button is hidden, Escape and the window's own close are left to shut the
        ' form.
        tsbSalir.Visible = False
    End Sub
    Private Sub FrmObservacionDeIncidencia_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim RutaTempoAyuda As New RutasTempoAyuda
        RutaTempoAyuda.ruta_tempoayuda("/users_lnk/observaciones_de_aplicacion.aspx", "usuarios")
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub


    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub
    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

End Class
End Namespace
