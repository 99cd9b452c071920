' Shows the master notification records in a grid and lets the user add, edit, delete and search
' them. RefrescaDataSet reloads the grid from the database and sets which toolbar buttons are
' enabled. Adding, editing and deleting each end with a reload and then put the grid's selection
' back on a row. The detail form and the query viewer are kept in fields and reused until they are
' disposed, and each is shown modally. Deleting runs a two-statement batch that removes the detail
' rows before their master row.
Namespace TalviVan
Public Class FrmNotificacionesMaestro
    ''' <summary>
    ''' Reused across launches and created again only when it is Nothing or already disposed.
    ''' </summary>
    Private frmNotificacionesDetalle As FrmNotificacionesDetalle
    Private frmVisorDeConsultas As FrmVisorDeConsultas
    ''' <summary>
    ''' Bound to the grid and replaced with a new view on every refresh.
    ''' </summary>
    Private dvNotificacionesMaestro As DataView
    ''' <summary>
    ''' Entry point that loads the grid before the form is used.
    ''' </summary>
    Public Sub IniciarForma()
        RefrescaDataSet()
    End Sub

    '''<summary>
    '''Oculta el icono de salir
    '''</summary>
    '''<remarks></remarks>
    Private Sub FrmNotificacionesMaestro_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hides the exit button and gives focus back to the grid.
        tsbSalir.Visible = False
        dgvNotificacionesMaestro.Focus()
    End Sub

    ''' <summary>
    ''' Builds the SELECT, appends the text returned by SELECT_Extraccion for this grid and view,
    ''' and binds the first returned table to the grid. Then it updates the row-count label and the
    ''' buttons.
    ''' </summary>
    Public Sub RefrescaDataSet()
        Dim strSql As String = String.Empty
        strSql = "SELECT [IdNotificacionesMaestro]"
        strSql &= ",[Nombre]"
        ' Activo 1 becomes ACTIVO and 0 becomes CANCELADO, while any other value, NULL included,
        ' falls through the CASE as NULL.
        strSql &= ", CASE WHEN Activo = 1 THEN 'ACTIVO'"
        strSql &= " WHEN Activo = 0 THEN 'CANCELADO' END"
        strSql &= " FROM [NotificacionesMaestro]"
        strSql &= SELECT_Extraccion("dgvNotificacionesMaestro", "dvNotificacionesMaestro", "name", ini_Ad.NombreDelSistemaChecador)
        ' An empty filter and sort leave the rows in the order the query returns them.
        dvNotificacionesMaestro = New DataView(Obtener_dsDeSQL(strSql, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)
        dgvNotificacionesMaestro.DataSource = dvNotificacionesMaestro
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvNotificacionesMaestro, "name")

        ' The "#,##0" format groups thousands, so 1234 rows display as "1,234".
        Me.tsslNumeroDeRegistros.Text = Format(dgvNotificacionesMaestro.RowCount, "#,##0")
        ' Nuevo is always enabled, while Modificar, Eliminar and Busqueda need at least one row.
        If Me.dgvNotificacionesMaestro.RowCount > 0 Then
            tsbNuevo.Enabled = True
            tsbModificar.Enabled = True
            tsbEliminar.Enabled = True
            tsbBusqueda.Enabled = True
        Else
            tsbNuevo.Enabled = True
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
            tsbBusqueda.Enabled = False
        End If
    End Sub

    '''<summary>
    '''Elimina el registro, seleccionado, de la tabla
    '''</summary>
    '''<remarks></remarks>
    Private Sub tsbEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEliminar.Click
        If dgvNotificacionesMaestro.RowCount > 0 Then
            ' DefaultButton2 makes No the default answer, so pressing Enter on the prompt does not
            ' delete.
            If MsgBox(ListaDeMensajes(19), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, ListaDeMensajes(6)) = MsgBoxResult.Yes Then
                ' The Id of the current row is turned into the delete batch, and the batch is run
                ' with this form's name.
                Ejecutar_Afectacion(DELETE_NotificacionesMaestroDetalle(dgvNotificacionesMaestro.Item("IdNotificacionesMaestro", dgvNotificacionesMaestro.CurrentRow.Index).Value), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, Me.Name, True)
            End If
            ' The reload happens whether or not the user confirmed, and the selection then moves
            ' to the Nombre cell of the first row.
            RefrescaDataSet()
            If dgvNotificacionesMaestro.RowCount > 0 Then
                dgvNotificacionesMaestro.Focus()
                dgvNotificacionesMaestro.CurrentCell = dgvNotificacionesMaestro(dgvNotificacionesMaestro.Columns("Nombre").Index, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the delete batch for one master Id, removing its NotificacionesDetalle rows first and
    ''' then the NotificacionesMaestro row.
    ''' </summary>
    Public Function DELETE_NotificacionesMaestroDetalle(pID As String) As String
        Dim strSql As String = String.Empty
        Dim intID As Integer
        ' A pID of "42" puts 42 in both WHERE clauses. A non-integer such as "abc" becomes NULL,
        ' and "= NULL" matches no row, so nothing is deleted.
        Dim strID As String = If(Integer.TryParse(pID, intID), intID.ToString(), "NULL")
        strSql = vbCrLf & " DELETE FROM [NotificacionesDetalle]"
        strSql &= vbCrLf & "  WHERE [NotificacionesDetalle].IdNotificacionesMaestro = " & strID & ""

        strSql &= vbCrLf & "DELETE FROM [NotificacionesMaestro]"
        strSql &= vbCrLf & "  WHERE [NotificacionesMaestro].IdNotificacionesMaestro  = " & strID
        Return strSql
    End Function

    '''<summary>
    '''Procedimiento que se activa al dar duble click sobre el DataGridView
    '''</summary>
    '''<remarks></remarks>
    Private Sub dgvNotificacionesMaestro_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvNotificacionesMaestro.DoubleClick
        EnterDobleClick()
    End Sub

    Private Sub dgvNotificacionesMaestro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dgvNotificacionesMaestro.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as handled stops the grid's own Enter handling, which would move
            ' down a row, so the row being edited stays current.
            e.Handled = True
            EnterDobleClick()
        End If
    End Sub

    ''' <summary>
    ''' Double click and Enter both open the detail form in Modificar mode.
    ''' </summary>
    Public Sub EnterDobleClick()
        LanzarNotificacionesDetalle("Modificar")
    End Sub

    '''<summary>
    '''Da de alta un nuevo registro en la tabla
    '''</summary>
    '''<remarks></remarks>
    Private Sub tsbNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNuevo.Click
        LanzarNotificacionesDetalle("Nuevo")
    End Sub

    Private Sub tsbModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbModificar.Click
        LanzarNotificacionesDetalle("Modificar")
    End Sub

    ''' <summary>
    ''' Opens the detail form in mode Nuevo, Modificar or Cancelar, waits for it to close, reloads
    ''' the grid and restores the selection.
    ''' </summary>
    Public Sub LanzarNotificacionesDetalle(pModo As String)
        Dim lngIndice As Integer
        ' Lets pending messages run before the wait cursor is shown.
        My.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If frmNotificacionesDetalle Is Nothing OrElse frmNotificacionesDetalle.IsDisposed Then
            frmNotificacionesDetalle = New FrmNotificacionesDetalle
        Else
            frmNotificacionesDetalle.BringToFront()
        End If

        ' The form is set up and shown only while it has no window handle; otherwise this falls
        ' through to the cursor reset.
        If frmNotificacionesDetalle.IsHandleCreated = False Then
            If (frmNotificacionesDetalle IsNot Nothing) Then
                If frmNotificacionesDetalle.IsDisposed = False Then
                    If pModo = "Nuevo" Then
                        ' -1 tells the detail form that a new record is being created.
                        frmNotificacionesDetalle.intIdNotificacionesMaestro = -1
                    ElseIf pModo = "Cancelar" Then
                        If dgvNotificacionesMaestro.RowCount > 0 Then
                            ' Column 0 is IdNotificacionesMaestro, the first column of the SELECT.
                            frmNotificacionesDetalle.intIdNotificacionesMaestro = dgvNotificacionesMaestro.Item(0, dgvNotificacionesMaestro.CurrentRow.Index).Value
                            lngIndice = dgvNotificacionesMaestro.CurrentRow.Index
                        Else
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    ElseIf pModo = "Modificar" Then
                        ' With no current row there is nothing to edit, so the method leaves after
                        ' restoring the cursor.
                        If dgvNotificacionesMaestro.CurrentRow Is Nothing Then
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                        frmNotificacionesDetalle.intIdNotificacionesMaestro = dgvNotificacionesMaestro.Item(0, dgvNotificacionesMaestro.CurrentRow.Index).Value
                        lngIndice = dgvNotificacionesMaestro.CurrentRow.Index
                    End If

                    frmNotificacionesDetalle.strModo = pModo
                    frmNotificacionesDetalle.IniciarForma()
                    ' In Nuevo mode, if the detail form's employee count label reads 0, a message
                    ' is shown instead of the dialog.
                    If CInt(frmNotificacionesDetalle.tsslNumRegsEmpleadosSegunFiltro.Text) = 0 AndAlso pModo = "Nuevo" Then
                        MsgBox(ListaDeMensajes(35), MsgBoxStyle.Exclamation, ListaDeMensajes(13))
                    Else
                        ' The dialog is modal and owned by this form, so the code below runs only
                        ' after it closes.
                        frmNotificacionesDetalle.ShowDialog(Me)

                        frmNotificacionesDetalle.Close()
                        ' Reloads the grid so that changes saved in the detail form appear.
                        RefrescaDataSet()

                        dgvNotificacionesMaestro.Focus()
                        ' A new record is expected to appear as the last row, so the selection
                        ' goes there.
                        If pModo = "Nuevo" Then 'Solo cuando damos de alta se obliga a posicionarse en el ultimo registro del grid
                            If (Me.dgvNotificacionesMaestro.RowCount > 0) Then
                                dgvNotificacionesMaestro.CurrentCell = dgvNotificacionesMaestro(dgvNotificacionesMaestro.Columns("Nombre").Index, dgvNotificacionesMaestro.RowCount - 1)
                            End If
                        ElseIf pModo = "Modificar" Then
                            ' Returns to the row index that was saved before the dialog opened.
                            dgvNotificacionesMaestro.CurrentCell = dgvNotificacionesMaestro(dgvNotificacionesMaestro.Columns("Nombre").Index, lngIndice)
                        ElseIf pModo = "Cancelar" Then
                            dgvNotificacionesMaestro.CurrentCell = dgvNotificacionesMaestro(dgvNotificacionesMaestro.Columns("Nombre").Index, lngIndice)
                        End If
                    End If
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tsbBusqueda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbBusqueda.Click
        ' Searching is offered only when the grid has rows.
        If dgvNotificacionesMaestro.RowCount > 0 Then
            Busqueda()
        End If

    End Sub

    ''' <summary>
    ''' Opens the query viewer on the master records and, if the user picks one, selects that record
    ''' in the grid.
    ''' </summary>
    Public Sub Busqueda()
        Dim lngIdNotificacionesMaestro As Integer
        My.Application.DoEvents()

        If frmVisorDeConsultas Is Nothing OrElse frmVisorDeConsultas.IsDisposed Then
            frmVisorDeConsultas = New FrmVisorDeConsultas
        Else
            frmVisorDeConsultas.BringToFront()
        End If

        ' A new viewer is configured and loaded only once, before its handle exists.
        If frmVisorDeConsultas.IsHandleCreated = False Then
            frmVisorDeConsultas.ShowIcon = False
            frmVisorDeConsultas.ShowInTaskbar = False
            frmVisorDeConsultas.MinimizeBox = False
            Me.Cursor = Cursors.WaitCursor
            Dim strSql As String = String.Empty

            frmVisorDeConsultas.strTipoExtraccionSELECT = "dvNotificacionesMaestro"
            frmVisorDeConsultas.strFiltroSELECT = String.Empty
            frmVisorDeConsultas.strNombreDeLaConsulta = "Notificaciones para los trabajadores"
            ' The query returns Id and Nombre, and the sort clause is passed to the viewer
            ' separately.
            strSql = vbCrLf & " SELECT [IdNotificacionesMaestro]" & vbCrLf & ",[Nombre]" & vbCrLf & "FROM [NotificacionesMaestro]"

            frmVisorDeConsultas.strSortSELECT = " ORDER BY [Nombre]"
            frmVisorDeConsultas.IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True, strSql)
            Me.Cursor = Cursors.Default
        End If

        frmVisorDeConsultas.WindowState = FormWindowState.Normal
        frmVisorDeConsultas.ShowDialog()
        frmVisorDeConsultas.Close()
        frmVisorDeConsultas.Dispose()
        lngIdNotificacionesMaestro = -1
        ' The viewer's return value replaces the -1 set just above.
        lngIdNotificacionesMaestro = frmVisorDeConsultas.ParametroDeRetorno
        ' A return of -999 means no record was chosen, so the grid is left as it is.
        If lngIdNotificacionesMaestro <> -999 Then
            EnfocarHorarioEnGrid(lngIdNotificacionesMaestro)
        End If
    End Sub

    ''' <summary>
    ''' Scans the rows in order and selects the Nombre cell of the first row whose Id matches; if
    ''' none matches, the selection does not change.
    ''' </summary>
    Public Sub EnfocarHorarioEnGrid(pIdNotificacionesMaestro As Integer)
        For lngIndice As Integer = 0 To dgvNotificacionesMaestro.RowCount - 1
            If dgvNotificacionesMaestro.Item("IdNotificacionesMaestro", lngIndice).Value = pIdNotificacionesMaestro Then
                dgvNotificacionesMaestro.CurrentCell = dgvNotificacionesMaestro("Nombre", lngIndice)
                Exit For
            End If
        Next
    End Sub

    '''<summary>
    '''Lanza el fichero de ayuda en HTML
    '''</summary>
    '''<remarks></remarks>
    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim Rutas As New RutasTempoAyuda
        ' Opens the help for this form, looked up by system name and form name.
        Rutas.ruta_tempoayuda(ini_Ad.NombreDelSistemaChecador, Me.Name)
    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    '''<summary>
    '''Muestra el icono de salir coloreado
    '''</summary>
    '''<remarks></remarks>
    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open-door image while the pointer is over the exit button.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        ' Restores the closed-door image when the pointer leaves.
        tsbSalir.Image = My.Resources.door
    End Sub

End Class
End Namespace
