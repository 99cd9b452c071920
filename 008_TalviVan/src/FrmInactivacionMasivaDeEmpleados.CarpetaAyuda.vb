Namespace TalviVan
Partial Public Class FrmInactivacionMasivaDeEmpleados

    ' Help folder that tsbAyuda opens through RutasTempoAyuda.
    Private NotInheritable Class CarpetaAyuda
        Public Const InactivacionMasivaEmpleados As String = "InactivacionMasivaEmpleados"
    End Class

End Class
End Namespace
