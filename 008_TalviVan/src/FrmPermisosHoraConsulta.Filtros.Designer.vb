Namespace TalviVan
Partial Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form


End Class
End Namespace
