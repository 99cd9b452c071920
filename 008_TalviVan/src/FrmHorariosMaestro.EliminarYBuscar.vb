' Handles the delete, search, type-filter and dialog commands of the schedules master grid,
' dgvHorariosMaestro. Deletion reads the grid's current row and picks one of four paths by the
' value of a type column in that row. The first three paths run command text built by the matching
' DELETE_ function, and the fourth calls a stored procedure. Except when the user backs out,
' deletion then reloads data through RefrescaDataSet and repaints rows with ColorearGRILLA. The
' filter handlers share the _horariosView data view: each resets its RowFilter, rebinds the grid
' and rewrites the record count label. Busqueda opens a modal query viewer and passes the id it
' returns to EnfocarHorarioEnGrid, which moves the grid's current cell.
Namespace TalviVan
Partial Public Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the schedule in the grid's current row after confirmation. An empty grid or any
    ''' answer other than Yes leaves before any database work, so no reload happens in those cases.
    ''' </summary>
    Private Sub DeleteSelectedSchedule(sender As System.Object, e As System.EventArgs) Handles tsbEliminar.Click
        While 1 = 1
            If dgvHorariosMaestro.RowCount <= 0 Then Exit Sub

            ' DefaultButton2 makes No the default button, so pressing Enter alone cancels the
            ' delete.
            If MsgBox(ResourceStringKeeper.GetDecodedText(278648108, 1921274585, 225288598), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, ResourceStringKeeper.GetDecodedText(837065158, 1921274411, 225288660)) <> MsgBoxResult.Yes Then Exit Sub

            ' Stays -1 when the type column matches none of the four texts; then nothing is
            ' deleted, but the grid is still reloaded and recolored below.
            Dim IdEliminados As Integer = -1

            ' The same column of the current row is compared with four looked-up type texts in
            ' order, and the first match decides the path. Each DELETE_ builder reads its id from
            ' this same current row, so the row must not change between the test and the call.
            If dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(368525417, 1921274403, 225288654), dgvHorariosMaestro.CurrentRow.Index).Value = ResourceStringKeeper.GetDecodedText(829224075, 1921274431, 225288650) Then
                ' The count returned by Ejecutar_Afectacion is stored in IdEliminados and drives
                ' the message and refresh below.
                IdEliminados = Ejecutar_Afectacion(DELETE_HorarioNormal(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(1699724394, 1921274419, 225288642), True)
            ElseIf dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(2072749508, 1921274379, 225288654), dgvHorariosMaestro.CurrentRow.Index).Value = ResourceStringKeeper.GetDecodedText(654107170, 1921274397, 225288660) Then
                IdEliminados = Ejecutar_Afectacion(DELETE_HorarioPorHoras(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(429693303, 1921274385, 225288642), True)
            ElseIf dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(296163465, 1921274473, 225288654), dgvHorariosMaestro.CurrentRow.Index).Value = ResourceStringKeeper.GetDecodedText(720202496, 1921274489, 225288662) Then
                IdEliminados = Ejecutar_Afectacion(DELETE_HorarioRotativos(), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(1837605935, 1921274493, 225288642), True)
            ElseIf dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(59209562, 1921274485, 225288654), dgvHorariosMaestro.CurrentRow.Index).Value = ResourceStringKeeper.GetDecodedText(1899882337, 1921274435, 225288648) Then
                ' The fourth type is removed through a stored procedure rather than built text.
                ' Its single parameter takes the raw cell value of the current row, without the
                ' Integer conversion that the builders apply.
                Dim _parametersT As New List(Of System.Data.SqlClient.SqlParameter)
                _parametersT.Add(New System.Data.SqlClient.SqlParameter(ResourceStringKeeper.GetDecodedText(1564802729, 1921274789, 225288676), dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(390217172, 1921274757, 225288678), dgvHorariosMaestro.CurrentRow.Index).Value))
                ' The returned count feeds the same check as the other paths; for example, a
                ' result of 3 shows a message with 3 placed between its two looked-up fragments.
                IdEliminados = EjecutaStoredProcedureDevuelveCantidad(ResourceStringKeeper.GetDecodedText(436274910, 1921274855, 225288676), _parametersT, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

            End If

            ' A positive count shows a message with that count, refreshes the data set, recolors
            ' the rows and exits. Zero, negative or the untouched -1 refreshes the data set and
            ' recolors the rows.
            If IdEliminados > 0 Then
                MsgBox(ResourceStringKeeper.GetDecodedText(1089803292, 1921274653, 225288608) & IdEliminados & ResourceStringKeeper.GetDecodedText(1138930850, 1921274711, 225288588), MsgBoxStyle.Information, ResourceStringKeeper.GetDecodedText(1758139079, 1921275047, 225288662))
                ' Reloading replaces the grid's content, so the removed row disappears and the
                ' alternating row colors have to be applied again afterward.
                RefrescaDataSet()
                ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
                Exit Sub
            Else
                RefrescaDataSet()
                ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
            End If
            Exit While  'pase lo que pase....solo entra una vez a este ciclo
        End While
    End Sub

    ''' <summary>
    ''' Builds the delete text for the first type. The id cell is converted implicitly to Integer,
    ''' so an empty or non-numeric cell raises a conversion exception here before any text is built.
    ''' </summary>
    Public Function DELETE_HorarioNormal() As String
        Dim _DELETEquery As String = String.Empty, IdHorarioNormal As Integer = dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(865551255, 1921277925, 225288678), dgvHorariosMaestro.CurrentRow.Index).Value

        ' Joins twenty-one looked-up fragments and places the id after the 4th, 9th and 13th of
        ' them, so the same id appears three times. Because it is an Integer, it is written as
        ' plain digits; for example, id 42 inserts "42" at each of those three spots.
        _DELETEquery = String.Empty _
            & ResourceStringKeeper.GetDecodedText(623844101, 1921277897, 225288658) _
            & ResourceStringKeeper.GetDecodedText(219026812, 1921277743, 225288672) _
            & ResourceStringKeeper.GetDecodedText(1629443613, 1921277727, 225288694) _
            & ResourceStringKeeper.GetDecodedText(1648144149, 1921274097, 225288548) & IdHorarioNormal _
            & ResourceStringKeeper.GetDecodedText(1045793167, 1921274065, 225288678) _
            & ResourceStringKeeper.GetDecodedText(1663524152, 1921273901, 225288650) _
            & ResourceStringKeeper.GetDecodedText(241229073, 1921273961, 225288698) _
            & ResourceStringKeeper.GetDecodedText(1875941668, 1921273957, 225288650) _
            & ResourceStringKeeper.GetDecodedText(98492329, 1921273949, 225288686) & IdHorarioNormal _
            & ResourceStringKeeper.GetDecodedText(581224536, 1921273937, 225288642) _
            & ResourceStringKeeper.GetDecodedText(875774530, 1921274269, 225288698) _
            & ResourceStringKeeper.GetDecodedText(80739614, 1921274345, 225288650) _
            & ResourceStringKeeper.GetDecodedText(762217625, 1921274305, 225288686) & IdHorarioNormal _
            & ResourceStringKeeper.GetDecodedText(1860659262, 1921274329, 225288654) _
            & ResourceStringKeeper.GetDecodedText(451751250, 1921274161, 225288686) _
            & ResourceStringKeeper.GetDecodedText(623852079, 1921274113, 225288662) _
            & ResourceStringKeeper.GetDecodedText(815030624, 1921274217, 225288670) _
            & ResourceStringKeeper.GetDecodedText(235764886, 1921274181, 225288682) _
            & ResourceStringKeeper.GetDecodedText(1074894853, 1921274537, 225288658) _
            & ResourceStringKeeper.GetDecodedText(1333016815, 1921274505, 225288678)

        Return _DELETEquery

    End Function
    ''' <summary>
    ''' Uses the same construction as DELETE_HorarioNormal for the second type. The looked-up
    ''' fragments differ, but the id still enters three times at the same positions, after the 4th,
    ''' 9th and 13th fragments.
    ''' </summary>
    Public Function DELETE_HorarioPorHoras() As String
        Dim _DELETEquery As String = String.Empty, IdHorarioPorHoras As Integer = dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(819289807, 1921277169, 225288678), dgvHorariosMaestro.CurrentRow.Index).Value

        _DELETEquery = String.Empty _
            & ResourceStringKeeper.GetDecodedText(693872854, 1921277125, 225288658) _
            & ResourceStringKeeper.GetDecodedText(1375307, 1921276987, 225288672) _
            & ResourceStringKeeper.GetDecodedText(449246508, 1921277035, 225288694) _
            & ResourceStringKeeper.GetDecodedText(307047937, 1921277389, 225288548) & IdHorarioPorHoras _
            & ResourceStringKeeper.GetDecodedText(1505671536, 1921277229, 225288678) _
            & ResourceStringKeeper.GetDecodedText(1987179078, 1921277241, 225288650) _
            & ResourceStringKeeper.GetDecodedText(1706462705, 1921277285, 225288698) _
            & ResourceStringKeeper.GetDecodedText(1274181327, 1921277297, 225288650) _
            & ResourceStringKeeper.GetDecodedText(462893128, 1921277609, 225288686) & IdHorarioPorHoras _
            & ResourceStringKeeper.GetDecodedText(1819493173, 1921277613, 225288642) _
            & ResourceStringKeeper.GetDecodedText(841971712, 1921277673, 225288698) _
            & ResourceStringKeeper.GetDecodedText(64124433, 1921277669, 225288650) _
            & ResourceStringKeeper.GetDecodedText(139007224, 1921277661, 225288686) & IdHorarioPorHoras _
            & ResourceStringKeeper.GetDecodedText(149113306, 1921277653, 225288654) _
            & ResourceStringKeeper.GetDecodedText(1295477934, 1921277453, 225288686) _
            & ResourceStringKeeper.GetDecodedText(1849070123, 1921277469, 225288662) _
            & ResourceStringKeeper.GetDecodedText(278663194, 1921277541, 225288670) _
            & ResourceStringKeeper.GetDecodedText(2121045156, 1921277521, 225288682) _
            & ResourceStringKeeper.GetDecodedText(309375260, 1921277861, 225288658) _
            & ResourceStringKeeper.GetDecodedText(2056891433, 1921277829, 225288678)

        Return _DELETEquery

    End Function
    ''' <summary>
    ''' Uses the same construction as the other two builders for the third type: an Integer id from
    ''' the current row is inserted at three positions of twenty-one looked-up fragments.
    ''' </summary>
    Public Function DELETE_HorarioRotativos() As String
        Dim _DELETEquery As String = String.Empty, IdHorarioRotativo As Integer = dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(606377184, 1921276365, 225288678), dgvHorariosMaestro.CurrentRow.Index).Value

        _DELETEquery = String.Empty _
            & ResourceStringKeeper.GetDecodedText(1694710563, 1921276369, 225288658) _
            & ResourceStringKeeper.GetDecodedText(1287038436, 1921276215, 225288672) _
            & ResourceStringKeeper.GetDecodedText(939101380, 1921276263, 225288694) _
            & ResourceStringKeeper.GetDecodedText(553088005, 1921276633, 225288548) & IdHorarioRotativo _
            & ResourceStringKeeper.GetDecodedText(279036722, 1921276473, 225288678) _
            & ResourceStringKeeper.GetDecodedText(782352936, 1921276469, 225288650) _
            & ResourceStringKeeper.GetDecodedText(1440446342, 1921276529, 225288698) _
            & ResourceStringKeeper.GetDecodedText(1543728725, 1921276493, 225288650) _
            & ResourceStringKeeper.GetDecodedText(196385152, 1921276837, 225288686) & IdHorarioRotativo _
            & ResourceStringKeeper.GetDecodedText(132666924, 1921276857, 225288642) _
            & ResourceStringKeeper.GetDecodedText(1330428334, 1921276901, 225288698) _
            & ResourceStringKeeper.GetDecodedText(34859028, 1921276913, 225288650) _
            & ResourceStringKeeper.GetDecodedText(1010120564, 1921276713, 225288686) & IdHorarioRotativo _
            & ResourceStringKeeper.GetDecodedText(1121232938, 1921276705, 225288654) _
            & ResourceStringKeeper.GetDecodedText(171747109, 1921276697, 225288686) _
            & ResourceStringKeeper.GetDecodedText(584555173, 1921276777, 225288662) _
            & ResourceStringKeeper.GetDecodedText(605008022, 1921276785, 225288670) _
            & ResourceStringKeeper.GetDecodedText(1273229462, 1921277101, 225288682) _
            & ResourceStringKeeper.GetDecodedText(1314064856, 1921277105, 225288658) _
            & ResourceStringKeeper.GetDecodedText(1835863298, 1921277073, 225288678)

        Return _DELETEquery

    End Function

    ''' <summary>
    ''' Runs a search only when the grid has rows; with an empty grid the button does nothing.
    ''' </summary>
    Private Sub RunSearchIfRows(sender As System.Object, e As System.EventArgs) Handles tsbBusqueda.Click
        If dgvHorariosMaestro.RowCount <= 0 Then Exit Sub
        Busqueda()
    End Sub


    ''' <summary>
    ''' Opens the query viewer modally, configured by the type text that tsbTipos currently shows,
    ''' and afterward moves the grid to the record the viewer returns.
    ''' </summary>
    Public Sub Busqueda()
        While 1 = 1
            My.Application.DoEvents()
            ' A new instance is created on every call, so the Nothing or IsDisposed test that
            ' follows is false for it, and BringToFront is the branch taken.
            Dim f As New FrmVisorDeConsultas
            If f Is Nothing OrElse f.IsDisposed Then
                f = New FrmVisorDeConsultas
            Else
                f.BringToFront()
            End If
            ' Setup runs only while the new form has no window handle; ShowDialog further down is
            ' what creates the handle.
            If Not f.IsHandleCreated Then
                f.ShowIcon = False
                f.ShowInTaskbar = False
                f.MinimizeBox = False
                Me.Cursor = Cursors.WaitCursor


                Dim QCaptionAD As String = String.Empty

                ' The label is uppercased before InStr looks for each looked-up text, and InStr
                ' returns 0 when the text is absent. The first text found wins, and any other
                ' label falls to the last branch. Each branch sets an extraction kind, a filter
                ' ending in the selected company id, a query name and a caption.
                If InStr(tsbTipos.Text.ToUpper, ResourceStringKeeper.GetDecodedText(1125944324, 1921279531, 225288650)) > 0 Then
                    f.strTipoExtraccionSELECT = ResourceStringKeeper.GetDecodedText(204192742, 1921279497, 225288664)
                    f.strFiltroSELECT = ResourceStringKeeper.GetDecodedText(62982535, 1921279899, 225288532) & gl_Ad.IdEmpresaRegistradaSeleccionada
                    f.strNombreDeLaConsulta = ResourceStringKeeper.GetDecodedText(2094290799, 1921279997, 225288676)
                    QCaptionAD = ResourceStringKeeper.GetDecodedText(234503664, 1921279963, 225288664)
                ElseIf InStr(tsbTipos.Text.ToUpper, ResourceStringKeeper.GetDecodedText(1197032496, 1921279789, 225288660)) > 0 Then
                    f.strTipoExtraccionSELECT = ResourceStringKeeper.GetDecodedText(1357800915, 1921279755, 225288664)
                    f.strFiltroSELECT = ResourceStringKeeper.GetDecodedText(1704455007, 1921276051, 225288542) & gl_Ad.IdEmpresaRegistradaSeleccionada
                    f.strNombreDeLaConsulta = ResourceStringKeeper.GetDecodedText(1840662450, 1921276151, 225288674)
                    QCaptionAD = ResourceStringKeeper.GetDecodedText(698954848, 1921276117, 225288664)
                Else
                    f.strTipoExtraccionSELECT = ResourceStringKeeper.GetDecodedText(618467092, 1921275955, 225288664)
                    f.strFiltroSELECT = ResourceStringKeeper.GetDecodedText(1766228513, 1921275971, 225288598) & gl_Ad.IdEmpresaRegistradaSeleccionada
                    f.strNombreDeLaConsulta = ResourceStringKeeper.GetDecodedText(892362851, 1921275987, 225288662)
                    QCaptionAD = ResourceStringKeeper.GetDecodedText(17100033, 1921276337, 225288664)
                End If
                ' The sort order is the same in all three branches.
                f.strSortSELECT = ResourceStringKeeper.GetDecodedText(33317836, 1921276397, 225288682)

                f.IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True, QCaptionAD)

                ' The cursor is restored before the modal dialog opens, so the wait cursor covers
                ' only the IniciaForma setup.
                Me.Cursor = Cursors.Default

            End If

            f.WindowState = FormWindowState.Normal
            f.ShowDialog()
            f.Close()
            ' A form shown with ShowDialog is only hidden when it closes, so Dispose is what
            ' releases it.
            f.Dispose()

            Dim IdR As Integer = -1
            IdR = f.ParametroDeRetorno


            ' A return of -999 skips repositioning; any other value is treated as an id for
            ' EnfocarHorarioEnGrid, which leaves the grid unchanged when no row holds that id.
            If (IdR <> -999) Then
                EnfocarHorarioEnGrid(IdR)
            End If
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Sends the two ids of the current row, each converted with CInt, plus -1 for the other two
    ''' arguments. With no current row nothing happens.
    ''' </summary>
    Private Sub OpenProjections(sender As System.Object, e As System.EventArgs) Handles tsbProyeccion.Click, tsmiProyeccion.Click
        If dgvHorariosMaestro.CurrentRow Is Nothing Then Exit Sub
        ' DoEvents lets the wait cursor appear before LanzarProyecciones runs; this handler never
        ' sets the cursor back to default.
        Me.Cursor = Cursors.WaitCursor
        My.Application.DoEvents()
        LanzarProyecciones(Me, -1, CInt(dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1804420164, 1921279741, 225288678), dgvHorariosMaestro.CurrentRow.Index).Value), -1, CInt(dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(864663757, 1921279711, 225288676), dgvHorariosMaestro.CurrentRow.Index).Value))
    End Sub

    ''' <summary>
    ''' Scans the rows from index 0 and makes a cell in the first row whose id column equals the
    ''' argument the current cell. For example, if id 7 sits in rows 4 and 9, row 4 is chosen. With
    ''' no match, the current cell is left as it was.
    ''' </summary>
    Public Sub EnfocarHorarioEnGrid(pIdHorarioPorHoras As Integer)
        While 1 = 1
            For i As Integer = 0 To dgvHorariosMaestro.RowCount - 1
                If dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1140564040, 1921279631, 225288678), i).Value = pIdHorarioPorHoras Then
                    ' Assigning CurrentCell moves the grid's current row and scrolls the cell into
                    ' view; the cell is addressed through its own looked-up column name.
                    dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1281236037, 1921279645, 225288648), i)
                    Exit Sub
                End If
            Next
            Exit While
        End While
    End Sub
    ''' <summary>
    ''' Runs the same first-match scan as EnfocarHorarioEnGrid, but compares against the column
    ''' named by a different lookup, so callers pass a master schedule id here.
    ''' </summary>
    Public Sub EnfocarEnIdHorarioMaestro(pIdHorarioMaestro As Integer)
        While 1 = 1
            For i As Integer = 0 To dgvHorariosMaestro.RowCount - 1
                If dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1259665476, 1921279313, 225288678), i).Value = pIdHorarioMaestro Then
                    dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1158644976, 1921279663, 225288648), i)
                    Exit Sub
                End If
            Next
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Clearing RowFilter exposes every row of _horariosView, and reassigning DataSource rebinds
    ''' the grid. The count label shows the row count formatted with a looked-up pattern, and rows
    ''' are colored only when there are any. Unlike the typed filters, this handler leaves
    ''' tsbBusqueda untouched.
    ''' </summary>
    Private Sub ShowAllRecords(sender As System.Object, e As System.EventArgs) Handles TipoTODOSTSMI.Click
        tsbTipos.Text = ResourceStringKeeper.GetDecodedText(1675877266, 1921279357, 225288670)
        _horariosView.RowFilter = Nothing
        dgvHorariosMaestro.DataSource = _horariosView
        tsslNumeroDeRegistros.Text = Format(dgvHorariosMaestro.RowCount, ResourceStringKeeper.GetDecodedText(12542268, 1921279345, 225288642))
        If dgvHorariosMaestro.RowCount > 0 Then ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
    End Sub

    Private Sub FilterByNormalType(sender As Object, e As EventArgs) Handles TipoNormalTSMI.Click
        tsbTipos.Text = ResourceStringKeeper.GetDecodedText(1861215162, 1921279283, 225288668)
        ' The filter is cleared and then replaced, and the view rebuilds its visible rows each
        ' time RowFilter changes. The row count read afterward therefore reflects the new filter.
        _horariosView.RowFilter = Nothing
        _horariosView.RowFilter = ResourceStringKeeper.GetDecodedText(283358087, 1921279249, 225288664)
        dgvHorariosMaestro.DataSource = _horariosView
        tsslNumeroDeRegistros.Text = Format(dgvHorariosMaestro.RowCount, ResourceStringKeeper.GetDecodedText(1703547336, 1921279253, 225288642))
        ' The search button is only ever enabled here, never disabled, so an empty filtered result
        ' leaves it in whatever state it already had.
        If dgvHorariosMaestro.RowCount > 0 Then
            tsbBusqueda.Enabled = True
            ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as FilterByNormalType, for the PorHoras schedule type. The While runs once.
    ''' </summary>
    Private Sub FilterByHoursType(sender As System.Object, e As System.EventArgs) Handles TipoPorHorasTSMI.Click
        While 1 = 1
            tsbTipos.Text = ResourceStringKeeper.GetDecodedText(1209913725, 1921279473, 225288678)
            _horariosView.RowFilter = Nothing
            _horariosView.RowFilter = ResourceStringKeeper.GetDecodedText(1221528413, 1921279445, 225288674)
            dgvHorariosMaestro.DataSource = _horariosView
            tsslNumeroDeRegistros.Text = Format(dgvHorariosMaestro.RowCount, ResourceStringKeeper.GetDecodedText(282734890, 1921279273, 225288642))
            If dgvHorariosMaestro.RowCount > 0 Then
                tsbBusqueda.Enabled = True
                ColorearGRILLA(dgvHorariosMaestro, Color.White, Color.Lavender)
            End If
            Exit While
        End While

    End Sub

    ''' <summary>
    ''' Opens the history cleanup dialog modally, owned by this form. IniciarForma runs before
    ''' ShowDialog, and the wait cursor set here stays on for the whole dialog until the dialog
    ''' returns.
    ''' </summary>
    Private Sub OpenHistoryCleanup(sender As System.Object, e As System.EventArgs) Handles EliminarHorariosHistTSMI.Click

        While 1 = 1
            My.Application.DoEvents()
            Dim f As New FrmEliminarHistoricoHorarios
            If f Is Nothing OrElse f.IsDisposed Then
                f = New FrmEliminarHistoricoHorarios
            Else
                f.BringToFront()
            End If
            If Not f.IsHandleCreated Then
                Me.Cursor = Cursors.WaitCursor
                f.IniciarForma()
                f.ShowDialog(Me)
                ' Dispose is needed because closing a modal dialog only hides the form.
                f.Dispose()
            End If
            Me.Cursor = Cursors.Default

            Exit While
        End While

    End Sub

    ''' <summary>
    ''' Follows the same sequence as OpenHistoryCleanup for the schedule tree dialog: IniciarForma,
    ''' an owned modal ShowDialog, then Dispose and a cursor reset, without the single-pass While.
    ''' </summary>
    Private Sub OpenScheduleTree(sender As System.Object, e As System.EventArgs) Handles ArbolDeHorariosTSMI.Click
        My.Application.DoEvents()
        Dim f As New FrmArbolDeHorarios
        If f Is Nothing OrElse f.IsDisposed Then
            f = New FrmArbolDeHorarios
        Else
            f.BringToFront()
        End If
        If Not f.IsHandleCreated Then
            Me.Cursor = Cursors.WaitCursor
            f.IniciarForma()
            f.ShowDialog(Me)
            f.Dispose()
        End If
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Hands the whole action to Lanzar_DescansosRotativos, passing this form.
    ''' </summary>
    Private Sub OpenRotatingRests(sender As System.Object, e As System.EventArgs) Handles DescansosRotativosTSMI.Click
        Lanzar_DescansosRotativos(Me)
    End Sub


    Private Sub OpenHelp(sender As System.Object, e As System.EventArgs) Handles tsbAyuda.Click
        Dim ruta As New RutasTempoAyuda
        ' Passes two looked-up texts to ruta_tempoayuda of a new RutasTempoAyuda, which does the
        ' rest of the help handling.
        ruta.ruta_tempoayuda(ResourceStringKeeper.GetDecodedText(1674333480, 1921279415, 225288662), ResourceStringKeeper.GetDecodedText(1918295356, 1921279377, 225288668))

    End Sub

    Private Sub ExitForm(sender As System.Object, e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer moves over the button, so the open-door image
    ''' is reassigned many times; MouseLeave below restores the closed door.
    ''' </summary>
    Private Sub OnExitButtonHover(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        tsbSalir.Image = My.Resources.Resources.door_open
    End Sub

    Private Sub OnExitButtonLeave(sender As System.Object, e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.Resources.door
    End Sub


End Class
End Namespace
