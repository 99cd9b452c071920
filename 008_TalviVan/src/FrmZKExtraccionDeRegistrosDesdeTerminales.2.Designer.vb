Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKExtraccionDeRegistrosDesdeTerminales
    Inherits System.Windows.Forms.Form

End Class
End Namespace
