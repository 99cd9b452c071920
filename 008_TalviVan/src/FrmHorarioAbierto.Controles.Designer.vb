Namespace TalviVan
Partial Class FrmHorarioAbierto

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblBETA As System.Windows.Forms.Label
    Friend WithEvents lblTXTID As System.Windows.Forms.Label
    Friend WithEvents llbDiaCorte As System.Windows.Forms.LinkLabel
    Friend WithEvents llbDiasDescanso As System.Windows.Forms.LinkLabel
    Friend WithEvents llbDuracion As System.Windows.Forms.LinkLabel
    Friend WithEvents llbGeneraIncidenciaHTR As System.Windows.Forms.LinkLabel
    Friend WithEvents llbGenerarAsistenciaAutom As System.Windows.Forms.LinkLabel
    Friend WithEvents llbHorasExtra As System.Windows.Forms.LinkLabel
    Friend WithEvents llbOpcionesAvanzadas As System.Windows.Forms.LinkLabel
    Friend WithEvents llbRetardo As System.Windows.Forms.LinkLabel
    Friend WithEvents llbTiempoDescansoIncluído As System.Windows.Forms.LinkLabel
    Friend WithEvents llbTurnoDoble As System.Windows.Forms.LinkLabel
    Friend WithEvents tcConfiguraciones As System.Windows.Forms.TabControl
    Friend WithEvents tpTiempoExtra As System.Windows.Forms.TabPage
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton

End Class
End Namespace
