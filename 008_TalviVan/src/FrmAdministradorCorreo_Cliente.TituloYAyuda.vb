Namespace TalviVan
Partial Public Class FrmAdministradorCorreo_Cliente

    ' Title of the notices this form shows: the name of the time-clock system, as the other forms
    ' use for their message boxes.
    Private ReadOnly Property Mensaje_emergente As String
        Get
            Return ini_Ad.NombreDelSistemaChecador
        End Get
    End Property

    ' Help folder and file that tsbAyuda opens through RutasTempoAyuda.
    Private Const carpeta_correo As String = "Correo"
    Private Const archivo_corr As String = "Correo.pdf"

End Class
End Namespace
