' Mutable record of auto-properties. The date fields and cmdReturn are nullable, so Nothing can
' mark a value not yet set.
Namespace TalviVan
Public Class CTCTerminalesCMD

    Public Property id As Integer
    Public Property cmdReturn As Integer?
    Public Property comando As String
    Public Property subcomando As String
    Public Property tipoTabla As String
    Public Property cmdCommitTimes As Date?
    Public Property cmdTransTimes As Date?
    Public Property cmdOverTime As Date?
    Public Property cmdContenido As String

End Class
End Namespace
