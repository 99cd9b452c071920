' A plain data carrier of auto-implemented properties. UbiGPS is nullable, so it can hold True,
' False or no value.
Namespace TalviVan
Public Class DetAccMovilDto
    Public Property id As Integer
    Public Property accMovilId As Integer
    Public Property empleadoId As Integer
    Public Property estatus As String
    Public Property fechaInicio As Date
    Public Property fechaTermino As Date
    Public Property fechaAsignacion As Date
    Public Property UbiGPS As Nullable(Of Boolean)

End Class
End Namespace
