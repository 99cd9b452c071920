' RESPUESTA values are compile-time Const. The USUARIO codes are Shared fields that remain
' writable at runtime.
Namespace TalviVan
Public Class Constantes
    Public Const RESPUESTA_NOK = 0
    Public Const RESPUESTA_OK = 1
    Public Shared USUARIO_OK As Integer = 1
    Public Shared USUARIO_BAD_REQUEST As Integer = 2
    Public Shared USUARIO_FALTA_TOKEN As Integer = 3
    Public Shared USUARIO_ERROR_SERVIDOR As Integer = 4
End Class
End Namespace
