' Manages the capture line of a manual-attendance form. It clears the time, remarks and
' granting-user fields, reloads and recolors the two event grids, switches the capture controls on
' and off, and turns Enter and Delete keypresses into menu actions. Key handling routes through
' HabilitarMenuEventosManuales with a button name, after checking that a new capture is not dated
' before CapturedAt. CapturaValida gates a date-range action and blocks it while manually added
' rows await saving. CrearEstructura_EventosManuales gives three tables one identical seven-column
' schema.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient

Namespace TalviVan
Partial Public Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the capture fields to CapturedAt and empty text. It then reloads the employee event
    ''' grid from the server unless its AccessibleDescription is "Formato_Consulta", so a grid in
    ''' that mode keeps its current contents. Coloring runs in both cases.
    ''' </summary>
    Private Sub ResetEventsGrid()
        dtpHora.Value = CapturedAt
        txtObservaciones.Text = String.Empty
        lblOtorgante.Text = String.Empty

        If dgvEventosManualesPorEmpleado.AccessibleDescription <> "Formato_Consulta" Then
            PoblarTablaDelServidor()
        End If

        ColorearGRILLA(dgvEventosManualesPorEmpleado, Color.White, Color.Lavender)
        ColorizeRows(dgvEventosManualesPorEmpleado)
    End Sub
    ''' <summary>
    ''' Performs the same reset as ResetEventsGrid, but on the manual-events grid. The While loop
    ''' makes exactly one pass because Exit Sub ends it.
    ''' </summary>
    Private Sub ResetManualGrid()

        While True
            dtpHora.Value = CapturedAt
            txtObservaciones.Text = String.Empty
            lblOtorgante.Text = String.Empty

            If dgvEventosManualesPorEmpleadoManuales.AccessibleDescription <> "Formato_Consulta" Then
                PoblarTablaDelServidorManuales()
            End If

            ColorearGRILLA(dgvEventosManualesPorEmpleadoManuales, Color.White, Color.Lavender)
            ColorizeRows(dgvEventosManualesPorEmpleadoManuales)
            Exit Sub
        End While

    End Sub
    ''' <summary>
    ''' True enables and False disables the start date, time and remarks controls together, so they
    ''' are never left in mixed states by this call.
    ''' </summary>
    Public Sub DesbloquearLineaDeCaptura(pAccion As Boolean)

        dtpFechaInicial.Enabled = pAccion
        dtpHora.Enabled = pAccion
        txtObservaciones.Enabled = pAccion

    End Sub
    Private Sub OnEnableMenuClicked(sender As Object, e As EventArgs)
        HabilitarMenuEventosManuales("btnCargaEventosManuales")
    End Sub
    Private Sub OnRefreshMenuClicked(sender As Object, e As EventArgs)
        HabilitarMenuEventosManuales("btnCapturasAnterioresManuales")
    End Sub

    Private Sub HandleGridKeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

        ' Ctrl+Up is only marked handled and triggers no further action.
        If e.Control = True And e.KeyCode = Keys.Up Then
            e.Handled = True
        End If
        ' Enter and Delete act only while the employee list is hidden. Otherwise they are marked
        ' handled and do nothing else.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If dgvEmpleados.Visible = False Then
                ' This check applies only when earlier captures are not being viewed. Then a
                ' current row whose Fecha is before CapturedAt blocks the add. For example, Fecha
                ' at 08:00 with CapturedAt at 09:00 shows the warning and returns before
                ' btnAltasManuales is requested.
                If blnEventosManualesAnteriores = False Then
                    ' Needs a current row; with none, CurrentRow is Nothing and the check is
                    ' skipped.
                    If dgvEventosManualesPorEmpleado.CurrentRow IsNot Nothing AndAlso CDate(dgvEventosManualesPorEmpleado.Item("Fecha", dgvEventosManualesPorEmpleado.CurrentRow.Index).Value) < CapturedAt Then
                        MsgBox("No es posible registrar capturas menores a la última, para consultar capturas anteriores haga clic en: Opciones > Consultar > Capturas Anteriores", MsgBoxStyle.Exclamation, "Sistema: " & NombreSistema)
                        Exit Sub
                    End If
                End If

                HabilitarMenuEventosManuales("btnAltasManuales")
            End If

        End If
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            If dgvEmpleados.Visible = False Then
                HabilitarMenuEventosManuales("btnBajasManuales")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows a message and returns False in either failing case; otherwise it returns True. The
    ''' loop always exits on its first pass.
    ''' </summary>
    Public Function CapturaValida() As Boolean

        While True
            Dim optReturn As Boolean = False
            ' Both dates are reduced to yyyyMMdd integers, so the time of day is ignored. A start
            ' later in the day than an end on the same date still passes, while any later start
            ' day fails.
            If CInt(Format(dtpFechaInicialAgr.Value, "yyyyMMdd")) > CInt(Format(dtpFechaFinalAgr.Value, "yyyyMMdd")) Then
                MsgBox("La fecha inicial no puede ser menor que la final, favor de checar", MsgBoxStyle.Exclamation, "Sistema: " & NombreSistema)
                Return optReturn
            End If

            ' And evaluates both sides. The check fails only when ActiveFilter is "T" and the
            ' manual grid holds at least one row.
            If ActiveFilter = "T" And dgvEventosManualesPorEmpleadoManuales.Rows.Count > 0 Then
                MsgBox("Se ha agregado algún dato de manera manual, favor de guardar", MsgBoxStyle.Exclamation, "Sistema: " & NombreSistema)
                Return optReturn
            End If

            optReturn = True
            Return optReturn
        End While

        Return False
    End Function

    ''' <summary>
    ''' Resets only the three capture fields and reloads no grid, unlike the two Reset methods.
    ''' </summary>
    Public Sub LimpiarCaptura()
        While True

            dtpHora.Value = CapturedAt
            txtObservaciones.Text = String.Empty
            lblOtorgante.Text = String.Empty
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Rebuilds all three tables with the same column names, types and order, so their rows share
    ''' one layout.
    ''' </summary>
    Public Sub CrearEstructura_EventosManuales()
        ManualEventRows.Columns.Clear()
        ManualEventRows.Columns.Add(New DataColumn("intEm_IdEmpleadoPertenece", GetType(Integer)))
        ManualEventRows.Columns.Add(New DataColumn("intDia_IdDia", GetType(Integer)))
        ManualEventRows.Columns.Add(New DataColumn("intAC_IdTipoAsistencia", GetType(Integer)))
        ManualEventRows.Columns.Add(New DataColumn("dtmHora", GetType(Date)))
        ManualEventRows.Columns.Add(New DataColumn("strObservaciones", GetType(String)))
        ManualEventRows.Columns.Add(New DataColumn("strEm_Match", GetType(String)))
        ManualEventRows.Columns.Add(New DataColumn("strEm_IdUsuario", GetType(String)))
        ' Rows are cleared after the columns are rebuilt, leaving each table empty.
        ManualEventRows.Rows.Clear()

        EmployeeEventRows.Columns.Clear()
        EmployeeEventRows.Columns.Add(New DataColumn("intEm_IdEmpleadoPertenece", GetType(Integer)))
        EmployeeEventRows.Columns.Add(New DataColumn("intDia_IdDia", GetType(Integer)))
        EmployeeEventRows.Columns.Add(New DataColumn("intAC_IdTipoAsistencia", GetType(Integer)))
        EmployeeEventRows.Columns.Add(New DataColumn("dtmHora", GetType(Date)))
        EmployeeEventRows.Columns.Add(New DataColumn("strObservaciones", GetType(String)))
        EmployeeEventRows.Columns.Add(New DataColumn("strEm_Match", GetType(String)))
        EmployeeEventRows.Columns.Add(New DataColumn("strEm_IdUsuario", GetType(String)))
        EmployeeEventRows.Rows.Clear()

        StagingRows.Columns.Clear()
        StagingRows.Columns.Add(New DataColumn("intEm_IdEmpleadoPertenece", GetType(Integer)))
        StagingRows.Columns.Add(New DataColumn("intDia_IdDia", GetType(Integer)))
        StagingRows.Columns.Add(New DataColumn("intAC_IdTipoAsistencia", GetType(Integer)))
        StagingRows.Columns.Add(New DataColumn("dtmHora", GetType(Date)))
        StagingRows.Columns.Add(New DataColumn("strObservaciones", GetType(String)))
        StagingRows.Columns.Add(New DataColumn("strEm_Match", GetType(String)))
        StagingRows.Columns.Add(New DataColumn("strEm_IdUsuario", GetType(String)))
        StagingRows.Rows.Clear()
    End Sub
End Class
End Namespace
