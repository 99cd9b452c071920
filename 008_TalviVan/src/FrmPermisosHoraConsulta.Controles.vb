' Event handlers for a form that lists permits by hour: the cancel button, the filter menu items
' and a date-picker handler all reload the grid through LoadPermisos. privilegios sets the two
' date pickers to today and limits them according to the user's menu privileges. The hour and day
' checkboxes are kept opposite to each other and switch the hour controls on or off. A toolbar
' button opens a modal viewer of employee schedules.
Imports TalviVan.modPrivilegios
Imports System.Data.SqlClient
Imports TalviVan.modVariables
Namespace TalviVan
Partial Public Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form

#Region "TSBFILTRO y TSB AYUDA, TSBIMPRIMIR, TSBCANCELAR, TSBSALIR "

    ''' <summary>
    ''' Cancel only reloads the list; it resets no control itself.
    ''' </summary>
    Private Sub HandleRefreshRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        LoadPermisos()
    End Sub

#Region "Formato de filtros "

    ''' <summary>
    ''' Neither this nor SetDatePickerTags has a Handles clause, so each runs only where attached
    ''' with AddHandler. The reload happens only when the picker's AccessibleDescription equals the
    ''' decoded marker that SetDatePickerTags may have stored.
    ''' </summary>
    Private Sub OnDatePickerTagChanged(ByVal sender As System.Windows.Forms.DateTimePicker, ByVal e As System.EventArgs)
        If sender.AccessibleDescription = ResourceStringLoaderFour.DecodeString(812386673, 443866277, 867678601) Then
            LoadPermisos()
        End If
    End Sub

    Private Sub SetDatePickerTags(ByVal sender As System.Object, ByVal e As System.EventArgs)
        dtpFechaInicial.AccessibleDescription = ResourceStringLoaderFour.DecodeString(1518829364, 443866285, 867678601)
        dtpFechaFinal.AccessibleDescription = ResourceStringLoaderFour.DecodeString(1918551711, 443866273, 867678601)
    End Sub

#End Region

    'Privilegios 
    Public Sub privilegios()
        With Me

            'Privilegios para ver la fecha en la que fue Capturado el registro
            If Not RevisarMenuUsuario(ResourceStringLoaderFour.DecodeString(234569663, 443866603, 867678621), "tsmiFechaNoMayorHoy") Then
                ' The checks run in order, so the second privilege is tested only when the user
                ' holds the first. A user lacking both gets only the cap that stops dates after
                ' today.
                .dtpFechaInicial.Value = Date.Today
                .dtpFechaFinal.Value = Date.Today
                .dtpFechaInicial.MaxDate = Date.Today
                .dtpFechaFinal.MaxDate = Date.Today
            ElseIf Not RevisarMenuUsuario(ResourceStringLoaderFour.DecodeString(1535756693, 443866371, 867678621), "tsmiFechaNoMenorHoy") Then
                .dtpFechaInicial.Value = Date.Today
                .dtpFechaFinal.Value = Date.Today
                .dtpFechaInicial.MinDate = Date.Today
                .dtpFechaFinal.MinDate = Date.Today
            Else
                ' The user holds both privileges, so the dates are reset to today and no bound is
                ' added.
                .dtpFechaInicial.Value = Date.Today
                .dtpFechaFinal.Value = Date.Today
            End If

        End With
    End Sub

#Region "TSBFILTRO y TSB AYyuda, TSBIMPRIMIR, TSBCANCELAR, TSBSALIR "

    Private Sub ToggleCellCheckValue(ByVal sender As System.Windows.Forms.DataGridView, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        ' An empty grid is skipped, so CurrentCell is never read when no row exists.
        If dgvPermisos.Rows.Count > 0 Then

            If sender.CurrentCell.ColumnIndex = 0 Then ' Only handle cell clicks on the invert column.

                sender.CurrentCell.Value = Not sender.CurrentCell.Value

            End If

        End If

    End Sub

#End Region

    Private Sub UpdatePermisosCount() Handles dgvPermisos.Sorted
        ' Counts every row in the grid after a sort, not only the selected rows.
        tsslPermisos.Text = dgvPermisos.RowCount
    End Sub

    Private Sub tsmiPermisoSinGoce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPermisoSinGoce.Click
        LoadPermisos()
        ' Reopening the drop-down keeps the filter menu open, so the user can change several
        ' filters in a row.
        tsbFiltroPermisos.ShowDropDown()
    End Sub

    'Filtro de permisos con goce de sueldo
    Private Sub tsmiPermisoConGoce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPermisoConGoce.Click
        LoadPermisos()
        tsbFiltroPermisos.ShowDropDown()
    End Sub

    'Filtro de permisos activos
    Private Sub tsmiActivas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiActivas.Click
        LoadPermisos()
        tsbFiltroPermisos.ShowDropDown()
    End Sub

    Private Sub tsmiInactivas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiInactivas.Click
        LoadPermisos()
        tsbFiltroPermisos.ShowDropDown()
    End Sub

    'Consultar el detalle de un empleado
    Private Sub OpenConsultaHorario(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbConsultaEmpleadoHorario.Click

        'Traer el DataSet
        Dim frmVisorConsultas As New FrmVisorDeConsultas
        With frmVisorConsultas
            ' The viewer gets an empty SELECT, a table of all employees and the schedule-query
            ' flag before IniciaForma runs.
            .strTipoExtraccionSELECT = String.Empty
            .dtConsulta = LoadAllEmployees()
            .blnConsultaHorario = True
            .IniciaForma(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False, ResourceStringLoaderFour.DecodeString(382530736, 443866281, 867678605))
        End With
        frmVisorConsultas.ShowDialog()
        ' ShowDialog blocks until the viewer closes. A form shown modally is not disposed when it
        ' closes, so it is disposed here.
        frmVisorConsultas.Dispose()

    End Sub

    Private Sub SyncNotaVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPermisoPorDia.CheckedChanged

        lblNota.Visible = chkPermisoPorDia.Checked

    End Sub

    Private Sub OnChkHorasChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbHoras.CheckedChanged

        ' Each handler sets the other box, and the chain stops because setting Checked to its
        ' current value raises no event. For example, unchecking Horas sets Dia to True. Dia's
        ' handler then sets Horas to False, which it already is, and disables the hour controls.
        If chkbHoras.Checked = False Then
            chkbDia.Checked = True
        Else
            chkbDia.Checked = False

            dtpHoraInicial.Enabled = True
            dtpHoraFinal.Enabled = True
            chkPermisoPorDia.Enabled = True
            Label7.Enabled = True
            Label8.Enabled = True

        End If

    End Sub
    Private Sub OnChkDiaChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbDia.CheckedChanged
        If chkbDia.Checked = False Then
            chkbHoras.Checked = True
        Else
            chkbHoras.Checked = False

            ' Whole-day mode turns off the hour range and the per-day option.
            dtpHoraInicial.Enabled = False
            dtpHoraFinal.Enabled = False
            chkPermisoPorDia.Enabled = False
            Label7.Enabled = False
            Label8.Enabled = False
        End If
    End Sub

#End Region

End Class
End Namespace
