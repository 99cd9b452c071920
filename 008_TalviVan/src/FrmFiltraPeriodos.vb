' Loads pay periods from either the payroll or the time-clock database and lets the user pick one
' from a three-level tree: year, period type, then the individual periods. IniciaForma builds one
' multi-statement SQL batch and hands it to Obtener_dsDeSQL, and LlenaArbol then reads the first
' three tables of the resulting DataSet to build the tree. Before showing the form, callers can
' set strNombreNivel and the strValorNivel fields so ColocarFocoEnArbol preselects a node.
' Choosing a leaf by double-click, Enter or the select button runs ObtenerIdPeriodo, which looks
' the period up again in table 2, copies its columns into the public fields and closes with OK so
' the caller can read them.
Namespace TalviVan
Public Class FrmFiltraPeriodos
    ''' <summary>
    ''' Holds the query result for the dialog's whole life. Table 0 gives the year rows, table 1 the
    ''' period types per year and table 2 the periods, and ObtenerIdPeriodo filters table 2 again on
    ''' each selection.
    ''' </summary>
    Dim eds As System.Data.DataSet
    ''' <summary>
    ''' "anos", "tipos_periodo" or "periodos" sets how many tree levels ColocarFocoEnArbol descends,
    ''' and an empty value only focuses the tree. strValorNivel1 to 3 hold the text or number
    ''' matched at each level.
    ''' </summary>
    Public strNombreNivel As String
    Public strValorNivel1 As String
    Public strValorNivel2 As String
    Public strValorNivel3 As String
    Public strPeriodoActual As String
    ''' <summary>
    ''' Set by OnTvwInterfazAfterSelect from the selected leaf's Tag, padded to nine characters, and
    ''' cleared when a year or type node is selected.
    ''' </summary>
    Public strPeriodoPasadoVigenteFuturo As String
    ''' <summary>
    ''' The fields from here down are outputs filled by ObtenerIdPeriodo.
    ''' OnFiltraPeriodos_Deactivate resets intIdPeriodo to -1.
    ''' </summary>
    Public intIdPeriodo As Integer
    Public strTipoPeriodo As String
    Public intEjercicio As Integer
    Public strPeriodoLargo As String
    Public intNumeroPeriodo As Integer
    Public strDesde As String
    Public strHasta As String
    ''' <summary>
    ''' Must run before the form is used, because LlenaArbol and ObtenerIdPeriodo read eds and it
    ''' stays Nothing until this method assigns it. Each query is produced by SELECT_Extraccion and
    ''' appended to a single string.
    ''' </summary>
    Public Sub IniciaForma()
        Dim strSqlCmd As String = String.Empty
        ' The two period queries differ only in the employee column joined to idperiodo:
        ' ultperiodonom in the first and ultperiodosimick in the second.
        If gl_Ad.PerteneceAContpaq() Then
            strSqlCmd &= SELECT_Extraccion("idperiodo, numeroperiodo, txtperiodo, ejercicio, desde, hasta, tipoperiodo", "atperiodo", "ejercicio", ini_Ad.NombreDelSistemaDeNominas)
            strSqlCmd &= " inner join empleados on empleados.ultperiodonom=atperiodo.idperiodo and empleados.ultejerciciocalendariodenominas=atperiodo.ejercicio and empleados.tipodeperiodo=atperiodo.tipoperiodo"
            strSqlCmd &= SELECT_Extraccion("ejercicio, tipoperiodo", "atperiodo", "group by ejercicio, tipoperiodo", ini_Ad.NombreDelSistemaDeNominas)
            strSqlCmd &= SELECT_Extraccion("idperiodo, numeroperiodo, txtperiodo, ejercicio, desde, hasta, tipoperiodo", "atperiodo", "ejercicio", ini_Ad.NombreDelSistemaDeNominas)
            strSqlCmd &= " inner join empleados on empleados.ultperiodosimick=atperiodo.idperiodo and empleados.ultejerciciocalendariodenominas=atperiodo.ejercicio and empleados.tipodeperiodo=atperiodo.tipoperiodo"
        Else
            ' Returns the periods last paid to any employee, unioned with every period whose end
            ' date, converted with style 103 (dd/mm/yyyy), falls after today. The selected company
            ' id is concatenated straight into the SQL text.
            strSqlCmd &= SELECT_Extraccion("tipodenomina, periodo, numperiodo, ejercicio, ini as desde, fin as hasta, dianop as dias", "cal_periodos where idestudio=" & gl_Ad.IdEmpresaRegistradaSeleccionada & " and periodo in (select ultimoperiodopago FROM empleados)", "ejercicio", ini_Ad.NombreDelSistemaChecador)
            strSqlCmd &= " union " & vbNewLine
            strSqlCmd &= SELECT_Extraccion("tipodenomina, periodo, numperiodo, ejercicio, ini, fin, dianop", "cal_periodos where idestudio=" & gl_Ad.IdEmpresaRegistradaSeleccionada & " and CONVERT(date, fin, 103) > CONVERT(date, getdate(), 103)", "ejercicio", ini_Ad.NombreDelSistemaChecador)
            ' Placed after both halves of the union, so the ordering applies to the combined rows.
            strSqlCmd &= " order by ejercicio, ini " & vbNewLine
            strSqlCmd &= SELECT_Extraccion("tipodenomina, ejercicio", "cal_periodos where idestudio=" & gl_Ad.IdEmpresaRegistradaSeleccionada & " group by tipodenomina, ejercicio" & vbNewLine, "ejercicio", ini_Ad.NombreDelSistemaChecador)
        End If
        eds = Obtener_dsDeSQL(strSqlCmd, "atperiodo", "atperiodo", "atperiodo", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True)

        Call LlenaArbol()
    End Sub
    Private Sub OnFiltraPeriodos_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Centers horizontally, but the vertical formula works out to (WorkingArea.Height -
        ' Height) / 2 + 28. For example, a height of 1040 and a form of 600 gives (1068 - 600 +
        ' 28) / 2 = 248 instead of 220, so the form sits 28 pixels lower than centered.
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height + 28) - Me.Height + 28) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub
    ''' <summary>
    ''' Clears any previous result when the form loses activation: no dialog result, intIdPeriodo
    ''' set to -1 and the exit button hidden. It then focuses the node the caller asked for again.
    ''' </summary>
    Private Sub OnFiltraPeriodos_Deactivate(sender As Object, e As EventArgs)
        tsbSalir.Visible = False
        Me.DialogResult = System.Windows.Forms.DialogResult.None
        intIdPeriodo = -1
        Call ColocarFocoEnArbol()
    End Sub
    Private Sub OnKeyPreview(sender As Object, e As KeyEventArgs)
        ' Closing with Escape leaves DialogResult unset, so the caller does not receive OK.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Nodes.Add appends at the end, so i, j and k track the index of the year, type and period
    ''' just added. k is reset after each type and j after each year. Clearing the tree first lets
    ''' the method be called again without duplicating nodes.
    ''' </summary>
    Public Sub LlenaArbol()
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        tvwInterfaz.Nodes.Clear()
        tvwInterfaz.ImageList = imgFiltroInterfaz
        ' Image indexes used: 0 for a year, 1 for a type, 2 for a past or future period, 3 for the
        ' current period, and 5 for any selected node.
        tvwInterfaz.SelectedImageIndex = 5
        i = 0
        j = 0
        k = 0
        Dim drEjercicio As DataRow
        Dim drTipoPeriodo As Object
        Dim drPeriodo As Object
        For Each drEjercicio In eds.Tables(0).Rows
            tvwInterfaz.Nodes.Add(drEjercicio("ejercicio"))
            tvwInterfaz.Nodes(i).ImageIndex = 0
            ' The filter puts the year value in as a bare literal, with no quotes.
            For Each drTipoPeriodo In eds.Tables(1).Select("ejercicio=" & drEjercicio("ejercicio"))
                tvwInterfaz.Nodes(i).Nodes.Add(drTipoPeriodo("tipoperiodo"))
                tvwInterfaz.Nodes(i).Nodes(j).ImageIndex = 1
                For Each drPeriodo In eds.Tables(2).Select("ejercicio=" & drEjercicio("ejercicio") & " and tipoperiodo=" & drTipoPeriodo("tipoperiodo"))
                    ' The label is the period number padded to two digits, a space, the upper-case
                    ' period name and a space, cut to 23 characters, followed by " DEL " and the
                    ' start date as dd/MM/yyyy. For example, period 5 named "quincena" starts with
                    ' "05 QUINCENA ". ColocarFocoEnArbol and ObtenerIdPeriodo parse the leading
                    ' digits back out, so this prefix format must stay.
                    tvwInterfaz.Nodes(i).Nodes(j).Nodes.Add(Mid(Format(drPeriodo("numeroperiodo"), "0#") & " " & Format(drPeriodo("txtperiodo")).ToString.ToUpper & " ", 1, 23) & " DEL " & Format(drPeriodo("desde"), "dd/MM/yyyy").ToString.ToUpper)
                    ' A period is current only if it matches the year row's periodoactualdenomina
                    ' and starts exactly on fechainipago. Current periods are painted MediumBlue,
                    ' which tsbVigente_Click searches for. All other periods are tagged Pasado or
                    ' Futuro by comparing their start date with fechainipago.
                    If drPeriodo("idperiodo") = drEjercicio("periodoactualdenomina") Then
                        If drPeriodo("desde") = drEjercicio("fechainipago") Then
                            tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).ForeColor = System.Drawing.Color.MediumBlue
                            tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).Tag = "Vigente"
                            tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).ImageIndex = 3
                        Else
                            If drPeriodo("desde") < drEjercicio("fechainipago") Then
                                tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).Tag = "Pasado"
                            Else
                                tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).Tag = "Futuro"
                            End If
                            tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).ImageIndex = 2
                        End If
                    Else
                        If drPeriodo("desde") < drEjercicio("fechainipago") Then
                            tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).Tag = "Pasado"
                        Else
                            tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).Tag = "Futuro"
                        End If
                        tvwInterfaz.Nodes(i).Nodes(j).Nodes(k).ImageIndex = 2
                    End If
                    k = k + 1
                Next
                k = 0
                j = j + 1
            Next
            j = 0
            i = i + 1
        Next
    End Sub
    ''' <summary>
    ''' Years are compared with the upper-cased strValorNivel1 and types with strValorNivel2 as
    ''' given. Periods are compared numerically on the first two characters of the label.
    ''' </summary>
    Public Sub ColocarFocoEnArbol()
        If strNombreNivel = "" Then
            tvwInterfaz.Focus()
            Exit Sub
        End If
        Dim intPosTvwNivel1 As Integer = 0
        Dim intPosTvwNivel2 As Integer = 0
        Dim intPosTvwNivel3 As Integer = 0
        If strNombreNivel = "anos" Then
            For intPosTvwNivel1 = 0 To tvwInterfaz.Nodes.Count - 1
                If tvwInterfaz.Nodes(intPosTvwNivel1).Text = strValorNivel1.ToUpper Then
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(intPosTvwNivel1)
                    Exit For
                End If
            Next
        End If
        If strNombreNivel = "tipos_periodo" Then
            For intPosTvwNivel1 = 0 To tvwInterfaz.Nodes.Count - 1
                If tvwInterfaz.Nodes(intPosTvwNivel1).Text = strValorNivel1.ToUpper Then
                    tvwInterfaz.Nodes(intPosTvwNivel1).Expand()
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(intPosTvwNivel1)
                    Exit For
                End If
            Next
            For intPosTvwNivel2 = 0 To tvwInterfaz.Nodes(intPosTvwNivel1).Nodes.Count - 1
                If tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2).Text = strValorNivel2 Then
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2)
                    Exit For
                End If
            Next
        End If
        If strNombreNivel = "periodos" Then
            For intPosTvwNivel1 = 0 To tvwInterfaz.Nodes.Count - 1
                If tvwInterfaz.Nodes(intPosTvwNivel1).Text = strValorNivel1.ToUpper Then
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(intPosTvwNivel1)
                    Exit For
                End If
            Next
            For intPosTvwNivel2 = 0 To tvwInterfaz.Nodes(intPosTvwNivel1).Nodes.Count - 1
                If tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2).Text = strValorNivel2 Then
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2)
                    Exit For
                End If
            Next
            For intPosTvwNivel3 = 0 To tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2).Nodes.Count - 1
                ' For example, the label "05 QUINCENA ..." gives CInt("05") = 5, which matches
                ' strValorNivel3 = "5". The method returns as soon as it selects the first match.
                If CInt(Mid(tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2).Nodes(intPosTvwNivel3).Text, 1, 2)) = CInt(strValorNivel3) Then
                    tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2).Nodes(intPosTvwNivel3).Expand()
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(intPosTvwNivel1).Nodes(intPosTvwNivel2).Nodes(intPosTvwNivel3)

                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub OnTvwInterfazDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvwInterfaz.DoubleClick
        If ObtenerIdPeriodo() = True Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub OnTvwInterfazKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvwInterfaz.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ObtenerIdPeriodo() = True Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False, leaving the output fields unchanged, unless a level-2 (period) node is
    ''' selected. The filter is rebuilt from the year and type node texts plus the first three
    ''' characters of the label. For example, "05 QUINCENA..." gives numeroperiodo=05 after the
    ''' trailing space. The DataView is sorted by idperiodo, so if several rows match, the one with
    ''' the lowest id is used.
    ''' </summary>
    Public Function ObtenerIdPeriodo() As Boolean
        Dim bln_Select As Boolean = False
        If tvwInterfaz.SelectedNode IsNot Nothing AndAlso tvwInterfaz.SelectedNode.Level = 2 Then
            Dim strFilter As String = String.Empty
            strFilter = "ejercicio=" & tvwInterfaz.SelectedNode.Parent.Parent.Text & " and "
            strFilter &= "tipoperiodo=" & tvwInterfaz.SelectedNode.Parent.Text
            strFilter &= " and numeroperiodo=" & Mid(tvwInterfaz.SelectedNode.Text, 1, 3)
            Dim dv01 As System.Data.DataView = New System.Data.DataView(eds.Tables(2), strFilter, "idperiodo", DataViewRowState.CurrentRows)
            intIdPeriodo = dv01.Item(0).Item("idperiodo")
            strTipoPeriodo = dv01.Item(0).Item("tipoperiodo")
            intEjercicio = dv01.Item(0).Item("ejercicio")
            ' Builds text of the form "05 El periodo QUINCENA " followed by the start date.
            strPeriodoLargo = Format(dv01.Item(0).Item("numeroperiodo"), "0# ") & "El periodo " & Format(dv01.Item(0).Item("txtperiodo")).ToString.ToUpper & " " & Format(dv01.Item(0).Item("desde"), "dd/MM/yyyy").ToString.ToUpper
            intNumeroPeriodo = dv01.Item(0).Item("numeroperiodo")
            strDesde = dv01.Item(0).Item("desde")
            strHasta = dv01.Item(0).Item("hasta")
            bln_Select = True
        End If
        Return bln_Select
    End Function
    ''' <summary>
    ''' Updates the three status-strip labels according to the selected level. For a period node it
    ''' also calls ObtenerIdPeriodo, so simply selecting a leaf already fills the output fields.
    ''' </summary>
    Private Sub OnTvwInterfazAfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwInterfaz.AfterSelect
        If tvwInterfaz.SelectedNode.Level = 0 Then
            strPeriodoPasadoVigenteFuturo = String.Empty

            tsslTipoPeriodo.Text = tvwInterfaz.SelectedNode.Text.Trim
            tsslEjercicio.Text = String.Empty
            tsslPeriodo.Text = String.Empty
        ElseIf tvwInterfaz.SelectedNode.Level = 1 Then
            strPeriodoPasadoVigenteFuturo = String.Empty
            tsslTipoPeriodo.Text = tvwInterfaz.SelectedNode.Parent.Text.Trim
            tsslEjercicio.Text = tvwInterfaz.SelectedNode.Text.Trim
            tsslPeriodo.Text = String.Empty
        ElseIf tvwInterfaz.SelectedNode.Level = 2 Then
            If tvwInterfaz.SelectedNode.Tag = "Vigente" Then
                strPeriodoPasadoVigenteFuturo = "Vigente  "
            End If
            If tvwInterfaz.SelectedNode.Tag = "Pasado" Then
                strPeriodoPasadoVigenteFuturo = "Pasado   "
            End If
            If tvwInterfaz.SelectedNode.Tag = "Futuro" Then
                strPeriodoPasadoVigenteFuturo = "Futuro   "
            End If
            tsslTipoPeriodo.Text = tvwInterfaz.SelectedNode.Parent.Parent.Text.Trim
            tsslEjercicio.Text = tvwInterfaz.SelectedNode.Parent.Text.Trim
            Dim strTemp As String = String.Empty
            If ObtenerIdPeriodo() Then
                strTemp = "Idperiodo: " & intIdPeriodo & "  ("
            End If
            ' Shows the two-digit period number followed by "Idperiodo: n  (" when the lookup
            ' succeeded.
            tsslPeriodo.Text = Mid(tvwInterfaz.SelectedNode.Text, 1, 2).Trim & strTemp
        End If
    End Sub
    Private Sub tsbSeleccionar_Click(sender As Object, e As EventArgs) Handles tsbSeleccionar.Click
        If tvwInterfaz.SelectedNode Is Nothing = False Then
            If ObtenerIdPeriodo() Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Jumps to the current (blue) period. It first finds the year that contains the selection. If
    ''' the selection is already the blue node, it moves on to the next year, wrapping from the last
    ''' year to the first and skipping years with no children. It then scans that year for blue
    ''' nodes.
    ''' </summary>
    Private Sub tsbVigente_Click(sender As Object, e As EventArgs) Handles tsbVigente.Click
        If tvwInterfaz.SelectedNode Is Nothing = False Then
            Dim nods1 As Integer
            Dim nods2 As Integer
            Dim nodc0 As Integer = -1
            Dim nodc1 As Integer = -1
            Dim nodc2 As Integer = -1
            nods1 = tvwInterfaz.Nodes.Count
            If tvwInterfaz.SelectedNode.Level = 0 Then
                nodc0 = tvwInterfaz.SelectedNode.Index
            ElseIf tvwInterfaz.SelectedNode.Level = 1 Then
                nodc0 = tvwInterfaz.SelectedNode.Parent.Index
            ElseIf tvwInterfaz.SelectedNode.Level = 2 Then
                nodc0 = tvwInterfaz.SelectedNode.Parent.Parent.Index
            End If
            ' Color compares by value, so this only matches nodes that LlenaArbol painted
            ' MediumBlue.
            If tvwInterfaz.SelectedNode.ForeColor = Color.MediumBlue Then
                Do
                    If nodc0 = nods1 - 1 Then
                        nodc0 = 0
                    Else
                        nodc0 += 1
                    End If
                    nods2 = tvwInterfaz.Nodes(nodc0).Nodes.Count
                    If nods2 <> 0 Then
                        Exit Do
                    End If
                    tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(nodc0)
                Loop
            End If
            If tvwInterfaz.Nodes(nodc0).Nodes.Count > 0 Then
                For nodc1 = 0 To tvwInterfaz.Nodes(nodc0).Nodes.Count - 1
                    For nodc2 = 0 To tvwInterfaz.Nodes(nodc0).Nodes(nodc1).Nodes.Count - 1
                        If tvwInterfaz.Nodes(nodc0).Nodes(nodc1).Nodes(nodc2).ForeColor = Color.MediumBlue Then
                            tvwInterfaz.SelectedNode = tvwInterfaz.Nodes(nodc0).Nodes(nodc1).Nodes(nodc2)
                            ' This only leaves the innermost loop, so the scan continues through
                            ' later types and the last blue node found stays selected.
                            Exit For
                        End If
                    Next
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clicking the status label shows the idperiodo of the selected leaf, and does nothing when
    ''' the selection is not a period.
    ''' </summary>
    Private Sub tsslPeriodo_Click(sender As Object, e As EventArgs) Handles tsslPeriodo.Click
        If ObtenerIdPeriodo() Then
            MsgBox("Idperiodo: " & intIdPeriodo, MsgBoxStyle.Information, "IDPERIODO")
        End If
    End Sub
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim oAyuda As RutasTempoAyuda = New RutasTempoAyuda
        ' Opens the help topic identified by the two anchor strings.
        oAyuda.ruta_tempoayuda("#Controles", "#RadioButtons")
    End Sub
    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Switches between the open-door and closed-door images while the pointer is over the exit
        ' button.
        tsbSalir.Image = My.Resources.Resources.door_open
    End Sub
    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.Resources.door
    End Sub
    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub
End Class
End Namespace
