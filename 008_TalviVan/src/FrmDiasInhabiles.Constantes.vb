Namespace TalviVan
Partial Public Class FrmDiasInhabiles

    ' Quote that delimits each text value in the INSERT statements AFECTAR_DiasInhabiles builds
    ' (the values already have their own quotes doubled).
    Private Const Comilla As String = "'"

    ' Help folders that tsbAyuda opens through RutasTempoAyuda.
    Private NotInheritable Class CarpetasDeAyuda
        Public Const Calendarios As String = "Calendarios"
    End Class

End Class
End Namespace
