' Handles the seven catalogue items of the main form's menu. Each handler needs a nonzero
' gl_Ad.IdEmpresaRegistradaSeleccionada, then uses a flag in gl_Ad to choose a view: one of two
' reusable query viewers kept in _visorConsultas and _visorConsultasExt, or a dedicated modal
' form. The viewers are shared by every handler and are set up only while their window handle does
' not yet exist. Setup assigns the str query properties, calls IniciaForma, and then runs
' ConfiguraDgv on the grid if it has rows. Any exception is passed to LanzarFormaDeExcepciones.
Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

#Region "Manejadores de formularios"

#End Region

    ''' <summary>
    ''' Opens the registro patronal catalogue. Which viewer is used, and which system name
    ''' IniciaForma gets, depends on PerteneceANorrivo.
    ''' </summary>
    Private Sub OpenEmployerRegistrationMenu(sender As Object, e As EventArgs) Handles RegistroPatronalTSMI.Click
        ' Exit Try works as an early return here: control jumps past End Try, so the rest of the
        ' handler is skipped and the Catch is not entered.
        Try
            ' A zero id stops the handler after a message box. No viewer is created, raised or
            ' shown in that case.
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                ' The message text and its caption both come from
                ' ToolTipTextReader2.DecodeToolTipText, which takes three integers. Every literal
                ' passed to a viewer or message box in this file is built the same way.
                MsgBox(ToolTipTextReader2.DecodeToolTipText(455676462, 655895611, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1752144459, 655895595, 166392996))
                ' Puts the default cursor back before leaving early, whatever cursor was set
                ' before.
                Me.Cursor = Cursors.Default
                Exit Try
            End If
            ' Lets pending window messages run before the UI thread is taken up by creating the
            ' viewer and running its query.
            My.Application.DoEvents()
            ' The wait cursor stays until just before the viewer is shown, or until an early exit
            ' resets it.
            Me.Cursor = Cursors.WaitCursor

            ' A value of exactly 1 selects the extended viewer, which is loaded with
            ' ini_Ad.NombreDelSistemaChecador. Any other value, including 0, selects the standard
            ' viewer with NombreDelSistemaDeNominas.
            If gl_Ad.PerteneceANorrivo = 1 Then
                ' The viewer instance is kept across clicks. A new one is built only when the
                ' field is Nothing or the earlier one was closed and disposed; a live one is just
                ' brought to the front.
                If _visorConsultasExt Is Nothing OrElse _visorConsultasExt.IsDisposed Then
                    _visorConsultasExt = New FrmVisordeConsultaExt
                Else
                    _visorConsultasExt.BringToFront()
                End If

                ' IsHandleCreated is false only before the form's window exists, so query setup
                ' and loading run once for each instance. A viewer still open from an earlier
                ' click keeps the data it was first loaded with.
                If Not _visorConsultasExt.IsHandleCreated Then
                    _visorConsultasExt.ShowIcon = True
                    _visorConsultasExt.ShowInTaskbar = True
                    ' The query name and extraction type are assigned before IniciaForma, which is
                    ' called a few lines below.
                    _visorConsultasExt.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(668290780, 655896031, 166393056)
                    _visorConsultasExt.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(848261655, 655895989, 166392990)
                    ' Filter and sort are set to empty strings, so this viewer starts with no
                    ' filter or sort text from the menu.
                    _visorConsultasExt.strFiltroSELECT = String.Empty
                    _visorConsultasExt.strSortSELECT = String.Empty
                    ' IniciaForma gets the system name, the selected database, False and one more
                    ' decoded string. The grid's rows are checked only after it returns.
                    _visorConsultasExt.IniciaForma(ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1170615213, 655895989, 166393012))
                    ' ConfiguraDgv formats the grid only when the query returned at least one row.
                    ' Zero rows produce an information message instead.
                    If _visorConsultasExt.dgvConsulta.Rows.Count > 0 Then
                        ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultasExt.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(779892407, 655895939, 166392990))
                    Else
                        ' In this branch an empty result does not exit the Try. After the message,
                        ' the viewer is still maximized and shown below.
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(344080340, 655895847, 166393040), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(643564082, 655895831, 166392996))
                    End If
                End If
                ' WindowState is set before Show so the window opens at full size. For a reused
                ' viewer that was minimized, this also restores it to maximized.
                _visorConsultasExt.WindowState = FormWindowState.Maximized
                ' The cursor is reset before Show because Show returns at once for a modeless
                ' form, so the wait is over at that point.
                Me.Cursor = Cursors.Default
                _visorConsultasExt.Show()
            Else
                ' The standard viewer follows the same create-or-raise rule as the extended one,
                ' through its own field.
                If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                    _visorConsultas = New FrmVisorDeConsultas
                Else
                    _visorConsultas.BringToFront()
                End If

                ' Setup runs only for a viewer that has no window yet. If the shared
                ' _visorConsultas is still open from another catalogue item, it is only raised
                ' here and not reloaded.
                If Not _visorConsultas.IsHandleCreated Then
                    _visorConsultas.ShowIcon = True
                    _visorConsultas.ShowInTaskbar = True
                    _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(468412232, 655893189, 166393062)
                    _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1800986174, 655893147, 166392982)
                    _visorConsultas.strFiltroSELECT = String.Empty
                    _visorConsultas.strSortSELECT = String.Empty
                    ' The standard viewer always loads with ini_Ad.NombreDelSistemaDeNominas and
                    ' the database chosen in gl_Ad.
                    _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1690980992, 655893147, 166393012))
                    ' A grid with at least one row is formatted by ConfiguraDgv for the payroll
                    ' system name.
                    If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                        ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(1719576287, 655893113, 166392982))
                    Else
                        ' Unlike the extended branch, an empty result leaves the handler through
                        ' Exit Try, so this viewer is not maximized or shown.
                        MsgBox(ToolTipTextReader2.DecodeToolTipText(803571151, 655893021, 166393040), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(675990957, 655893005, 166392996))
                        Me.Cursor = Cursors.Default
                        Exit Try
                    End If
                End If
                ' Maximizing happens on every path that reaches Show, whether the viewer is new or
                ' reused.
                _visorConsultas.WindowState = FormWindowState.Maximized
                Me.Cursor = Cursors.Default
                _visorConsultas.Show()
            End If

            ' Last cursor reset for each path that ran to the end of the Try without an early
            ' exit.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Any exception from building, loading or formatting a viewer is handed to
            ' LanzarFormaDeExcepciones, together with a decoded string that differs for each
            ' handler.
            LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1156453987, 655893005, 166393012))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the departments catalogue. When PerteneceAContpaq holds, the shared standard viewer is
    ''' used; otherwise the modal FrmDepartamentos is opened.
    ''' </summary>
    Private Sub OpenDepartmentsMenu(sender As Object, e As EventArgs) Handles DepartamentosTSMI.Click
        ' The loop body runs exactly once. Exit While follows End Try without any condition, and
        ' each Exit Try inside lands on it as well.
        While True
            Try
                ' With a zero company id only the message is shown; the loop then ends at Exit
                ' While.
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(752905670, 655896435, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(2120438692, 655896419, 166392996))
                    Me.Cursor = Cursors.Default
                    Exit Try
                End If
                ' Pending messages are handled before the long setup, and only then is the wait
                ' cursor shown.
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                ' PerteneceAContpaq is tested as a Boolean here, unlike the PerteneceANorrivo = 1
                ' test used by the registro patronal, shifts and concepts items.
                If gl_Ad.PerteneceAContpaq Then
                    ' The shared _visorConsultas field is used here, the same instance the other
                    ' handlers use for the standard viewer.
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        _visorConsultas.BringToFront()
                    End If

                    ' When the viewer already has a window, possibly still holding another
                    ' catalogue's query, this block is skipped and the viewer is only raised and
                    ' shown.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(616611703, 655896359, 166393072)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(514397553, 655896333, 166393006)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' The query name, extraction type and the last IniciaForma argument are
                        ' the decoded strings specific to this catalogue.
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1237899567, 655896333, 166393012))
                        ' Formatting needs at least one row. With zero rows, the message below is
                        ' shown and the handler leaves without showing the viewer.
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(1774784747, 655895787, 166393006))
                        Else
                            ' After this message the cursor is reset and Exit Try jumps to Exit
                            ' While, ending the handler.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1695666742, 655895709, 166393058), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1764698667, 655895693, 166392996))
                            Me.Cursor = Cursors.Default
                            Exit Try
                        End If
                    End If
                    ' The viewer is maximized and the cursor reset before the modeless Show.
                    _visorConsultas.WindowState = FormWindowState.Maximized

                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                Else
                    ' A dedicated form is opened modally instead. ShowDialog blocks this handler
                    ' until the user closes it, and the wait cursor set above stays in place
                    ' meanwhile.
                    Dim dpt As New FrmDepartamentos
                    dpt.ShowDialog()
                    ' A form shown with ShowDialog is only hidden when closed, so it is disposed
                    ' here once the dialog returns.
                    dpt.Dispose()

                End If


                ' Reached after the viewer is shown or the dialog closes, and resets the cursor in
                ' both cases.
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' Failures go to LanzarFormaDeExcepciones, and the loop then ends at Exit While.
                LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1760164846, 655895693, 166393012))
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Opens the positions catalogue, using the same flow as the departments item. Its fallback is
    ''' the modal FrmPuestos.
    ''' </summary>
    Private Sub OpenPositionsMenu(sender As Object, e As EventArgs) Handles PuestosTSMI.Click
        While True
            Try
                ' The same company check as every other item. Zero means a message and no form.
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(1044899174, 655896187, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1248498589, 655896171, 166392996))
                    Me.Cursor = Cursors.Default
                    Exit Try
                End If
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                ' The PerteneceAContpaq flag alone decides between the shared viewer and the modal
                ' form.
                If gl_Ad.PerteneceAContpaq Then
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    ' Setup is done only on a viewer with no window yet. An open viewer from
                    ' another item is reused as it is.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(965774343, 655896115, 166392972)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1743560682, 655896109, 166393018)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' IniciaForma runs the positions query against
                        ' gl_Ad.BaseDeDatosSeleccionada; the row check follows.
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1135739127, 655896109, 166393012))
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(571141416, 655896095, 166393018))
                        Else
                            ' An empty result shows a message and exits, leaving the viewer
                            ' unshown.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1546022822, 655896533, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(2127579436, 655896517, 166392996))
                            Me.Cursor = Cursors.Default
                            Exit Try
                        End If
                    End If
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                Else
                    ' Without the flag, the positions form is shown modally and blocks until it is
                    ' closed.
                    Dim ps As New FrmPuestos
                    ps.ShowDialog()
                    ' Disposed after ShowDialog returns, because closing a modal form does not
                    ' release it.
                    ps.Dispose()

                End If
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' Errors are reported with this handler's own decoded context string.
                LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(242702141, 655896517, 166393012))
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Opens the shifts catalogue with the same viewer choice as the registro patronal item, keyed
    ''' on PerteneceANorrivo = 1.
    ''' </summary>
    Private Sub OpenShiftsMenu(sender As Object, e As EventArgs) Handles TurnosTSMI.Click
        ' The loop runs its body once. Every exit from the Try falls through to the Exit While
        ' below.
        While True
            Try
                ' The shifts item also requires a nonzero company id before any viewer is touched.
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(1261335998, 655894579, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1404903458, 655894563, 166392996))
                    Me.Cursor = Cursors.Default
                    Exit Try
                End If
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                ' A value of 1 sends the shifts query to the extended viewer loaded with
                ' NombreDelSistemaChecador; any other value uses the standard viewer.
                If gl_Ad.PerteneceANorrivo = 1 Then
                    If _visorConsultasExt Is Nothing OrElse _visorConsultasExt.IsDisposed Then
                        _visorConsultasExt = New FrmVisordeConsultaExt
                    Else
                        _visorConsultasExt.BringToFront()
                    End If
                    ' Only a viewer without a window yet gets its properties set and its query
                    ' loaded.
                    If Not _visorConsultasExt.IsHandleCreated Then
                        _visorConsultasExt.ShowIcon = True
                        _visorConsultasExt.ShowInTaskbar = True
                        _visorConsultasExt.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(32732197, 655895019, 166392972)
                        _visorConsultasExt.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1519925651, 655895007, 166392992)
                        _visorConsultasExt.strFiltroSELECT = String.Empty
                        _visorConsultasExt.strSortSELECT = String.Empty
                        ' The extended viewer is started with the checador system name and the
                        ' selected database.
                        _visorConsultasExt.IniciaForma(ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1030474362, 655895007, 166393012))
                        ' The grid is formatted only when it has rows.
                        If _visorConsultasExt.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultasExt.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(1910268808, 655894979, 166392992))
                        Else
                            ' In this branch the viewer is still maximized and shown after the
                            ' empty-result message, because there is no Exit Try.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(673931100, 655894907, 166393084), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(764047989, 655894891, 166392996))
                        End If
                    End If
                    _visorConsultasExt.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultasExt.Show()
                Else
                    ' The standard viewer is shared with the other catalogue handlers.
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    ' A standard viewer that is still open from another item keeps its earlier
                    ' query and is only raised.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1035716929, 655894845, 166392962)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1435826983, 655894825, 166393016)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' Loads the shifts query through the payroll system name.
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(984378327, 655894825, 166393012))
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(886749930, 655894821, 166393016))
                        Else
                            ' With no rows, the message is followed by a cursor reset and an exit,
                            ' so the viewer is not shown.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(2089276467, 655896285, 166393084), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1787217377, 655896269, 166392996))
                            Me.Cursor = Cursors.Default
                            Exit Try
                        End If
                    End If
                    ' Maximize, reset the cursor, then show without blocking.
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                End If

                ' End-of-Try reset for the paths that showed a viewer.
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' Exceptions from either branch end up here, with this handler's context string.
                LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1785248959, 655896269, 166393012))
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Opens the periods catalogue. PerteneceAContpaq selects the shared standard viewer; otherwise
    ''' the modal FrmPeriodos is opened.
    ''' </summary>
    Private Sub OpenPeriodsMenu(sender As Object, e As EventArgs) Handles PeríodosTSMI.Click
        While True
            Try
                ' No company selected: message, cursor reset, and Exit Try to the single Exit
                ' While.
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(1492285610, 655895187, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1463961866, 655895171, 166392996))
                    Me.Cursor = Cursors.Default
                    Exit Try
                End If
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                ' Only the standard viewer is used here; the extended viewer is not touched.
                If gl_Ad.PerteneceAContpaq Then
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    ' Setup and query loading run once per viewer instance, while it has no
                    ' window.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1312587588, 655895113, 166392974)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(84091553, 655895097, 166392996)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' The periods query is loaded with the payroll system name and the
                        ' selected database.
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(373774981, 655895097, 166393012))
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(1838911474, 655895081, 166392996))
                        Else
                            ' An empty periods query shows a message and exits without showing the
                            ' viewer.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1150494974, 655895525, 166393080), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(962604551, 655895509, 166392996))
                            Me.Cursor = Cursors.Default
                            Exit Try
                        End If
                    End If
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                Else
                    ' The modal periods form blocks until closed and is disposed right afterwards.
                    Dim per As New FrmPeriodos
                    per.ShowDialog()
                    per.Dispose()
                End If

                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' Errors are reported through LanzarFormaDeExcepciones with this handler's decoded
                ' string.
                LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(563771234, 655895509, 166393012))
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Opens the pay concepts catalogue with the same viewer choice as the registro patronal and
    ''' shifts items, keyed on PerteneceANorrivo = 1.
    ''' </summary>
    Private Sub OpenConceptsMenu(sender As Object, e As EventArgs) Handles ConceptosTSMI.Click
        ' The body runs once; the loop only gives Exit Try and the end of the Catch a common exit
        ' point.
        While True
            Try
                ' The concepts item needs a nonzero company id like the others.
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(1304184932, 655938683, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(790430333, 655938667, 166392996))
                    Me.Cursor = Cursors.Default
                    Exit Try
                End If
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                ' A value of 1 uses the extended viewer with NombreDelSistemaChecador; any other
                ' value uses the standard viewer with NombreDelSistemaDeNominas.
                If gl_Ad.PerteneceANorrivo = 1 Then
                    If _visorConsultasExt Is Nothing OrElse _visorConsultasExt.IsDisposed Then
                        _visorConsultasExt = New FrmVisordeConsultaExt
                    Else
                        _visorConsultasExt.BringToFront()
                    End If
                    ' Skipped for an extended viewer that already has a window, so a reused one is
                    ' shown with whatever it loaded before.
                    If Not _visorConsultasExt.IsHandleCreated Then
                        _visorConsultasExt.ShowIcon = True
                        _visorConsultasExt.ShowInTaskbar = True
                        _visorConsultasExt.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(820057289, 655938613, 166392970)
                        _visorConsultasExt.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1671342279, 655938579, 166393006)
                        _visorConsultasExt.strFiltroSELECT = String.Empty
                        _visorConsultasExt.strSortSELECT = String.Empty
                        ' Loads the concepts query into the extended viewer.
                        _visorConsultasExt.IniciaForma(ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(361593921, 655938579, 166393012))
                        If _visorConsultasExt.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultasExt.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(400856766, 655939065, 166393006))
                        Else
                            ' Extended branch: after this message, execution goes on to maximize
                            ' and show the viewer.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(2057799263, 655938987, 166393082), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(179594767, 655938971, 166392996))
                        End If
                    End If
                    _visorConsultasExt.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultasExt.Show()
                Else
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    ' Standard viewer setup, done only before its window is created.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1860318837, 655938919, 166392968)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(219783161, 655938901, 166392998)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' Loads the concepts query with the payroll system name.
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(313811353, 655938901, 166393012))
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(2097684113, 655938875, 166392998))
                        Else
                            ' Standard branch: an empty result ends the handler without showing
                            ' the viewer.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(1548744140, 655895285, 166393082), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(449049275, 655895269, 166392996))
                            Me.Cursor = Cursors.Default
                            Exit Try
                        End If
                    End If
                    ' Both branches maximize before Show and reset the cursor just before the
                    ' modeless display.
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                End If

                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' The decoded context string passed here is specific to the concepts handler.
                LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(1437510667, 655895269, 166393012))
            End Try
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Opens the incident types catalogue. PerteneceAContpaq selects the shared standard viewer;
    ''' otherwise the modal FrmTiposIncidencias is opened.
    ''' </summary>
    Private Sub OpenIncidentTypesMenu(sender As Object, e As EventArgs) Handles TiposDeIncidenciaTSMI.Click
        While True
            Try
                ' A zero company id ends the handler after a message.
                If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                    MsgBox(ToolTipTextReader2.DecodeToolTipText(1251700458, 655939565, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(2120745465, 655939549, 166392996))
                    Me.Cursor = Cursors.Default
                    Exit Try
                End If
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor

                ' The flag is tested directly, as in the departments, positions and periods items.
                If gl_Ad.PerteneceAContpaq Then
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    ' Only a new viewer without a window gets the incident types query. An open
                    ' viewer left by another item is raised unchanged.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1989727214, 655939459, 166393062)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(2133616401, 655939429, 166392978)
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' Runs the incident types query against the selected database.
                        _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(1499831416, 655939429, 166393012))
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            ConfiguraDgv(ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(68821192, 655939391, 166392978))
                        Else
                            ' With zero rows, the handler exits after the message and does not
                            ' show the viewer.
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(2116816089, 655938781, 166393046), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(1565275837, 655938765, 166392996))
                            Me.Cursor = Cursors.Default
                            Exit Try
                        End If
                    End If
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                Else
                    ' Otherwise the dedicated form is shown modally, then disposed once it closes.
                    Dim tpi As New FrmTiposIncidencias
                    tpi.ShowDialog()
                    tpi.Dispose()
                End If
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' Any exception is passed on with this handler's own decoded context string.
                LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(866048653, 655938765, 166393012))
            End Try
            Exit While
        End While
    End Sub

End Class
End Namespace
