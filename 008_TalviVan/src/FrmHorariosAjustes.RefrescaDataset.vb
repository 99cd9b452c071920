Namespace TalviVan
Partial Public Class FrmHorariosAjustes

    ''' <summary>
    ''' Reloads every table of the adjustment screen for the master schedule intIdHorarioMaestro
    ''' and the selected company in one call to the stored procedure uspHorariosAjustes_Obtener.
    ''' The form reads its result sets by position (0 tolerances, 1 overtime, 2 lateness and
    ''' absence, 3, 5 the schedule days, 6 the registered employees, 7, 8, 9 the opening format,
    ''' 10 double shifts). On an error the previous data is kept.
    ''' </summary>
    Public Sub RefrescaDataset()
        Dim ds As New DataSet
        Try
            Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using cmd As New SqlClient.SqlCommand("uspHorariosAjustes_Obtener", con)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 0
                    cmd.Parameters.AddWithValue("@IdHorarioMaestro", intIdHorarioMaestro)
                    cmd.Parameters.AddWithValue("@IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada)
                    Using da As New SqlClient.SqlDataAdapter(cmd)
                        da.Fill(ds)
                    End Using
                End Using
            End Using
            _ajustesDataSet = ds
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "uspHorariosAjustes_Obtener")
        End Try
    End Sub

    ''' <summary>
    ''' Rebinds the shift grid to a copy of pDtHorario (the schedule days), which is also the table
    ''' handed to FrmGrabarSegunNivel, and puts the current cell back on the row whose day column
    ''' holds pDiaSistema (the first row when none does).
    ''' </summary>
    Public Sub Refrescar_dtHorario(ByVal pDtHorario As DataTable, ByVal pDiaSistema As String)
        _horariosTable = pDtHorario.Copy()
        dgvTurnos.DataSource = _horariosTable
        If dgvTurnos.RowCount = 0 Then Exit Sub

        Dim columnaDia As String = ResourceTextDecoder3.FetchEmbeddedText(520419602, 1578532426, 1293714803)
        Dim fila As Integer = 0
        If dgvTurnos.Columns.Contains(columnaDia) Then
            For Each row As DataGridViewRow In dgvTurnos.Rows
                If CStr(row.Cells(columnaDia).Value) = pDiaSistema Then
                    fila = row.Index
                    Exit For
                End If
            Next
        End If
        For Each celda As DataGridViewCell In dgvTurnos.Rows(fila).Cells
            If celda.Visible Then
                dgvTurnos.CurrentCell = celda
                Exit For
            End If
        Next
    End Sub

End Class
End Namespace
