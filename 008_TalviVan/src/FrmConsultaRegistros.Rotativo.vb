Namespace TalviVan
Partial Public Class FrmConsultaRegistros

    ''' <summary>
    ''' Rebuilds ServerTable from RotativeScheduleView, one row per period in the view's
    ''' order. The period key, employee and dates go to FICHA, idEmpleado_id, cdx_FechaInicial and
    ''' cdx_FechaFinal (dates as yyyyMMdd numbers, the Integer type of those columns); any other
    ''' column the view carries under the table's own name is copied as it is.
    ''' </summary>
    Public Sub PoblarTablaDelServidorRotativo()
        ServerTable.Rows.Clear()
        If RotativeScheduleView Is Nothing Then Exit Sub

        Dim columnasVista As DataColumnCollection = RotativeScheduleView.Table.Columns
        For Each vista As DataRowView In RotativeScheduleView
            Dim fila As DataRow = ServerTable.NewRow
            For Each columna As DataColumn In ServerTable.Columns
                If columna.ColumnName.Length > 0 AndAlso columnasVista.Contains(columna.ColumnName) Then
                    fila(columna.ColumnName) = vista(columna.ColumnName)
                End If
            Next
            fila("FICHA") = vista("idFicha_PD_NomRe")
            fila("idEmpleado_id") = vista("idEmpleado_PD_NomRe")
            If Not IsDBNull(vista("dInicial_PD_NomRe")) Then fila("cdx_FechaInicial") = CInt(Format(CDate(vista("dInicial_PD_NomRe")), "yyyyMMdd"))
            If Not IsDBNull(vista("dFinal_PD_NomRe")) Then fila("cdx_FechaFinal") = CInt(Format(CDate(vista("dFinal_PD_NomRe")), "yyyyMMdd"))
            ServerTable.Rows.Add(fila)
        Next
        ServerTable.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Rebuilds the column layout of ServerTable with the columns that
    ''' PoblarTablaDelServidorPorHoras fills, under the same names it writes (the day columns hold
    ''' the day of the month as Integer), and empties it.
    ''' </summary>
    Public Sub CrearEstructuraDataTablePorHoras()
        ServerTable.Columns.Clear()
        ServerTable.Columns.Add(New DataColumn("IdEmpleado", GetType(Integer)))
        ServerTable.Columns.Add(New DataColumn("IdTolerancia", GetType(Integer)))
        ServerTable.Columns.Add(New DataColumn("#", GetType(String)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1214084731, 29710201, 2074946088), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(162358557, 29710141, 2074946092), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1338085804, 29710101, 2074946066), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1692686792, 29710265, 2074946098), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1252258334, 29708327, 2074946124), GetType(Integer)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1684288899, 29708533, 2074946080), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1140356162, 29708419, 2074946094), GetType(String)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(537839497, 29708593, 2074946096), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(192606812, 29708731, 2074946122), GetType(Integer)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1905154815, 29708917, 2074946094), GetType(Object)))
        ServerTable.Columns.Add(New DataColumn(TempoTextLoader.LoadTempoText(1690845769, 29708815, 2074946092), GetType(String)))
        ServerTable.Columns.Add(New DataColumn("Horas_DesdeChecadasConf_DiaSemana", GetType(String)))
        ServerTable.Columns.Add(New DataColumn("Horas_DesdeChecadasConf_DiaSemana_pTurnos_Ent", GetType(String)))
        ServerTable.Columns.Add(New DataColumn("Horas_DiasEsperados", GetType(String)))
        ServerTable.Columns.Add(New DataColumn("Horas_DiasEsperados_pTurnos", GetType(String)))
        ServerTable.Rows.Clear()
    End Sub

End Class
End Namespace
