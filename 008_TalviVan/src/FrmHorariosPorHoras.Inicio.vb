' Code for a form that edits hour-based schedules: it prepares the form for a mode held in
' strModo, loads one multi-table data set for the current schedule, and refreshes the status strip
' from that data. IniciarForma does the fixed setup first and then calls RefrescaDataSet in every
' recognised mode. RefrescaDataSet fills _dataSetHorarios and rebuilds _scheduleView, _detailView
' and _configuracionView, which RefreshStatusBar later reads. Ids come from shared state:
' intIdHorarioMaestro, _previousIdHorarioMaestro and the selected company in gl_Ad.
Imports System.ComponentModel
Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Centers the form on the primary screen's working area. Top adds 27 twice, so for a
    ''' 1000-pixel area and a 400-pixel form it gets (1000+27-400+27)/2 = 327 rather than 300,
    ''' placing the form 27 pixels low. Left for 1920 and 800 gives 560. Because "/" yields a
    ''' Double, assigning it to Top and Left converts it with banker's rounding.
    ''' </summary>
    Private Sub CenterForm(sender As System.Object, e As System.EventArgs)
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Combos, the cleared capture fields and the table structure are set up before the mode
    ''' branches. The mode is compared with four resource strings, and if none matches only this
    ''' common setup runs.
    ''' </summary>
    Public Sub IniciarForma()

        ' RefreshStatusBar later overwrites this description twice.
        Me.dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(1426389899, 968547758, 1468737134)

        Call Me.InicializarCombos()
        Call Me.LimpiarCaptura()

        Call Me.CrearEstructuraDataTable()

        If Me.strModo = ResourceDecoder13.DecryptResource13(987050428, 968547664, 1468737138) Then

            ' This branch alone calls LoadNextId, and it hides the master status labels that every
            ' other branch shows.
            Call Me.RefrescaDataSet()

            Me.LblStatusHorarioMaestro.Visible = False
            Me.LblStatusHorarioMaestroPic.Visible = False
            Me.cmbAplicaTurno.Enabled = True
            Call Me.LoadNextId()

        ElseIf Me.strModo = ResourceDecoder13.DecryptResource13(2122609326, 968547650, 1468737130) Then

            Call Me.RefrescaDataSet()

            ' Runs only after RefrescaDataSet has replaced the data set and views.
            Call Me.PoblarTablaDelServidor()

            Me.LblStatusHorarioMaestro.Visible = True
            Me.LblStatusHorarioMaestroPic.Visible = True
            Me.cmbAplicaTurno.Enabled = True
        ElseIf Me.strModo = ResourceDecoder13.DecryptResource13(454129129, 968547708, 1468737130) Then

            Call Me.RefrescaDataSet()
            Call Me.PoblarTablaDelServidor()

            ' This branch and the next one are identical: saving and cancelling are disabled,
            ' txtHorario is read-only and cmbAplicaTurno is locked.
            Me.tsbGrabar.Enabled = False
            Me.tsbCancelar.Enabled = False

            Me.txtHorario.ReadOnly = True

            Me.LblStatusHorarioMaestro.Visible = True
            Me.LblStatusHorarioMaestroPic.Visible = True
            Me.cmbAplicaTurno.Enabled = False

        ElseIf Me.strModo = ResourceDecoder13.DecryptResource13(1398845611, 968547694, 1468737130) Then

            Call Me.RefrescaDataSet()
            Call Me.PoblarTablaDelServidor()

            Me.tsbGrabar.Enabled = False
            Me.tsbCancelar.Enabled = False

            Me.txtHorario.ReadOnly = True

            Me.LblStatusHorarioMaestro.Visible = True
            Me.LblStatusHorarioMaestroPic.Visible = True
            Me.cmbAplicaTurno.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Reacts to Escape only and ignores other keys. The form closes only when the Yes/No prompt
    ''' returns Yes.
    ''' </summary>
    Private Sub HandleEscapeKey(sender As Object, e As KeyEventArgs)

        If e.KeyCode = Keys.Escape Then
            If MsgBox(ResourceDecoder13.DecryptResource13(612752112, 968547712, 1468737264), MsgBoxStyle.Information + MsgBoxStyle.YesNo, ResourceDecoder13.DecryptResource13(770515722, 968547760, 1468737128)) = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' First resets the strip so that the message panel shows and both date panels are hidden. The
    ''' date panels return only if the condition below holds or the schedule view has rows.
    ''' </summary>
    Private Sub RefreshStatusBar(sender As Object, e As EventArgs)
        Me.tsbSalir.Visible = False
        Me.dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(642977664, 968546916, 1468737134)

        Call Me.LimpiarCaptura()

        ColorearGRILLA(Me.dgvHorariosPorHoras, Color.White, Color.Lavender)

        Me.septsslMensaje.Visible = True
        Me.tsslMensaje.Visible = True
        Me.sepFechaRegistro.Visible = False
        Me.tsslFechaRegistro.Visible = False
        Me.sepFechaModificacion.Visible = False
        Me.tsslFechaModificacion.Visible = False

        ' The condition needs three things: a mode match, intIdEmpleadoRegistradoDesdeEventos not
        ' equal to -1, and the trimmed, upper-cased master status text matching a resource string.
        ' The block reads _scheduleView(0), so the view must have a row.
        If Me.strModo = ResourceDecoder13.DecryptResource13(1390105975, 968546838, 1468737130) And _
            Not Me.intIdEmpleadoRegistradoDesdeEventos = -1 AndAlso _
            Me.LblStatusHorarioMaestro.Text.Trim.ToUpper = ResourceDecoder13.DecryptResource13(546888995, 968546822, 1468737128) Then

            ' Builds the text from a prefix, a first-row value formatted and upper-cased, a
            ' separator, and a second first-row value in another pattern. CDate raises
            ' InvalidCastException if a value is DBNull.
            Me.tsslFechaRegistro.Text = ResourceDecoder13.DecryptResource13(604958325, 968546866, 1468737132) & Format(CDate(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(1828002288, 968547294, 1468737116))), ResourceDecoder13.DecryptResource13(1868281056, 968547318, 1468737120)).ToUpper &
                ResourceDecoder13.DecryptResource13(1425152962, 968547312, 1468737146) & Format(CDate(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(740275525, 968547228, 1468737116))), ResourceDecoder13.DecryptResource13(502892831, 968547210, 1468737134))

            ' This default text remains when the modification column is DBNull. Otherwise it is
            ' replaced with formatted first-row values.
            Me.tsslFechaModificacion.Text = ResourceDecoder13.DecryptResource13(636814037, 968547256, 1468737142)

            If Not IsDBNull(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(1440264441, 968547148, 1468737108))) Then
                Me.tsslFechaModificacion.Text = ResourceDecoder13.DecryptResource13(547102023, 968547168, 1468737124) & Format(CDate(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(532246052, 968547124, 1468737108))), ResourceDecoder13.DecryptResource13(1513988992, 968547116, 1468737120)).ToUpper &
                    ResourceDecoder13.DecryptResource13(1241922960, 968547118, 1468737146) & Format(CDate(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(1666582066, 968547570, 1468737108))), ResourceDecoder13.DecryptResource13(836891053, 968547560, 1468737134))
            End If

            ' Swaps the message panel for both date panels.
            Me.septsslMensaje.Visible = False
            Me.tsslMensaje.Visible = False
            Me.sepFechaRegistro.Visible = True
            Me.tsslFechaRegistro.Visible = True
            Me.sepFechaModificacion.Visible = True
            Me.tsslFechaModificacion.Visible = True

        End If

        ' Runs whatever the outcome above, so with any rows it re-shows the registration panel and
        ' rebuilds its text from the first row. The modification panel is left as it was set
        ' earlier.
        If Me._scheduleView.Count > 0 Then
            Me.sepFechaRegistro.Visible = True
            Me.tsslFechaRegistro.Visible = True

            Me.tsslFechaRegistro.Text = ResourceDecoder13.DecryptResource13(31552728, 968547460, 1468737132) & Format(CDate(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(574830450, 968547488, 1468737116))), ResourceDecoder13.DecryptResource13(1680846019, 968547416, 1468737120)).ToUpper &
                ResourceDecoder13.DecryptResource13(773481719, 968547418, 1468737146) & Format(CDate(Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(387620342, 968547430, 1468737116))), ResourceDecoder13.DecryptResource13(608756068, 968547356, 1468737134))
        End If


        Me.dgvHorariosPorHoras.AccessibleDescription = String.Empty

        Me.dtpEntradaTurno.AccessibleDescription = ResourceDecoder13.DecryptResource13(1569073529, 968547356, 1468737144)

        ' Runs before the row count is shown.
        Call Me.CalcularHoras()

        ' DataGridView.RowCount includes the new-row placeholder when AllowUserToAddRows is true.
        Me.tsslNumeroDeElementos.Text = Format(Me.dgvHorariosPorHoras.RowCount, ResourceDecoder13.DecryptResource13(2016451619, 968547352, 1468737148))

        Me.txtHorario.Focus()

    End Sub

    ''' <summary>
    ''' Builds one batched SQL text from resource fragments and modLMDs.SELECT_Extraccion calls,
    ''' runs it through Obtener_dsDeSQL, and then wraps tables 0, 2 and 3 in views. Table indices
    ''' follow the order of the statements, so inserting or moving a SELECT_Extraccion call shifts
    ''' every table index used below.
    ''' </summary>
    Public Sub RefrescaDataSet()

        Me.Cursor = Cursors.WaitCursor

        ' Drops the old view so a stale one is not kept while the data reloads.
        Me._scheduleView = Nothing

        ' Passed later as the second argument of one SELECT_Extraccion call, in the position where
        ' the other calls pass filter text built from ids.
        Dim strSQLSubMaster As String = ResourceDecoder13.DecryptResource13(2043721732, 968541090, 1468737262)

        Dim strSQLMaster As String = String.Empty

        ' Each SELECT_Extraccion call gets a resource string, a filter text, a third resource
        ' string and ini_Ad.NombreDelSistemaChecador. The resource fragments are appended between
        ' the calls.
        strSQLMaster &= ResourceDecoder13.DecryptResource13(502765158, 968541030, 1468737092)
        strSQLMaster &= ResourceDecoder13.DecryptResource13(674181972, 968541288, 1468737394)
        ' The filter embeds the selected company id and intIdHorarioMaestro by string
        ' concatenation, turning the integers into text.
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(1139414539, 968541198, 1468737126), ResourceDecoder13.DecryptResource13(1107817956, 968541658, 1468737100) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                ResourceDecoder13.DecryptResource13(1789704527, 968541586, 1468737088) & Me.intIdHorarioMaestro, ResourceDecoder13.DecryptResource13(599074098, 968541586, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(479534668, 968541592, 1468737150)
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(1291922259, 968541630, 1468737126), ResourceDecoder13.DecryptResource13(1126623182, 968541506, 1468737108) & gl_Ad.IdEmpresaRegistradaSeleccionada &
            ResourceDecoder13.DecryptResource13(285113519, 968541468, 1468737098) & Me.intIdHorarioMaestro &
                ResourceDecoder13.DecryptResource13(1350675816, 968541496, 1468737116), ResourceDecoder13.DecryptResource13(457258169, 968541496, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(1988381348, 968541478, 1468737150)
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(442773900, 968541942, 1468737096), ResourceDecoder13.DecryptResource13(977037160, 968541942, 1468737144), ResourceDecoder13.DecryptResource13(709331925, 968541942, 1468737144), ini_Ad.NombreDelSistemaChecador)
        strSQLMaster &= ResourceDecoder13.DecryptResource13(2009709727, 968541948, 1468737150)

        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(527018633, 968541784, 1468737052), ResourceDecoder13.DecryptResource13(2023414245, 968541804, 1468737108) & gl_Ad.IdEmpresaRegistradaSeleccionada &
            ResourceDecoder13.DecryptResource13(2069409066, 968541756, 1468737096) & Me.intIdHorarioMaestro, ResourceDecoder13.DecryptResource13(1010246655, 968541756, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(1277776340, 968541754, 1468737150)
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(1488253231, 968542168, 1468737126), ResourceDecoder13.DecryptResource13(1955243434, 968542188, 1468737108) & gl_Ad.IdEmpresaRegistradaSeleccionada &
            ResourceDecoder13.DecryptResource13(614719618, 968542140, 1468737096) & Me.intIdHorarioMaestro, ResourceDecoder13.DecryptResource13(1294023116, 968542140, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(1447390092, 968542138, 1468737150)
        ' This call and the next filter only by intIdHorarioMaestro, with no company id.
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(283470360, 968542068, 1468737098), ResourceDecoder13.DecryptResource13(887915661, 968541970, 1468737118) & Me.intIdHorarioMaestro, ResourceDecoder13.DecryptResource13(1228777224, 968541970, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(227964576, 968541976, 1468737150)
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(335287957, 968541994, 1468737098), ResourceDecoder13.DecryptResource13(884609869, 968546542, 1468737092) & Me.intIdHorarioMaestro, ResourceDecoder13.DecryptResource13(1580258549, 968546542, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(1996436749, 968546452, 1468737150)
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(449132960, 968546494, 1468737106), strSQLSubMaster, ResourceDecoder13.DecryptResource13(1667037130, 968546414, 1468737064), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(593454952, 968546324, 1468737150)
        ' Here the schedule id comes first in the filter text, followed by a resource fragment.
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(729809814, 968546770, 1468737086), Me.intIdHorarioMaestro &
            ResourceDecoder13.DecryptResource13(1070686446, 968546770, 1468737144), ResourceDecoder13.DecryptResource13(274131571, 968546770, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(1481803538, 968546776, 1468737150)
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(1540042221, 968546814, 1468737126), ResourceDecoder13.DecryptResource13(167015143, 968546814, 1468737144), ResourceDecoder13.DecryptResource13(814012920, 968546710, 1468737120), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(340564253, 968546716, 1468737150)
        ' The only call that uses today's date, formatted by a resource pattern, and
        ' _previousIdHorarioMaestro rather than the current id.
        strSQLMaster &= modLMDs.SELECT_Extraccion(ResourceDecoder13.DecryptResource13(214502367, 968546736, 1468737124), ResourceDecoder13.DecryptResource13(1826567433, 968546580, 1468737060) & Format(Today.Date, ResourceDecoder13.DecryptResource13(394410279, 968546564, 1468737128)) &
            ResourceDecoder13.DecryptResource13(1741594730, 968547008, 1468737084) & Me._previousIdHorarioMaestro &
            ResourceDecoder13.DecryptResource13(67102594, 968546976, 1468737048), ResourceDecoder13.DecryptResource13(1945666332, 968546976, 1468737144), ini_Ad.NombreDelSistemaChecador)

        strSQLMaster &= ResourceDecoder13.DecryptResource13(1177037018, 968546990, 1468737150)

        Me._dataSetHorarios = modLMDs.Obtener_dsDeSQL(strSQLMaster, ResourceDecoder13.DecryptResource13(258464843, 968546990, 1468737144), ResourceDecoder13.DecryptResource13(2061374553, 968546990, 1468737144), ResourceDecoder13.DecryptResource13(834159827, 968546990, 1468737144), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' Views keep only current rows, with the filter and sort taken from resource strings. No
        ' view is built for table 1.
        Me._scheduleView = New DataView(Me._dataSetHorarios.Tables(0), ResourceDecoder13.DecryptResource13(1614804053, 968546990, 1468737144), ResourceDecoder13.DecryptResource13(8226485, 968546990, 1468737144), DataViewRowState.CurrentRows)

        Me._detailView = New DataView(Me._dataSetHorarios.Tables(2), ResourceDecoder13.DecryptResource13(1084872109, 968546990, 1468737144), ResourceDecoder13.DecryptResource13(1937393030, 968546990, 1468737144), DataViewRowState.CurrentRows)

        Me._configuracionView = New DataView(Me._dataSetHorarios.Tables(3), ResourceDecoder13.DecryptResource13(1011944769, 968546990, 1468737144), ResourceDecoder13.DecryptResource13(1379303776, 968546990, 1468737144), DataViewRowState.CurrentRows)

        ' An empty schedule view unbinds the grid, removes it from tab order and clears
        ' txtHorario.
        If Me._scheduleView.Count = 0 Then
            Me.dgvHorariosPorHoras.DataSource = Nothing
            Me.dgvHorariosPorHoras.TabStop = False
            Me.txtHorario.Text = String.Empty
        Else
            Me.dgvHorariosPorHoras.TabStop = True
            ' The next line replaces this value with one read from the first row of table 4. Table
            ' 4 therefore needs a row, or Rows.Item(0) raises IndexOutOfRangeException.
            Me.txtHorario.Text = Me._scheduleView(0).Item(ResourceDecoder13.DecryptResource13(1219046149, 968546908, 1468737142)).ToString.Trim
            Me.txtHorario.Text = Me._dataSetHorarios.Tables(4).Rows.Item(0).Item(ResourceDecoder13.DecryptResource13(2015661083, 968546882, 1468737142)).ToString.Trim
        End If

        ' Schedule configuration is offered only when the configuration view has rows.
        If Me._configuracionView.Count > 0 Then
            Me.tsbConfigurarHorario.Enabled = True
        Else
            Me.tsbConfigurarHorario.Enabled = False
        End If

        Me.tsslNumeroDeElementos.Text = Format(Me.dgvHorariosPorHoras.RowCount, ResourceDecoder13.DecryptResource13(2142861047, 968546894, 1468737148))

        ' The wait cursor set at the start is restored only here, after all the work succeeds.
        Me.Cursor = Cursors.Default

    End Sub

End Class
End Namespace
