Namespace TalviVan
Partial Public Class FrmVirtualAdmonTerminales

    ' Serial number the cloud client token is requested with: the serial of the client's cloud
    ' series read at the cloud sign-in (empty before it).
    Private ReadOnly Property strNumeroSerie As String
        Get
            If Api_Resources.model_TCSerie_Dto Is Nothing Then Return String.Empty
            Return Api_Resources.model_TCSerie_Dto.NumeroSerie
        End Get
    End Property

End Class
End Namespace
