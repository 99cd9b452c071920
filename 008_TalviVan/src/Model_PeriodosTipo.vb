' Describes a period type with six string properties, each seeded at construction by
' ResourceDecoder5.DecryptResource5.
Namespace TalviVan
Public Class Model_PeriodosTipo

    ''' <summary>
    ''' The six calls share their second and third arguments and vary only the first, and as
    ''' instance initializers they run again for each new object.
    ''' </summary>
    Public Property ID As String = ResourceDecoder5.DecryptResource5(1372410553, 2016544722, 2144845555)
    Public Property Name As String = ResourceDecoder5.DecryptResource5(520665888, 2016544722, 2144845555)
    Public Property PaymentDays As String = ResourceDecoder5.DecryptResource5(730967355, 2016544722, 2144845555)
    Public Property PeriodTotalDays As String = ResourceDecoder5.DecryptResource5(264771101, 2016544722, 2144845555)
    Public Property SeventhDays As String = ResourceDecoder5.DecryptResource5(1923507320, 2016544722, 2144845555)
    ''' <summary>
    ''' Kept as text, like SeventhDayPosition on Model_Periodo.
    ''' </summary>
    Public Property SeventhDayPosition As String = ResourceDecoder5.DecryptResource5(230381213, 2016544722, 2144845555)

End Class
End Namespace
