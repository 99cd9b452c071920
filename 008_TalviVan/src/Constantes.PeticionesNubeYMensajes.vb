Namespace TalviVan
''' <summary>
''' Values of the cloud requests (header, query keys, reply kinds, message captions) and the
''' incident words of the interface.
''' </summary>
Partial Public Class Constantes

#Region "Peticiones a la nube"
    ''' <summary>
    ''' Header and scheme of the bearer token: HEADER_TOKEN with TOKEN_INFO and the JWT.
    ''' </summary>
    Public Const HEADER_TOKEN As String = "Authorization"
    Public Const TOKEN_INFO As String = "Bearer "
    Public Const TIPO_APPLICATION_JSON As String = "application/json"

    ''' <summary>
    ''' Query keys ending in "=", so the value is appended straight after them.
    ''' </summary>
    Public Const NSTC_PARA_API As String = "?nstc="
    Public Const EMAIL_PARA_API As String = "?email="
    Public Const V1_COMANDOS_POR_IDCLIENTE_IDTERMINAL As String = "?idCliente="
    Public Const V1_CAMPO_ID_TERMINAL As String = "idTerminal="
    Public Const SPLIT_CHAR_AND As String = "&"

    ''' <summary>
    ''' Reply kinds put in Tipo when a request is not sent or fails.
    ''' </summary>
    Public Const TIPO_FALTA_TOKEN As String = "FALTA_TOKEN"
    Public Const TIPO_BAD_REQUEST As String = "BAD_REQUEST"
    Public Const ERROR_EN_SERVIDOR As String = "ERROR_EN_SERVIDOR"

    ''' <summary>
    ''' The command request made by the terminal options screen ("comando"), which shows no
    ''' message on failure.
    ''' </summary>
    Public Const TIPO_GET_ENTIDAD_COMANDO As String = "comando"
#End Region

#Region "Mensajes"
    Public Const TITULO_APLICACION As String = "TalviVan"
    ''' <summary>
    ''' Prefixes of the HTTP status code in the command request messages.
    ''' </summary>
    Public Const MSGBOX_ERROR_DE_COMUNICACION As String = "Error de comunicación. Código: "
    Public Const MSGBOX_ERROR_DE_PARAMETROS As String = "Error en los parámetros. Código: "
    Public Const MSGBOX_NO_DISPONIBLE_EL_SERVICIO As String = "Servicio no disponible. Código: "
#End Region

#Region "Incidencias"
    ''' <summary>
    ''' Incidence words of the late-arrival rule: N lates give one "FALTA DE RETARDOS".
    ''' </summary>
    Public Const cFalta As String = "FALTA"
    Public Const cRetardoSI As String = "RETARDO"
    ''' <summary>
    ''' Origin of an incidence generated from the incident table.
    ''' </summary>
    Public Const cTablaIncidencia As String = "TABLA"
#End Region

End Class
End Namespace
