Namespace TalviVan
Partial Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsHorarios As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbBusqueda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmDias As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopiarEn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiDetalleDelDía As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvHorariosMaestro As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusHorarios As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NormalTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorHorasTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbTipos As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TipoTODOSTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TipoNormalTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoPorHorasTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbProyeccion As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents EliminarHorariosHistTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArbolDeHorariosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DescansosRotativosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAjustar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RotativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoRotativoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AbiertoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiiAbierto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiModificar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAjustar As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
