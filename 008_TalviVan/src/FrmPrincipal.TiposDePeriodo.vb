' Main form of the program, declaring its menu bar, button bar and status bar items as event-bound
' fields, plus the click handler for the period-types menu item. The handler first requires a
' selected company. When the company has PerteneceAContpaq set, it opens a single shared query
' viewer held in _visorConsultas, building and configuring it only while no window handle exists
' yet. Otherwise it opens FrmTiposPeriodos as a modal dialog. The wait cursor is set during the
' work and put back to the default on the normal path, on the early jump and on failure.
Namespace TalviVan
Partial Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses can bind to their events; TiposDePeríodoTSMI is
    ''' the item whose Click is handled below.
    ''' </summary>
    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents ppalCatálogosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmpleadosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroPatronalTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepartamentosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PuestosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDePeríodoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PeríodosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConceptosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeIncidenciaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TiposDeAcumuladoTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ppalEmpresaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ControlDeVacacionesTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ppalAyudaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarEmpresaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBotones As System.Windows.Forms.MenuStrip
    Friend WithEvents btnEmpresaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHuellaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHorarioTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInterfazTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSalirTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ppalSistemaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sepConfigurarSistemaTSMI As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirSistemaTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ppalProcesosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HuellasTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HorariosTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterfazTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusPrincipal As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslNombreUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslDemo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AcercaDeTSMI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sepSeleccionarEmpresaTSMI As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents sepHuellasTSMI As System.Windows.Forms.ToolStripSeparator

    Private Sub OpenPeriodTypesMenu(sender As Object, e As EventArgs) Handles TiposDePeríodoTSMI.Click
        Try
            ' An id of zero means no company is selected, so only an information box is shown and
            ' control falls through to Fin.
            If modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox(ToolTipTextReader2.DecodeToolTipText(188766563, 655895427, 166393086), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(2122626961, 655895411, 166392996))
            Else
                ' Pending window messages are processed before the wait cursor is set, so the UI
                ' repaints before the possibly slow load.
                My.Application.DoEvents()
                Me.Cursor = Cursors.WaitCursor
                If modVariables.gl_Ad.PerteneceAContpaq Then
                    ' One viewer instance is reused: a new one is made when none exists or the
                    ' previous one was closed and disposed, otherwise the open one is raised.
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas()
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    ' Setup runs only for a viewer with no window handle, i.e. one not yet shown;
                    ' an already open viewer keeps its earlier query, data and grid layout.
                    If Not _visorConsultas.IsHandleCreated Then
                        _visorConsultas.ShowIcon = True
                        _visorConsultas.ShowInTaskbar = True
                        _visorConsultas.strNombreDeLaConsulta = ToolTipTextReader2.DecodeToolTipText(1251564120, 655895337, 166393086)
                        _visorConsultas.strTipoExtraccionSELECT = ToolTipTextReader2.DecodeToolTipText(1715859986, 655895305, 166392980)
                        ' No filter or sort text is applied to the select, so the query's own
                        ' results and order are used.
                        _visorConsultas.strFiltroSELECT = String.Empty
                        _visorConsultas.strSortSELECT = String.Empty
                        ' Loads the query against the selected database for the configured payroll
                        ' system name; the texts passed here come from
                        ' ToolTipTextReader2.DecodeToolTipText with numeric arguments.
                        _visorConsultas.IniciaForma(modVariables.ini_Ad.NombreDelSistemaDeNominas, modVariables.gl_Ad.BaseDeDatosSeleccionada, False, ToolTipTextReader2.DecodeToolTipText(765938657, 655895305, 166393012))
                        ' The grid layout is applied only when rows came back; with zero rows a
                        ' message is shown and GoTo Fin skips maximizing and Show, so nothing is
                        ' displayed.
                        If _visorConsultas.dgvConsulta.Rows.Count > 0 Then
                            modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaDeNominas, _visorConsultas.dgvConsulta, ToolTipTextReader2.DecodeToolTipText(26595105, 655894761, 166392980))
                        Else
                            MsgBox(ToolTipTextReader2.DecodeToolTipText(7053191, 655894677, 166393064), MsgBoxStyle.Information, ToolTipTextReader2.DecodeToolTipText(585946291, 655894661, 166392996))
                            GoTo Fin
                        End If
                    End If
                    ' The cursor is reset before Show because Show returns at once and the viewer
                    ' stays open independently of this handler.
                    _visorConsultas.WindowState = FormWindowState.Maximized
                    Me.Cursor = Cursors.Default
                    _visorConsultas.Show()
                Else
                    ' Without PerteneceAContpaq the dedicated form is used instead; ShowDialog
                    ' blocks until it closes, and a form shown modally is not disposed on close,
                    ' hence the explicit Dispose.
                    Dim fi As New FrmTiposPeriodos()
                    fi.ShowDialog()
                    fi.Dispose()
                End If
            End If
' Reached by the normal flow, by the no-company case and by the empty-result jump, so the cursor
' is restored on each of them.
Fin:
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Any failure goes to the shared exception form; the cursor is reset first on this path.
            Me.Cursor = Cursors.Default
            ' The context text passed with the exception is also produced by
            ' ToolTipTextReader2.DecodeToolTipText.
            modFunciones.LanzarFormaDeExcepciones(ex, ToolTipTextReader2.DecodeToolTipText(640128785, 655894661, 166393012))
        End Try
    End Sub
End Class
End Namespace
