' Shows the attendance punches reported by one selected terminal as they arrive. The constructor
' reads the connection and startup settings and checks the license before the controls are built.
' The Load handler then fills two DataViews from the database: one maps enrolment numbers to
' names, and the other lists the terminals that can be connected. tsbConectar_Click opens a serial
' link to the chosen terminal and attaches PasaLog, which adds one grid row per reported punch.
' The remaining handlers keep the record count and the alternating row colours current.
Imports System.ComponentModel

Namespace TempoMonitoreo
Public Class FrmTempoMonitoreo
    Public ZKTFT As New ZKTFT.csTFT
    Private oFilter As Object = False
    Private iIndx As Integer
    ''' <summary>
    ''' Sorted by Checador. PasaLog narrows it with a new RowFilter on each event to find the person
    ''' behind an enrolment number.
    ''' </summary>
    Private dvCheckadas As DataView
    ''' <summary>
    ''' Bound to dgvTerminales. Its Count decides when the bound grid is colored and whether
    ''' connecting is possible at all.
    ''' </summary>
    Private dvTerminales As DataView
    Private bFoundLicense As Boolean = False

    ''' <summary>
    ''' Reads settings, stops without a server, and repeats while the license value is missing and
    ''' the user keeps choosing to resolve it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
' Jump target after the maintenance dialog, so both settings groups are read again and changes
' made in that dialog are seen.
Repeat:
        Call ExtraerVariables_Conexion()
        If Settings.Servidor.ToString.Length = 0 Then
            MsgBox("Servidor no determinado, no se puede seguir.", _
                    MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, _
                    "Identificar Parámetros Preliminares")
            ' Exit Sub here also skips InitializeComponent below.
            Me.Close()
            Exit Sub
        End If

        Call ExtraerVariables_Iniciacion()
        If Settings.LicNoUsuarios <> Nothing Then
            GoTo Seguir
        Else
            If MessageBox.Show("No se detecto la licencia, desea resolver?", _
                    "Identificar Parámetros Preliminares", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' The dialog is modal, so the settings are re-read only after it closes.
                Dim frm As New TempoMantenimiento.FrmMantenimiento
                frm.ShowDialog()
                GoTo Repeat
            End If
        End If
        ' Reached only when no license value was found and the user answered No. A found license
        ' jumps to Seguir past this line and leaves the flag False.
        bFoundLicense = True
Seguir:
        InitializeComponent()
    End Sub

    Private strNombre As String = String.Empty
    Private strNumChecador As String = String.Empty

    Private Sub FrmTempoMonitoreo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Lets pending window messages run before the database queries.
        My.Application.DoEvents()
        ' Closes the form when the constructor set bFoundLicense, that is, when the license was
        ' missing and not resolved.
        If bFoundLicense Then Me.Close() : Exit Sub

        Dim sSQL As String
        sSQL = "SELECT Nombre, Checador FROM AsigChecador " & _
                    "WHERE UsuarioTempo = 1"
        dvCheckadas = New DataView(Obtener_dsDeSQL(sSQL, "", "", "", Settings.NombreDelSistemaChecador, Settings.BaseDatosInstanciaTalviVan, True).Tables(0), _
                                            "", "Checador", DataViewRowState.CurrentRows)

        ' Unbound columns: PasaLog fills them by position.
        dgvMonitoreo.Columns.Add("Usuario", "Usuario")
        dgvMonitoreo.Columns.Add("Fecha", "Fecha")
        dgvMonitoreo.Columns.Add("Hora", "Hora")
        dgvMonitoreo.Columns.Add("Código", "Código")

        dgvMonitoreo.Columns("Usuario").Width = 50
        dgvMonitoreo.Columns("Fecha").Width = 200
        dgvMonitoreo.Columns("Hora").Width = 50
        dgvMonitoreo.Columns("Código").Width = 100

        ' The WHERE tests A columns, so a terminal with no matching assignment row yields NULLs
        ' and is dropped despite the LEFT JOIN. A terminal with several qualifying assignments
        ' appears once per assignment.
        sSQL = "SELECT T.ID AS 'Clave', T.TerminalDesc AS 'Descripción', T.Checador AS 'Chequeo', " & _
                        "T.Velocidad, T.SerialPort AS 'Puerto', T.Tipo " & _
                    "FROM Terminales AS T LEFT JOIN AsigChecador AS A " & _
                    "ON A.Checador = T.ID " & _
                    "WHERE " & _
                        "A.UsuarioOnline = 1 " & _
                        "AND T.Checador <> -1 " & _
                        "AND A.Activo = 1 " & _
                    "ORDER BY TerminalDesc"
        dvTerminales = New DataView(Obtener_dsDeSQL(sSQL, "", "", "", Settings.NombreDelSistemaChecador, Settings.BaseDatosInstanciaTalviVan, True).Tables(0), _
                                            "", "Clave", _
                                            DataViewRowState.CurrentRows)

        dgvTerminales.DataSource = dvTerminales
        ' Indexes follow the SELECT order: Velocidad, Puerto and Tipo are hidden, but
        ' tsbConectar_Click still reads them by name. Reordering the query changes which columns
        ' are hidden.
        dgvTerminales.Columns(3).Visible = False
        dgvTerminales.Columns(4).Visible = False
        dgvTerminales.Columns(5).Visible = False
        dgvTerminales.Columns(0).Width = 170
        dgvTerminales.Columns(1).Width = 100
        dgvTerminales.Columns(2).Width = 100

        ' With no terminals the connect button stays off, so tsbConectar_Click cannot run.
        If dvTerminales.Count = 0 Then
            tsbConectar.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Event handler for the device's transactions. Of its arguments, only the enrolment number and
    ''' hour, minute and second reach the grid.
    ''' </summary>
    Private Sub PasaLog(ByVal sEnrollNumber As String, ByVal iIsInValid As Integer, _
        ByVal iAttState As Integer, ByVal iVerifyMethod As Integer, _
        ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer, _
        ByVal iHour As Integer, ByVal iMinute As Integer, ByVal iSecond As Integer, ByVal iWorkCode As Integer)

        ' Doubling single quotes keeps the number inside the filter's string literal: O'1 becomes
        ' 'O''1'.
        dvCheckadas.RowFilter = "Checador = '" & Replace(sEnrollNumber, "'", "''") & "'"
        ' The first matching row wins. With no match, the row shows "Desconocido" and "???". The
        ' two fields keep the last event's values between calls.
        If dvCheckadas.Count > 0 Then
            strNombre = dvCheckadas(0).Item("Nombre")
            strNumChecador = dvCheckadas(0).Item("Checador")
        Else
            strNombre = "Desconocido"
            strNumChecador = "???"
        End If

        ' Values go to Usuario, Fecha, Hora and Código in that order. The time is zero-padded, so
        ' 9, 5, 7 becomes "09:05:07".
        dgvMonitoreo.Rows.Add(strNombre, strNumChecador, sEnrollNumber, _
                    iHour.ToString.PadLeft(2, "0") & ":" & iMinute.ToString.PadLeft(2, "0") & ":" & iSecond.ToString.PadLeft(2, "0"))
        ' Padding makes text order equal clock order, so the latest time of day sorts to the top.
        dgvMonitoreo.Sort(dgvMonitoreo.Columns("Código"), ComponentModel.ListSortDirection.Descending)

        Call ColorearGRILLA(dgvMonitoreo, Color.White, Color.Lavender)

        dgvMonitoreo.Refresh()
    End Sub
    Private Sub tsbConectar_Click(sender As System.Object, e As System.EventArgs) Handles tsbConectar.Click
        ' The selected terminal is reached by its serial link (port "COMn" or n, speed) under its
        ' Chequeo number; its punches then arrive one by one through PasaLog. With no terminal
        ' selected there is nothing to connect to.
        If dgvTerminales.CurrentRow Is Nothing Then Exit Sub
        Dim iNumero As Integer = CInt(dgvTerminales.CurrentRow.Cells("Chequeo").Value)
        ' Accepts "COM3", "com3" or "3": uppercasing and removing COM leaves "3", and Val gives 3.
        Dim iPuerto As Integer = CInt(Val(Replace(UCase(dgvTerminales.CurrentRow.Cells("Puerto").Value.ToString), "COM", "")))
        Dim iVelocidad As Integer = CInt(dgvTerminales.CurrentRow.Cells("Velocidad").Value)

        ' AndAlso registers for events only after the link opens, and PasaLog is attached only
        ' when both calls succeed.
        If AttendanceDevice.Connect_Com(iPuerto, iNumero, iVelocidad) AndAlso AttendanceDevice.RegEvent(iNumero, 65535) Then
            AddHandler AttendanceDevice.OnAttTransactionEx, AddressOf PasaLog
            tslEstadoCD.Text = "Conectado"
            tslTerminal.Text = iNumero.ToString.PadLeft(2, "0")
            tssTerminal.Visible = True
            tslTerminalLeyenda.Visible = True
            tslTerminal.Visible = True
            ' One link at a time: the button stays off while connected.
            tsbConectar.Enabled = False
        Else
            MsgBox("No se pudo conectar con la terminal " & dgvTerminales.CurrentRow.Cells("Descripción").Value.ToString & ".", _
                    MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Conectar Terminal")
        End If
    End Sub
    Private Sub tsbLimpiarPantalla_Click(sender As System.Object, e As System.EventArgs) Handles tsbLimpiarPantalla.Click
        ' Only clears the display; the terminal link and handler stay in place.
        dgvMonitoreo.Rows.Clear()
    End Sub
    Private Sub dgvTerminales_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTerminales.Sorted
        Call ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
    End Sub
    Private Sub dgvMonitoreo_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMonitoreo.Sorted
        Call ColorearGRILLA(dgvMonitoreo, Color.White, Color.Lavender)
    End Sub
    Private Sub dgvMonitoreo_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvMonitoreo.RowsAdded
        ' Converts the grid's row count to text implicitly, matching the removal handler below.
        tslRegistrosConteo.Text = dgvMonitoreo.Rows.Count
    End Sub
    Private Sub dgvMonitoreo_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvMonitoreo.RowsRemoved
        tslRegistrosConteo.Text = dgvMonitoreo.Rows.Count
    End Sub
    Private Sub dgvTerminales_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvTerminales.RowsAdded
        ' Colors once, when the bound grid holds as many rows as dvTerminales, rather than after
        ' every added row.
        If dgvTerminales.Rows.Count = dvTerminales.Count Then
            Call ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
        End If
    End Sub
    Private Sub chkPermanecerArriba_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPermanecerArriba.CheckedChanged
        If chkPermanecerArriba.Checked Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If

    End Sub
    Private Sub tsbAyuda_Click(sender As System.Object, e As System.EventArgs) Handles tsbAyuda.Click

        ' Looks for a local help file under the application folder and opens the topic named after
        ' the form.
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\Ayuda\TempoAyuda.CHM") Then
            Help.ShowHelp(Me, My.Application.Info.DirectoryPath & "\Ayuda\TempoAyuda.CHM", _
                            Me.Name + ".htm")
        Else
            ' Without the file, a Yes answer points a new WebBrowser control at the online help
            ' address.
            If MsgBox("Archivo de ayuda no encontrado, desea resolver?", _
                        MsgBoxStyle.Information + MsgBoxStyle.YesNo, _
                        "Configurar Contraseña de DVR's") = MsgBoxResult.Yes Then

                MsgBox("Abriendo la ayuda en linea.", _
                            MsgBoxStyle.Information, "Ayuda Solicitada")

                Dim sViewerHelp As New WebBrowser

                sViewerHelp.Url = New System.Uri("http://www.help.example/AyudaOnline/#Menu#")
                sViewerHelp.AllowNavigation = True
                sViewerHelp.ScriptErrorsSuppressed = True

            End If
        End If

    End Sub
End Class
End Namespace
