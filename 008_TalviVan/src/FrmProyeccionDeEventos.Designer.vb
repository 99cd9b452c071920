Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProyeccionDeEventos
    Inherits FrmProyeccionDeEventos_Preliminar

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StatusStripDetalleDelDia.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Text = "Empleados:"
        '
        'FrmProyeccionDeEventos
        '
        Me.Name = "FrmProyeccionDeEventos"
        Me.Text = "Proyección de eventos"
        Me.StatusStripDetalleDelDia.ResumeLayout(False)
        Me.StatusStripDetalleDelDia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
