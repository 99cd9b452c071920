' Handles the attendance form's toolbar actions: applying changes to the selected records,
' reports, manual entry, help, USB extraction and small grid size adjustments. Most actions first
' require rows in dgvEmpleados, then call shared modules or FrmPrincipal, and finally call
' LoadAttendanceData so the grid shows the result. ApplyAttendanceChanges uses _attendanceMode to
' pick its stored query and BuildSelectedIds to fill it. Handlers without a Handles clause run
' only when attached with AddHandler.
Imports TempoMantenimiento

Imports System.Management
Imports Microsoft.Win32
Imports ZKBYN.ZKBYN

Namespace TalviVan
Partial Public Class FrmAsistencias
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgvAsistencias1 As System.Windows.Forms.DataGridView
    Friend WithEvents lblCantidadEmpleados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslColumna As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslRenglon As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Groups the employee filter criteria as strings, one field per criterion. Each field starts
    ''' as Nothing until it is assigned.
    ''' </summary>
    Public Structure FiltroEmpleados
        Dim TipoPeriodo, Area, CentroCosto, Departamento, Puesto,
            TipoHorario, Horario, TipoEmpleado, Status, Filtro As String
    End Structure

    ''' <summary>
    ''' Builds the id list and status query before asking for confirmation. Nothing runs unless
    ''' there is at least one selected id and the user answers Yes.
    ''' </summary>
    Private Sub ApplyAttendanceChanges(ByVal sender As Object, ByVal e As EventArgs)
        Me.Cursor = Cursors.WaitCursor
        _allChecked = False
        ' The ids are rebuilt on each call, so the length check and the Replace calls below use
        ' the current selection. An empty result skips the prompt entirely.
        _selectedIds = BuildSelectedIds()
        Dim statusQuery As String = BuildStatusReport(ResourceStringDecoder5.DecodeResource(1441930877, 1095417255, 1254668316))
        If _selectedIds.Length > 0 AndAlso MessageBox.Show(ResourceStringDecoder5.DecodeResource(656067024, 1095417145, 1254668386), ResourceStringDecoder5.DecodeResource(701728874, 1095417129, 1254668296), MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' A zero-length status query is skipped, but the main update below still runs.
            If statusQuery.Length > 0 Then
                modLMDs.EjecutaAfectacion(statusQuery, Nothing, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder5.DecodeResource(1317872008, 1095417173, 1254668316))
            End If
            Dim affected As Object
            ' The mode decides which of two stored queries from SeleccionaQuery runs. In both, a
            ' placeholder token is replaced with the selected id string.
            If _attendanceMode = ResourceStringDecoder5.DecodeResource(488843399, 1095417179, 1254668310) Then
                affected = modLMDs.EjecutaAfectacion(modLMDs.SeleccionaQuery(ResourceStringDecoder5.DecodeResource(534844276, 1095416983, 1254668332)).Replace(ResourceStringDecoder5.DecodeResource(600555279, 1095416975, 1254668288), _selectedIds), Nothing, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder5.DecodeResource(2145649176, 1095416971, 1254668316))
            Else
                affected = modLMDs.EjecutaAfectacion(modLMDs.SeleccionaQuery(ResourceStringDecoder5.DecodeResource(613131612, 1095417041, 1254668350)).Replace(ResourceStringDecoder5.DecodeResource(190191495, 1095417033, 1254668288), _selectedIds), Nothing, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringDecoder5.DecodeResource(1453456906, 1095417077, 1254668316))
            End If
            ' affected holds the return of EjecutaAfectacion. A positive value is concatenated
            ' into the message, and zero or less shows a different notice.
            If affected > 0 Then
                MessageBox.Show(ResourceStringDecoder5.DecodeResource(26017645, 1095416925, 1254668400) & affected & ResourceStringDecoder5.DecodeResource(1662562705, 1095416951, 1254668290), ResourceStringDecoder5.DecodeResource(714197252, 1095416935, 1254668296), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(ResourceStringDecoder5.DecodeResource(1853666895, 1095416767, 1254668320), ResourceStringDecoder5.DecodeResource(559887988, 1095416751, 1254668296), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
            ' The grid reloads after either message, so it reflects whatever the update changed.
            LoadAttendanceData()
        End If
        ' The cursor is restored on both the confirmed and the declined path.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub OpenReport(ByVal sender As Object, ByVal e As EventArgs) Handles tsbReporte.Click
        If dgvEmpleados.Rows.Count > 0 Then
            ' Reads a property of the sender by name at run time through late binding. When its
            ' text lacks a given fragment, a property is set to ini_Ad.RutaReportes, then a
            ' separator, then a property value, before FrmPrincipal.AbreReporte receives the
            ' sender.
            If Not CallByName(sender, ResourceStringDecoder5.DecodeResource(1414927562, 1095417569, 1254668318), CallType.Get).ToString().Contains(ResourceStringDecoder5.DecodeResource(1277492399, 1095417571, 1254668314)) Then
                CallByName(sender, ResourceStringDecoder5.DecodeResource(1830462854, 1095417577, 1254668318), CallType.Let, modVariables.ini_Ad.RutaReportes & ResourceStringDecoder5.DecodeResource(1587452480, 1095417579, 1254668314) & CallByName(sender, ResourceStringDecoder5.DecodeResource(1622509003, 1095417361, 1254668318), CallType.Get))
            End If
            FrmPrincipal.AbreReporte(sender, e)
        Else
            MsgBox(ResourceStringDecoder5.DecodeResource(801170586, 1095417227, 1254668418), MsgBoxStyle.Critical, ResourceStringDecoder5.DecodeResource(1248020241, 1095417275, 1254668296))
        End If
    End Sub

    ''' <summary>
    ''' Requires at least one employee row. The dialog is modal, so LoadAttendanceData runs only
    ''' after it closes.
    ''' </summary>
    Private Sub OpenManualAttendance(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAsistenciasManuales.Click
        If dgvEmpleados.RowCount > 0 Then
            Dim frm As New FrmAsistenciasManuales
            ' Passes the current mode so the dialog works on the same kind of record as this form.
            frm.IniciaForma(_attendanceMode)
            frm.ShowDialog()
            Call LoadAttendanceData()
        Else
            MsgBox("Debe haber al menos un empleado para poder editar sus datos", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End If
    End Sub

    Private Sub UpdateEmployeeCount()
        ' The Integer row count is converted implicitly to the label text.
        Me.lblCantidadEmpleados.Text = Me.dgvEmpleados.RowCount
    End Sub

    Private Sub UpdateInactivarButtonVisibility(ByVal sender As Object, ByVal e As EventArgs)

        ' The inactivate button is visible only while the active-records filter is checked.
        Me.tsbInactivar.Visible = Me.tsmiFiltroActivas.Checked
    End Sub
    Private Sub UpdateActivarButtonVisibility(ByVal sender As Object, ByVal e As EventArgs)

        ' The activate button is visible only while the inactive-records filter is checked.
        Me.tsbActivar.Visible = Me.tsmiFiltroInactivas.Checked
    End Sub

    Private Sub OpenHelpRoutes(ByVal sender As Object, ByVal e As EventArgs) Handles tsbAyuda.Click
        Dim Formulario As New RutasTempoAyuda
        ' Passes the help file and topic page to open.
        Formulario.ruta_tempoayuda("CT_PERMISO_AD.chm", "Permiso_Asistencias.htm")

    End Sub

    Private Sub ShowRowHeight(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs)
        ' Shows the height of the row carried by the event.
        Me.tsslRenglon.Text = e.Row.Height
    End Sub
    Private Sub ShowColumnWidth(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
        ' Shows the width of the column carried by the event.
        Me.tsslColumna.Text = e.Column.Width
    End Sub

    Private Sub IncreaseColumnWidth(ByVal sender As Object, ByVal e As EventArgs)
        ' Only column 0 changes, one pixel per call. The grid needs at least one column, or
        ' Item(0) throws.
        dgvAsistencias1.Columns.Item(0).Width += 1
    End Sub
    Private Sub DecreaseColumnWidth(ByVal sender As Object, ByVal e As EventArgs)
        dgvAsistencias1.Columns.Item(0).Width -= 1
    End Sub

    Private Sub IncreaseRowHeight(ByVal sender As Object, ByVal e As EventArgs)
        ' Only row 0 changes, one pixel per call. The grid needs at least one row, or Item(0)
        ' throws.
        dgvAsistencias1.Rows.Item(0).Height += 1
    End Sub
    Private Sub DecreaseRowHeight(ByVal sender As Object, ByVal e As EventArgs)
        dgvAsistencias1.Rows.Item(0).Height -= 1
    End Sub

    Private Sub SetExitButtonImage(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Sets the same image as LoadExitButtonImage.
        Me.tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub LoadExitButtonImage(ByVal sender As Object, ByVal e As EventArgs)
        Me.tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub RunUsbExtractionPrimary(ByVal sender As Object, ByVal e As EventArgs)
        If dgvEmpleados.RowCount > 0 Then
            ' The two extraction handlers differ only in the argument passed to
            ' LanzarExtraccion_USB. Both reload the grid afterwards.
            Call FrmPrincipal.LanzarExtraccion_USB(ResourceStringDecoder5.DecodeResource(1394974135, 1095409741, 1254668302))
            LoadAttendanceData()
        Else
            MsgBox("No hay empleados para obtener sus asistencias", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atención !!")
        End If
    End Sub
    Private Sub RunUsbExtractionSecondary(ByVal sender As Object, ByVal e As EventArgs)
        If dgvEmpleados.RowCount > 0 Then
            ' Same flow as the primary variant with a different extraction argument.
            Call FrmPrincipal.LanzarExtraccion_USB(ResourceStringDecoder5.DecodeResource(2053729225, 1095409805, 1254668310))
            LoadAttendanceData()
        Else
            MsgBox("No hay trabajadores para obtener sus asistencias", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Atención !!")
        End If
    End Sub
End Class
End Namespace
