Namespace TalviVan
Partial Public Class FrmMovilZonaEmpleado

    ' Status of the GPS zones: FrmMovilZona saves the zones in use with "A".
    Private NotInheritable Class Status
        Public Const Ok As String = "A"
    End Class

End Class
End Namespace
