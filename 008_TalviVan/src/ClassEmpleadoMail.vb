' Mail credentials for an employee, identified by a numeric PIN rather than a name.
Namespace TalviVan
Public Class ClassEmpleadoMail

    Public Sub New()
    End Sub

    Public Property Contrasena As String

    Public Property Correo As String

    Public Property Pin As Integer

End Class

End Namespace
