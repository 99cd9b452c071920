' Adds the server host and port to the inherited client mail credentials. The port is kept as a
' string.
Namespace TalviVan
Public Class ClassSMTPClient
    Inherits ClassClienteMail

    Public Property SMTP_Server As String

    Public Property SMTP_Port As String

End Class

End Namespace
