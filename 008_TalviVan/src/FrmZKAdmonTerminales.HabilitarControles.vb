Namespace TalviVan
Partial Public Class FrmZKAdmonTerminales

    ''' <summary>
    ''' "NUEVO" and "MODIFICAR" open the capture: the toolbar leaves only save and cancel, the
    ''' terminal grid and the extraction are locked and the TalviVan data becomes editable (the
    ''' enabling request only for a new terminal). Any other action ("BASICO") is browsing: new is
    ''' available, edit and delete need a terminal in the grid, and the data is read-only.
    ''' </summary>
    Public Sub HabilitarControles(ByVal pAccion As String)
        Dim captura As Boolean = (pAccion.ToUpper = "NUEVO" Or pAccion.ToUpper = "MODIFICAR")

        tsbNuevo.Enabled = Not captura
        tsbModificar.Enabled = Not captura AndAlso dgvTerminales.RowCount > 0
        tsbEliminar.Enabled = Not captura AndAlso dgvTerminales.RowCount > 0
        tsbGrabar.Enabled = captura
        tsbCancelar.Enabled = captura
        tsbSolicitarHabilitacion.Enabled = (pAccion.ToUpper = "NUEVO")

        btnExtraerDesdeTerminal.Enabled = Not captura
        dgvTerminales.Enabled = Not captura

        HabilitarDatosTalviVan(captura)
    End Sub

End Class
End Namespace
