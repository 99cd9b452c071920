Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales

    ' Token of the cloud client: the session's value (modGlobales.strTokenCliente) that the cloud
    ' terminal screens share.
    Private Property vgstrTokenCliente As String
        Get
            Return strTokenCliente
        End Get
        Set(ByVal value As String)
            strTokenCliente = value
        End Set
    End Property

    ' Serial number the client token is requested with: the serial of the client's cloud series
    ' read at the cloud sign-in (empty before it).
    Private ReadOnly Property vgstrTokenTerminal As String
        Get
            If Api_Resources.model_TCSerie_Dto Is Nothing Then Return String.Empty
            Return Api_Resources.model_TCSerie_Dto.NumeroSerie
        End Get
    End Property

    ' True when the cloud answered with a client token.
    Private Agente_Nube As Boolean

    ' Employees of the company read for the cloud view.
    Private Const strCadenaSqlVisor As String = "SELECT * FROM Empleados"

End Class
End Namespace
