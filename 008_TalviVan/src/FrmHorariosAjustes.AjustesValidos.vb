' Builds an adjustments table from the values entered on the schedule-adjustments form and uses it
' to check a schedule's projection. AjustesValidos first calls ObtenerTabla_tbAjustes, which
' filters the adjustment rows for the employee and overwrites each selected shift's columns with
' the form's text boxes, check boxes and combo boxes. It then passes that table to
' VerificarProyeccion and, depending on strTipoDeHorario, may open LanzarProyecciones_Preliminar.
' The mouse cursor stays in wait state from the start of validation until the projection has been
' computed.
Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which of the three branches AjustesValidos runs; if it matches none of the three
    ''' fetched texts, no projection is computed and AjustesValidos returns False.
    ''' </summary>
    Public strTipoDeHorario As String

    ''' <summary>
    ''' ObtenerTabla_tbAjustes reads each of these controls to overwrite one column of every
    ''' matching shift row.
    ''' </summary>
    Friend WithEvents txtMinsPosterioresHoraComidaSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsPosterioresHoraComidaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsAnterioresHoraComidaEntrada As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsPosterioresHoraTurnoSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsAnterioresHoraTurnoSalida As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsAnterioresHoraTurnoEntrada As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxRetardosEnPeriodoParaNoAplicarFalta As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsMaxToleraRegresaComida_Retardo As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsMaxToleraEntradaTurno_Falta As System.Windows.Forms.TextBox
    Friend WithEvents txtMinsMaxToleraEntradaTurno_Retardo As System.Windows.Forms.TextBox
    Friend WithEvents chkFaltaSiNoChecaUnaVezAlDia As System.Windows.Forms.CheckBox
    Friend WithEvents chkFaltaSiNoHaySalida As System.Windows.Forms.CheckBox
    Friend WithEvents cmbIncidenciaHorasExtrasExcedentes As System.Windows.Forms.ComboBox
    Friend WithEvents txtMaximoHorasExtrasEnUnPeriodo As System.Windows.Forms.TextBox
    Friend WithEvents txtMaximoHorasExtrasEnUnDia As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExTriDE As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExTriHASTA As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExDobHASTA As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExDobDE As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExSenHASTA As System.Windows.Forms.TextBox
    Friend WithEvents txtHrExSenDE As System.Windows.Forms.TextBox
    Friend WithEvents chkAplicarCriterios As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExDiasInhabiles As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExComidaNoReg As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExDespuesHST As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExAntesHET As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMinutosDeRetardoDesdeTurno As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMinutosDeRetardoDesdeComida As System.Windows.Forms.ComboBox
    Friend WithEvents txtMinsHE_Multiplos As System.Windows.Forms.TextBox
    Friend WithEvents chkRetardoSAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkAplicarComidaAbierta As System.Windows.Forms.CheckBox
    Friend WithEvents chkHrExDiasDeDescanso As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Returns True only when the projection finds no rows with IdTurno = 0 in the first and third
    ''' branches, and always in the second branch. Every call to LanzarProyecciones_Preliminar takes
    ''' its last argument from the last row of pDtHorariosDetalle, so that table must have at least
    ''' one row or indexing Rows.Count - 1 fails.
    ''' </summary>
    Public Function AjustesValidos(pIdEmpleadoRegistrado As Integer, pLanzarPreliminar As Boolean, p_arTurnosSeleccionados As System.Array, pDtEmpleados As DataTable, pDtHorariosDetalle As DataTable, pDtAjustes As DataTable, pDtCatalogoEventos As DataTable, pDtRotacion As DataTable) As Boolean

        Dim blnResultado As Boolean = False

        Me.Cursor = Cursors.WaitCursor
        Dim p_strFiltro As String = String.Empty

        ' An id of -1 leaves the filter empty, so the view keeps every employee row instead of
        ' just one.
        If pIdEmpleadoRegistrado <> -1 Then
            p_strFiltro = "IdEmpleado = " & pIdEmpleadoRegistrado
        End If

        Dim p_dvEmpleados As New DataView(pDtEmpleados, p_strFiltro, ResourceTextDecoder3.FetchEmbeddedText(1333304113, 1578541826, 1293714789), DataViewRowState.CurrentRows)

        Dim p_dtTablaAjustes As New DataTable

        ' The adjustments come from the unsaved form values, not straight from pDtAjustes, so the
        ' projection reflects what the user has just typed.
        p_dtTablaAjustes = ObtenerTabla_tbAjustes(pIdEmpleadoRegistrado, p_arTurnosSeleccionados, pDtAjustes)

        If strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(2086595987, 1578541886, 1293714793) Then
            ' Verifica la proyección de la fecha inicial del periodo anterior (FIJO)

            Dim p_dtProyeccion As DataTable = VerificarProyeccion(Me, p_dvEmpleados.ToTable, pDtHorariosDetalle, p_dtTablaAjustes, pDtCatalogoEventos, ResourceTextDecoder3.FetchEmbeddedText(1532562727, 1578541866, 1293714793))

            ' Rows with IdTurno = 0 mark a projection problem; their absence is what makes the
            ' adjustments valid here.
            Dim p_dvProyeccion As DataView = New DataView(p_dtProyeccion, "IdTurno = 0", ResourceTextDecoder3.FetchEmbeddedText(687988137, 1578541896, 1293714789), DataViewRowState.CurrentRows)

            Me.Cursor = Cursors.Default

            If p_dvProyeccion.Count = 0 Then

                blnResultado = True

                ' Lanza el preliminar de proyección
                If pLanzarPreliminar Then
                    ' On success, only the rows with a real shift (IdTurno <> 0) are previewed,
                    ' starting from PeriodoProyeccionIni.
                    LanzarProyecciones_Preliminar(New DataView(p_dtProyeccion, "IdTurno <> 0", ResourceTextDecoder3.FetchEmbeddedText(1075205046, 1578541776, 1293714717), DataViewRowState.CurrentRows).ToTable, p_dvEmpleados.ToTable, CInt(pDtHorariosDetalle.Rows.Item(pDtHorariosDetalle.Rows.Count - 1).Item("PeriodoProyeccionIni").ToString))
                End If
            Else
                ' On failure, the whole projection, including the IdTurno = 0 rows, is shown from
                ' FechaProyeccionIni, and blnResultado stays False.
                LanzarProyecciones_Preliminar(p_dtProyeccion, p_dvEmpleados.ToTable, CInt(pDtHorariosDetalle.Rows.Item(pDtHorariosDetalle.Rows.Count - 1).Item("FechaProyeccionIni").ToString))
            End If
        ElseIf strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(950557143, 1578541578, 1293714807) Then
            ' This branch computes a projection only when a preview is requested; otherwise it
            ' skips VerificarProyeccion entirely.
            If pLanzarPreliminar Then
                Me.Cursor = Cursors.Default
                LanzarProyecciones_Preliminar(New DataView(VerificarProyeccion(Me, p_dvEmpleados.ToTable, pDtHorariosDetalle, p_dtTablaAjustes, pDtCatalogoEventos, strTipoDeHorario), ResourceTextDecoder3.FetchEmbeddedText(759649244, 1578541578, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1759479856, 1578541458, 1293714717), DataViewRowState.CurrentRows).ToTable, p_dvEmpleados.ToTable, CInt(pDtHorariosDetalle.Rows.Item(pDtHorariosDetalle.Rows.Count - 1).Item("PeriodoIni").ToString))
            End If

            ' Result is True here regardless of the projection's content.
            blnResultado = True

        ElseIf strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(1999340911, 1578541486, 1293714805) Then
            ' Verifica la proyección de la fecha inicial del periodo anterior (ROTATIVO)

            Dim p_dtProyeccion As DataTable = VerificarProyeccion(Me, p_dvEmpleados.ToTable, pDtHorariosDetalle, p_dtTablaAjustes, pDtCatalogoEventos, strTipoDeHorario)

            ' Unlike the first branch, the filter and sort for the problem rows are fetched texts
            ' rather than a literal condition.
            Dim p_dvProyeccion As DataView = New DataView(p_dtProyeccion, ResourceTextDecoder3.FetchEmbeddedText(1627092104, 1578541516, 1293714811), ResourceTextDecoder3.FetchEmbeddedText(167721849, 1578541516, 1293714789), DataViewRowState.CurrentRows)

            Me.Cursor = Cursors.Default

            If p_dvProyeccion.Count = 0 Then
                ' Same pattern as the first branch: an empty problem view means valid, and the
                ' preview starts from PeriodoTurnoIni.
                blnResultado = True

                ' Lanza el preliminar de proyección
                If pLanzarPreliminar Then
                    LanzarProyecciones_Preliminar(New DataView(p_dtProyeccion, ResourceTextDecoder3.FetchEmbeddedText(409913187, 1578541516, 1293714789), ResourceTextDecoder3.FetchEmbeddedText(1801658110, 1578541396, 1293714717), DataViewRowState.CurrentRows).ToTable, p_dvEmpleados.ToTable, CInt(pDtHorariosDetalle.Rows.Item(pDtHorariosDetalle.Rows.Count - 1).Item("PeriodoTurnoIni").ToString))
                End If
            Else
                ' On failure, the whole projection is previewed from FechaProyeccionIni and the
                ' result stays False.
                LanzarProyecciones_Preliminar(p_dtProyeccion, p_dvEmpleados.ToTable, CInt(pDtHorariosDetalle.Rows.Item(pDtHorariosDetalle.Rows.Count - 1).Item("FechaProyeccionIni").ToString))
            End If

        End If

        ' Restores the cursor for the path where no branch matched as well.
        Me.Cursor = Cursors.Default

        Return blnResultado

    End Function

    ''' <summary>
    ''' Returns a copy of the adjustment rows that apply to the employee, with the selected shifts'
    ''' settings replaced by the form values. pDtAjustes itself is only reverted, never edited.
    ''' </summary>
    Public Function ObtenerTabla_tbAjustes(pIdEmpleadoRegistrado As Integer, p_arTurnosSeleccionados As System.Array, pDtAjustes As DataTable) As DataTable

        Dim dtResultado As New DataTable
        Dim p_strFiltro As String = String.Empty

        ' Discards any uncommitted edits in the source table, so the copy starts from the last
        ' accepted values.
        pDtAjustes.RejectChanges()

        ' Element 0 of the array is skipped by the loop below, so rows are read and edited only
        ' when the array has at least two elements. With fewer, dtResultado is still the new empty
        ' table.
        If p_arTurnosSeleccionados.GetLength(0) - 1 > 0 Then

            If pIdEmpleadoRegistrado <> -1 Then
                ' Keeps the employee's own general row (IdTurno 0), shift rows shared by all
                ' employees (IdEmpleado 0) and shift rows specific to this employee. With id -1
                ' the filter stays empty and every row is kept.
                p_strFiltro = "(IdTurno = 0 AND IdEmpleado = " & pIdEmpleadoRegistrado & ") OR (IdTurno <> 0 AND IdEmpleado = 0) OR (IdTurno <> 0 AND IdEmpleado = " & pIdEmpleadoRegistrado & ")"
            End If

            ' ToTable makes a new table, so the edits below do not reach pDtAjustes.
            dtResultado = New DataView(pDtAjustes, p_strFiltro, "IdAjuste ASC", DataViewRowState.CurrentRows).ToTable

            For Each rowTurno As Object In dtResultado.Rows
                ' Example: for an array {x, "A", "B"}, GetLength(0) is 3, so iTurnos runs 1 to 2
                ' and compares each row's Nombre with "A" and then "B".
                For iTurnos As Integer = 1 To p_arTurnosSeleccionados.GetLength(0) - 1

                    ' This is a late-bound Object comparison; a row whose Nombre matches more than
                    ' one element is overwritten once per match with the same values.
                    If rowTurno("Nombre") = p_arTurnosSeleccionados(iTurnos) Then
                        ' Text values are converted to each column's type on assignment, so
                        ' non-numeric text in a numeric column raises an error.
                        rowTurno("MinutosToleradosRetardo_ToleranciaEntrada") = txtMinsAnterioresHoraTurnoEntrada.Text
                        rowTurno("MinutosToleradosRetardo_DespuesSalida") = txtMinsAnterioresHoraTurnoSalida.Text
                        rowTurno("MinutosToleradosRetardo_AntesSalida") = txtMinsPosterioresHoraTurnoSalida.Text
                        rowTurno("MinutosToleradosRetardo_AntesEntradaComida") = txtMinsAnterioresHoraComidaEntrada.Text
                        rowTurno("MinutosToleradosRetardo_DespuesEntradaComida") = txtMinsPosterioresHoraComidaEntrada.Text
                        rowTurno("MinutosToleradosRetardo_AntesSalidaComida") = txtMinsPosterioresHoraComidaSalida.Text
                        rowTurno("CriteriosNoFalta_ComidaAbierta") = chkAplicarComidaAbierta.Checked
                        ' Inverted: a checked box stores False in CriteriosNoFalta_NoAplica.
                        rowTurno("CriteriosNoFalta_NoAplica") = IIf(chkAplicarCriterios.Checked = True, False, True)
                        rowTurno("MinutosExentosDeRetardo_InicioSeniaMinima") = txtHrExSenDE.Text
                        rowTurno("MinutosExentosDeRetardo_FinSeniaMinima") = txtHrExSenHASTA.Text
                        rowTurno("MinutosExentosDeRetardo_InicioDobletes") = txtHrExDobDE.Text
                        rowTurno("MinutosExentosDeRetardo_FinDobletes") = txtHrExDobHASTA.Text
                        rowTurno("MinutosExentosDeRetardo_InicioTriples") = txtHrExTriDE.Text
                        rowTurno("MinutosExentosDeRetardo_FinTriples") = txtHrExTriHASTA.Text
                        rowTurno("MaximoHorasExtrasEnUnDia") = txtMaximoHorasExtrasEnUnDia.Text
                        rowTurno("MaximoHorasExtrasEnUnPeriodo") = txtMaximoHorasExtrasEnUnPeriodo.Text
                        ' Stored trimmed and upper-cased, regardless of how the combo text is
                        ' typed.
                        rowTurno("IncidenciaHorasExtrasExcedentes") = cmbIncidenciaHorasExtrasExcedentes.Text.Trim.ToUpper
                        rowTurno("MultiplosHorasExtras") = txtMinsHE_Multiplos.Text
                        rowTurno("AplicarMultiplosDespues") = IIf(chkHrExDespuesHST.Checked = True, True, False)
                        rowTurno("NoAplicarHorasExtras_AnterioresHet") = IIf(chkHrExAntesHET.Checked = True, True, False)
                        rowTurno("NoAplicarHorasExtras_ComidaNoRegistrada") = IIf(chkHrExComidaNoReg.Checked = True, True, False)
                        rowTurno("NoAplicarHorasExtras_EnDiaDeDescanso") = IIf(chkHrExDiasDeDescanso.Checked = True, True, False)
                        rowTurno("NoAplicarHorasExtras_EnDiasInhabiles") = IIf(chkHrExDiasInhabiles.Checked = True, True, False)
                        rowTurno("MaximoNumeroRetardosParaNoAplicarFalta") = txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text
                        rowTurno("MinutosToleradosRetardo_AlEntrar") = txtMinsMaxToleraEntradaTurno_Retardo.Text
                        rowTurno("MinutosToleradosFalta_AlEntrar") = txtMinsMaxToleraEntradaTurno_Falta.Text
                        rowTurno("MinutosToleradosRetardo_RegresoComida") = txtMinsMaxToleraRegresaComida_Retardo.Text
                        ' Stored as 1 or 0 rather than a Boolean.
                        rowTurno("AplicarRetardoDeSAT") = IIf(chkRetardoSAT.Checked = True, 1, 0)
                        rowTurno("FaltaSinSalidas") = IIf(chkFaltaSiNoHaySalida.Checked = True, True, False)
                        ' Also inverted: checking the box stores False in FaltaSinChecadaDiaria.
                        rowTurno("FaltaSinChecadaDiaria") = IIf(chkFaltaSiNoChecaUnaVezAlDia.Checked = True, False, True)
                        ' Stores the combo's position, not its text; with no selection this is -1.
                        rowTurno("ComisionDiasAntesMinutosRetardo") = cmbMinutosDeRetardoDesdeTurno.SelectedIndex
                        rowTurno("ComisionDiasAntesMinutosRetardoComida") = cmbMinutosDeRetardoDesdeComida.SelectedIndex
                    End If
                Next
            Next
            ' Marks the edited values as the rows' original values, so the returned copy carries
            ' no pending changes.
            dtResultado.AcceptChanges()
        End If

        ' Reapplies the same employee filter to the edited copy and sorts it by a fetched sort
        ' text before returning a fresh table.
        Return New DataView(dtResultado, p_strFiltro, ResourceTextDecoder3.FetchEmbeddedText(249626343, 1578542068, 1293714745), DataViewRowState.CurrentRows).ToTable

    End Function

End Class
End Namespace
