Namespace TalviVan
''' <summary>
''' Refreshes the local list of the external payroll incidences
''' (FunNorrivo_IncidenciasAPI.ObtenerIncidenciasInterfazAsync) and keeps what it answers.
''' </summary>
Public Class ExternalSyncState
    Public IncidenceCount As Object

    Public Async Function LoadCountAsync() As Task
        IncidenceCount = Await FunNorrivo_IncidenciasAPI.ObtenerIncidenciasInterfazAsync()
    End Function
End Class

''' <summary>
''' The same refresh, after incidences were removed from the external payroll service.
''' </summary>
Public Class IncidenceCountResult
    Public Value As Object

    Public Async Function LoadCountAsync() As Task
        Value = Await FunNorrivo_IncidenciasAPI.ObtenerIncidenciasInterfazAsync()
    End Function
End Class
End Namespace
