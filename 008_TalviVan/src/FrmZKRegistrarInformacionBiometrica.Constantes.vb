Namespace TalviVan
Partial Public Class FrmZKRegistrarInformacionBiometrica

    ' Caption of this form's notices and its help file.
    Private Const Mensaje As String = "Registro de información biométrica"
    Private Const TempoAyudaAyudasTempoWebMelvorix As String = "RegistrarInformacionBiometrica.pdf"

End Class
End Namespace
