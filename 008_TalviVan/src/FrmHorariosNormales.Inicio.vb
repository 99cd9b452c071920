' Prepares and runs a schedule capture form whose behaviour depends on the mode string `strModo`,
' and handles its focus, centering, reset, closing and key events. `IniciarForma` fills the
' combos, clears the capture, builds the table structure and refreshes the dataset before
' branching on the mode. `INSERTAR` asks for the next identifier, while the other modes load the
' record from the server and some of them lock editing. `ResetScreen` reads the first row of
' `_horarioView` to fill the status strip. The `AccessibleDescription` of `dtpEntradaTurno` serves
' as a state marker moving through `Default`, `BeforeInsert` and `INSERT`.
Imports System.Data
Imports System.Drawing.Printing
Imports System.Data.DataRow
Imports System.ComponentModel
Imports System.Transactions
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    Private Sub dtpEntradaTurno_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpEntradaTurno.GotFocus
        ' Shows a status-strip hint each time the shift entry picker gains focus; the text comes
        ' from a decoded resource string.
        tsslMensaje.Text = ResourceStringDecoder52.Decode(1168699791, 458407435, 1887239621)
    End Sub

    Public Sub IniciarForma()
        dtpEntradaTurno.AccessibleDescription = "Default"

        Call InicializarCombos()
        Call LimpiarCaptura()

        Call CrearEstructuraDataTable()
        Call RefrescaDataSet()

        ' The mode comparisons are exact and case-sensitive; an unmatched value leaves the
        ' controls as initialization left them, but `ClearMemory` still runs.
        If strModo = "INSERTAR" Then
            LblStatusHorarioMaestro.Visible = False
            LblStatusHorarioMaestroPic.Visible = False
            cmbAplicaTurno.Enabled = True
            ' Insert mode hides the status labels and requests the next identifier, since no
            ' stored record is loaded.
            Me.LoadNextIdentifier(ResourceStringDecoder52.Decode(1545993222, 458388485, 1887239679))
        ElseIf strModo = "MODIFICAR" Then
            Call PoblarTablaDelServidor()
            LblStatusHorarioMaestro.Visible = True
            LblStatusHorarioMaestroPic.Visible = True
            cmbAplicaTurno.Enabled = True
        ElseIf strModo = "ELIMINARREGISTRO" Then
            Call PoblarTablaDelServidor()
            ' Delete and query modes share the same setup: save and cancel are disabled, the
            ' schedule text is read-only and the shift combo is disabled.
            tsbGrabar.Enabled = False
            tsbCancelar.Enabled = False
            txtHorario.ReadOnly = True
            LblStatusHorarioMaestro.Visible = True
            LblStatusHorarioMaestroPic.Visible = True
            cmbAplicaTurno.Enabled = False
        ElseIf strModo = "CONSULTAR" Then
            Call PoblarTablaDelServidor()
            tsbGrabar.Enabled = False
            tsbCancelar.Enabled = False
            txtHorario.ReadOnly = True
            LblStatusHorarioMaestro.Visible = True
            LblStatusHorarioMaestroPic.Visible = True
            cmbAplicaTurno.Enabled = False
        End If

        ' Runs after every mode branch, just as it does when the form closes.
        ClearMemory()

    End Sub

    Private Sub FormClosingCleanup(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Call ClearMemory()
    End Sub

    Private Sub CenterForm(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Works out to (H - h) / 2 + 27, so the form sits 27 pixels below true centre; with H =
        ' 1040 and h = 600, Top becomes 247 instead of 220.
        Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    Private Sub ResetScreen(ByVal sender As Object, ByVal e As System.EventArgs)

        tsbSalir.Visible = False

        dtpEntradaTurno.AccessibleDescription = "BeforeInsert"

        Call Me.LimpiarCaptura()

        Call modFunciones.ColorearGRILLA(dgvHorariosNormales, System.Drawing.Color.White, System.Drawing.Color.Lavender)

        septsslMensaje.Visible = True
        tsslMensaje.Visible = True
        sepFechaRegistro.Visible = False
        tsslFechaRegistro.Visible = False
        sepFechaModificacion.Visible = False
        tsslFechaModificacion.Visible = False

        ' Dates go into the strip only for an active record, and the modification text is added
        ' only when that column is not DBNull. Day and month names follow the current culture and
        ' are upper-cased.
        If strModo = "MODIFICAR" And Me.intIdEmpleadoRegistradoDesdeEventos <> -1 Then
            If LblStatusHorarioMaestro.Text.Trim.ToUpper = "ACTIVO" Then
                tsslFechaRegistro.Text = "CAPTURADO " & Format(CType(_horarioView(0).Item("dtmFechaRegistro"), Date), "dddd dd 'DE' MMMM 'DE' yyyy").ToUpper & " A LAS " & Format(CType(_horarioView(0).Item("dtmFechaHoraRegistro"), Date), "HH:mm")
                tsslFechaModificacion.Text = ""

                If Not IsDBNull(_horarioView(0).Item("dtmFechaModificacion")) Then tsslFechaModificacion.Text = "ACTUALIZADO " & Format(CType(_horarioView(0).Item("dtmFechaModificacion"), Date), "dddd dd 'DE' MMMM 'DE' yyyy").ToUpper & " A LAS " & Format(CType(_horarioView(0).Item("dtmFechaHoraModificacion"), Date), "HH:mm")
                septsslMensaje.Visible = False
                tsslMensaje.Visible = False
                sepFechaRegistro.Visible = True
                tsslFechaRegistro.Visible = True
                sepFechaModificacion.Visible = True
                tsslFechaModificacion.Visible = True
            End If
        End If

        ' When the view has rows, the registration text is rewritten and shown in any mode,
        ' overriding the hidden state set above.
        If _horarioView.Count > 0 Then
            sepFechaRegistro.Visible = True
            tsslFechaRegistro.Visible = True
            tsslFechaRegistro.Text = "CAPTURADO " & Format(CType(_horarioView(0).Item("dtmFechaRegistro"), Date), "dddd dd 'DE' MMMM 'DE' yyyy").ToUpper & " A LAS " & Format(CType(_horarioView(0).Item("dtmFechaHoraRegistro"), Date), "HH:mm")
        End If

        dgvHorariosNormales.AccessibleDescription = String.Empty
        ' The marker switches to `INSERT` before `CalcularHoras` runs.
        dtpEntradaTurno.AccessibleDescription = "INSERT"
        Call CalcularHoras()

        tsslNumeroDeElementos.Text = Format(dgvHorariosNormales.RowCount, ResourceStringDecoder52.Decode(293218688, 458388543, 1887239665))

        txtHorario.Focus()

    End Sub

    Private Sub HandleKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Holding Ctrl, Alt and Shift with any key opens the exceptions form with the last script.
        If e.Control And e.Alt And e.Shift Then
            LanzarFormaDeExcepciones_SCRIPT("Script", strUltimoScript)
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape closes the form only after the user answers Yes.
            If MsgBox("¿ Estás seguro de querer salir de esta forma ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ATENCION") = MsgBoxResult.Yes Then Me.Close()
        End If
    End Sub

End Class
End Namespace
