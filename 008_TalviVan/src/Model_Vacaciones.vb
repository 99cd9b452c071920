' Holds one record of six string values tied to an employee id; the constructor seeds all six from
' Tempo_Aleatorio.Cadena, and callers can then replace each value through the properties without
' any parsing or validation.
Namespace TalviVan
Public Class Model_Vacaciones
    Public Sub New()
        ID = Tempo_Aleatorio.Cadena(20)
        EmployeeID = Tempo_Aleatorio.Cadena(20)
        VacationsDays = Tempo_Aleatorio.Cadena(10)
        InitialDate = Tempo_Aleatorio.Cadena(10)
        FinalDate = Tempo_Aleatorio.Cadena(10)
        Break_Seventh_Days = Tempo_Aleatorio.Cadena(10)
    End Sub
    Private _ID As String
    Private _EmployeeID As String
    Private _VacationsDays As String
    ''' <summary>
    ''' The dates and the day count are plain strings, so nothing here checks their format or that
    ''' FinalDate falls after InitialDate.
    ''' </summary>
    Private _InitialDate As String
    Private _FinalDate As String
    Private _Break_Seventh_Days As String


#Region "Get and Set"
    Public Property ID() As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    ''' <summary>
    ''' EmployeeID is only stored, with no lookup or link to another record in this class.
    ''' </summary>
    Public Property EmployeeID() As String
        Get
            Return _EmployeeID
        End Get
        Set(value As String)
            _EmployeeID = value
        End Set
    End Property

    Public Property VacationsDays() As String
        Get
            Return _VacationsDays
        End Get
        Set(value As String)
            _VacationsDays = value
        End Set
    End Property

    Public Property InitialDate() As String
        Get
            Return _InitialDate
        End Get
        Set(value As String)
            _InitialDate = value
        End Set
    End Property
    Public Property FinalDate() As String
        Get
            Return _FinalDate
        End Get
        Set(value As String)
            _FinalDate = value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts any value, Nothing included, and the getter returns exactly what was last
    ''' stored.
    ''' </summary>
    Public Property Break_Seventh_Days() As String
        Get
            Return _Break_Seventh_Days
        End Get
        Set(value As String)
            _Break_Seventh_Days = value
        End Set
    End Property
#End Region
End Class
End Namespace
