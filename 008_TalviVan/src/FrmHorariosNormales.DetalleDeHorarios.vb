Namespace TalviVan
Partial Public Class FrmHorariosNormales

    ' Modes FrmHorariosMaestro.LanzarHorariosNormal opens this form in.
    Private Const cModoNuevoRegistro As String = "Alta"
    Private Const cModoCambiarRegistro As String = "Modificacion"

    ' Tag passed with the saves and exceptions of this form.
    Private Const cNombreDelModuloReloj As String = "HorariosNormales"
    Private Const cTituloDeMsgBox As String = "Horarios normales"

    ' Dates go into the SQL text as yyyyMMdd, which SQL Server reads the same under any language.
    Private Const cFormatoDeFechaCorta As String = "yyyyMMdd"

    ' Grid column holding each shift row's id, the value collected to check the adjustments.
    Private Const cColumnaIdTurno As String = "id"

    ''' <summary>
    ''' Trace helper for Debug.Print: SetArgs lists the arguments it is given, one per line, as
    ''' "index: value" (tables as their name and row count, arrays as their length).
    ''' </summary>
    Private NotInheritable Class Deb
        Public Shared Function SetArgs(ParamArray pArgs() As Object) As String
            Dim texto As New System.Text.StringBuilder
            For i As Integer = 0 To pArgs.Length - 1
                Dim valor As Object = pArgs(i)
                Dim descripcion As String
                If valor Is Nothing Then
                    descripcion = "Nothing"
                ElseIf TypeOf valor Is DataTable Then
                    descripcion = CType(valor, DataTable).TableName & " (" & CType(valor, DataTable).Rows.Count & " filas)"
                ElseIf TypeOf valor Is Array Then
                    descripcion = "Array(" & CType(valor, Array).Length & ")"
                Else
                    descripcion = valor.ToString
                End If
                texto.AppendLine(i & ": " & descripcion)
            Next
            Return texto.ToString
        End Function
    End Class

    ''' <summary>
    ''' Detail of the shifts of _scheduleTable for the save scripts. A number is the position of a
    ''' column holding HH:mm times: the result is their total as HH:mm (the week's labour hours
    ''' for the INSERT). Any other value is the SQL expression of the master schedule id (empty for
    ''' the schedule just inserted): the result is one INSERT INTO HorariosDetalle per shift with
    ''' every column of the table, text quoted with its quotes doubled.
    ''' </summary>
    Public Function ObtenerDetalleDeHorariosNL(ByVal pDetalle As Object) As String
        If TypeOf pDetalle Is Integer Then
            Dim segundos As Long = 0
            Dim columna As Integer = CInt(pDetalle)
            For Each fila As DataRow In _scheduleTable.Rows
                If fila.RowState <> DataRowState.Deleted AndAlso columna < _scheduleTable.Columns.Count AndAlso Not IsDBNull(fila(columna)) Then
                    segundos += CalculoEnSegundos(fila(columna).ToString.Trim)
                End If
            Next
            Return ConvertirSegundosEnHorasMinutosString(segundos)
        End If

        Dim clave As String = CStr(pDetalle)
        Dim script As New System.Text.StringBuilder
        If clave.Trim.Length = 0 Then
            script.AppendLine("DECLARE @IdHorarioMaestroDetalle INT = SCOPE_IDENTITY();")
            clave = "@IdHorarioMaestroDetalle"
        End If
        For Each fila As DataRow In _scheduleTable.Rows
            If fila.RowState = DataRowState.Deleted Then Continue For
            Dim columnas As New List(Of String)
            Dim valores As New List(Of String)
            For Each col As DataColumn In _scheduleTable.Columns
                columnas.Add("[" & col.ColumnName.Replace("]", "]]") & "]")
                valores.Add(ValorSQL(fila(col)))
            Next
            script.AppendLine("INSERT INTO HorariosDetalle (IdHorarioMaestro, " & String.Join(", ", columnas) & ") VALUES (" & clave & ", " & String.Join(", ", valores) & ");")
        Next
        Return script.ToString
    End Function

    Private Shared Function ValorSQL(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return "NULL"
        If TypeOf pValor Is Integer OrElse TypeOf pValor Is Long OrElse TypeOf pValor Is Short Then Return pValor.ToString
        Return "'" & pValor.ToString.Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Adds the captured shift to _scheduleTable and rebuilds the grid. The 28 columns are filled
    ''' by position, in the same layout as FrmHorariosPorHoras names its own: id (-1 for a captured
    ''' row), company, row number, master schedule, schedule name, due date; entry day, day of the
    ''' month, day name and entry time; the same four for the exit; whether lunch applies; the same
    ''' four for the lunch entry and for the lunch exit; lunch length, daily hours, whether the
    ''' shift applies, reference and state ("AD").
    ''' </summary>
    Public Sub IntegrarFilaEnTablaTemporal()
        Dim fila As DataRow = _scheduleTable.NewRow
        Dim valores() As Object = {
            -1, gl_Ad.IdEmpresaRegistradaSeleccionada, Format(0, "000"), intIdHorarioMaestro, txtHorario.Text.Trim.ToUpper, "",
            cmbDiaEntradaTurno.SelectedIndex + 1, dtpEntradaTurno.Value.Day, cmbDiaEntradaTurno.Text, Format(dtpEntradaTurno.Value, "dd-MMM-yyyy HH:mm"),
            cmbDiaSalidaTurno.SelectedIndex + 1, dtpSalidaTurno.Value.Day, cmbDiaSalidaTurno.Text, Format(dtpSalidaTurno.Value, "dd-MMM-yyyy HH:mm"),
            cmbAplicaComida.Text,
            cmbDiaEntradaComida.SelectedIndex + 1, dtpEntradaComida.Value.Day, cmbDiaEntradaComida.Text, Format(dtpEntradaComida.Value, "dd-MMM-yyyy HH:mm"),
            cmbDiaSalidaComida.SelectedIndex + 1, dtpSalidaComida.Value.Day, cmbDiaSalidaComida.Text, Format(dtpSalidaComida.Value, "dd-MMM-yyyy HH:mm"),
            txtHorasMinutosDuraComida.Text, txtHorasLaboralesDelDia.Text, cmbAplicaTurno.Text, "", "AD"}
        For i As Integer = 0 To Math.Min(valores.Length, _scheduleTable.Columns.Count) - 1
            fila(i) = valores(i)
        Next
        _scheduleTable.Rows.Add(fila)
        PoblarTablaTemporalCapturada()
        RelacionarTablaConDGV()
    End Sub

End Class
End Namespace
