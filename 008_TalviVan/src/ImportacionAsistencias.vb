Namespace TalviVan
''' <summary>
''' Imports punches from the attendance sheet that GenerarExcel lays out (ClassAsistencias: PIN,
''' employee code, date, time, in that column order) into the punch table RegistrosTalviVan.
''' The punch table's own insert is not in the project: each punch fills the columns of the
''' table that carry the sheet's names (PIN, CodigoEmpleado, Fecha, Hora, FechaHora) and
''' IdEmpresaRegistrada.
''' </summary>
Public Class ImportacionAsistencias

    Public dsImportacion As New DataSet

    ''' <summary>
    ''' Returns the log: rows read, punches written and one line per rejected row (no PIN, or a
    ''' date and time that cannot be read).
    ''' </summary>
    Public Function ImportarAsistencias() As String
        If dsImportacion Is Nothing OrElse dsImportacion.Tables.Count = 0 OrElse dsImportacion.Tables(0).Rows.Count = 0 Then
            Return "No hay registros para importar."
        End If
        If dsImportacion.Tables(0).Columns.Count < 4 Then
            Return "El archivo no tiene las columnas PIN, Código de empleado, Fecha y Hora."
        End If

        Dim sRechazados As New Text.StringBuilder
        Dim iLeidos As Integer = 0
        Dim iGrabados As Integer = 0

        Try
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using ada As New SqlClient.SqlDataAdapter("SELECT * FROM RegistrosTalviVan WHERE 1 = 0", cnn)
                    Using cbd As New SqlClient.SqlCommandBuilder(ada)
                        Dim dtRegistros As New DataTable
                        ada.FillSchema(dtRegistros, SchemaType.Source)

                        For Each drFila As DataRow In dsImportacion.Tables(0).Rows
                            iLeidos += 1
                            Dim sPin As String = Convert.ToString(drFila(0)).Trim
                            Dim sCodigo As String = Convert.ToString(drFila(1)).Trim
                            Dim dFechaHora As Date
                            If sPin.Length = 0 OrElse Not LeerFechaHora(drFila(2), drFila(3), dFechaHora) Then
                                sRechazados.AppendLine("Renglón " & (iLeidos + 1) & ": " & sPin & " " & Convert.ToString(drFila(2)) & " " & Convert.ToString(drFila(3)))
                                Continue For
                            End If

                            Dim drNuevo As DataRow = dtRegistros.NewRow
                            AsignarSiExiste(drNuevo, "PIN", sPin)
                            AsignarSiExiste(drNuevo, "CodigoEmpleado", sCodigo)
                            AsignarSiExiste(drNuevo, "Fecha", dFechaHora.Date)
                            AsignarSiExiste(drNuevo, "Hora", Format(dFechaHora, "HH:mm:ss"))
                            AsignarSiExiste(drNuevo, "FechaHora", dFechaHora)
                            AsignarSiExiste(drNuevo, "IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada)
                            dtRegistros.Rows.Add(drNuevo)
                        Next

                        iGrabados = ada.Update(dtRegistros)
                    End Using
                End Using
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "ImportacionAsistencias: Función 'ImportarAsistencias'")
        End Try

        Return "Registros leídos: " & iLeidos & vbNewLine &
               "Registros importados: " & iGrabados & vbNewLine &
               If(sRechazados.Length > 0, "Registros rechazados:" & vbNewLine & sRechazados.ToString, String.Empty)
    End Function

    ''' <summary>
    ''' The date cell (a date, or text in the current culture) joined with the time cell (a time,
    ''' a date whose time part counts, or text such as "08:30").
    ''' </summary>
    Private Shared Function LeerFechaHora(ByVal pFecha As Object, ByVal pHora As Object, ByRef pFechaHora As Date) As Boolean
        Dim dFecha As Date
        If TypeOf pFecha Is Date Then
            dFecha = CDate(pFecha)
        ElseIf Not Date.TryParse(Convert.ToString(pFecha), dFecha) Then
            Return False
        End If

        Dim tsHora As TimeSpan
        If TypeOf pHora Is Date Then
            tsHora = CDate(pHora).TimeOfDay
        ElseIf TypeOf pHora Is TimeSpan Then
            tsHora = CType(pHora, TimeSpan)
        ElseIf Not TimeSpan.TryParse(Convert.ToString(pHora).Trim, tsHora) Then
            Return False
        End If

        pFechaHora = dFecha.Date.Add(tsHora)
        Return True
    End Function

    Private Shared Sub AsignarSiExiste(ByVal pFila As DataRow, ByVal pColumna As String, ByVal pValor As Object)
        If pFila.Table.Columns.Contains(pColumna) Then pFila(pColumna) = pValor
    End Sub

End Class
End Namespace
