Namespace TalviVan
Partial Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvEventosDelChecador As System.Windows.Forms.DataGridView
    Friend WithEvents scIncidenciasSegunEventos As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvIncidenciasSegunEventos As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTiposDeHorarioSeleccionado As System.Windows.Forms.Label
    Friend WithEvents LblPuestoSeleccionado As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LblStatusIncidencia As System.Windows.Forms.Label
    Friend WithEvents tsbPanel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbHorario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepProyecciones As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbProyecciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblEventos As System.Windows.Forms.Label
    Friend WithEvents lblIncidencias As System.Windows.Forms.Label
    Friend WithEvents lblDiasDeDesfase As System.Windows.Forms.Label
    Friend WithEvents btnBusquedaCodigoF3 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombreF4 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaPINF5 As System.Windows.Forms.Button
    Public WithEvents Lbl_Leyenda_Frontal As Label
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeIncidenciasAplicadas As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvCopiar As System.Windows.Forms.DataGridView
    Friend WithEvents lblPerfilRotativo As System.Windows.Forms.Label
    Friend WithEvents lblPerfilRotActual As System.Windows.Forms.Label
    Friend WithEvents tsbExportar As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiExportarTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportarExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LblCentroCostos As System.Windows.Forms.Label
    Friend WithEvents LblArea As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tsdbAcciones As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiBarraEstado_Recalcular As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiBarraEstado_DetallesInterfaz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiBarraEstado_OrigenHorasExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCopiarAlPortapapeles As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReacomodarIncidenciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FormatosCONTPAQiNóminasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
