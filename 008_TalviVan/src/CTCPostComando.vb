' Mutable record of public auto-properties with no logic of its own.
Namespace TalviVan
Public Class CTCPostComando
    Public Property idCliente As Integer
    Public Property idTerminal As Integer
    Public Property nsTerminal As String

    Public Property comando As String
    Public Property subComando As String
    Public Property tipoTabla As String
    Public Property cmdContenido As String
    ''' <summary>
    ''' Non-nullable Date, so an unset value reads as Date.MinValue, unlike the nullable
    ''' cmdCommitTimes in CTCTerminalesCMD.
    ''' </summary>
    Public Property cmdCommitTimes As Date
End Class
End Namespace
