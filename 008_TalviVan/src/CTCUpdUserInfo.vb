' A mutable holder for one user record's values (PIN, name, password, card, secondary card and
' more) that other code fills in and reads back. Each public property only reads and writes its
' own private backing field, with no checks or conversion, so any assigned value, including
' Nothing or an empty string, comes back unchanged. Until a property is set, Integer members read
' as zero and String members as Nothing.
Namespace TalviVan
Public Class CTCUpdUserInfo

    Public Property PIN As Integer
        Get
            Return _PIN
        End Get
        Set(value As Integer)
            _PIN = value
        End Set
    End Property
    Dim _PIN As Integer

    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Dim _Name As String

    Public Property Pri As Integer
        Get
            Return _Pri
        End Get
        Set(value As Integer)
            _Pri = value
        End Set
    End Property
    Dim _Pri As Integer

    Public Property Password As String
        Get
            Return _Password
        End Get
        Set(value As String)
            _Password = value
        End Set
    End Property
    Dim _Password As String

    Public Property Card As String
        Get
            Return _Card
        End Get
        Set(value As String)
            _Card = value
        End Set
    End Property
    Dim _Card As String

    Public Property Grp As Integer
        Get
            Return _Grp
        End Get
        Set(value As Integer)
            _Grp = value
        End Set
    End Property
    Dim _Grp As Integer

    Public Property TZ As String
        Get
            Return _TZ
        End Get
        Set(value As String)
            _TZ = value
        End Set
    End Property
    Dim _TZ As String

    ''' <summary>
    ''' Verify is held as free text, so any string is accepted here.
    ''' </summary>
    Public Property Verify As String
        Get
            Return _Verify
        End Get
        Set(value As String)
            _Verify = value
        End Set
    End Property
    Dim _Verify As String

    ''' <summary>
    ''' ViceCard is stored apart from Card, and setting one never changes the other.
    ''' </summary>
    Public Property ViceCard As String
        Get
            Return _ViceCard
        End Get
        Set(ByVal value As String)
            _ViceCard = value
        End Set
    End Property
    Dim _ViceCard As String


End Class
End Namespace
