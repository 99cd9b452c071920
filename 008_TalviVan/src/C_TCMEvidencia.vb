' Holds a photo as raw bytes with optional coordinates; Longitud, Latitud and IdRegistro may be
' Nothing.
Namespace TalviVan
Public Class C_TCMEvidencia
    Property Id As Integer
    Property Fotografia() As Byte()
    Property Longitud As Decimal?
    Property Latitud As Decimal?
    Property IdUbicacion As Integer
    Property NombreUbicacion As String
    Property IdRegistro As Integer?
End Class
End Namespace
