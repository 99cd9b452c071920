Namespace TalviVan
Partial Class FrmUsuarios
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvUsuarios As System.Windows.Forms.DataGridView
    Friend WithEvents LblStatusUsuario As System.Windows.Forms.Label
    Friend WithEvents cmHuella As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AsignarTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitarTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PredeterminarTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblStatusUsuarioPic As System.Windows.Forms.Label
    Friend WithEvents LblDgvBack As System.Windows.Forms.Label
    Friend WithEvents StatusHuella As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents txtPasswordUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripHuella As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tcUsuariosPerfiles As System.Windows.Forms.TabControl
    Friend WithEvents tpEmpresa As System.Windows.Forms.TabPage
    Friend WithEvents tpCatalogos As System.Windows.Forms.TabPage
    Friend WithEvents tpProcesos As System.Windows.Forms.TabPage
    Friend WithEvents tpReportes As System.Windows.Forms.TabPage
    Friend WithEvents tpAyuda As System.Windows.Forms.TabPage
    Friend WithEvents clbEmpresa As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbCatalogos As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbProcesos As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbReportes As System.Windows.Forms.CheckedListBox
    Friend WithEvents clbAyuda As System.Windows.Forms.CheckedListBox
    Friend WithEvents tpSistema As System.Windows.Forms.TabPage
    Friend WithEvents clbSistema As System.Windows.Forms.CheckedListBox
    Friend WithEvents tpCriterio As System.Windows.Forms.TabPage
    Friend WithEvents btnBusquedaDepartamento As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombre As System.Windows.Forms.Button
    Friend WithEvents txtCriterios As System.Windows.Forms.TextBox
    Friend WithEvents chkDepartamentos As System.Windows.Forms.CheckBox
    Friend WithEvents rbExcluirDiferente As System.Windows.Forms.RadioButton
    Friend WithEvents rbExcluirIgual As System.Windows.Forms.RadioButton
    Friend WithEvents rbIncluirDiferente As System.Windows.Forms.RadioButton
    Friend WithEvents rbIncluirIgual As System.Windows.Forms.RadioButton
    Friend WithEvents btnBorrarCriterio As System.Windows.Forms.Button
    Friend WithEvents rbExceptoDepartamento As System.Windows.Forms.RadioButton
    Friend WithEvents rbUnicamenteDepartamento As System.Windows.Forms.RadioButton
End Class
End Namespace
