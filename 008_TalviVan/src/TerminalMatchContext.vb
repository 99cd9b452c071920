Namespace TalviVan
''' <summary>
''' Predicate that finds the cloud terminal of a selected grid row by its serial number.
''' </summary>
Public Class TerminalMatchContext
    Public TerminalKey As String

    ''' <summary>
    ''' A new context; the previous one (or Nothing) lends its key until a new one is set.
    ''' </summary>
    Public Sub New(ByVal pAnterior As TerminalMatchContext)
        If pAnterior IsNot Nothing Then TerminalKey = pAnterior.TerminalKey
    End Sub

    Public Function IsMatch(ByVal pTerminal As CTCTerminales) As Boolean
        Return pTerminal IsNot Nothing AndAlso String.Equals(Trim(pTerminal.SerieTerminal), Trim(TerminalKey))
    End Function
End Class
End Namespace
