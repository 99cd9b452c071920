Namespace TalviVan
''' <summary>
''' Asks for a range of date and time, to the second. blnEstablecer tells the caller whether a
''' valid range was given: True only when Aceptar closes the dialog with the start not after the
''' end; Salir, Escape or a reversed range leave it False.
''' </summary>
Public Class FrmRangoDeFechasHoras

    Public blnEstablecer As Boolean

    ''' <summary>
    ''' Opens on today, from midnight to the current time.
    ''' </summary>
    Public Sub IniciarForma()
        blnEstablecer = False
        dtpDesde.Value = Today
        dtpHasta.Value = Now
    End Sub

    Private Sub tsbAceptar_Click(sender As Object, e As EventArgs) Handles tsbAceptar.Click
        blnEstablecer = dtpDesde.Value <= dtpHasta.Value
        DialogResult = If(blnEstablecer, DialogResult.OK, DialogResult.Cancel)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        blnEstablecer = False
        Close()
    End Sub

    Private Sub FrmRangoDeFechasHoras_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            tsbSalir.PerformClick()
        End If
    End Sub

End Class
End Namespace
