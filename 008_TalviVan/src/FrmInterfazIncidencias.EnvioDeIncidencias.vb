' Sends filtered incidence rows from a copied data set to a remote service as JSON and records the
' per-row result locally. SendIncidences drives the flow: BuildIncidencesJson filters and maps
' rows while filling _incidencesToSendTable in the same order as the JSON list, and
' ApplyServerResponse then matches each server result back to a table row by position.
' InitializeColumns must run before a build so the table starts empty and its row indexes line up
' with the posted list. Accepted entries are passed to Ejecutar_Afectacion, and a summary goes to
' LanzarBitacora.
Imports Tempo_API_Contpaq.DTOs
Imports Newtonsoft.Json

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defines six string columns whose order matches the positional values passed to Rows.Add in
    ''' BuildIncidencesJson. Clearing the rows keeps row indexes aligned with the next posted list.
    ''' </summary>
    Private Sub InitializeColumns()
        _incidencesToSendTable.Columns.Clear()
        _incidencesToSendTable.Columns.Add(New DataColumn("IDCheck", GetType(String)))
        _incidencesToSendTable.Columns.Add(New DataColumn("IDcia", GetType(String)))
        _incidencesToSendTable.Columns.Add(New DataColumn("Fecha", GetType(String)))
        _incidencesToSendTable.Columns.Add(New DataColumn("Codigo", GetType(String)))
        _incidencesToSendTable.Columns.Add(New DataColumn("Valor", GetType(String)))
        _incidencesToSendTable.Columns.Add(New DataColumn("StatusLMD", GetType(String)))
        _incidencesToSendTable.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Builds the payload, posts it synchronously, then applies the response and logs the outcome.
    ''' The two-character literal "\n" (backslash and n, not a newline in VB) is what
    ''' BuildIncidencesJson returns when no rows remain.
    ''' </summary>
    Private Sub SendIncidences()
        Dim aux_JSON As String
        aux_JSON = BuildIncidencesJson()

        If aux_JSON <> "\n" Or aux_JSON.Length = 0 Then
            Dim aux_Respuesta As String = String.Empty
            ' Running the async post inside Task.Run and calling Wait blocks this thread until the
            ' result is assigned, with the awaited continuation running on a pool thread rather
            ' than on the blocked form thread.
            Task.Run(Async Function()
                         aux_Respuesta = Await Api_PostCrearModificarIncidencias(aux_JSON)
                     End Function).Wait()

            ' Any non-empty reply without the text "FAILED:" counts as a service answer, even an
            ' error status, which ApplyServerResponse handles itself.
            If aux_Respuesta.Length > 0 And aux_Respuesta.Contains("FAILED:") = False Then
                ApplyServerResponse(aux_JSON, aux_Respuesta)
                MsgBox("El proceso de incidencias del Interfaz ha finalizado.", vbInformation, "TalviVan")

                ClearMemory()
                Dim aux_str As String = String.Empty
                ' Runs after ApplyServerResponse, so each logged StatusLMD holds the server
                ' message, or the initial "Fail" if the response was not applied.
                For Each aux_dr In _incidencesToSendTable.Rows
                    aux_str = aux_str & " " & aux_dr("Fecha").ToString & " " & aux_dr("Codigo").ToString & " " & aux_dr("Valor").ToString & " " & aux_dr("StatusLMD").ToString & " "
                Next
                LanzarBitacora(Me, aux_str, "Sistema Biotime")
            Else
                LanzarBitacora(Me, "FAILED: " & aux_Respuesta, "Sistema Biotime")
            End If
        Else
            MsgBox("No hay incidencias para procesar.", vbInformation, "TalviVan")
            LanzarBitacora(Me, " No hay incidencias para enviar al biotime", "Sistema Biotime")
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless the reply text contains "status". The sent JSON is deserialized again
    ''' only for its item count, which bounds the loop below.
    ''' </summary>
    Private Sub ApplyServerResponse(ByVal jsonCreadoIncidencias As String, ByVal st As String)

        If st.Contains("status") Then
            Dim aux_LMD As String = String.Empty
            Dim lista_incidencia As List(Of Model_POST_Incidencia)

            lista_incidencia = JsonConvert.DeserializeObject(Of List(Of Model_POST_Incidencia))(jsonCreadoIncidencias)

            Dim obj_Respuesta As Model_Response_V1
            obj_Respuesta = JsonConvert.DeserializeObject(Of Model_Response_V1)(st)

            ' These four status values show the detail text as an error and leave the table and
            ' database untouched.
            If obj_Respuesta.status = "ERROR" Or obj_Respuesta.status = "FAIL" Or obj_Respuesta.status = "EXCEPTION" Or obj_Respuesta.status = "400" Then
                MessageBox.Show(obj_Respuesta.detail, "Sistema Biotime", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim biotime_detalle As List(Of Model_Response_Incidence)
                ' On success, detail is itself a JSON string holding one result per posted
                ' incidence, in posting order.
                biotime_detalle = JsonConvert.DeserializeObject(Of List(Of Model_Response_Incidence))(obj_Respuesta.detail)

                ' Index i pairs the i-th posted incidence, the i-th server entry and the i-th row
                ' of _incidencesToSendTable. The JSON list and the table rows are appended in the same
                ' loop, so the order must be kept.
                For i = 0 To lista_incidencia.Count - 1
                    ' Added, created, updated and already-existing results each append the row's
                    ' IDCheck as a quoted tuple with a trailing comma. For IDs 12 and 15 the
                    ' result is "('12'),('15'),".
                    If biotime_detalle(i).Message = "Incidence-added" Or biotime_detalle(i).Message = "Incidence-created" Then
                        aux_LMD = aux_LMD & "('" & _incidencesToSendTable.Rows(i).Item("IDCheck").ToString().Trim() & "'),"
                    End If

                    If biotime_detalle(i).Message = "Incidence-updated" Then
                        aux_LMD = aux_LMD & "('" & _incidencesToSendTable.Rows(i).Item("IDCheck").ToString().Trim() & "'),"
                    End If

                    If biotime_detalle(i).Message = "Incidence-already-exists" Then
                        aux_LMD = aux_LMD & "('" & _incidencesToSendTable.Rows(i).Item("IDCheck").ToString().Trim() & "'),"
                    End If


                    ' Every row gets the server message, including messages that did not add a
                    ' tuple above.
                    _incidencesToSendTable.Rows(i).Item("StatusLMD") = biotime_detalle(i).Message
                Next

                If aux_LMD.Length > 0 Then
                    Ejecutar_Afectacion(aux_LMD, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Sistema Biotimw: Incidencias Foxpro", True)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the JSON array of incidences, or the "\n" marker when no rows are left after
    ''' filtering. It works on a copy, so deleting rows here leaves _incidenceData unchanged.
    ''' </summary>
    Private Function BuildIncidencesJson() As String

        Dim JSON As String = String.Empty
        Dim Tipo As Integer = 0
        _workingDataSet = _incidenceData.Copy()

        ' The loop runs once for each original row, and Tipo tracks the current index. A deletion
        ' followed by AcceptChanges physically removes the row and shifts the later rows down, so
        ' Tipo is stepped back to read the same index again. Without AcceptChanges the deleted row
        ' would remain at that index, and reading it would throw. For example, with rows [JEF, A]:
        ' JEF is removed, Tipo returns to 0, and A is read at index 0.
        For i = 0 To _workingDataSet.Tables(3).Rows.Count - 1

            If _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "JEF" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "NO2" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "DD1" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "DPI" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "NOJ" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "NO0" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "DD0" Or _workingDataSet.Tables(3).Rows(Tipo)("Codigo").ToString().Trim() = "DB1" Then
                _workingDataSet.Tables(3).Rows(Tipo).Delete()
                _workingDataSet.AcceptChanges()
                Tipo = Tipo - 1
            End If

            Tipo = Tipo + 1
        Next

        If _workingDataSet.Tables(3).Rows.Count > 0 Then 'Solo insertamos los registros otorgado el objeto viene informacion
            Tipo = 0
            Dim tipoDeIncidencia As DataTable
            Dim empleadoHistorico As DataTable
            Dim listaIncidencias As New List(Of Model_POST_Incidencia)
            Dim aux_IdTipoIncidencia As String = String.Empty
            Dim aux_IdEmpleado As String = String.Empty

            ' Each remaining row is looked up by incidence code in table 19 and by employee folio
            ' in table 0.
            For Each row In _workingDataSet.Tables(3).Rows

                tipoDeIncidencia = New DataView(_workingDataSet.Tables(19), "Cve_IncidenciasTempo = '" & row("Codigo").ToString().Trim() & "'", "", DataViewRowState.CurrentRows).ToTable()
                empleadoHistorico = New DataView(_workingDataSet.Tables(0), "Folio_EH = " & row("FolioEmp").ToString().Trim(), "", DataViewRowState.CurrentRows).ToTable()

                If tipoDeIncidencia.Rows.Count > 0 AndAlso empleadoHistorico.Rows.Count > 0 Then

                    ' A row whose code or folio has no match is skipped.
                    aux_IdTipoIncidencia = tipoDeIncidencia.Rows(0)("Id_Incidencia").ToString().Trim()
                    aux_IdEmpleado = empleadoHistorico.Rows(0)("Cve_EmpleadoTempo").ToString().Trim()

                    Dim aux_ModeloIncidencia As Model_POST_Incidencia = New Model_POST_Incidencia()

                    aux_ModeloIncidencia.employeeID = aux_IdEmpleado
                    aux_ModeloIncidencia.incidentTypeID = aux_IdTipoIncidencia

                    ' Rearranges a day/month/year text with two-character separators, by fixed
                    ' positions, into year-month-day followed by a zero time.
                    Dim aux_date As String = row("Fecha").ToString().Trim().Substring(6, 4) & "-" & (row("Fecha").ToString().Trim().Substring(3, 2)) & "-" & (row("Fecha").ToString().Trim().Substring(0, 2)) & " 00:00:00.000"
                    aux_ModeloIncidencia.datee = aux_date
                    aux_ModeloIncidencia.tempId = "-7777"

                    Dim aux_valor As String = ConvertToDecimalHours(row("Valor").ToString().Trim(), row("Codigo").ToString().Trim())

                    aux_ModeloIncidencia.value = aux_valor

                    listaIncidencias.Add(aux_ModeloIncidencia)

                    ' IDCheck is filled with the employee key, and StatusLMD starts as "Fail"
                    ' until ApplyServerResponse overwrites it. The row is added only when the
                    ' incidence is also added to the list, which keeps both in step.
                    _incidencesToSendTable.Rows.Add(aux_IdEmpleado, empleadoHistorico.Rows(0)("IDcia_EH").ToString().Trim(), row("Fecha"), row("Codigo").ToString().Trim(), row("Valor").ToString().Trim(), "Fail")

                End If
            Next

            JSON = JsonConvert.SerializeObject(listaIncidencias)

            ' The model property is named datee, so this replacement makes the serialized key
            ' "date". It also rewrites any other occurrence of that text in the JSON.
            JSON = JSON.Replace("datee", "date")

        Else
            JSON = "\n"
        End If

        Return JSON

    End Function

    ''' <summary>
    ''' Joins every IDCheck with commas, closes the query with a parenthesis, and runs it only when
    ''' the table has rows. With one row whose ID is 4, the query ends "IDCHECADOR = 4)".
    ''' </summary>
    Private Sub ReportAffectation(ByVal dataTable As DataTable)
        Dim aux_LMD As String = String.Empty
        Dim aux_LMD_consulta As String = "update VALOR as VALOR set VALOR.STATUSLMD='2' where VALOR.FOLIOHISTORIA in (SELECT HIST.FOLIOHISTORIA from historia as HIST where HIST.IDCHECADOR = "
        For Each aux_DR In dataTable.Rows
            If String.IsNullOrEmpty(aux_LMD) Then
                aux_LMD = aux_DR("IDCheck").ToString
            Else
                aux_LMD = aux_LMD & "," & aux_DR("IDCheck").ToString
            End If

        Next

        If Not String.IsNullOrEmpty(aux_LMD) Then
            aux_LMD_consulta = aux_LMD_consulta & aux_LMD & ")"
            Ejecutar_Afectacion(aux_LMD_consulta, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Actualizar LMD's: Quarinia @2.0 / Dortedex ZKT", True)
        End If
    End Sub

    ''' <summary>
    ''' Only the codes DPT and DFN are converted; every other value is returned unchanged. An
    ''' "hours.minutes" text becomes decimal hours, and a one-digit minute part is padded with zero.
    ''' So "2.5" becomes 50 minutes and gives (120+50)/60 = 2.8333…, while "2.30" gives 2.5.
    ''' </summary>
    Private Function ConvertToDecimalHours(ByVal valor As String, ByVal tipo As String) As String
        Dim valorConvertir As String
        valorConvertir = valor

        If tipo = "DPT" Or tipo = "DFN" Then
            If valor.Contains(".") Then

                Dim valoresTime() As String
                valoresTime = valor.Split(".")
                Dim minutos As Double
                minutos = Convert.ToDouble(valoresTime(1))

                If (valoresTime(1).Length = 1) Then
                    minutos = Convert.ToDouble(valoresTime(1) + "0")
                End If

                valorConvertir = (((Convert.ToDouble(valoresTime(0) * 60)) + minutos) / 60).ToString()

            Else
                ' A value without a dot is multiplied and then divided by 60, so it keeps its
                ' numeric value and is only reformatted as a Double string.
                valorConvertir = ((Convert.ToDouble(valor * 60)) / 60).ToString()
            End If
        End If

        Return valorConvertir

    End Function

    Private Sub CheckEmployeeAccess(sender As System.Object, e As System.EventArgs)
        If gl_Ad.PerteneceANorrivo = True Then
        Else
        End If
    End Sub

End Class
End Namespace
