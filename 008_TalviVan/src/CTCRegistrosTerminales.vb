' Mutable record of auto-properties only, with no parsing or validation of its own.
Namespace TalviVan
Public Class CTCRegistrosTerminales

    Public Property id As Integer
    Public Property pin As Integer
    ''' <summary>
    ''' Date-like values here are Strings, so any format rule falls to whoever sets them.
    ''' </summary>
    Public Property fechaRegistro As String
    Public Property idTerminal As Integer
    Public Property timestamp As String
    Public Property fechaBajada As String

    Public Property strVerificacion As String
    ''' <summary>
    ''' Plain Integer, so an unset mode reads as 0.
    ''' </summary>
    Public Property idwVerifyMode As Integer
    Public Property idwInOutMode As Integer

End Class
End Namespace
