Namespace TalviVan
Partial Public Class FrmEnvioinformaciónbiometrica

    ' Help folder and file that tsbAyuda opens through RutasTempoAyuda.
    Private Const TMenuPerfiles As String = "MenuPerfiles"
    Private Const TTalviVan As String = "EnvioInformacionBiometrica.pdf"

End Class
End Namespace
