' Holds four string values for one record, with plain get and set properties.
Namespace TalviVan
''' <summary>
''' No constructor is declared, so every property reads Nothing until a caller assigns it, unlike
''' the other models here that fill theirs on creation.
''' </summary>
Public Class Model_Turnos
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property

    Public Property ShiftWorkingDayType() As String
        Get
            Return _ShiftWorkingDayType
        End Get
        Set(value As String)
            _ShiftWorkingDayType = value
        End Set
    End Property

    ''' <summary>
    ''' Hours is stored as text, so no arithmetic or range check happens here.
    ''' </summary>
    Public Property Hours() As String
        Get
            Return _Hours
        End Get
        Set(value As String)
            _Hours = value
        End Set
    End Property

    Private _ID As String
    Private _Name As String
    Private _ShiftWorkingDayType As String
    Private _Hours As String
End Class
End Namespace
