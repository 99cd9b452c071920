' Responds to clicks on the registered-employees grid by opening the employee form for the current
' selection.
Option Strict Off

Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form

    Private Sub HandleRegisteredCellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' When the grid's accessible description equals the embedded text, the click is ignored.
        If dgvEmpleadosRegistrados.AccessibleDescription <> ResourceTextDecoder3.FetchEmbeddedText(607742588, 1578619164, 1293714803) Then
            ' A click can arrive with no current cell, so the form opens only when a cell is
            ' selected.
            If dgvEmpleadosRegistrados.CurrentCell IsNot Nothing Then
                DesplegarFormularioPorIdEmpleadoRegistrado()
            End If
        End If
    End Sub

End Class
End Namespace
