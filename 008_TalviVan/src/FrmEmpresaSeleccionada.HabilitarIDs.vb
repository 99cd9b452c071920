Namespace TalviVan
Partial Public Class FrmEmpresaSeleccionada

    ''' <summary>
    ''' Shows (True) or hides (False) the previous-id capture that tsbCambiarIdTalviVan opens: the
    ''' previous TalviVan and payroll ids with their legends, and the inactivated-id boxes. The
    ''' id boxes become editable while shown; the designer starts them hidden, disabled and
    ''' read-only.
    ''' </summary>
    Public Sub HabilitarIDs(ByVal pHabilitar As Boolean)
        lblLeyendaIdAnteriorTalviVan.Visible = pHabilitar
        lblLeyendaIdAnteriorNominas.Visible = pHabilitar
        For Each txt As TextBox In New TextBox() {txtIdAnteriorTalviVan, txtIdAnteriorNominas, txtTempoInactivado, TxtNominaInactivado}
            txt.Visible = pHabilitar
            txt.Enabled = pHabilitar
            txt.ReadOnly = Not pHabilitar
        Next
        cbremplazaTempo.Visible = pHabilitar
        cbremplazaTempo.Enabled = pHabilitar
        cbRempNomina.Visible = pHabilitar
        cbRempNomina.Enabled = pHabilitar
    End Sub

End Class
End Namespace
