Namespace TalviVan
Partial Class FrmTimbrado
    Inherits System.Windows.Forms.Form

End Class
End Namespace
