' Carries one incident to post, all strings left Nothing until set, with tempId alongside the
' incident fields.
Namespace TalviVan
Public Class Model_POST_Incidencia

    Public Property employeeID As String
    Public Property incidentTypeID As String
    Public Property datee As String
    Public Property value As String
    Public Property tempId As String
End Class
End Namespace
