' Describes an incident type as string properties with no defaults.
Namespace TalviVan
Public Class Model_IncidenciasTipos

    Public Property id As String
    Public Property name As String
    Public Property code As String
    Public Property typeOfIncidence As String
    Public Property unitValue As String
    ''' <summary>
    ''' Without an access modifier, a class property is Public like the others.
    ''' </summary>
    Property instanceid As String

End Class
End Namespace
