Imports TalviVan.modVariables
Imports Newtonsoft.Json

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias

    ''' <summary>
    ''' A value type: assigning or passing it copies all four strings, so changes made to a copy
    ''' never reach the original.
    ''' </summary>
    Public Structure TurnosConsecutivos
        Public ENT As String
        Public SNT As String
        Public ENT_Posterior As String
        Public SNT_Anterior As String
    End Structure

    ''' <summary>
    ''' Both counters start at 0 in a new value, and like the structure above it is copied on
    ''' assignment.
    ''' </summary>
    Public Structure Incidencias
        Public intHTR As Integer
        Public intFTINJ As Integer
    End Structure


    ''' <summary>
    ''' Logs the attempt and loads the payroll tables before asking the user. On Yes it sends
    ''' incidences, imports them and refreshes the data, in that order. No Await appears inside, so
    ''' the whole body runs synchronously on the calling thread, and the returned task is already
    ''' complete when it returns.
    ''' </summary>
    Private Async Function SincronizarIncidenciasAsync() As Task
        Try
            GrabarEnControl("Intento generar incidencias en Tempo")
            ObtenerTablas_ContPAQiNominas()
            Dim norrivoAdicional As String = String.Empty
            If gl_Ad.PerteneceANorrivo = 1 Then
                norrivoAdicional = ""
            End If
            Dim strPregunta As String = "Se ha detectado que han cambiado datos de franjas previamente registradas, considere que esto implica que se reportaran menos incidencias en el registro por lo que se eliminaran todas las incidencias a partir de la fecha más reciente seleccionada en las incidencias previamente reportadas para volverlas a generar, ¿esta seguro de volver a generar incidencias?" & norrivoAdicional & " Sugerencia: antes de generar las incidencias revise que todos los colaboradores en este importaciones tengan ya un horario asignado de otro modo no se podran reportar incidencias."
            ' Nothing is sent or imported unless the user answers Yes. _focusState is set to 2 on
            ' either answer, but not when an exception occurs.
            If MsgBox(strPregunta, vbYesNo + vbQuestion, "Generar incidencias") = vbYes Then
                SendIncidences()
                Dim Text As String = String.Empty
                ' Wait blocks the calling thread until the import finishes, so RefrescaDataset
                ' sees its results. A failure inside arrives as an AggregateException and is
                ' handled by the Catch below.
                Task.Run(Async Function()
                             ImportaIncidencia_ConAPI(Text)
                         End Function).Wait()
                RefrescaDataset()
            End If
            _focusState = 2
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Se ha detectado una inconsistencia al momento de intentar generar las incidencias")
        End Try
    End Function

    ''' <summary>
    ''' An Async Sub cannot be awaited, so the caller continues at the first Await while the
    ''' deletion is still in flight. Errors before and after that point end in the Catch here rather
    ''' than reaching the caller.
    ''' </summary>
    Private Async Sub EnviarEliminacionIncidencias(ByVal dsInterfazNorrivoAuxiliarElimina As DataSet)
        Try
        Dim strIDEmpresaIDAPI As String = String.Empty
        Dim lstEliminaDatos As New List(Of Model_POST_Incidencia)

        For Each row In dsInterfazNorrivoAuxiliarElimina.Tables(0).Rows
            ' Only rows whose MarcaParaBorrar converts to 1 are sent. CDbl throws on an empty or
            ' non-numeric value, which aborts the whole send.
            If CDbl(row("MarcaParaBorrar").ToString) = 1 Then
                Dim modelo As New Model_POST_Incidencia
                modelo.employeeID = row("ID").ToString.Trim
                modelo.incidentTypeID = row("IDRAZON").ToString.Trim
                Dim observaciones As String = row("Observaciones").ToString.Trim
                modelo.datee = row("FECHA").ToString.Trim
                ' Every model gets the same tempId, whatever the row holds.
                modelo.tempId = "1"
                Dim valueString As String = ConvertToDecimalHours(row("FECHA").ToString.Trim, row("MINUTOS").ToString.Trim)
                modelo.value = valueString

                lstEliminaDatos.Add(modelo)
            End If

        Next
        ' With no flagged rows, the service is never called and ReportAffectation never runs.
        If lstEliminaDatos.Count <= 0 Then Exit Sub
        ' The list goes out as one JSON array in a single request, together with the connection
        ' settings and the selected company id.
        Dim resp As String = Await FunNorrivo_IncidenciasAPI.EliminarIncidencias(JsonConvert.SerializeObject(lstEliminaDatos), VariablesDeIniciacion.modVariables.iniMANTExt.tokenAut, VariablesDeIniciacion.modVariables.iniMANTExt.InstanceID, VariablesDeIniciacion.modVariables.iniMANTExt.Base_address, VariablesDeIniciacion.modVariables.iniMANTExt.Primary_key, CStr(gl_Ad.IdEmpresaRegistradaSeleccionada))
        ' This receives the whole table, unflagged rows included, and runs only after the service
        ' call returns.
        ReportAffectation(dsInterfazNorrivoAuxiliarElimina.Tables(0))
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Se ha detectado una inconsistencia al momento de intentar eliminar las incidencias")
        End Try
    End Sub

End Class
End Namespace
