Namespace TalviVan
Partial Public Class FrmEnvioinformaciónbiometrica

    ' Help folder and file that tsbAyuda opens through RutasTempoAyuda.
    Private Const CarpetaAyuda As String = "MenuPerfiles"
    Private Const ArchivoAyuda As String = "EnvioInformacionBiometrica.pdf"

End Class
End Namespace
