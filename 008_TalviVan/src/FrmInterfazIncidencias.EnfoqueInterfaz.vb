' Runs each time the grid gains focus and sets up the panel, projections and schedule toolstrip
' items. When the grid has rows it enables and shows them, and loads their captions, tag and
' tooltips from the encoded text reader. A column of the current row is then compared with another
' read value, and a match hides the projections button and its separator.
Namespace TalviVan
Partial Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form


    Private Sub dgvInterfaz_GotFocus(sender As Object, e As EventArgs) Handles dgvInterfaz.GotFocus
        ' With no rows the items are disabled and hidden, so no state from an earlier visit remains.
        If dgvInterfaz.RowCount > 0 Then
            tsbPanel.Enabled = True
            tsbPanel.Text = EncodedTextResourceReader.ReadEncodedText(132691908, 714979792, 1440139495)
            tsbPanel.Tag = EncodedTextResourceReader.ReadEncodedText(1222282444, 714978848, 1440139479)
            tsbProyecciones.Visible = True
            tsbProyecciones.Enabled = True
            tsbProyecciones.Text = EncodedTextResourceReader.ReadEncodedText(1977923879, 714978838, 1440139501)
            tsbProyecciones.ToolTipText = EncodedTextResourceReader.ReadEncodedText(1512158294, 714978898, 1440139395)
            sepProyecciones.Visible = True
            tsbHorario.Visible = True
            tsbHorario.Enabled = True
            tsbHorario.Text = EncodedTextResourceReader.ReadEncodedText(1426277692, 714979006, 1440139491)
            tsbHorario.ToolTipText = EncodedTextResourceReader.ReadEncodedText(2125475352, 714979050, 1440139507)
        Else
            tsbPanel.Enabled = False
            ' The panel item is only disabled, never hidden, so it stays on the toolstrip while
            ' the grid is empty.
            tsbProyecciones.Visible = False
            tsbProyecciones.Enabled = False
            sepProyecciones.Visible = False
            tsbHorario.Visible = False
            tsbHorario.Enabled = False
        End If
        ' With no current cell there is no row to test, so the visibility set above stands.
        If dgvInterfaz.CurrentCell Is Nothing Then
            Return
        End If
        ' The cell value is converted and trimmed first, so surrounding spaces don't prevent a
        ' match. A match only hides projections and leaves it enabled.
        If Trim(CStr(dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(213750337, 714979008, 1440139485), dgvInterfaz.CurrentCell.RowIndex).Value)) = EncodedTextResourceReader.ReadEncodedText(1642789731, 714979026, 1440139465) Then
            tsbProyecciones.Visible = False
            sepProyecciones.Visible = False
            Return
        End If
        tsbProyecciones.Visible = True
        sepProyecciones.Visible = True
    End Sub

End Class
End Namespace
