Namespace TalviVan
Partial Class FrmAjustesComedor

    Friend WithEvents Descripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Hora_I As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IdHorarioComedor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroDepartamento As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroEstado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroHorario As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroPuesto As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoEmpleado As System.Windows.Forms.Label
    Friend WithEvents LblEtiquetaFiltroTipoPeriodo As System.Windows.Forms.Label
    Friend WithEvents Todos As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAgregarH As System.Windows.Forms.Button
    Friend WithEvents ccc As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ccg As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ccp As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tcConfiguracion As System.Windows.Forms.TabControl
    Friend WithEvents tpComedor As System.Windows.Forms.TabPage
    Friend WithEvents tsConfiguracion As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbConfiguracionGenerales As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProyeccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton

End Class
End Namespace
