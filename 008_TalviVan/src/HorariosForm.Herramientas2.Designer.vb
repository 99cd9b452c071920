Namespace TalviVan
Partial Class HorariosForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents toolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsHorarios2 As ToolStrip
    Friend WithEvents tsbProyeccion2 As ToolStripButton
    Friend WithEvents toolStripSeparator8 As ToolStripSeparator
    Friend WithEvents tsbAyuda2 As ToolStripButton
    Friend WithEvents toolStripSeparator10 As ToolStripSeparator
    Friend WithEvents tsbSalir3 As ToolStripButton
End Class
End Namespace
