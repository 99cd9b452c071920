' Three plain auto-implemented properties, two Integers and one String, with no logic.
Namespace TalviVan
Public Class C_TCRespuesta
    Property Respuesta As Integer
    Property Registros As Integer
    Property Tipo As String
End Class
End Namespace
