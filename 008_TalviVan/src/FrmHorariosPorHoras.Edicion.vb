' Handles editing on the hours-based schedule form: it totals the grid's working hours, copies the
' selected grid row back into the capture controls, and responds to toolbar and status-strip
' clicks. The cancel, creation-date and modification-date handlers all read _dataSetHorarios. Each
' treats any exception while touching it as "not signed in". LoadNextId reads the highest ID from
' tblHorariosPersonal into _dataSet and shows the next number in lblID.
Imports System.DateTime
Imports System.Math
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.strings


Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the Clmn_HorasLaborales text of every grid row whose Clmn_LaborDescanso cell equals
    ''' "False", with each value converted to seconds. It then shows the total as hours and minutes.
    ''' </summary>
    Public Sub CalcularSumaHorasLaborales()

        ' Reset first so that an empty grid or a zero total leaves "00:00" displayed.
        txtSumaHorasLaborales.Text = "00:00"
        Dim lContadorSegundos As Long = 0

        If dgvHorariosPorHoras.Rows.Count > 0 Then
            For nRow As Integer = 0 To dgvHorariosPorHoras.Rows.Count - 1
                If dgvHorariosPorHoras.Item("Clmn_LaborDescanso ", nRow).Value = "False" Then
                    lContadorSegundos += CalculoEnSegundos(dgvHorariosPorHoras.Item("Clmn_HorasLaborales ", nRow).Value.ToString().Trim())
                End If
            Next

            If lContadorSegundos > 0 Then txtSumaHorasLaborales.Text = ConvertirSegundosEnHorasMinutosString(lContadorSegundos)
        End If

    End Sub

    ''' <summary>
    ''' Loads the grid's current row into the capture controls so it can be edited. With no current
    ''' row, CurrentRow is Nothing and these accesses throw.
    ''' </summary>
    Public Sub DisponerDeCapturaParaSuModificacion()

        With dgvHorariosPorHoras

            cmbDiaEntradaTurno.Text = .Item("Clmn_DiaEntrada ", .CurrentRow.Index).Value.ToString().Trim()
            ' The hour cell and the format cell are joined with a space, and that string is
            ' implicitly converted to the picker's DateTime; text that doesn't parse throws.
            dtpEntradaTurno.Value = Format(.Item("Clmn_HoraEntrada ", .CurrentRow.Index).Value) & " " &
                                    .Item("Clmn_FormatoEntrada ", .CurrentRow.Index).Value

            cmbDiaSalidaTurno.Text = .Item("Clmn_DiaSalida ", .CurrentRow.Index).Value.ToString().Trim()
            dtpSalidaTurno.Value = Format(.Item("Clmn_HoraSalida ", .CurrentRow.Index).Value) & " " &
                                   .Item("Clmn_FormatoSalida ", .CurrentRow.Index).Value

            txtHorasLaboralesDelDia.Text = .Item("Clmn_HorasLaborales ", .CurrentRow.Index).Value
            txtReferencia.Text = .Item("Clmn_Referencia ", .CurrentRow.Index).Value
            cmbAplicaTurno.Text = .Item("Clmn_Aplica ", .CurrentRow.Index).Value
            ' Called only after both pickers hold the row's values.
            ReorganizarMaxMinDTPs()
        End With

    End Sub

    Private Sub HandleReloadClick(sender As Object, e As EventArgs) Handles tsbCancelar.Click

        ' The table access is only a probe: if _dataSetHorarios or its first table can't be
        ' reached, the exception path prompts the user to sign in and leaves the handler.
        Try
            If Me._dataSetHorarios.Tables(0).Rows.Count < 0 Then Exit Try
        Catch ex As Exception
            MsgBox("Inicie Sesion", MsgBoxStyle.Information, "TalviVan")
            Exit Sub
        End Try

        If MsgBox("¿Desea cancelar la captura?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "TalviVan") = MsgBoxResult.Yes Then
            Me.LimpiarCaptura()
            ' Capture rows are discarded before reloading from the server, so the grid then shows
            ' only server data; txtHorario takes the first schedule row's Horario.
            Me._scheduleTable.Rows.Clear()
            If Me._scheduleView.Count > 0 Then
                Me.PoblarTablaDelServidor()
                Me.txtHorario.Text = Me._scheduleView(0)("Horario").ToString().Trim()
            End If
            ' Pads the count to four digits, e.g. 7 rows shows "0007".
            tsslNumeroDeElementos.Text = Format(dgvHorariosPorHoras.RowCount, "0000")
        End If
    End Sub

    Private Sub ShowTable5Notice(sender As Object, e As EventArgs) Handles tsslFechaRegistro.Click

        Try
            ' Same probe as the cancel handler, against table 5, whose first row's Fecha is shown
            ' uppercased.
            If Me._dataSetHorarios.Tables(5).Rows.Count < 0 Then Exit Try
        Catch ex As Exception
            MsgBox("Inicie Sesion", MsgBoxStyle.Information, "TalviVan")
            Exit Sub
        End Try

        If Me._dataSetHorarios.Tables(5).Rows.Count = 0 Then
            MsgBox("No existe un registro seleccionado.", MsgBoxStyle.Information, "TalviVan")
        Else
            MsgBox("Registro creado el " & Me._dataSetHorarios.Tables(5).Rows(0)("Fecha").ToString().ToUpper(), MsgBoxStyle.Information, "TalviVan")
        End If
    End Sub

    Private Sub ShowTable6Notice(sender As Object, e As EventArgs) Handles tsslFechaModificacion.Click

        Try
            ' Same probe against table 6, whose first row's Modificado value is shown.
            If Me._dataSetHorarios.Tables(6).Rows.Count < 0 Then Exit Try
        Catch ex As Exception
            MsgBox("Inicie Sesion", MsgBoxStyle.Information, "TalviVan")
            Exit Sub
        End Try

        If Me._dataSetHorarios.Tables(6).Rows.Count = 0 Then
            MsgBox("Sin registros.", MsgBoxStyle.Information, "TalviVan")
        Else
            MsgBox("Registro modificado el " & Me._dataSetHorarios.Tables(6).Rows(0)("Modificado").ToString().ToUpper(), MsgBoxStyle.Information, "TalviVan")
        End If
    End Sub

    Private Sub OpenHelpFolder(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim NewTempoAyuda As New RutasTempoAyuda()
        NewTempoAyuda.ruta_tempoayuda(VariablesDeIniciacion.TempoAyuda.IdSistemaTempoAyuda, VariablesDeIniciacion.TempoAyuda.NombreSistemaTempoAyuda)
    End Sub

    Private Sub HandleExitClick(sender As Object, e As EventArgs) Handles tsbSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Fires on every mouse move over the button; the MouseLeave handler below restores the
    ''' closed-door image.
    ''' </summary>
    Private Sub OnExitButtonMouseEnter(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub OnExitButtonMouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub

    Private Sub OnNoOpClick(sender As Object, e As EventArgs) Handles lblBETA.Click

    End Sub

    ''' <summary>
    ''' Overwrites _dataSet with the IDs in descending order, so row 0 holds the highest. For
    ''' example, a top ID of 41 shows 42, and an empty table shows 1.
    ''' </summary>
    Private Sub LoadNextId()

        Dim cSelect As String = String.Empty
        cSelect = "SELECT ID FROM tblHorariosPersonal ORDER BY ID DESC"

        _dataSet = Obtener_dsDeSQL(cSelect, "tblHorariosPersonal", "tblHorariosPersonal", "tblHorariosPersonal", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

        If _dataSet.Tables(0).Rows.Count > 0 Then
            Dim nID As Integer = Convert.ToUInt32(_dataSet.Tables(0).Rows(0)("ID")) + 1
            Me.lblID.Text = nID
        Else
            Me.lblID.Text = 1
        End If

    End Sub

End Class
End Namespace
