' Holds a user's fields as plain properties; id is a String while idTipoUsuario is an Integer, and
' nothing validates either.
Namespace TalviVan
Public Class C_UsuarioViewModel
    Property id As String
    Property userName As String
    Property email As String
    Property password As String
    Property nombres As String
    Property apellidos As String
    Property tipoUsuario As Integer
    Property comboTU As String
    Property idTipoUsuario As Integer
    Property estatus As String

End Class
End Namespace
