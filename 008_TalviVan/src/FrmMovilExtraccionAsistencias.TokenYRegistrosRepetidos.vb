Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias

    ''' <summary>
    ''' Token of the evidence request (PostAsistenciasEvidencias): the one entered in this form's
    ''' jwtoken field when a caller set it, otherwise the signed-in customer's token
    ''' (Api_Resources.jwtoken) that the form's other API calls send.
    ''' </summary>
    Private ReadOnly Property jwtToken As String
        Get
            If Not String.IsNullOrEmpty(jwtoken) Then Return jwtoken
            Return modVariables.Api_Resources.jwtoken
        End Get
    End Property

    ''' <summary>
    ''' Condition that keeps a record from being stored twice: the insert goes on only when
    ''' Tempo_Asistencias has no record of employee pIdEmpleado on the day pFecha. The day may come
    ''' as yyyyMMdd or yyyy-MM-dd; both give the same condition, e.g. (7, "2024-03-05") gives
    ''' " WHERE NOT EXISTS (SELECT 1 FROM Tempo_Asistencias WHERE IdEmpleado = 7 AND
    ''' CONVERT(CHAR(8), Fecha, 112) = '20240305')".
    ''' </summary>
    Public Shared Function stringNoRepetirRegistros(ByVal pIdEmpleado As Integer, ByVal pFecha As String) As String
        Dim dia As String = pFecha.Replace("-", "").Replace("/", "").Trim
        If dia.Length <> 8 OrElse Not IsNumeric(dia) Then
            Throw New ArgumentException("Fecha no válida: " & pFecha, NameOf(pFecha))
        End If
        Return " WHERE NOT EXISTS (SELECT 1 FROM Tempo_Asistencias WHERE IdEmpleado = " & pIdEmpleado &
               " AND CONVERT(CHAR(8), Fecha, 112) = '" & dia & "')"
    End Function

End Class
End Namespace
