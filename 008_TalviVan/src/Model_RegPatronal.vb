' Holds four string values for one record; the constructor fills each one from
' Tempo_Aleatorio.Cadena, and callers can replace them through the properties afterwards.
Namespace TalviVan
Public Class Model_RegPatronal
    Public Sub New()
        ' These assignments go through the property setters, which only copy the value into the
        ' backing fields, so the order of the four lines has no effect.
        InstanceID = Tempo_Aleatorio.Cadena(20)
        Name = Tempo_Aleatorio.Cadena(20)
        RiskClass = Tempo_Aleatorio.Cadena(40)
        RiskClassFraction = Tempo_Aleatorio.Cadena(10)
    End Sub
    ''' <summary>
    ''' Dim at class level makes these fields Private, so only the properties below read or write
    ''' them.
    ''' </summary>
    Dim _InstanceID As String
    Dim _Name As String
    Dim _RiskClass As String
    Dim _RiskClassFraction As String
    Public Property InstanceID() As String
        Get
            Return _InstanceID
        End Get
        Set(value As String)
            _InstanceID = value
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
    Public Property RiskClass() As String
        Get
            Return _RiskClass
        End Get
        Set(value As String)
            _RiskClass = value
        End Set
    End Property
    Public Property RiskClassFraction() As String
        Get
            Return _RiskClassFraction
        End Get
        Set(value As String)
            _RiskClassFraction = value
        End Set
    End Property
End Class
End Namespace
