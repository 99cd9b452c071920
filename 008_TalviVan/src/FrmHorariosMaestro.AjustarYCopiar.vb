' Handles the toolbar and context-menu actions on the master schedule grid: adjusting the selected
' schedule, creating normal, rotating and open schedules, filtering the grid by schedule type, and
' copying the selected schedule. Most handlers work on the grid's current row, show a modal form,
' then call RefrescaDataSet, refocus the grid and recolor it with ColorearGRILLA. Copying runs
' through CopySelectedSchedule, which loads the source rows into a per-type DataView field and
' then executes SQL built by a type-specific function such as CopiarHorarioNormal. That function
' also sets _copiedScheduleName, which the copy handler shows once the grid has been refreshed.
Namespace TalviVan
Partial Public Class FrmHorariosMaestro
    Inherits Form


    ''' <summary>
    ''' Sets up FrmHorariosAjustes for the grid's current row before showing it: type, title, master
    ''' id and first shift id. The dialog is shown only if the employee grid it loads has rows. On
    ''' an empty grid nothing happens except the cursor reset at the end.
    ''' </summary>
    Private Sub EditScheduleClick(sender As Object, e As EventArgs) Handles tsbAjustar.Click
        Dim intRowMaestro As Integer
        Dim xForma As FrmHorariosAjustes

        If dgvHorariosMaestro.RowCount > 0 Then
            ' CurrentRow is read on the assumption that a non-empty grid always has a current row.
            intRowMaestro = Me.dgvHorariosMaestro.CurrentRow.Index
            Me.Cursor = Cursors.WaitCursor
            xForma = New FrmHorariosAjustes
            ' The type cell is uppercased for strTipoDeHorario and lowercased inside the window
            ' title.
            Dim Padre As String = CStr(Me.dgvHorariosMaestro.Item(My.Resources.id.cnsTipo, intRowMaestro).Value)
            'El nombre de la ventana se establece de la siguiente forma pues son lanzados desde el acceso rapido
            'y mediante el acceso normal, el padre se extrae directamente determinando a cual de los dos padres
            'pertenece, en el caso de la ventana lanzada mediante el acceso rapido, el tipo de horario se extrae
            'del nombre de la ventana.
            xForma.strTipoDeHorario = Padre.ToUpper


            ClearMemory()
            xForma.strNombreVentana = "Ajustes de Horarios para " + Padre.ToLower + " " & Me.dgvHorariosMaestro.Item(My.Resources.id.cnsHorario, intRowMaestro).Value
            ' Column 0 holds the master schedule id, which also builds the shift filter on the
            ' next statement.
            xForma.intIdHorarioMaestro = CInt(Me.dgvHorariosMaestro.Item(0, intRowMaestro).Value)

            ' Filters table 1 of _dataSet to the shifts of this master, sorted by name. The next
            ' lines read Item(0), so the master must have at least one shift.
            _turnosView = New DataView(_dataSet.Tables(1), "Idhorariomaestro=" & Me.dgvHorariosMaestro.Item(0, intRowMaestro).Value, My.Resources.id.cnsNombre, DataViewRowState.CurrentRows)
            ClearMemory()
            ' AccessibleName carries the resource prefix followed by the first column of the first
            ' sorted shift row.
            xForma.dgvTurnos.AccessibleName = My.Resources.id.cnsIdHorarioPorHoras + _turnosView.Item(0).Item(0).ToString
            ' The order matters: the mode is set before IniciarForma, and
            ' LlenarElGridDeEmpleadosRegistrados must run before the count label is read below.
            xForma.strModoConf = "NUEVO"
            xForma.IniciarForma()
            ClearMemory()
            xForma.LlenarElGridDeEmpleadosRegistrados()
            ClearMemory()
            ' The dialog's count label is parsed as an integer. If it reads "0", only the
            ' information message appears and the dialog is never shown.
            If CInt(xForma.tsslNumeroDeRegistros.Text) = 0 Then
                MsgBox("No se han caputurado empleados, la configuración no podra realizarse.", MsgBoxStyle.Information, ResourceStringKeeper.GetDecodedText(1129810163, 1921279401, 225288662))
            Else
                ' The wait cursor stays on while the modal dialog is open; it is reset after End
                ' If on every path.
                Me.Cursor = Cursors.WaitCursor
                xForma.ShowDialog()
                ' After the dialog closes, the data is reloaded and the same row index is
                ' reselected in the Horario column, so the user returns to the row they edited.
                RefrescaDataSet()

                Me.dgvHorariosMaestro.Focus()
                Me.dgvHorariosMaestro.CurrentCell = Me.dgvHorariosMaestro.Item(Me.dgvHorariosMaestro.Columns(My.Resources.id.cnsHorario).Index, intRowMaestro)
                ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
            End If

        End If
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Starts the rotating schedule launcher in "NUEVO" mode with both numeric arguments set to 0,
    ''' then reloads and recolors the grid.
    ''' </summary>
    Private Sub OnLaunchRotatingClick(sender As Object, e As EventArgs) Handles RotativoToolStripMenuItem.Click
        LanzarHorariosRotativos("NUEVO", 0, 0)

        RefrescaDataSet()
        Me.dgvHorariosMaestro.Focus()
        ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
    End Sub
    ''' <summary>
    ''' Clears RowFilter, applies an equality filter on the type column for 'Rotativo', and rebinds
    ''' the grid. The count label uses cnsFormatoNumero. The search button is only enabled here,
    ''' never disabled, so with zero matches it keeps its earlier state.
    ''' </summary>
    Private Sub FilterByRotatingTypeClick(sender As Object, e As EventArgs) Handles TipoRotativoTSMI.Click
        tsbTipos.Text = "Tipos de Horario ROTATIVO"
        _horariosView.RowFilter = Nothing
        _horariosView.RowFilter = My.Resources.id.cnsTipoHorario + "='" + "Rotativo'"
        Me.dgvHorariosMaestro.DataSource = _horariosView
        Me.tsslNumeroDeRegistros.Text = Format(Me.dgvHorariosMaestro.RowCount, My.Resources.id.cnsFormatoNumero)

        If dgvHorariosMaestro.RowCount > 0 Then
            Me.tsbBusqueda.Enabled = True

            ColorearGRILLA(Me.dgvHorariosMaestro, Color.White, Color.Lavender)

        End If

    End Sub
    ''' <summary>
    ''' DoEvents lets pending UI messages run before the wait cursor is shown.
    ''' </summary>
    Private Sub OnNewOpenScheduleClick(sender As Object, e As EventArgs) Handles AbiertoTSMI.Click
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Dim xForma As FrmHorarioAbierto

        xForma = New FrmHorarioAbierto("Nuevo", -1)

        xForma.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
        ' explicitly here.
        xForma.Dispose()

        'Refrescamos el dataset menor para que funcione el filtro por el tipo ó parámetro de búsqueda.
        RefrescaDataSet()

        Me.dgvHorariosMaestro.Focus()

        ColorearGRILLA(Me.dgvHorariosMaestro, Color.White, Color.Lavender)
        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Same steps as the rotating filter, but matching 'Abierto'.
    ''' </summary>
    Private Sub FilterByOpenTypeClick(sender As Object, e As EventArgs) Handles tsmiiAbierto.Click
        tsbTipos.Text = "Tipos de Horario ABIERTO"
        _horariosView.RowFilter = Nothing
        _horariosView.RowFilter = My.Resources.id.cnsTipoHorario + "='" + "Abierto'"
        Me.dgvHorariosMaestro.DataSource = _horariosView
        Me.tsslNumeroDeRegistros.Text = Format(Me.dgvHorariosMaestro.RowCount, My.Resources.id.cnsFormatoNumero)
        If dgvHorariosMaestro.RowCount > 0 Then
            Me.tsbBusqueda.Enabled = True

            ColorearGRILLA(Me.dgvHorariosMaestro, Color.White, Color.Lavender)

        End If

    End Sub

    ''' <summary>
    ''' These three handlers let the context-menu items reuse the toolbar handlers, so both entry
    ''' points behave the same.
    ''' </summary>
    Private Sub ForwardModifyClick(sender As Object, e As EventArgs) Handles tsmiModificar.Click
        HandleModifyClick(sender, e)
    End Sub

    Private Sub OnEditEntryClick(sender As Object, e As EventArgs) Handles tsmiAjustar.Click
        EditScheduleClick(sender, e)
    End Sub

    Private Sub ForwardDeleteClick(sender As Object, e As EventArgs) Handles tsmiEliminar.Click
        DeleteSelectedSchedule(sender, e)
    End Sub

    ''' <summary>
    ''' Every MouseDown on the grid is passed with the grid to SeleccionaClikDerecho.
    ''' </summary>
    Private Sub OnGridRightClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvHorariosMaestro.MouseDown
        SeleccionaClikDerecho(sender, e, Me.dgvHorariosMaestro)
    End Sub

    ''' <summary>
    ''' The forwarders below have no Handles clause, so they run only when attached with AddHandler
    ''' or called directly.
    ''' </summary>
    Private Sub ForwardNormalNewClick(sender As Object, e As EventArgs)
        HandleNormalNewClick(sender, e)
    End Sub

    Private Sub ForwardHoursNewClick(sender As Object, e As EventArgs)
        HandleHoursNewClick(sender, e)
    End Sub

    Private Sub ForwardRotativosClick(sender As Object, e As EventArgs)
        OnLaunchRotatingClick(sender, e)
    End Sub

    Private Sub ForwardNewOpenClick(sender As Object, e As EventArgs)
        OnNewOpenScheduleClick(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the new normal schedule form modally, constructed with -1. Unlike the other creation
    ''' handlers, no refresh or recolor follows.
    ''' </summary>
    Private Sub OnNewNormalClick(sender As Object, e As EventArgs) Handles NormalNuevoToolStripMenuItem.Click
        Dim xForma As FrmHorarioNormalNuevo
        xForma = New FrmHorarioNormalNuevo(-1)
        xForma.ShowDialog()

    End Sub

    ''' <summary>
    ''' The Do Until False loop acts as a block that runs at most once. Exit Do leaves it after a
    ''' copy, or after the prompt shown when no cell is selected.
    ''' </summary>
    Private Sub CopySelectedSchedule(sender As Object, e As EventArgs) Handles tsbCopiar.Click
        Do Until False
            If Me.dgvHorariosMaestro.SelectedCells.Count > 0 Then

                ' This type cell value is concatenated into the filter of both queries below.
                Dim TipoHorario = Me.dgvHorariosMaestro.Item(My.Resources.id.cnsTipo, Me.dgvHorariosMaestro.CurrentRow.Index).Value
                ' Builds a query against the checker system, filtered by the selected company id
                ' and the schedule's type value.
                Dim strSELECTHorario_Check = ResourceStringKeeper.GetDecodedText(732053003, 1921278081, 225288698) + ResourceStringKeeper.GetDecodedText(2016599721, 1921278363, 225288396) +
                    SELECT_Extraccion("Idhorario", ResourceStringKeeper.GetDecodedText(1795525912, 1921278253, 225288690) + CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) + ResourceStringKeeper.GetDecodedText(1565251001, 1921278229, 225288702) & TipoHorario, ResourceStringKeeper.GetDecodedText(1193952523, 1921278229, 225288646), ini_Ad.NombreDelSistemaChecador) +
                    ResourceStringKeeper.GetDecodedText(346918636, 1921278315, 225288640)
                ' Builds a second query that matches idhorarioDB_MP to the same type value.
                Dim strSELECTHorario_Tempo = SELECT_Extraccion("idhorarioTempO", "Where idhorarioDB_MP = " & TipoHorario, ResourceStringKeeper.GetDecodedText(1542481428, 1921278625, 225288646), ini_Ad.NombreDelSistemaChecador)
                strSELECTHorario_Tempo += ResourceStringKeeper.GetDecodedText(1301946107, 1921278631, 225288640)
                ' Both result sets are fetched on every copy, but only the Abierto branch reads
                ' dsHorarioTalviVan.
                Dim dsHorarioChecador = Obtener_dsDeSQL(strSELECTHorario_Check, "Tchecador", "Solo1Dato", "Horario", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                Dim dsHorarioTalviVan = Obtener_dsDeSQL(strSELECTHorario_Tempo, "Tchecador", "Solo1Dato", "Horario", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

                ' Chooses the copy routine from the cnsTOMPO cell. A value that matches none of
                ' the four cases copies nothing, yet the refresh and the message still run, using
                ' whatever _copiedScheduleName already holds.
                Select Case Me.dgvHorariosMaestro.Item(My.Resources.id.cnsTOMPO, Me.dgvHorariosMaestro.CurrentRow.Index).Value
                    Case "Normal"
                        _normalScheduleView = New DataView(dsHorarioChecador.Tables(0), "", My.Resources.id.cnsHorario, DataViewRowState.CurrentRows)
                        ' CopiarHorarioNormal is evaluated as an argument, so its SQL and
                        ' _copiedScheduleName are built before Ejecutar_Afectacion runs that SQL.
                        Ejecutar_Afectacion(CopiarHorarioNormal, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(1486742793, 1921278607, 225288642), True)

                    Case "Rotativo"
                        _rotatingScheduleData = New DataView(dsHorarioChecador.Tables(0), "", My.Resources.id.cnsName, DataViewRowState.CurrentRows)
                        Ejecutar_Afectacion(CopiarHorarioRotativo, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(635852564, 1921278611, 225288642), True)

                    Case "Por Horas"
                        _hourlyScheduleData = New DataView(dsHorarioChecador.Tables(0), "", My.Resources.id.cnsName, DataViewRowState.CurrentRows)
                        Ejecutar_Afectacion(CopiarHorarioPorHoras, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(1353018203, 1921278713, 225288642), True)

                    Case "Abierto"
                        ' The open type is the only one that reads the second dataset, and
                        ' CopiarHorarioAbierto is called directly instead of returning SQL for
                        ' execution here.
                        _abiertoView = New DataView(dsHorarioTalviVan.Tables(0), "", My.Resources.id.cnsName, DataViewRowState.CurrentRows)
                        CopiarHorarioAbierto()

                End Select

                RefrescaDataSet()
                ' Exit Do skips the selection prompt that follows.
                MessageBox.Show("El Horario " + _copiedScheduleName + " ha sido creado.") : Exit Do
            End If
            MsgBox("Porfavor, seleccione el horario a Copiar.", vbInformation, ResourceStringKeeper.GetDecodedText(879301761, 1921278869, 225288662))
            Exit Do
        Loop


    End Sub

    ''' <summary>
    ''' Builds and returns the SQL that copies the selected normal schedule under a new name; it
    ''' does not run that SQL. The name is read from the current row, a suffix is added, and a count
    ''' query is run through Ejecutar_Afectacion. A positive result is appended, so a result of 2
    ''' turns the suffixed name into that name followed by "2".
    ''' </summary>
    Public Function CopiarHorarioNormal() As String
        _copiedScheduleName = CStr(Me.dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1506355331, 1921280727, 225288648), Me.dgvHorariosMaestro.CurrentRow.Index).Value)
        Dim strSQL As String
        Dim strNombreCopia As String = _copiedScheduleName + ResourceStringKeeper.GetDecodedText(1235060807, 1921280547, 225288650)
        Dim intCopiasExistentes As Integer = 0
        ' Single quotes are doubled for the SQL literal, so Turno 'A' becomes Turno ''A''.
        intCopiasExistentes = Ejecutar_Afectacion(ResourceStringKeeper.GetDecodedText(881163788, 1921280959, 225288522) + strNombreCopia.Replace("'", "''") + ResourceStringKeeper.GetDecodedText(1164921286, 1921280919, 225288686), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(337296954, 1921281003, 225288642), True)
        If intCopiasExistentes > 0 Then
            strNombreCopia += intCopiasExistentes.ToString
        End If
        ' The statement embeds the selected company id, the escaped copy name, the current user id
        ' and the text returned by HorariosNormalDetalle; CopySelectedSchedule passes it to
        ' Ejecutar_Afectacion.
        strSQL = ResourceStringKeeper.GetDecodedText(771408445, 1921281023, 225288658) &
            ResourceStringKeeper.GetDecodedText(1801082975, 1921280981, 225288672) &
            ResourceStringKeeper.GetDecodedText(531306908, 1921280783, 225288684) &
            ResourceStringKeeper.GetDecodedText(812946633, 1921280881, 225288692) &
            ResourceStringKeeper.GetDecodedText(1201366683, 1921280885, 225288642) &
            ResourceStringKeeper.GetDecodedText(1369750570, 1921281427, 225288344) &
            ResourceStringKeeper.GetDecodedText(557948653, 1921281431, 225288642) &
            ResourceStringKeeper.GetDecodedText(1482646819, 1921281511, 225288662) &
            gl_Ad.IdEmpresaRegistradaSeleccionada.ToString &
            ResourceStringKeeper.GetDecodedText(1678282895, 1921281529, 225288644) &
            ResourceStringKeeper.GetDecodedText(1127261019, 1921281533, 225288642) &
            strNombreCopia.Replace("'", "''") &
            ResourceStringKeeper.GetDecodedText(866312724, 1921281521, 225288642) &
            ResourceStringKeeper.GetDecodedText(1687822317, 1921281477, 225288658) &
            ResourceStringKeeper.GetDecodedText(771894330, 1921281501, 225288654) &
            ResourceStringKeeper.GetDecodedText(659738520, 1921281491, 225288640) &
            ResourceStringKeeper.GetDecodedText(456518986, 1921281337, 225288656) &
            ResourceStringKeeper.GetDecodedText(77978098, 1921281333, 225288650) &
            ResourceStringKeeper.GetDecodedText(1044388682, 1921281335, 225288644) &
            gl_Ad.idUsuario &
            ResourceStringKeeper.GetDecodedText(1941494902, 1921281289, 225288644) &
            ResourceStringKeeper.GetDecodedText(687264621, 1921281283, 225288652) &
            ResourceStringKeeper.GetDecodedText(1630543156, 1921281305, 225288640) &
            ResourceStringKeeper.GetDecodedText(1449289430, 1921281359, 225288688) &
            ResourceStringKeeper.GetDecodedText(558904114, 1921281673, 225288700) &
            ResourceStringKeeper.GetDecodedText(593830325, 1921281679, 225288640) &
            HorariosNormalDetalle() &
            ResourceStringKeeper.GetDecodedText(1435279466, 1921281669, 225288640) &
            ResourceStringKeeper.GetDecodedText(975441651, 1921281635, 225288536) &
            ResourceStringKeeper.GetDecodedText(792072547, 1921281657, 225288640) &
            ResourceStringKeeper.GetDecodedText(1220779087, 1921281617, 225288686) &
            ResourceStringKeeper.GetDecodedText(1191856886, 1921281953, 225288662) &
            ResourceStringKeeper.GetDecodedText(1634023708, 1921281929, 225288670) &
            ResourceStringKeeper.GetDecodedText(1141761239, 1921282019, 225288684) &
            ResourceStringKeeper.GetDecodedText(758119462, 1921282015, 225288682) &
            ResourceStringKeeper.GetDecodedText(1798604133, 1921281827, 225288658) &
            ResourceStringKeeper.GetDecodedText(849351314, 1921281893, 225288580)
        Return strSQL
    End Function

End Class
End Namespace
