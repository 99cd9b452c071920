' Drives a form for capturing manual attendance events, whose mode is set by a filter code passed
' to IniciaForma. IniciaForma stores the code in ActiveFilter, sets the event-permission flags,
' clears and rebuilds the capture structures, and then calls RefrescaDataSet. RefrescaDataSet
' assembles a batched SQL query whose fragments depend on that code and loads the results into the
' shared _dataSet. IniciaForma then reads tables 0, 2 and 4 of that set by position, so the order
' of result sets in the query matters. Key handlers let Enter move focus like Tab and F3, F4 and
' F5 open employee searches.
Namespace TalviVan
Partial Public Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date picker reset by InitializeCapture each time a capture starts.
    ''' </summary>
    Private dtpFechaHora As DateTimePicker

    ''' <summary>
    ''' Hidden together with dtpHora and txtObservaciones when the form opens with the OR filter.
    ''' </summary>
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt4 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Se llenan las tablatemp de empleados para modificar
    ''' </summary>
    Public Function IniciaForma(pTipoRegistro As String) As Integer
        ' This needs the combo to hold at least one item; with no items the assignment throws.
        cmbFiltroEvento.SelectedIndex = 0
        Dim intResultado As Integer = -1
        ' RefrescaDataSet branches on ActiveFilter, so it must be set before that call.
        ActiveFilter = pTipoRegistro

        Me.Cursor = Cursors.WaitCursor

        If (ActiveFilter = "OR") Then
            dtpHora.Visible = False
            txtObservaciones.Visible = False
            txt2.Visible = False
            txt4.Visible = False
            Me.Text = "OVERTIME"

        End If

        ' The order matters: the permission flags are set first, then the capture is cleared and
        ' its structure rebuilt, and only then is _dataSet reloaded from the database.
        HabilitarEventosManuales_Anteriores_y_Posteriores()
        LimpiarCaptura()
        CrearEstructura_EventosManuales()
        RefrescaDataSet()

        ' With no rows the employee grid is not filled, CapturedAt keeps its previous value, and
        ' the function still restores the cursor and returns -1.
        If _dataSet.Tables(0).Rows.Count > 0 Then
            intResultado = _dataSet.Tables(0).Rows.Count

            LlenarGrid_Empleados(ResourceStringDecoder9.DecodeResource(684271212, 1993742891, 2101474397))
            modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, "TblEmpleado")

            ' SC and FI take the capture date from the fifth result set, other filters from the
            ' third. An empty fifth set leaves CapturedAt as it was; the third needs at least one
            ' row, or Rows(0) raises an exception.
            If ActiveFilter = "SC" Or ActiveFilter = "FI" Then
                If _dataSet.Tables(4).Rows.Count > 0 Then
                    CapturedAt = _dataSet.Tables(4).Rows(0)("FechaEntLabor")
                End If
            Else
                CapturedAt = _dataSet.Tables(2).Rows(0)("FechaEntLabor")
            End If

        End If

        Me.Cursor = Cursors.Default


        Return intResultado

    End Function
    Private Sub CenterForm(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Centres vertically, then moves the form 27 pixels lower, because the two +27 terms add
        ' 54 before halving. For example, a working area of 1040 and a form height of 600 give
        ' (1040+27-600+27)/2 = 247, against 220 for plain centring. Division yields a Double,
        ' which is rounded when assigned.
        Me.Top = ((Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = (Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Prepares the form for a new capture, but only when the employee grid has rows; otherwise it
    ''' only shows an error message.
    ''' </summary>
    Private Sub InitializeCapture(ByVal sender As Object, ByVal e As System.EventArgs)

        If dgvEmpleados.Rows.Count > 0 Then
            tsbSalir.Visible = False
            dtpFechaInicial.Value = Now
            dtpHora.Value = Now
            txtObservaciones.Text = String.Empty
            lblOtorgante.Text = String.Empty
            dgvEventosManualesPorEmpleado.AccessibleDescription = String.Empty
            dtpFechaHora.Value = "01/01/1990"
            HabilitarMenuEventosManuales(ResourceStringDecoder9.DecodeResource(354210437, 1993737597, 2101474379))
            ' Accepting changes makes the current manual event rows the baseline, so later edits
            ' are tracked against this starting point.
            ManualEventRows.AcceptChanges()
            ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
            ColorearGRILLA(dgvEventosManualesPorEmpleado, Color.White, Color.Lavender)
            ColorizeRows(dgvEventosManualesPorEmpleado)
            dgvEmpleados.Focus()

        Else
            MsgBox("No hay Empleados Con Capturas Manuales el día de Hoy", MsgBoxStyle.Critical, "¡Error!")
        End If

    End Sub

    ''' <summary>
    ''' Turns Enter into a Tab so focus moves through the fields. F3, F4 and F5 open searches by
    ''' code, name and PIN, each only while its matching button is enabled and visible.
    ''' </summary>
    Private Sub HandleKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If

        If e.KeyCode = Keys.F3 Then
            If btnBusquedaCodigoF3.Enabled = True And btnBusquedaCodigoF3.Visible = True Then
                Dim intEmpNVo As Integer = ConsultaF3F4F5(Me, "Codigocapdev", True, ResourceStringDecoder9.DecodeResource(1315571808, 1993737481, 2101474397))
                ' -999 is the value ConsultaF3F4F5 returns when no employee was picked; any other
                ' value moves the grid to that employee.
                If intEmpNVo <> -999 Then
                    EnfocarEmpleadoEnGrid(Me.dgvEmpleados, intEmpNVo)
                End If
            End If
        End If

        If e.KeyCode = Keys.F4 Then
            If btnBusquedaNombreF4.Enabled = True And btnBusquedaNombreF4.Visible = True Then
                Dim intEmpNVo As Integer = ConsultaF3F4F5(Me, "Empleado", True, ResourceStringDecoder9.DecodeResource(1936706150, 1993737525, 2101474397))
                If intEmpNVo <> -999 Then
                    EnfocarEmpleadoEnGrid(Me.dgvEmpleados, intEmpNVo)
                End If
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            If btnBusquedaPinF5.Enabled = True And btnBusquedaPinF5.Visible = True Then
                Dim intEmpNVo As Integer = ConsultaF3F4F5(Me, "PIN", True, ResourceStringDecoder9.DecodeResource(884802466, 1993737521, 2101474397))
                If intEmpNVo <> -999 Then
                    EnfocarEmpleadoEnGrid(Me.dgvEmpleados, intEmpNVo)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks Enter as handled so the key press goes no further after HandleKeyDown has turned it
    ''' into a Tab.
    ''' </summary>
    Private Sub HandleKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets blnEventosManualesPosteriores and blnEventosManualesAnteriores from active event rows
    ''' linked to the current user id.
    ''' </summary>
    Public Sub HabilitarEventosManuales_Anteriores_y_Posteriores()
        Dim strQueryGeneral As String
        Dim dvEventosPosteriores As DataView

        Try

            ' Both flags are cleared first, so they stay False when no rows match or when the
            ' query throws before the loop.
            blnEventosManualesPosteriores = False
            blnEventosManualesAnteriores = False

            strQueryGeneral = SELECT_Extraccion("EventoManualesPosteriores", "WHERE eval.Status = 'A' AND ev.idRegistroOriginal = " + gl_Ad.idUsuario, "*", ini_Ad.NombreDelSistemaChecador)

            dvEventosPosteriores = New DataView(Obtener_dsDeSQL(strQueryGeneral, "*", "*", "EventosManualesPosteriores", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "*", "*", DataViewRowState.CurrentRows)

            If dvEventosPosteriores.Count > 0 Then
                For intIndice As Integer = 0 To dvEventosPosteriores.Count - 1
                    ' Values are trimmed and uppercased before matching, so " apext " still sets
                    ' the earlier-events flag. Rows matching neither case leave the flags
                    ' unchanged.
                    Select Case dvEventosPosteriores.Item(intIndice).Item("idEventosManualesGeneral").ToString.Trim.ToUpper
                        Case "*"
                            blnEventosManualesPosteriores = True
                        Case "APEXT"
                            blnEventosManualesAnteriores = True
                    End Select
                Next
            End If

        Catch ex As Exception
            ' Errors are passed to LanzarFormaDeExcepciones with the method name and are not
            ' rethrown, so IniciaForma carries on.
            LanzarFormaDeExcepciones(ex, "HabilitarEventosManuales_Anteriores_y_Posteriores")
        End Try

    End Sub

    Public Sub RefrescaDataSet()

        ' Loads the company's attendee list into _dataView from the payroll system or from the
        ' checker system, depending on PerteneceAContpaq. The second query is built with the
        ' selected company id.
        If gl_Ad.PerteneceAContpaq Then
            _dataView = New DataView(Obtener_dsDeSQL(ResourceStringDecoder9.DecodeResource(2114853588, 1993739369, 2101474397), ResourceStringDecoder9.DecodeResource(2076704432, 1993739417, 2101474381), ResourceStringDecoder9.DecodeResource(2050784939, 1993739417, 2101474397), "Empresa_AsistentesContpaq", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), "*", "*", DataViewRowState.CurrentRows)
        Else
            _dataView = New DataView(Obtener_dsDeSQL(ResourceStringDecoder9.DecodeResource(1733334497, 1993739417, 2101474397), ResourceStringDecoder9.DecodeResource(2031677800, 1993739447, 2101474383), ResourceStringDecoder9.DecodeResource(1852255766, 1993739459, 2101474409) + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) + ResourceStringDecoder9.DecodeResource(1826153821, 1993739543, 2101474417), "Empresa_AsistentesTempo", ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), "*", "*", DataViewRowState.CurrentRows)
        End If

        Dim strQuery As String = String.Empty
        ' The query opens a derived table aliased F3. Each filter branch adds its employee
        ' extraction, fixed Suspendido and Status columns, and a MAX date taken from
        ' PrevioMovimientos.
        strQuery = "SELECT F3.* FROM ("
        strQuery += "SELECT"

        If ActiveFilter = "SC" Then 'Sin horario 
            strQuery += SELECT_Extraccion("EmpleadosSinHorarios", "WHERE eh.[IdEmpresa] = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) + " " + gl_Ad.QueryEmpleados, "Empleados", ini_Ad.NombreDelSistemaChecador)
            strQuery += ", 0 AS 'Suspendido',1 AS 'Status'"

            strQuery += SELECT_Extraccion("PrevioMovimientos", String.Empty, "MAX(Fecha) AS [Fecha]", ini_Ad.NombreDelSistemaChecador)

        ElseIf ActiveFilter = "OR" Then 'Overtime sin horario
            strQuery += SELECT_Extraccion("EmpleadosOvertimeSinHorarios", "WHERE eh.[IdEmpresa] = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) + " " + gl_Ad.QueryEmpleados, "Empleados", ini_Ad.NombreDelSistemaChecador)
            strQuery += ", 0 AS 'Suspendido',1 AS 'Status'"

            strQuery += SELECT_Extraccion("PrevioMovimientos", String.Empty, "MAX(Fecha) AS [Fecha]", ini_Ad.NombreDelSistemaChecador)
        ElseIf ActiveFilter = "FI" Then 'Faltas
            strQuery += SELECT_Extraccion("EmpleadosSinHorarios", "WHERE eh.[IdEmpresa] = " + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) + " " + gl_Ad.QueryEmpleados, "Empleados", ini_Ad.NombreDelSistemaChecador)
            strQuery += ", 0 AS 'Suspendido',1 AS 'Status'"

            strQuery += SELECT_Extraccion("PrevioMovimientos", String.Empty, "MAX(FechaEntLabor) AS [Fecha]", ini_Ad.NombreDelSistemaChecador)
            strQuery += ResourceStringDecoder9.DecodeResource(1697475737, 1993736595, 2101474393)
            strQuery += ResourceStringDecoder9.DecodeResource(756776690, 1993736659, 2101474333)
            strQuery += ResourceStringDecoder9.DecodeResource(1197156417, 1993736671, 2101474393)
            _dataSet = Nothing
            _dataSet = Obtener_dsDeSQL(strQuery, ResourceStringDecoder9.DecodeResource(420800780, 1993736671, 2101474397), ResourceStringDecoder9.DecodeResource(1652932319, 1993736671, 2101474397), ResourceStringDecoder9.DecodeResource(851149921, 1993736671, 2101474397), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            dgvEliminados.Rows.Clear()
            ' The early return skips the shared tail and the CapturedAt assignment below, so for
            ' FI the capture date is set only by IniciaForma.
            Return
        End If

        strQuery += ResourceStringDecoder9.DecodeResource(2072538053, 1993736665, 2101474395)
        strQuery += SELECT_Extraccion(ResourceStringDecoder9.DecodeResource(1849598419, 1993736681, 2101474413), ResourceStringDecoder9.DecodeResource(245166589, 1993736681, 2101474397), ResourceStringDecoder9.DecodeResource(399823020, 1993736681, 2101474397), ini_Ad.NombreDelSistemaChecador)
        strQuery += ResourceStringDecoder9.DecodeResource(945644328, 1993737747, 2101474395)
        strQuery += SELECT_Extraccion(ResourceStringDecoder9.DecodeResource(1729150069, 1993737771, 2101474405), ResourceStringDecoder9.DecodeResource(685536888, 1993737885, 2101474323), ResourceStringDecoder9.DecodeResource(567209294, 1993737885, 2101474397), ini_Ad.NombreDelSistemaChecador)
        strQuery += ResourceStringDecoder9.DecodeResource(1339228785, 1993737881, 2101474393)
        strQuery += ResourceStringDecoder9.DecodeResource(268142622, 1993737945, 2101474333)
        strQuery += ResourceStringDecoder9.DecodeResource(1500309418, 1993737925, 2101474393)

        ' Two further filter values each add one more extraction before the closing part that all
        ' non-FI filters share.
        If ActiveFilter = ResourceStringDecoder9.DecodeResource(1779033332, 1993737969, 2101474377) Then
            strQuery += SELECT_Extraccion(ResourceStringDecoder9.DecodeResource(2005220058, 1993738003, 2101474371), ResourceStringDecoder9.DecodeResource(1658929562, 1993738003, 2101474397), ResourceStringDecoder9.DecodeResource(784581291, 1993738017, 2101474415), ini_Ad.NombreDelSistemaChecador)
        ElseIf ActiveFilter = ResourceStringDecoder9.DecodeResource(2050358777, 1993738067, 2101474387) Then
            strQuery += SELECT_Extraccion(ResourceStringDecoder9.DecodeResource(592741657, 1993738101, 2101474371), ResourceStringDecoder9.DecodeResource(787199771, 1993738101, 2101474397), ResourceStringDecoder9.DecodeResource(1742268640, 1993738115, 2101474415), ini_Ad.NombreDelSistemaChecador)
        End If

        strQuery += SELECT_Extraccion(ResourceStringDecoder9.DecodeResource(1050240657, 1993738159, 2101474425), ResourceStringDecoder9.DecodeResource(301661831, 1993738189, 2101474431), ResourceStringDecoder9.DecodeResource(1868793529, 1993738189, 2101474397), ini_Ad.NombreDelSistemaChecador)

        ' The new result replaces _dataSet. Callers index its tables by position, so the order of
        ' the SELECT statements decides what tables 0, 2 and 4 hold.
        _dataSet = Nothing
        _dataSet = Obtener_dsDeSQL(strQuery, "*", "*", "Ev_Manuales", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Reading Tables(4) requires the batch to return at least five result sets. An empty fifth
        ' set leaves CapturedAt unchanged.
        If _dataSet.Tables(4).Rows.Count > 0 Then
            CapturedAt = _dataSet.Tables(4).Rows(0)("FechaEntLabor")
        End If
        ' Clears dgvEliminados so rows listed from a previous load do not remain next to the
        ' refreshed data.
        dgvEliminados.Rows.Clear()

    End Sub


End Class
End Namespace
