Namespace TalviVan
Partial Module modFunciones

    ''' <summary>
    ''' Records one incidence generated (or captured by hand) for an employee on a day in
    ''' IncidenciasGeneradas, stamped with the server time: the employee pIdEmpleado, the second key
    ''' the caller holds pIdReferencia (payroll employee, day, assignment or concept), the day
    ''' pFecha, the quantity pCantidad, the incidence pIncidencia with its description
    ''' pDescripcion, the kind pTipo, the note pObservaciones and pRegistroFijo (1 when captured by
    ''' hand, 0 when generated). Returns the rows written; an error is reported and gives 0.
    ''' </summary>
    Public Function InsertarIncidenciaGenerada(ByVal pIdEmpleado As Object, ByVal pIdReferencia As Object, ByVal pFecha As Object,
                                               ByVal pCantidad As Object, ByVal pIncidencia As Object, ByVal pDescripcion As Object,
                                               ByVal pTipo As Object, ByVal pObservaciones As Object, ByVal pRegistroFijo As Integer) As Integer
        Const sql As String = "INSERT INTO IncidenciasGeneradas (IdEmpleado, IdReferencia, Fecha, Cantidad, Incidencia, Descripcion, Tipo, Observaciones, RegistroFijo, FechaRegistro) " &
                              "VALUES (@IdEmpleado, @IdReferencia, @Fecha, @Cantidad, @Incidencia, @Descripcion, @Tipo, @Observaciones, @RegistroFijo, GETDATE())"
        Try
            Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)),
                  cmd As New SqlClient.SqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@IdEmpleado", If(pIdEmpleado, DBNull.Value))
                cmd.Parameters.AddWithValue("@IdReferencia", If(pIdReferencia, DBNull.Value))
                cmd.Parameters.AddWithValue("@Fecha", FechaDeIncidencia(pFecha))
                cmd.Parameters.AddWithValue("@Cantidad", If(pCantidad, DBNull.Value))
                cmd.Parameters.AddWithValue("@Incidencia", If(pIncidencia, DBNull.Value))
                cmd.Parameters.AddWithValue("@Descripcion", If(pDescripcion, DBNull.Value))
                cmd.Parameters.AddWithValue("@Tipo", If(pTipo, DBNull.Value))
                cmd.Parameters.AddWithValue("@Observaciones", If(pObservaciones, DBNull.Value))
                cmd.Parameters.AddWithValue("@RegistroFijo", pRegistroFijo)
                con.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "InsertarIncidenciaGenerada")
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The day of an incidence as its callers give it: a date, or text written day first
    ''' ("dd/MM/yyyy") or year first ("yyyy-MM-dd", "yyyy/MM/dd"), with or without the time; other
    ''' text is read in the current culture.
    ''' </summary>
    Friend Function FechaDeIncidencia(ByVal pFecha As Object) As Date
        If TypeOf pFecha Is Date Then Return CDate(pFecha).Date
        Dim texto As String = CStr(pFecha).Trim
        Dim fecha As Date
        If Date.TryParseExact(texto, {"dd/MM/yyyy", "yyyy-MM-dd", "yyyy/MM/dd", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm"},
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fecha) Then
            Return fecha.Date
        End If
        Return CDate(texto).Date
    End Function

End Module
End Namespace
