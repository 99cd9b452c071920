Namespace TalviVan
Partial Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

End Class
End Namespace
