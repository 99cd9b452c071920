Namespace TalviVan
Partial Public Class FrmAjustesComedor

    ''' <summary>
    ''' Shows the meal schedules of the employee under the current row of the employee grid (its
    ''' Llave), as Sel_Ajustes_ComedorSchedule_One returns them, in the layout the add branches
    ''' use: the four flags set, name, entry, exit, grace time and the hidden flag. With no current
    ''' employee the schedule grid is left empty.
    ''' </summary>
    Public Sub ObtenerHorariosSegunEmpleadoSeleccionado()
        dgvHorariosComedor.Rows.Clear()
        If dgvEmpleadosRegistrados.CurrentRow Is Nothing Then Exit Sub
        Dim llave As Object = dgvEmpleadosRegistrados.CurrentRow.Cells("Llave").Value
        If llave Is Nothing OrElse IsDBNull(llave) OrElse Not IsNumeric(llave) Then Exit Sub

        Dim horarios As New DataTable
        Try
            Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using cmd As New SqlClient.SqlCommand("EXEC Sel_Ajustes_ComedorSchedule_One @IdEmpleado", con)
                    cmd.Parameters.AddWithValue("@IdEmpleado", CInt(llave))
                    Using da As New SqlClient.SqlDataAdapter(cmd)
                        da.Fill(horarios)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Sel_Ajustes_ComedorSchedule_One")
            Exit Sub
        End Try

        For Each fila As DataRow In horarios.Rows
            dgvHorariosComedor.Rows.Add(True, True, True, True, ValorDe(fila, "NombreDelHorario"), ValorDe(fila, "HoraDeEntrada"),
                                        ValorDe(fila, "HoraDeSalida"), ValorDe(fila, "TiempoDeGracia"), True)
        Next
    End Sub

    Private Shared Function ValorDe(ByVal pFila As DataRow, ByVal pColumna As String) As Object
        If pFila.Table.Columns.Contains(pColumna) Then Return pFila(pColumna)
        Return String.Empty
    End Function

End Class
End Namespace
