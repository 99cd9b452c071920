Namespace TalviVan
Partial Public Class FrmMovilZonaEmpresa

    ' Status of the company GPS zones in use (FrmMovilZona saves them with "A").
    Private Const StatusEmpresarial As String = "A"

End Class
End Namespace
