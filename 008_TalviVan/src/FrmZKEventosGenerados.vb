' Shows a caller-supplied view of generated events in a grid. IniciarForma binds and configures
' the grid and shows the row count. Toolbar handlers open help, close the form and swap the exit
' icon on hover.
Namespace TalviVan
Public Class FrmZKEventosGenerados
    Public Sub IniciarForma(ByVal pDvEventosGenerados As DataView)
        dgvEventosGenerados.DataSource = pDvEventosGenerados

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEventosGenerados, "Bio")

        ' Pads the count to five digits, so 42 rows shows as 00042.
        tsslNumEventosGenerados.Text = Format(dgvEventosGenerados.Rows.Count, "00000")
    End Sub

    Private Sub FrmZKEventosGenerados_Load(sender As Object, e As EventArgs)
        ' Equals half the free height plus 28: with a 1000-pixel work area and a 600-pixel form,
        ' (1000+28-600+28)/2 gives 228, which is 28 below centre.
        Me.Top = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2)
        Me.Left = CInt((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
    End Sub

    Private Sub FrmZKEventosGenerados_Activated(sender As Object, e As EventArgs)
        tsbSalir.Visible = False
    End Sub

    Private Sub FrmZKEventosGenerados_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim oAyuda As New RutasTempoAyuda

        oAyuda.ruta_tempoayuda("ZK", "FrmZkEventosGenerados")
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open door while the pointer is over the exit button; MouseLeave restores the
        ' closed one.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

End Class
End Namespace
