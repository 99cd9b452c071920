Namespace TalviVan
''' <summary>
''' One notification for the workers (NotificacionesMaestro: Nombre, Activo) and the employees of
''' the selected company it goes to (NotificacionesDetalle: one row per employee). FrmNotificacionesMaestro
''' opens it in strModo "Nuevo" (intIdNotificacionesMaestro -1), "Modificar" or "Cancelar" (the
''' notification is shown inactive, to be saved as cancelled).
''' </summary>
Public Class FrmNotificacionesDetalle

    ''' <summary>
    ''' -1 means a new notification. After a successful save it holds the id that was written, and
    ''' the caller sets it before IniciarForma.
    ''' </summary>
    Public intIdNotificacionesMaestro As Integer = -1
    ''' <summary>
    ''' Shown in the title. "Cancelar" also forces the notification inactive.
    ''' </summary>
    Public strModo As String = String.Empty

    ''' <summary>
    ''' These names must match the Name of the grid's columns. Rows.Add fills cells by position
    ''' (selection, id, name), so the columns must also keep that order.
    ''' </summary>
    Private Const cColSeleccionar As String = "colSeleccionar"
    Private Const cColIdEmpleado As String = "colIdEmpleado"

    ''' <summary>
    ''' Lists the company's employees and, for an existing notification, its name, state and the
    ''' employees it already goes to. tsslNumRegsEmpleadosSegunFiltro holds the number of employees
    ''' listed.
    ''' </summary>
    Public Sub IniciarForma()
        Me.Cursor = Cursors.WaitCursor
        ' The grid and fields are reset first, so calling IniciarForma again does not duplicate
        ' rows.
        dgvEmpleados.Rows.Clear()
        txtNombre.Clear()
        chkActivo.Checked = True

        Dim lEmpresa As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)}
        Dim dsEmpleados As DataSet = EjecutaConsulta("SELECT IdEmpleado, NombreLargo FROM Empleados WHERE IdEmpresa = @IdEmpresa ORDER BY NombreLargo",
                                                     lEmpresa, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        If dsEmpleados.Tables.Count > 0 Then
            For Each drEmpleado As DataRow In dsEmpleados.Tables(0).Rows
                dgvEmpleados.Rows.Add(False, drEmpleado("IdEmpleado"), drEmpleado("NombreLargo").ToString.Trim)
            Next
        End If

        ' One batch of two SELECTs gives the header in Tables(0) and the employee ids already
        ' notified in Tables(1).
        If intIdNotificacionesMaestro <> -1 Then
            Dim lNotificacion As New List(Of SqlClient.SqlParameter) From {
                New SqlClient.SqlParameter("@IdNotificacionesMaestro", intIdNotificacionesMaestro)}
            Dim dsNotificacion As DataSet = EjecutaConsulta("SELECT Nombre, Activo FROM NotificacionesMaestro WHERE IdNotificacionesMaestro = @IdNotificacionesMaestro;" &
                                                            " SELECT IdEmpleado FROM NotificacionesDetalle WHERE IdNotificacionesMaestro = @IdNotificacionesMaestro;",
                                                            lNotificacion, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
            ' If the header row is not found, the name stays empty and Activo stays checked from
            ' the reset above.
            If dsNotificacion.Tables.Count > 0 AndAlso dsNotificacion.Tables(0).Rows.Count > 0 Then
                txtNombre.Text = dsNotificacion.Tables(0).Rows(0)("Nombre").ToString.Trim
                ' Activo counts as checked only when it is not NULL and equals 1, so 0 or NULL
                ' leave it unchecked.
                chkActivo.Checked = Not IsDBNull(dsNotificacion.Tables(0).Rows(0)("Activo")) AndAlso CInt(dsNotificacion.Tables(0).Rows(0)("Activo")) = 1
            End If
            If dsNotificacion.Tables.Count > 1 Then
                ' Ids are compared as text on both sides, so the database type and the grid cell
                ' type need not match; 15 matches "15". Stored employees that are missing from the
                ' company list are not shown, and the save drops them.
                Dim lIds As New HashSet(Of String)(dsNotificacion.Tables(1).Rows.Cast(Of DataRow).Select(Function(r) r("IdEmpleado").ToString))
                For Each dgvFila As DataGridViewRow In dgvEmpleados.Rows
                    dgvFila.Cells(cColSeleccionar).Value = lIds.Contains(dgvFila.Cells(cColIdEmpleado).Value.ToString)
                Next
            End If
        End If

        ' Applied after loading, so it overrides the stored state.
        If strModo = "Cancelar" Then chkActivo.Checked = False
        Me.Text = "Notificación para los trabajadores - " & strModo

        ' The master form reads this count with CInt, so it carries no separators.
        tsslNumRegsEmpleadosSegunFiltro.Text = CStr(dgvEmpleados.Rows.Count)
        ' The selected count is refreshed after the stored selections were applied.
        ContarSeleccionados()
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
        Me.Cursor = Cursors.Default
    End Sub

    Private Function EmpleadosSeleccionados() As List(Of Integer)
        Dim lIds As New List(Of Integer)
        For Each dgvFila As DataGridViewRow In dgvEmpleados.Rows
            ' EditedFormattedValue also counts a checkbox whose edit is not yet committed. If()
            ' turns a Nothing value into False.
            If CBool(If(dgvFila.Cells(cColSeleccionar).EditedFormattedValue, False)) Then lIds.Add(CInt(dgvFila.Cells(cColIdEmpleado).Value))
        Next
        Return lIds
    End Function

    Private Sub ContarSeleccionados()
        tsslNumeroDeSeleccionados.Text = CStr(EmpleadosSeleccionados.Count)
    End Sub

    ''' <summary>
    ''' The selection is read before validating: first the text, then at least one employee.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        Dim lIds As List(Of Integer) = EmpleadosSeleccionados()
        If txtNombre.Text.Trim.Length = 0 Then
            MsgBox("Indique el texto de la notificación.", MsgBoxStyle.Information, Me.Text)
            txtNombre.Focus()
            Exit Sub
        End If
        If lIds.Count = 0 Then
            MsgBox("Seleccione al menos un empleado a notificar.", MsgBoxStyle.Information, Me.Text)
            dgvEmpleados.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                cnn.Open()
                ' The notification and its employees are saved together or not at all.
                Using tran As SqlClient.SqlTransaction = cnn.BeginTransaction()
                    Dim iId As Integer = intIdNotificacionesMaestro
                    If iId = -1 Then
                        ' The insert and SCOPE_IDENTITY run in the same batch, so the id comes
                        ' from this insert. SCOPE_IDENTITY returns a numeric value, hence the CAST
                        ' to INT.
                        Using cmd As New SqlClient.SqlCommand("INSERT INTO NotificacionesMaestro (Nombre, Activo) VALUES (@Nombre, @Activo); SELECT CAST(SCOPE_IDENTITY() AS INT);", cnn, tran)
                            cmd.Parameters.AddWithValue("@Nombre", txtNombre.Text.Trim)
                            cmd.Parameters.AddWithValue("@Activo", If(chkActivo.Checked, 1, 0))
                            iId = CInt(cmd.ExecuteScalar())
                        End Using
                    Else
                        Using cmd As New SqlClient.SqlCommand("UPDATE NotificacionesMaestro SET Nombre = @Nombre, Activo = @Activo WHERE IdNotificacionesMaestro = @IdNotificacionesMaestro", cnn, tran)
                            cmd.Parameters.AddWithValue("@Nombre", txtNombre.Text.Trim)
                            cmd.Parameters.AddWithValue("@Activo", If(chkActivo.Checked, 1, 0))
                            cmd.Parameters.AddWithValue("@IdNotificacionesMaestro", iId)
                            cmd.ExecuteNonQuery()
                        End Using
                    End If

                    ' The detail is replaced wholesale: every row is deleted and only the checked
                    ' employees are inserted. Unchecking an employee therefore removes it.
                    Using cmd As New SqlClient.SqlCommand("DELETE FROM NotificacionesDetalle WHERE IdNotificacionesMaestro = @IdNotificacionesMaestro", cnn, tran)
                        cmd.Parameters.AddWithValue("@IdNotificacionesMaestro", iId)
                        cmd.ExecuteNonQuery()
                    End Using
                    ' A single command is reused, and only the @IdEmpleado value changes for each
                    ' employee.
                    Using cmd As New SqlClient.SqlCommand("INSERT INTO NotificacionesDetalle (IdNotificacionesMaestro, IdEmpleado) VALUES (@IdNotificacionesMaestro, @IdEmpleado)", cnn, tran)
                        cmd.Parameters.AddWithValue("@IdNotificacionesMaestro", iId)
                        Dim pEmpleado As SqlClient.SqlParameter = cmd.Parameters.Add("@IdEmpleado", SqlDbType.Int)
                        For Each iIdEmpleado As Integer In lIds
                            pEmpleado.Value = iIdEmpleado
                            cmd.ExecuteNonQuery()
                        Next
                    End Using

                    tran.Commit()
                    ' The id is kept only after Commit. After a failed first save it is still -1,
                    ' so the next attempt inserts again instead of updating a rolled-back row.
                    intIdNotificacionesMaestro = iId
                End Using
            End Using
        Catch ex As Exception
            ' On error the form stays open with the user's selections kept.
            Me.Cursor = Cursors.Default
            LanzarFormaDeExcepciones(ex, "FrmNotificacionesDetalle: Procedimiento 'Grabar'")
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default

        MsgBox("Notificación guardada.", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub

    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click
        ' EndEdit commits any checkbox being edited, so the loop's values are not overridden by a
        ' pending edit.
        dgvEmpleados.EndEdit()
        For Each dgvFila As DataGridViewRow In dgvEmpleados.Rows
            dgvFila.Cells(cColSeleccionar).Value = True
        Next
        ContarSeleccionados()
    End Sub

    Private Sub dgvEmpleados_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpleados.CellContentClick
        If e.RowIndex >= 0 AndAlso dgvEmpleados.Columns(e.ColumnIndex).Name = cColSeleccionar Then
            ' CellContentClick fires before the checkbox value is committed. Committing it here
            ' lets the count read the new state. Header clicks (RowIndex -1) are ignored.
            dgvEmpleados.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ContarSeleccionados()
        End If
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
