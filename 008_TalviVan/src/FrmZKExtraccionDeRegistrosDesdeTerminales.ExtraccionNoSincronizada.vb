' Shows the registros rows that were added but not yet accepted in a modal dialog, and handles the
' save button. The extraction runs inside a While loop that every path leaves on its first pass.
' Exit While therefore works as an early return that still restores the cursor.
Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

    Public Sub LanzarExtraccionNoSincronizada()
        While (True)
            My.Application.DoEvents()
            Cursor = Cursors.WaitCursor
            If (_registrosTable.Rows.Count = 0) Then
                Exit While
            End If
            ' Only rows in the Added state pass, further filtered and ordered by decoded strings,
            ' so rows already accepted are skipped.
            Dim vMstDV = New DataView(_registrosTable, ResourceStringBank.GetDecodedText(405621503, 1694172734, 1081720516), ResourceStringBank.GetDecodedText(2042145570, 1694173114, 1081720410), DataViewRowState.Added)
            If (vMstDV.Count = 0) Then
                Exit While
            End If
            tsslNumRegistrosNoSincronizados.Text = Format(vMstDV.Count, ResourceStringBank.GetDecodedText(727373941, 1694173106, 1081720534))
            ' Reuses the dialog while it still exists, and creates a new one only when it is
            ' absent or disposed.
            If (_notFoundForm Is Nothing OrElse _notFoundForm.IsDisposed) Then
                _notFoundForm = New FrmZKExtraccionNoEncontrados()
            Else
                _notFoundForm.BringToFront()
            End If
            _notFoundForm.IniciarForma(vMstDV, ResourceStringBank.GetDecodedText(959260810, 1694173026, 1081720462))
            _notFoundForm.ShowDialog()
            _notFoundForm.Close()
            Exit While
        End While
        Cursor = Cursors.Default
    End Sub

    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbGrabar.Click
        ' An empty grid makes the click do nothing.
        If (dgvRegistros.Rows.Count > 0) Then
            ' On success the delete button is enabled, and on failure HabilitarBotones receives a
            ' decoded mode string.
            If (Proceso_Grabado_y_Generacion_Exitosos(ResourceStringBank.GetDecodedText(1719572060, 1694172784, 1081720514))) Then
                tsbEliminar.Enabled = True
            Else
                HabilitarBotones(ResourceStringBank.GetDecodedText(1539987608, 1694172756, 1081720514))
            End If
        End If
    End Sub
End Class
End Namespace
