' Carries an integer id and a text message, which start as 0 and "None", so neither property is
' Nothing until a caller assigns one.
Namespace TalviVan
Public Class Model_Response_Incidence
    Public Sub New()
        TempId = 0
        Message = "None"
    End Sub
    Private _TempId As Integer
    Private _Message As String
    Public Property TempId() As Integer
        Get
            Return _TempId
        End Get
        Set(value As Integer)
            _TempId = value

        End Set
    End Property

    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(value As String)
            _Message = value
        End Set
    End Property
End Class
End Namespace
