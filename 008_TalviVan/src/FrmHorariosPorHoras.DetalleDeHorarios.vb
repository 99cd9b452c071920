Namespace TalviVan
Partial Class FrmHorariosPorHoras

    ''' <summary>
    ''' Detail statements of the shifts captured in _scheduleTable, appended to the save scripts:
    ''' one INSERT INTO HorariosPorHoras per row. pClave is the SQL expression of the master
    ''' schedule id; empty means the schedule inserted just before, taken with SCOPE_IDENTITY().
    ''' Text values are quoted with their quotes doubled.
    ''' </summary>
    Public Function ObtenerDetalleDeHorariosPH(ByVal pClave As String) As String
        Dim clave As String = pClave
        Dim script As New System.Text.StringBuilder
        If clave Is Nothing OrElse clave.Trim.Length = 0 Then
            script.AppendLine(" DECLARE @IdHorarioMaestroPH INT = SCOPE_IDENTITY();")
            clave = "@IdHorarioMaestroPH"
        End If
        For Each fila As DataRow In _scheduleTable.Rows
            If fila.RowState = DataRowState.Deleted Then Continue For
            script.AppendLine(" INSERT INTO HorariosPorHoras (IdHorarioMaestro, DiaEntrada, HorarioEntrada, DiaSalida, HorarioSalida, HorasLaboralesDelDia, AplicaTurno, Referencia) VALUES (" &
                              clave & ", " &
                              CInt(fila("DiaEntrada")) & ", " &
                              TextoSQL(fila("HorarioEntrada")) & ", " &
                              CInt(fila("DiaSalida")) & ", " &
                              TextoSQL(fila("HorarioSalida")) & ", " &
                              TextoSQL(fila("HorasLaboralesDelDia")) & ", " &
                              TextoSQL(fila("ApplicaTurno")) & ", " &
                              TextoSQL(fila("reference")) & ");")
        Next
        Return script.ToString
    End Function

    Private Shared Function TextoSQL(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return "NULL"
        Return "'" & pValor.ToString.Replace("'", "''") & "'"
    End Function

End Class
End Namespace
