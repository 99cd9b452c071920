Namespace TalviVan
''' <summary>
''' Asks for a date range: the caller reads dtpDesde and dtpHasta when ShowDialog returns OK; Salir
''' (or Escape) returns Cancel and the caller keeps its range. The caller may narrow the pickers'
''' MinDate and MaxDate before IniciarForma.
''' </summary>
Public Class FrmRangoDeFechas

    ''' <summary>
    ''' Opens the pickers on the caller's range. A date the picker cannot take (Nothing the first
    ''' time, or outside its limits) gives today, kept within the limits.
    ''' </summary>
    Public Sub IniciarForma(ByVal pDesde As Date, ByVal pHasta As Date)
        dtpDesde.Value = FechaDelSelector(dtpDesde, pDesde)
        dtpHasta.Value = FechaDelSelector(dtpHasta, pHasta)
    End Sub

    Private Shared Function FechaDelSelector(ByVal pSelector As DateTimePicker, ByVal pFecha As Date) As Date
        If pFecha < pSelector.MinDate OrElse pFecha > pSelector.MaxDate Then pFecha = Today
        If pFecha < pSelector.MinDate Then pFecha = pSelector.MinDate
        If pFecha > pSelector.MaxDate Then pFecha = pSelector.MaxDate
        Return pFecha
    End Function

    ''' <summary>
    ''' A range that starts after it ends is not returned: the dialog stays open.
    ''' </summary>
    Private Sub tsbAceptar_Click(sender As Object, e As EventArgs) Handles tsbAceptar.Click
        If dtpDesde.Value.Date > dtpHasta.Value.Date Then
            MsgBox("La fecha inicial es posterior a la fecha final, favor de verificar.", MsgBoxStyle.Information, Text)
            dtpDesde.Focus()
            Exit Sub
        End If
        DialogResult = DialogResult.OK
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    Private Sub FrmRangoDeFechas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Close()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbAceptar.PerformClick()
        End If
    End Sub

End Class
End Namespace
