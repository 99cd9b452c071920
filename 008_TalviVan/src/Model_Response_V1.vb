' Holds four text fields that all start as the literal "None" rather than Nothing, and each setter
' stores its value unchanged with no checks.
Namespace TalviVan
Public Class Model_Response_V1
    Public Sub New()
        type = "None"
        title = "None"
        status = "None"
        detail = "None"
    End Sub
    Private _type As String
    Private _title As String
    Private _status As String
    Private _detail As String
    Public Property type() As String
        Get
            Return _type
        End Get
        Set(value As String)
            _type = value

        End Set
    End Property
    Public Property title() As String
        Get
            Return _title
        End Get
        Set(value As String)
            _title = value

        End Set
    End Property
    ''' <summary>
    ''' status is kept as a String, so any numeric code arrives as text and the default is the word
    ''' "None".
    ''' </summary>
    Public Property status() As String
        Get
            Return _status
        End Get
        Set(value As String)
            _status = value

        End Set
    End Property
    Public Property detail() As String
        Get
            Return _detail
        End Get
        Set(value As String)
            _detail = value

        End Set
    End Property
End Class
End Namespace
