Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNubeSeleccionTerminales
    Inherits System.Windows.Forms.Form

End Class
End Namespace
