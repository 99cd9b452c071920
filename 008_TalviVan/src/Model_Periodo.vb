'Periodos

Namespace TalviVan
''' <summary>
''' Every field, including dates, counts and flags, is text, so any ordering or date math needs
''' parsing first.
''' </summary>
Public Class Model_Periodo

    Public Property PeriodID As String '----> Identified the period
    Public Property PeriodTypeId As String '----> Order of the perios type
    Public Property PeriodTypeDescription As String '----> Type of period
    Public Property PeriodName As String '----> Name of the period
    ''' <summary>
    ''' Compared as text, "10" sorts before "9".
    ''' </summary>
    Public Property Number As String '----> Period number
    Public Property PeriodFiscalYear As String '----> Period fiscal year
    Public Property PeriodMonth As String '----> Period month
    Public Property InitialDate As String '----> Initial date of the period
    Public Property FinalDate As String '----> Final date of the period
    ''' <summary>
    ''' Expected to fall one day after the deadline for capturing payments.
    ''' </summary>
    Public Property PaymentDate As String '----> Payment date of the period 1 día despues de fecha limite pra capturar pagos
    Public Property PeriodStatus As String '----> Current status of the period
    Public Property StatusName As String '----> Name of the status
    ''' <summary>
    ''' A String, not a Boolean, so a test must compare against the exact stored text.
    ''' </summary>
    Public Property IsActualPeriod As String '----> Determines if the period is actually executing
    Public Property SeventhDayPosition As String '----> Indicates the order that will have the seventh day
    Public Property PaymentDays As String '----> Number of days in which he will receive the payment

End Class
End Namespace
