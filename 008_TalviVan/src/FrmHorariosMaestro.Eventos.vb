' Lists the master schedules of the selected registered company in a grid and opens the editor
' dialog that matches each schedule's type. IniciarForma stores the id to focus and loads the grid
' through RefrescaDataSet, and the Shown handler later moves the cursor to that id. Every path
' that opens an editor follows the same steps: it runs the dialog modally, reloads the grid with
' RefrescaDataSet, puts focus and the current cell back, and reapplies the white and lavender row
' colours. RefrescaDataSet replaces _dataSet and _horariosView on each call, and toolbar buttons
' are switched from the row count and from the current row's schedule type.
Imports TalviVan.modVariables
Imports TalviVan.modFunciones
Imports TalviVan.modLMDs
Imports TalviVan.modConfiguracion

Namespace TalviVan
Partial Public Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    Public Sub IniciarForma(Optional pIdHorarioMaestro As Integer = 1)

        ' Only read later by the Shown handler. With the default of 1 the form tries to focus
        ' schedule id 1; a caller passes -1 to land on the first row instead.
        _scheduleIdToFocus = pIdHorarioMaestro
        RefrescaDataSet()
        ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
        ClearMemory()
    End Sub

    Private Sub HandleFormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()
    End Sub

    Private Sub CenterOnScreen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres vertically but 27 pixels lower than the true centre. For a working area 1000
        ' high and a form 600 high, (1000+27-600+27)/2 gives 227 instead of 200.
        Me.Top = ((Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub HandleFormShown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        tsbSalir.Visible = False

        ' Setting CurrentCell on row 0 needs at least one row, so an empty grid skips both the
        ' focus and the recolouring.
        If dgvHorariosMaestro.RowCount > 0 Then
            ' _scheduleIdToFocus holds a schedule id (default 1 from IniciarForma). -1 selects the
            ' first row instead of looking an id up.
            If _scheduleIdToFocus <> -1 Then EnfocarEnIdHorarioMaestro(_scheduleIdToFocus) Else dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro(HorariosMaestrosColumnas.IdHorarioMaestro, 0)

            ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
        End If
    End Sub

    Private Sub HandleFormKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape closes the form, but the F3 test below is still evaluated for the same key event.
        If e.KeyCode = Keys.Escape Then Me.Close()

        If e.KeyCode = Keys.F3 Then

            ' InStr returns 0 when the text is absent, so search opens only when the list title
            ' does not already mention BUSQUEDA (upper-cased, so any casing matches) and the grid
            ' has rows. The plain And evaluates both sides.
            If InStr(tsbTipos.Text.ToUpper, "BUSQUEDA") = 0 And dgvHorariosMaestro.RowCount > 0 Then

                Call Busqueda()

            End If

            ' F3 is marked handled whether or not the search ran, so it never reaches other
            ' handlers.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the query, loads a new DataSet, binds it through a fresh DataView and then sets
    ''' toolbar state from the resulting row count.
    ''' </summary>
    Sub RefrescaDataSet()
        Dim strSql As String = String.Empty
        strSql &= " SELECT " & NOM_BD_INTERFAZ & ".DBO.HorariosMaestros.* "
        strSql &= vbCrLf & " FROM " & NOM_BD_INTERFAZ & ".DBO.HorariosMaestros "

        ' The company filter is appended twice, first as a WHERE clause and then as an AND clause.
        ' What SELECT_Extraccion returns for each depends on its own code and the checker system
        ' name, so any edit here must still leave exactly one WHERE in the final SQL.
        strSql &= SELECT_Extraccion(NOM_BD_INTERFAZ, " WHERE IdEmpresa_Registrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada, "", ini_Ad.NombreDelSistemaChecador)
        strSql &= SELECT_Extraccion(NOM_BD_INTERFAZ, " and IdEmpresa_Registrada = " & gl_Ad.IdEmpresaRegistradaSeleccionada, "", ini_Ad.NombreDelSistemaChecador)

        ' Ascending order by id means the last grid row holds the highest id, which the selection
        ' at the end of this method relies on.
        strSql &= vbCrLf & " ORDER BY " & NOM_BD_INTERFAZ & ".DBO.HorariosMaestros." & HorariosMaestrosColumnas.IdHorarioMaestro

        _dataSet = Obtener_dsDeSQL(strSql, NOM_BD_INTERFAZ & ".DBO." & HorariosMaestrosNombres.HorariosMaestros, NOM_BD_INTERFAZ & "." & HorariosMaestrosNombres.HorariosMaestros, HorariosMaestrosNombres.HorariosMaestros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' Empty filter and sort with CurrentRows shows every non-deleted row in table order, so
        ' the query's ORDER BY decides the display order.
        _horariosView = New DataView(_dataSet.Tables(0), String.Empty, String.Empty, System.Data.DataViewRowState.CurrentRows)

        dgvHorariosMaestro.DataSource = _horariosView

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvHorariosMaestro, HorariosMaestrosNombres.HorariosMaestros)

        ' For 1234 rows the label reads "1,234 Registros " (the group separator follows the
        ' current culture).
        tsslNumeroDeRegistros.Text = Format(dgvHorariosMaestro.RowCount, "#,##0") & " Registros "

        'Si el datagrid está vacio
        If dgvHorariosMaestro.RowCount = 0 Then
            ' With no rows every action that needs a selected schedule is disabled, and the list
            ' title is replaced by " Sin Registros".
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
            tsbTipos.Text = " Sin Registros"
            tsbTipos.Enabled = False
            tsbBusqueda.Enabled = False
            tsbProyeccion.Enabled = False
            tsmiProyeccion.Enabled = False
            tsbCopiar.Enabled = False
            tsbAjustar.Enabled = False
        Else

            'Si el listado no es "Todos los registros", activamos el boton de Busqueda
            tsbModificar.Enabled = True
            tsbCopiar.Enabled = True
            tsbEliminar.Enabled = True
            tsbTipos.Enabled = True
            tsbAjustar.Enabled = True

            If InStr(tsbTipos.Text.ToUpper, "TODOS") = 0 Then
                tsbBusqueda.Enabled = True
            End If

            dgvHorariosMaestro.Focus()
            ' Selects the last row, which is the highest id given the ORDER BY above, so a
            ' just-added schedule ends up selected.
            dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro(dgvHorariosMaestro.Columns(HorariosMaestrosColumnas.IdHorarioMaestro).Index, dgvHorariosMaestro.RowCount - 1)
        End If
    End Sub

    ''' <summary>
    ''' Sorting reorders the rows, so the alternating colours are applied again to match the new
    ''' order.
    ''' </summary>
    Private Sub HandleGridRefresh(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvHorariosMaestro.Sorted
        ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
    End Sub

#Region "Pop-Ups"
    ''' <summary>
    ''' pModo picks the title and the id handed to the editor: "Alta" passes -1 as a new record,
    ''' while "Modificacion" and "Copiar" pass an existing id. The caller refreshes the grid
    ''' afterwards.
    ''' </summary>
    Public Sub LanzarHorariosNormal(ByVal pModo As String, Optional pIdHorarioMaestro As Integer = 0)

        ' Pending window messages are processed before the wait cursor is shown.
        My.Application.DoEvents()
        Dim forma As New FrmHorariosNormales
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        If forma Is Nothing OrElse forma.IsDisposed Then
            forma = New FrmHorariosNormales
        Else
            forma.BringToFront()
        End If

        If Not forma.IsHandleCreated Then
            If Not forma Is Nothing AndAlso Not forma.IsDisposed Then

                If pModo = "Alta" Then
                    forma.Text = "[Nuevo]"
                    ' -1 is the id value given to the editor for a schedule that does not exist
                    ' yet.
                    forma.intIdHorarioMaestro = -1

                Else
                    If pModo = "Modificacion" Then
                        forma.Text = "[Edición]"

                    ElseIf pModo = "Copiar" Then
                        forma.Text = "[Copia]"
                    End If


                    ' A value of 0 means "use the current grid row", so this path needs a current
                    ' row; any other value is used as given.
                    If pIdHorarioMaestro = 0 Then
                        forma.intIdHorarioMaestro = dgvHorariosMaestro(HorariosMaestrosColumnas.IdHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value
                    Else
                        'Si existe el IdHorarioMaestro, se va a usar este para la forma
                        forma.intIdHorarioMaestro = pIdHorarioMaestro
                    End If
                End If


                ' Mode and id must be set before IniciarForma, which runs next and before the
                ' dialog is shown.
                forma.strModo = pModo
                forma.IniciarForma()
                ' ShowDialog blocks until the editor closes, so the Close and Dispose calls run
                ' only afterwards and free the form each time.
                forma.ShowDialog()
                forma.Close()
                forma.Dispose()
            End If
        End If

        ' The wait cursor stays on this form for the whole time the modal editor is open.
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub


    ''' <summary>
    ''' Follows the same steps as LanzarHorariosNormal. Here "Alta" and "Modificacion" set the plain
    ''' words as the window title, while "Copiar" uses the bracketed "[Copia]".
    ''' </summary>
    Public Sub LanzarHorariosPorHoras(ByVal pModo As String, Optional pIdHorarioMaestro As Integer = 0)

        My.Application.DoEvents()
        Dim forma As New FrmHorariosPorHoras
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        If forma Is Nothing OrElse forma.IsDisposed Then
            forma = New FrmHorariosPorHoras
        Else
            forma.BringToFront()
        End If

        If Not forma.IsHandleCreated Then
            If Not forma Is Nothing AndAlso Not forma.IsDisposed Then

                If pModo = "Alta" Then
                    forma.Text = "Alta"
                    forma.intIdHorarioMaestro = -1

                Else
                    If pModo = "Modificacion" Then
                        forma.Text = "Modificacion"

                    ElseIf pModo = "Copiar" Then
                        forma.Text = "[Copia]"

                    End If

                    If pIdHorarioMaestro = 0 Then

                        forma.intIdHorarioMaestro = dgvHorariosMaestro(HorariosMaestrosColumnas.IdHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value
                    Else
                        'Si existe el IdHorarioMaestro, se va a usar este para la forma
                        forma.intIdHorarioMaestro = pIdHorarioMaestro
                    End If
                End If

                forma.strModo = pModo
                forma.IniciarForma()
                forma.ShowDialog()
                forma.Close()
                forma.Dispose()
            End If
        End If

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Lanzar Horarios Rotativos - Pasando el id Horario Maestro, se puede acceder a los datos de este y modificar y guardar los datos.
    ''' Pasando el Id Horario maestro y los Perfiles Rotativos, se mostraran todos los perfiles a los que pertenece el Horario Maestro para que se continúe la asignación
    ''' </summary>
    ''' <param name="pModo">"Alta", "Modificacion", "Copiar"</param>
    ''' <param name="pIdHorarioMaestro">Id Horario Maestro (Optional)</param>
    ''' <param name="pPerfilesRotativos">Numero de Perfiles Rotativos (Optional)</param>
    Public Sub LanzarHorariosRotativos(ByVal pModo As String, Optional pIdHorarioMaestro As Integer = 0, Optional pPerfilesRotativos As Integer = 0)

        ' Also sets nupHorariosRotar before IniciarForma. A new schedule starts at 2 rotations, an
        ' edit of the current row reads NumeroRotaciones from the grid, and an explicit id takes
        ' pPerfilesRotativos.
        My.Application.DoEvents()
        Dim forma As New FrmHorariosRotativos
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        If forma Is Nothing OrElse forma.IsDisposed Then
            forma = New FrmHorariosRotativos
        Else
            forma.BringToFront()
        End If

        If Not forma.IsHandleCreated Then
            If Not forma Is Nothing AndAlso Not forma.IsDisposed Then

                If pModo = "Alta" Then

                    forma.Text = "[Nuevo]"
                    forma.intIdHorarioMaestro = -1
                    ' NumericUpDown raises an exception for a value outside its Minimum and
                    ' Maximum, so every value assigned to nupHorariosRotar must fit the control's
                    ' range.
                    forma.nupHorariosRotar.Value = 2

                Else
                    If pModo = "Modificacion" Then
                        forma.Text = "[Edición]"
                    ElseIf pModo = "Copiar" Then
                        forma.Text = "[Copia]"
                    End If

                    If pIdHorarioMaestro = 0 Then

                        forma.intIdHorarioMaestro = dgvHorariosMaestro(HorariosMaestrosColumnas.IdHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value
                        forma.nupHorariosRotar.Value = dgvHorariosMaestro(HorariosMaestrosColumnas.NumeroRotaciones, dgvHorariosMaestro.CurrentRow.Index).Value

                    Else

                        'Si existe el IdHorarioMaestro, se va a usar este para la forma
                        forma.intIdHorarioMaestro = pIdHorarioMaestro

                        'Se va a obtener el número de horarios para el Horario Maestro y se va a poner ese número
                        forma.nupHorariosRotar.Value = pPerfilesRotativos

                    End If
                End If

                ' As in the other launchers, the mode is set just before IniciarForma.
                forma.strModo = pModo
                forma.IniciarForma()
                forma.ShowDialog()
                forma.Close()
                forma.Dispose()
            End If
        End If

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

#End Region

#Region "Menús Constextuales"
    Private Sub HandleNormalNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalTSMI.Click
        ' The reload selects the last row, so a newly saved schedule, having the highest id,
        ' becomes current.
        LanzarHorariosNormal("Alta", 0)
        RefrescaDataSet()
        dgvHorariosMaestro.Focus()
        ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
    End Sub

    Private Sub HandleHoursNewClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorHorasTSMI.Click
        LanzarHorariosPorHoras("Alta", 0)
        RefrescaDataSet()
        dgvHorariosMaestro.Focus()
        If dgvHorariosMaestro.RowCount > 0 Then
            ' Selects the last row again after focusing the grid, guarded so an empty result does
            ' not index row -1.
            dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro(dgvHorariosMaestro.Columns(HorariosMaestrosColumnas.IdHorarioMaestro).Index, dgvHorariosMaestro.RowCount - 1)
        End If

        ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
    End Sub

    Private Sub HandleModifyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModificar.Click
        If dgvHorariosMaestro.RowCount > 0 Then
            ' The row index is saved before the dialog and reused after the reload. It selects the
            ' same schedule only while the rows before it stay the same, and it must still be
            ' below the new row count.
            Dim intIndice As Integer = dgvHorariosMaestro.CurrentRow.Index

            ' Dispatches on the schedule type. A type that matches none of the four branches opens
            ' nothing, but the grid is still reloaded.
            If dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.Normal Then
                LanzarHorariosNormal("Modificacion", 0)
            ElseIf dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.PorHoras Then
                LanzarHorariosPorHoras("Modificacion", 0)

            ElseIf dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.Rotativo Then
                LanzarHorariosRotativos("Modificacion", 0, 0)

            ElseIf dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.Abierto Then
                ' This editor receives mode and id through its constructor rather than through
                ' fields and IniciarForma, and it is disposed after its modal run.
                Dim forma As New FrmHorarioAbierto("Modificacion", CInt(dgvHorariosMaestro.Item(HorariosMaestrosColumnas.IdHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value))
                forma.ShowDialog()
                forma.Dispose()

            End If

            RefrescaDataSet()
            dgvHorariosMaestro.Focus()
            dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro(dgvHorariosMaestro.Columns(HorariosMaestrosColumnas.IdHorarioMaestro).Index, intIndice)
            ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
        End If
    End Sub
#End Region

#Region "Cambios en datagrid"
    ''' <summary>
    ''' Runs on every cell entry, including the ones caused by setting CurrentCell in code, so
    ''' button state follows the row that ends up current.
    ''' </summary>
    Private Sub HandleCellSelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHorariosMaestro.CellEnter

        If dgvHorariosMaestro.CurrentCell IsNot Nothing Then
            tsbProyeccion.Enabled = True
            tsmiProyeccion.Enabled = True

            ' Open (Abierto) schedules disable adjust and projection in both the toolbar and the
            ' context menu. Every other type enables them, overriding the two assignments just
            ' above.
            If dgvHorariosMaestro.CurrentRow.Cells(HorariosMaestrosColumnas.TipoDeHorarioMaestro).Value = HorariosMaestrosTipoDeHorarioMaestro.Abierto Then

                tsbAjustar.Enabled = False
                tsbProyeccion.Enabled = False
                tsmiProyeccion.Enabled = False
                tsmiAjustar.Enabled = False

            Else
                tsbAjustar.Enabled = True
                tsbProyeccion.Enabled = True
                tsmiProyeccion.Enabled = True
                tsmiAjustar.Enabled = True
            End If

        End If
    End Sub

    Private Sub HandleGridKeyDown(sender As Object, e As KeyEventArgs) Handles dgvHorariosMaestro.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The Enter key is marked handled before the editor opens, so the key does not go on
            ' to the grid.
            e.Handled = True
            EnterDobleClick()
        End If
    End Sub

    Private Sub HandleEnterClick(sender As Object, e As EventArgs) Handles dgvHorariosMaestro.DoubleClick
        EnterDobleClick()
    End Sub

#End Region

    ''' <summary>
    ''' Shared by Enter and double-click, and it repeats HandleModifyClick: it dispatches on the
    ''' current row's type, reloads, then restores focus, the saved row index and the row colours.
    ''' Changes to one should be mirrored in the other.
    ''' </summary>
    Public Sub EnterDobleClick()
        If dgvHorariosMaestro.RowCount > 0 Then
            Dim intIndice As Integer = dgvHorariosMaestro.CurrentRow.Index

            If dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.Normal Then
                LanzarHorariosNormal("Modificacion", 0)
            ElseIf dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.PorHoras Then
                LanzarHorariosPorHoras("Modificacion", 0)

            ElseIf dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.Rotativo Then
                LanzarHorariosRotativos("Modificacion", 0, 0)

            ElseIf dgvHorariosMaestro.Item(HorariosMaestrosColumnas.TipoDeHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value = HorariosMaestrosTipoDeHorarioMaestro.Abierto Then
                Dim pForma As New FrmHorarioAbierto("Modificacion", CInt(dgvHorariosMaestro.Item(HorariosMaestrosColumnas.IdHorarioMaestro, dgvHorariosMaestro.CurrentRow.Index).Value))
                pForma.ShowDialog()
                pForma.Dispose()

            End If

            RefrescaDataSet()
            dgvHorariosMaestro.Focus()
            ' Uses the index saved before the dialog, under the same condition as in
            ' HandleModifyClick: it must still be below the reloaded row count.
            dgvHorariosMaestro.CurrentCell = dgvHorariosMaestro(dgvHorariosMaestro.Columns(HorariosMaestrosColumnas.IdHorarioMaestro).Index, intIndice)
            ColorearGRILLA(dgvHorariosMaestro, System.Drawing.Color.White, System.Drawing.Color.Lavender)
        End If
    End Sub
End Class
End Namespace
