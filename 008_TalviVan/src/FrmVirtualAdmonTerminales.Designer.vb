Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVirtualAdmonTerminales
    Inherits System.Windows.Forms.Form

End Class
End Namespace
