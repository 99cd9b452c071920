' Plain record of an employee incident value, with no defaults, so unset properties stay Nothing.
Namespace TalviVan
Public Class Model_Incidencias

    Public Property ID As String
    Public Property EmployeeID As String
    Public Property IncidentTypeID As String
    ''' <summary>
    ''' datee is held as text, and no date format is checked here.
    ''' </summary>
    Public Property datee As String
    Public Property Value As String
    Public Property OriginType As String 'FloatingPayments, TemporalPayments, IncidentChanges, GlobalChanges, EmployeeChanges, AdjustmentChanges
End Class
End Namespace
