Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias

    ''' <summary>
    ''' Walks the extracted records by RowIndex and gives the predicates that find the cloud
    ''' terminal of the current record (its idTerminal column against the terminal's Id).
    ''' </summary>
    Friend Class ExtractionRowContext
        Public OwnerForm As FrmMovilExtraccionAsistencias
        Public RowIndex As Integer

        ''' <summary>
        ''' A new context; the previous one (or Nothing) lends its form and position.
        ''' </summary>
        Public Sub New(ByVal pAnterior As ExtractionRowContext)
            If pAnterior IsNot Nothing Then
                OwnerForm = pAnterior.OwnerForm
                RowIndex = pAnterior.RowIndex
            End If
        End Sub

        Public Function IsTerminalForNumber(ByVal pTerminal As CTCTerminales) As Boolean
            Return EsTerminalDelRegistro(pTerminal)
        End Function

        Public Function IsTerminalForModel(ByVal pTerminal As CTCTerminales) As Boolean
            Return EsTerminalDelRegistro(pTerminal)
        End Function

        Private Function EsTerminalDelRegistro(ByVal pTerminal As CTCTerminales) As Boolean
            Dim lIdTerminal As Object = OwnerForm._recordsTable.Rows(RowIndex)("idTerminal")
            Return pTerminal IsNot Nothing AndAlso Not IsDBNull(lIdTerminal) AndAlso pTerminal.Id = CInt(lIdTerminal)
        End Function
    End Class

End Class
End Namespace
