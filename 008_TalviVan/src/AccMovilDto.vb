' Plain data holder with integer identifiers, two integer counts and a start and end date, without
' logic or validation.
Namespace TalviVan
Public Class AccMovilDto
    Public Property id As Integer
    Public Property clienteId As Integer
    Public Property serieId As Integer
    Public Property total As Integer
    Public Property asignados As Integer
    ''' <summary>
    ''' The two dates are set independently, and their order is not enforced here.
    ''' </summary>
    Public Property fechaInicio As Date
    Public Property fechaTermino As Date
End Class
End Namespace
