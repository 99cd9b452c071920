' Adds lookups to the user form that open a shared query-viewer window, take the value the user
' picks and append it as an SQL-style condition to the txtCriterios or txtCriterioEmpleados text
' box. The same _queryViewer field is reused: it is created only when missing or disposed, and
' configured only before its window handle exists. Each lookup then shows it modally and reads
' ParametroDeRetorno after it closes. Conditions accumulate as text, with duplicate checks and a
' prompt before mixing include and exclude conditions. The rest are small toolbar handlers and
' helpers that fill or bulk-check the permission lists.
Namespace TalviVan
Partial Public Class FrmUsuarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the department lookup, limited to the selected company plus any extra condition in
    ''' pFiltro, and turns the chosen department into a LIKE or NOT LIKE condition depending on
    ''' which radio button is checked.
    ''' </summary>
    Public Sub ConsultaDepartamentos(ByVal pFiltro As String)
        Try
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor
            ' Reuses the open viewer when it still exists, so a second call brings it forward
            ' rather than building another.
            If _queryViewer Is Nothing OrElse (_queryViewer.IsDisposed = True) Then
                _queryViewer = New FrmVisorDeConsultas
            Else
                _queryViewer.BringToFront()
            End If
            ' Setup runs only while no handle exists, so a reused viewer keeps its earlier query,
            ' filter and sort.
            If _queryViewer.IsHandleCreated = False Then
                _queryViewer.ShowIcon = False
                _queryViewer.ShowInTaskbar = False
                _queryViewer.strNombreDeLaConsulta = "Consulta Departamentos"
                _queryViewer.strTipoExtraccionSELECT = "vgsSELECTConsultaDepartamentosB3MaiOperativo"
                ' pFiltro is concatenated directly after the company id, so callers must pass it
                ' with its own leading " AND ".
                _queryViewer.strFiltroSELECT = "Empresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & pFiltro
                _queryViewer.strSortSELECT = String.Empty
                _queryViewer.IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True, "vgsSELECTConsultaDepartamentosB3MaiOperativo")


                ' With no rows the dialog is never shown: the message appears and control jumps to
                ' Fin, leaving txtCriterios unchanged.
                If _queryViewer.dgvConsulta.Rows.Count > 0 Then
                    Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, _queryViewer.dgvConsulta, "Mantto")
                Else
                    MsgBox("ENSAMBLE NO ENCONTRADO", MsgBoxStyle.Information, "Atención")
                    GoTo Fin
                End If
            End If
            _queryViewer.WindowState = FormWindowState.Normal
            ' The cursor is reset before ShowDialog because that call blocks until the user closes
            ' the viewer.
            Me.Cursor = Cursors.Default
            _queryViewer.ShowDialog()
            _queryViewer.Close()
            _queryViewer.Dispose()
            ' "Cancelado" is the sentinel for no selection; any other trimmed value is taken as a
            ' department name.
            Dim retorno As String = "Cancelado"
            retorno = _queryViewer.ParametroDeRetorno.Trim
            If Not (retorno = "Cancelado") Then

                ' Single quotes are doubled so the name stays inside the quoted pattern, for
                ' example O'Neil becomes '%O''Neil%'.
                Dim filtro As String = " AND Departamento LIKE '%" & retorno.Replace("'", "''") & "%'"

                If rbUnicamenteDepartamento.Checked = True Then
                    ' Trim removes the leading space, so the check finds the condition anywhere in
                    ' the box, including after " OR ".
                    If (txtCriterios.Text.Contains(Trim(filtro))) Then
                        MsgBox("Condición ya agregada", MsgBoxStyle.Information, "Atención")
                    Else
                        ' An include condition is not mixed with existing NOT LIKE conditions;
                        ' declining the prompt leaves the box as it was.
                        If txtCriterios.Text.Contains(" NOT LIKE '%") Then
                            If MsgBox("Solución: Se eliminarán los filtros no equivalentes", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atención") = MsgBoxResult.Yes Then
                                txtCriterios.Text = String.Empty
                            Else
                                GoTo Fin
                            End If
                        End If


                        ' Every line break in the box is replaced, so the trailing break acts as
                        ' the insertion point. Adding X then Y gives " AND Departamento LIKE '%X%'
                        ' OR  AND Departamento LIKE '%Y%'" followed by a break, and later
                        ' additions repeat the pattern.
                        If (txtCriterios.Text.Contains("AND ")) Then
                            If Not txtCriterios.Text.Contains(vbNewLine) Then txtCriterios.Text += vbNewLine
                            txtCriterios.Text = txtCriterios.Text.Replace(vbNewLine, " OR " & filtro & vbNewLine)
                        ElseIf txtCriterios.Text.Contains("OR ") Then
                            txtCriterios.Text = txtCriterios.Text.Replace(vbNewLine, String.Empty)
                            txtCriterios.Text += vbNewLine & " OR " & filtro & vbNewLine
                        Else
                            txtCriterios.Text += filtro
                        End If


                    End If
                End If

                If rbExceptoDepartamento.Checked = True Then
                    ' The exclude form of the condition is built by turning " LIKE '%" into " NOT
                    ' LIKE '%", and the duplicate check uses that form.
                    If (txtCriterios.Text.Contains(Trim(filtro.Replace(" LIKE '%", " NOT LIKE '%")))) Then
                        MsgBox("Condición ya agregada", MsgBoxStyle.Information, "Atención")
                    Else
                        ' This match is on the include form only, because "Departamento NOT LIKE"
                        ' does not contain "Departamento LIKE '%".
                        If txtCriterios.Text.Contains("Departamento LIKE '%") Then
                            If MsgBox("Solución: Se eliminarán los filtros no equivalentes", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atención") = MsgBoxResult.Yes Then
                                txtCriterios.Text = String.Empty
                            Else
                                GoTo Fin
                            End If
                        End If


                        If (txtCriterios.Text.Contains("AND ")) Then
                            If Not txtCriterios.Text.Contains(vbNewLine) Then txtCriterios.Text += vbNewLine
                            txtCriterios.Text = txtCriterios.Text.Replace(vbNewLine, " OR " & filtro.Replace(" LIKE '%", " NOT LIKE '%") & vbNewLine)
                        ElseIf txtCriterios.Text.Contains("OR ") Then
                            txtCriterios.Text = txtCriterios.Text.Replace(vbNewLine, String.Empty)
                            txtCriterios.Text += vbNewLine & " OR " & filtro.Replace(" LIKE '%", " NOT LIKE '%") & vbNewLine
                        Else
                            txtCriterios.Text += filtro.Replace(" LIKE '%", " NOT LIKE '%")
                        End If

                    End If
                End If


            End If

' Both the normal path and every early exit end here, so the cursor is always restored.
Fin:
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "ConsultaDepartamentos")
        End Try
    End Sub

    ''' <summary>
    ''' The by-name search passes no extra filter, so only the company condition applies.
    ''' </summary>
    Private Sub HandleF3F4Click(sender As Object, e As EventArgs) Handles btnBusquedaNombre.Click
        ConsultaF3F4("ConsultaEmpleadoPorNombre", "")
    End Sub

    ''' <summary>
    ''' Opens the employee lookup sorted by id or by name, as pAccion selects, and adds the chosen
    ''' IdEmpleado as an = or &lt;&gt; condition to txtCriterioEmpleados.
    ''' </summary>
    Public Sub ConsultaF3F4(ByVal pAccion As String, ByVal pFiltro As String)
        Try
            My.Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor

            If _queryViewer Is Nothing OrElse (_queryViewer.IsDisposed = True) Then
                _queryViewer = New FrmVisorDeConsultas
            Else
                _queryViewer.BringToFront()
            End If

            If _queryViewer.IsHandleCreated = False Then
                _queryViewer.ShowIcon = False
                _queryViewer.ShowInTaskbar = False

                _queryViewer.strTipoExtraccionSELECT = "Consulta Empleados"
                _queryViewer.strFiltroSELECT = "Empresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & pFiltro
                ' When pAccion matches neither value, the sort, title and focus column keep
                ' whatever the viewer already had.
                If pAccion = "ConsultaEmpleadoPorIdEmpleado" Then
                    _queryViewer.strSortSELECT = "IdEmpleado"
                    _queryViewer.strNombreDeLaConsulta = "Consulta por id del empleado"
                    _queryViewer.intColumnaDelFoco = 1
                End If
                If pAccion = "ConsultaEmpleadoPorNombre" Then
                    _queryViewer.strSortSELECT = "Empleado"
                    _queryViewer.strNombreDeLaConsulta = "Consulta por Nombre del Empleado"
                    _queryViewer.intColumnaDelFoco = 2
                End If
                ' Names the column the viewer treats as its image column.
                _queryViewer.strColumnaImagen = "Foto"

                _queryViewer.IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True, "Empleados")
                Me.Cursor = Cursors.Default
            End If

            _queryViewer.WindowState = FormWindowState.Normal
            _queryViewer.ShowDialog()
            _queryViewer.Close()
            _queryViewer.Dispose()
            Dim retorno As Int32 = -1
            ' The return value is converted with CInt, and -999 marks a cancelled lookup. A
            ' non-numeric value throws and ends in the exception handler.
            retorno = CInt(_queryViewer.ParametroDeRetorno)
            If Not (retorno = -999) Then

                ' For example, a chosen id of 42 gives " AND IdEmpleado = 42".
                Dim filtro As String = " AND IdEmpleado = " & retorno

                If rbIncluirIgual.Checked = True Then
                    ' filtro is already built with " = ", so this replace changes nothing on this
                    ' path.
                    filtro = Replace(filtro, " <> ", " = ")
                    If (txtCriterioEmpleados.Text.Contains(Trim(filtro))) Then
                        MsgBox("Condición ya agregada", MsgBoxStyle.Information, "Atención")
                    Else
                        ' An include condition is never added next to <> conditions unless the
                        ' user first agrees to clear the list.
                        If txtCriterioEmpleados.Text.Contains(" <> ") Then
                            If MsgBox("Solución: Se eliminarán los filtros no equivalentes", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atención") = MsgBoxResult.Yes Then
                                txtCriterioEmpleados.Text = String.Empty
                            Else
                                GoTo Fin
                            End If
                        End If

                        ' Same insertion scheme as the department criteria: the trailing line
                        ' break is where each new " OR " condition is inserted.
                        If (txtCriterioEmpleados.Text.Contains("AND ")) Then
                            If Not txtCriterioEmpleados.Text.Contains(vbNewLine) Then txtCriterioEmpleados.Text += vbNewLine
                            txtCriterioEmpleados.Text = txtCriterioEmpleados.Text.Replace(vbNewLine, " OR " & filtro & vbNewLine)
                        ElseIf txtCriterioEmpleados.Text.Contains("OR ") Then
                            txtCriterioEmpleados.Text = txtCriterioEmpleados.Text.Replace(vbNewLine, String.Empty)
                            txtCriterioEmpleados.Text += vbNewLine & " OR " & filtro & vbNewLine
                        Else
                            txtCriterioEmpleados.Text += filtro
                        End If
                    End If
                End If

                If rbIncluirDiferente.Checked = True Then
                    ' Rewrites the condition to its exclusion form, for example " AND IdEmpleado
                    ' <> 42", before the duplicate check.
                    filtro = Replace(filtro, " = ", " <> ")
                    If (txtCriterioEmpleados.Text.Contains(Trim(filtro))) Then
                        MsgBox("Condición ya agregada", MsgBoxStyle.Information, "Atención")
                    Else
                        ' Existing = conditions block an exclusion unless the user agrees to
                        ' clear the list.
                        If txtCriterioEmpleados.Text.Contains(" = ") Then
                            If MsgBox("Solución: Se eliminarán los filtros no equivalentes", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Atención") = MsgBoxResult.Yes Then
                                txtCriterioEmpleados.Text = String.Empty
                            Else
                                GoTo Fin
                            End If
                        End If

                        If (txtCriterioEmpleados.Text.Contains("AND ")) Then
                            If Not txtCriterioEmpleados.Text.Contains(vbNewLine) Then txtCriterioEmpleados.Text += vbNewLine
                            txtCriterioEmpleados.Text = txtCriterioEmpleados.Text.Replace(vbNewLine, " OR " & filtro & vbNewLine)
                        ElseIf txtCriterioEmpleados.Text.Contains("OR ") Then
                            txtCriterioEmpleados.Text = txtCriterioEmpleados.Text.Replace(vbNewLine, String.Empty)
                            txtCriterioEmpleados.Text += vbNewLine & " OR " & filtro & vbNewLine
                        Else
                            txtCriterioEmpleados.Text += filtro
                        End If
                    End If
                End If

            End If
Fin:
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "ConsultaF3F4")
        End Try
    End Sub

    Private Sub HandleDepartamentosCheckedChanged(sender As Object, e As EventArgs) Handles chkDepartamentos.CheckedChanged
        ' The check box label mirrors its state as "Sí" or "No".
        If (chkDepartamentos.Checked = True) Then
            chkDepartamentos.Text = "Sí"
        ElseIf (chkDepartamentos.Checked = False) Then
            chkDepartamentos.Text = "No"
        End If
    End Sub

    Private Sub HandleClearCriteriosClick(sender As Object, e As EventArgs) Handles btnBorrarCriterio.Click
        txtCriterios.Text = String.Empty
    End Sub

    Private Sub HandleHelpClick(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutastempoAyuda As New RutasTempoAyuda
        ' Opens help for this module by passing a module name and a topic title.
        rutastempoAyuda.ruta_tempoayuda("Empleados Módulo", "Asignacion de derechos de acceso o de modulos")
    End Sub

    Private Sub HandleExitClick(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hovering over Exit shows the open-door image, and MouseLeave restores the closed one.
    ''' </summary>
    Private Sub HandleExitMouseEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub HandleExitMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub HandleClearEmpleadosClick(sender As Object, e As EventArgs) Handles btnBorrarCriterioEmpleados.Click
        txtCriterioEmpleados.Text = String.Empty
    End Sub


    Public Sub LlenarPestanaEmpresa()
        ' The view sorts table 3 by NombreComercial, so the inserted IdCentro values follow
        ' commercial-name order, not table order.
        Dim dvCentros As New DataView(_dataSet.Tables(3), "", "NombreComercial ASC", DataViewRowState.CurrentRows)

        For Li_IR7 As Integer = 0 To _dataSet.Tables(3).Rows.Count - 1
            ' Insert at index Li_IR7 puts these items at the top of the list in sorted order,
            ' ahead of any items already there.
            chklbEmpresa.Items.Insert(Li_IR7, dvCentros.Item(Li_IR7).Item("IdCentro"))
        Next
    End Sub

    ''' <summary>
    ''' Because this runs on CheckedChanged, checking or unchecking CheckBox1, including from code,
    ''' sets every item in all twelve lists to the same state.
    ''' </summary>
    Private Sub HandleCheckAllClick(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Dim estado As Boolean = CheckBox1.Checked

        Dim listas As CheckedListBox() = {clbSistema, clbEmpresa, clbCatalogos, clbProcesos, clbReportes, clbTimbrado, clbAyuda, chklbEmpresa, clbComedor, CheckedListBox_Nube, CheckedListBox_Movil, CheckedListBox_Registros}

        For Each lista As CheckedListBox In listas
            For i As Integer = 0 To lista.Items.Count - 1
                lista.SetItemChecked(i, estado)
            Next
        Next
    End Sub
End Class
End Namespace
