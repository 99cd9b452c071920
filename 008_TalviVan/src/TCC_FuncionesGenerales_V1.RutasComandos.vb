Namespace TalviVan
''' <summary>
''' Route segments of the command requests, appended to path.url_Comandos and path.V1_Comando.
''' The service's own segments are not in the project; these plain ones stand in for them.
''' </summary>
Partial Public Class TCC_FuncionesGenerales_V1
    Public Const V1_Comando_BioData_PuntoAPunto As String = "/BioDataPuntoAPunto"
    ''' <summary>
    ''' The command id is appended.
    ''' </summary>
    Public Const V1_Comando_BY_ID_COMANDO As String = "?idComando="
    ''' <summary>
    ''' The terminal id is appended.
    ''' </summary>
    Public Const V1_Comando_REFRESH_COMANDOS_BY_ID_TERMINAL As String = "/Refrescar?idTerminal="
End Class
End Namespace
