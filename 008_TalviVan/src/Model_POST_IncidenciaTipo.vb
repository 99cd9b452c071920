' Describes an incident type to post, mixing integer codes, Boolean flags and a string array.
Namespace TalviVan
Public Class Model_POST_IncidenciaTipo

    Public Property id As String
    Public Property code As String
    Public Property name As String
    Public Property incidenceType As Integer
    Public Property considerationType As Integer
    Public Property getsSalary As Boolean
    Public Property decreasesSeventhDay As Boolean
    ''' <summary>
    ''' accummulatedTypes stays Nothing, not an empty array, until assigned, so readers must check
    ''' before looping.
    ''' </summary>
    Public Property accummulatedTypes As String()

End Class
End Namespace
