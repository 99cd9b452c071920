Namespace TalviVan
Partial Public Class FrmInactivacionMasivaDeEmpleados

    ' Help files that tsbAyuda opens through RutasTempoAyuda.
    Private NotInheritable Class ArchivoAyuda
        Public Const InactivacionMasivaDeEmpleados As String = "InactivacionMasivaDeEmpleados.pdf"
    End Class

End Class
End Namespace
