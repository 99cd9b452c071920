' Auto-properties only: statusCode starts at 0 and message at Nothing.
Namespace TalviVan
Public Class Model_Response_OtherUnknown
    Public Property statusCode() As Integer
    Public Property message() As String
End Class
End Namespace
