Namespace TalviVan
Partial Public Class FrmInactivacionMasivaDeEmpleados

    ' Help files that tsbAyuda opens through RutasTempoAyuda.
    Private NotInheritable Class SubTitulo
        Public Const InactivacionMasivaDeEmpleados As String = "InactivacionMasivaDeEmpleados.pdf"
    End Class

End Class
End Namespace
