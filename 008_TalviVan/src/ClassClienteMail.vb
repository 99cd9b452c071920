' Mail account credentials for a client: password, address and display name.
Namespace TalviVan
Public Class ClassClienteMail

    Public Sub New()
    End Sub

    Public Property Contrasena As String

    Public Property Correo As String

    Public Property Nombre As String

End Class

End Namespace
