' Holds an id, a name and a type value as strings, each set on construction from
' Tempo_Aleatorio.Cadena and replaceable through pass-through properties.
Namespace TalviVan
Public Class Model_TiposAcumulados
    Public Sub New()
        ID = Tempo_Aleatorio.Cadena(20)
        Name = Tempo_Aleatorio.Cadena(20)
        TypeOfAccumulated = Tempo_Aleatorio.Cadena(10)
    End Sub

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
    Public Property TypeOfAccumulated() As String
        Get
            Return _TypeOfAccumulated
        End Get
        Set(value As String)
            _TypeOfAccumulated = value
        End Set
    End Property
    ''' <summary>
    ''' These backing fields sit after the properties, and their position has no effect because the
    ''' constructor reaches them only through the setters.
    ''' </summary>
    Private _ID As String
    Private _Name As String
    Private _TypeOfAccumulated As String

End Class
End Namespace
