' Shows the rows of a given DataView in a grid and summarizes them in status labels. The caller
' passes the view and a configuration tag to IniciarForma, which binds the grid, sets it up
' through ConfiguraDgv and fills the labels. Whether the tag contains "NO_USUARIOS" switches both
' the counting rule and the message. The form recenters itself on every resize and closes on
' Escape.
Namespace TalviVan
Public Class FrmZKExtraccionNoEncontrados
    ''' <summary>
    ''' Keeps the configuration tag so the later checks in IniciarForma use the same value that was
    ''' passed to ConfiguraDgv.
    ''' </summary>
    Dim vstrConfiguracionGrid As String

    Public Sub IniciarForma(ByVal dvRegsNoSincronizados As DataView, ByVal pTipoConfig As String)
        Dim intConta As Integer
        Dim intChecadaAnterior As Integer
        Dim intNumNombre As Integer

        vstrConfiguracionGrid = pTipoConfig
        Me.dgvRegistrosUsuariosNoEncontrados.DataSource = dvRegsNoSincronizados
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvRegistrosUsuariosNoEncontrados, vstrConfiguracionGrid)

        Me.tsslNumRegistros.Text = Format(Me.dgvRegistrosUsuariosNoEncontrados.Rows.Count, "###,###,###,##0")

        intConta = 0
        intChecadaAnterior = -1
        intNumNombre = -1

        ' Counts runs of equal Compania values in view order. Without the NO_USUARIOS tag, a new
        ' NO_Usuario resets the previous Compania so each user's first row starts a new run.
        ' Example: rows (1,A),(1,A),(2,A) give 2 without the tag but 1 with it.
        For Each dr As Object In dvRegsNoSincronizados.ToTable.Rows
            If InStr(vstrConfiguracionGrid, "NO_USUARIOS", CompareMethod.Text) = 0 Then
                If dr("NO_Usuario") <> intNumNombre Then
                    intNumNombre = dr("NO_Usuario")
                    intChecadaAnterior = -1
                End If
            End If
            If dr("Compania") <> intChecadaAnterior Then
                intConta += 1
                intChecadaAnterior = dr("Compania")
            End If
        Next
        Me.tsslNumUsuarios.Text = Format(intConta, "###,###,###,##0")

        If InStr(vstrConfiguracionGrid, "NO_USUARIOS", CompareMethod.Text) = 0 Then
            Me.lblMensajeUsuariosNoEncontrados.Text = "TODAS LAS CHECADAS DE LOS EMPLEADOS SE EXTRAJERON CORRECTAMENTE"
        Else
            Me.lblMensajeUsuariosNoEncontrados.Text = "TODAS CHECADAS DE SDFASD EXTRAJERON CORRECTAMENTE"
        End If
    End Sub

    Private Sub FrmZKExtraccionNoEncontrados_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Centers horizontally. Vertically the formula adds 28 twice before halving, so a
        ' 1000-high work area and a 600-high form give a Top of 228.
        Me.Top = CInt(((Screen.PrimaryScreen.WorkingArea.Height + 28) - Me.Height + 28) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
    End Sub

    Private Sub FrmZKExtraccionNoEncontrados_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Hides the exit button once the form is shown, leaving Escape or the window's own close
        ' to dismiss it.
        Me.tsbSalir.Visible = False
    End Sub

    Private Sub FrmZKExtraccionNoEncontrados_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim Ayuda As RutasTempoAyuda
        Ayuda = New RutasTempoAyuda
        ' Opens help keyed by the checker system and this form's name.
        Ayuda.ruta_tempoayuda(ini_Ad.SistemaChecador, Me.Name)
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
End Class
End Namespace
