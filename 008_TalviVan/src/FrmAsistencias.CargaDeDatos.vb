' Shows nine consecutive days of attendance records around a center date held in dtpFecha5, for
' one of two modes: "Chequeo" or "Comedor". IniciarForma stores the mode in _attendanceMode, then
' LoadEmployees fills the employee grid from the mode's query and calls LoadAttendanceData.
' LoadAttendanceData sends the center date and the checked state of each filter menu item to the
' mode's record query, stores the result in _dataSetChecadas and hands off to LoadAttendanceGrids.
' The day and date labels are recomputed from dtpFecha5 as offsets from -4 to +4, and the arrow
' labels page that window nine days at a time.
Imports System.Data.SqlClient
Namespace TalviVan
Partial Public Class FrmAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label pairs lblFechaN and lblDiaN are numbered 1 to 9 for the days of the window; position 5
    ''' is dtpFecha5 itself, position N shows the day N - 5 days away.
    ''' </summary>
    Friend WithEvents lblFecha6 As System.Windows.Forms.Label
    Friend WithEvents lblDia6 As System.Windows.Forms.Label
    Friend WithEvents lblDia5 As System.Windows.Forms.Label
    Friend WithEvents lblFecha4 As System.Windows.Forms.Label
    Friend WithEvents lblDia4 As System.Windows.Forms.Label
    Friend WithEvents lblFecha3 As System.Windows.Forms.Label
    Friend WithEvents lblDia3 As System.Windows.Forms.Label
    Friend WithEvents lblFecha2 As System.Windows.Forms.Label
    Friend WithEvents lblDia2 As System.Windows.Forms.Label
    Friend WithEvents lblFecha1 As System.Windows.Forms.Label
    Friend WithEvents lblDia1 As System.Windows.Forms.Label
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Each filter item's Checked state is sent as a query parameter by LoadAttendanceData, so a
    ''' new filter item needs a matching parameter there.
    ''' </summary>
    Friend WithEvents tsmiFiltroHuella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroRostro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroAutomatica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroActivas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroInactivas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroTarjeta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroCompuesto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFiltroAccMovil As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFiltroWhatsApp As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Fills the full date captions for every position except 5, using the same offsets as the
    ''' SetDayNLabel handlers so each caption matches its day-name label. StrConv ProperCase
    ''' capitalizes each word of the es-MX text, so both the weekday and the month abbreviation
    ''' start with a capital.
    ''' </summary>
    Private Sub UpdateAllDateLabels(sender As Object, e As EventArgs)
        lblFecha1.Text = StrConv(DateAdd(DateInterval.Day, -4, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
        lblFecha2.Text = StrConv(DateAdd(DateInterval.Day, -3, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
        lblFecha3.Text = StrConv(DateAdd(DateInterval.Day, -2, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
        lblFecha4.Text = StrConv(DateAdd(DateInterval.Day, -1, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)

        lblFecha6.Text = StrConv(DateAdd(DateInterval.Day, 1, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
        lblFecha7.Text = StrConv(DateAdd(DateInterval.Day, 2, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
        lblFecha8.Text = StrConv(DateAdd(DateInterval.Day, 3, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
        lblFecha9.Text = StrConv(DateAdd(DateInterval.Day, 4, dtpFecha5.Value).ToString("dddd dd MMM yyyy", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub


    Private Sub SetDay1Label(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblDia1.Text = StrConv(DateAdd(DateInterval.Day, -4, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    Private Sub SetDay2Label(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblDia2.Text = StrConv(DateAdd(DateInterval.Day, -3, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    Private Sub SetDay3Label(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblDia3.Text = StrConv(DateAdd(DateInterval.Day, -2, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    Private Sub SetDay4Label(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblDia4.Text = StrConv(DateAdd(DateInterval.Day, -1, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    ''' <summary>
    ''' Runs on form Load, so day 5 gets its name before any navigation. Attendance is loaded here
    ''' only when the employee grid already has rows, so an empty grid never triggers the record
    ''' query.
    ''' </summary>
    Private Sub SetDay5Label(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblDia5.Text = StrConv(dtpFecha5.Value.ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)

        If dgvEmpleados.RowCount > 0 Then
            LoadAttendanceData()
            ' dgvEmpleados is passed as the sender and Nothing as the event arguments, so the
            ' handler runs as if the employee grid had raised it.
            ClearOtherSelections(dgvEmpleados, Nothing)

        End If
    End Sub
    Private Sub SetDay6Label(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblDia6.Text = StrConv(DateAdd(DateInterval.Day, 1, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    ''' <summary>
    ''' Unlike the other day-name setters, positions 8 and 9 refresh whenever their date caption
    ''' text changes, so UpdateAllDateLabels also updates these day names.
    ''' </summary>
    Private Sub SetDay8Label(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFecha8.TextChanged
        lblDia8.Text = StrConv(DateAdd(DateInterval.Day, 3, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    Private Sub SetDay9Label(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFecha9.TextChanged
        lblDia9.Text = StrConv(DateAdd(DateInterval.Day, 4, dtpFecha5.Value).ToString("dddd", New Globalization.CultureInfo("es-MX")), VbStrConv.ProperCase)
    End Sub
    ''' <summary>
    ''' The step equals the nine-day window, so the next page starts the day after the old page's
    ''' last day. With offsets -4..+4, moving the center by 9 turns the old +4 day into the new -5,
    ''' just before the new first column, with no overlap or gap.
    ''' </summary>
    Private Sub ShiftDateForward(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAvanzar.Click
        dtpFecha5.Value = DateAdd(DateInterval.Day, 9, dtpFecha5.Value)
    End Sub
    Private Sub ShiftDateBack(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRetroceder.Click
        dtpFecha5.Value = DateAdd(DateInterval.Day, -9, dtpFecha5.Value)
    End Sub

    ''' <summary>
    ''' The mode must be set before LoadEmployees, because both queries are chosen by comparing
    ''' _attendanceMode. With any value other than "Chequeo" or "Comedor", the query text stays
    ''' empty and is passed on unchanged.
    ''' </summary>
    Public Sub IniciarForma(pTipoRegistro As String)
        _attendanceMode = pTipoRegistro

        LoadEmployees()
        ' The center is placed four days back, so the +4 column, the rightmost, is today and the
        ' window covers the last nine days.
        dtpFecha5.Value = Now.AddDays(-4)
        tsbAsistenciasManuales.Enabled = PermisosDeUsuario.MenuAsistenciasManuales
    End Sub

    Private Sub LoadEmployees()
        Dim st_QueryBusc As String = String.Empty
        If _attendanceMode = "Chequeo" Then
            st_QueryBusc = st_QueryBusc & SeleccionaQuery("CargarUsuariosChequeo")
        ElseIf _attendanceMode = "Comedor" Then
            st_QueryBusc = st_QueryBusc & SeleccionaQuery("CargarUsuariosComedor")
        End If

        ' The result replaces _dataSetEmpleados; the grid, the view and the autocomplete sources
        ' below are all built from its first table.
        _dataSetEmpleados = Obtener_dsDeSQL(st_QueryBusc,
                              "Usuario",
                              "Tabla",
                              "Usuario",
                              ini_Ad.NombreDelSistemaChecador,
                              ini_Ad.BaseDatosInstanciaTalviVan,
                              False)

        ' An empty row filter keeps every current row, and the view is sorted by Codigo, so grid
        ' order follows employee code, not query order.
        _dataViewEmpleados = New DataView(_dataSetEmpleados.Tables(0),
                                     "",
                                    "Codigo",
                                     DataViewRowState.CurrentRows)

        dgvEmpleados.DataSource = _dataViewEmpleados

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, "AsistenciasManuales")
        ' Columns 1, 2 and 3 of the employee table feed the code, name and PIN boxes, so changing
        ' the query's column order changes these suggestions.
        txtCodigo.AutoCompleteCustomSource = ConvierteColumnaEnFuente(_dataSetEmpleados.Tables(0), 1)
        txtNombre.AutoCompleteCustomSource = ConvierteColumnaEnFuente(_dataSetEmpleados.Tables(0), 2)
        txtPIN.AutoCompleteCustomSource = ConvierteColumnaEnFuente(_dataSetEmpleados.Tables(0), 3)

        If dgvEmpleados.RowCount > 0 Then
            ' Selects column 2 of the first row, so the grid has a current cell before the
            ' attendance records are loaded.
            dgvEmpleados.CurrentCell = dgvEmpleados.Rows(0).Cells(2)
            LoadAttendanceData()
        End If
    End Sub

    Private Sub LoadAttendanceData()
        Dim st_QueryBusc As String = String.Empty

        If _attendanceMode = "Chequeo" Then
            st_QueryBusc = st_QueryBusc & SeleccionaQuery("SeleccionaRegistroChequeo")
        ElseIf _attendanceMode = "Comedor" Then
            st_QueryBusc = st_QueryBusc & SeleccionaQuery("SeleccionaRegistroComedor")
        End If

        Dim lsp_Parametros As New List(Of Data.SqlClient.SqlParameter)

        ' Only the center date is sent; the query receives the full DateTime value, time of day
        ' included, and must derive the other days itself.
        lsp_Parametros.Add(New SqlParameter("Fecha", dtpFecha5.Value))

        ' Each filter goes out as the string "True" or "False" from Boolean.ToString, not as a bit
        ' value. Password, Tarjeta and AccMovil each feed two parameters with the same value.
        lsp_Parametros.Add(New SqlParameter("Huella", tsmiFiltroHuella.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Rostro", tsmiFiltroRostro.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Password", tsmiFiltroPassword.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Manual", tsmiFiltroManual.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Automatica", tsmiFiltroAutomatica.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Activas", tsmiFiltroActivas.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Inactivas", tsmiFiltroInactivas.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Tarjeta", tsmiFiltroTarjeta.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Compuesto", tsmiFiltroCompuesto.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("FiltroPassword", tsmiFiltroPassword.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("FiltroSoloTarjeta", tsmiFiltroTarjeta.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("Palma", tsmiFiltroPalma.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("AccMovil", tsmiFiltroAccMovil.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("FiltroAccMovil", tsmiFiltroAccMovil.Checked.ToString))
        lsp_Parametros.Add(New SqlParameter("WhatsApp", tsmiFiltroWhatsApp.Checked.ToString))

        ' _dataSetChecadas is replaced on every call, and LoadAttendanceGrids runs only after the
        ' new set is in place.
        _dataSetChecadas = EjecutaConsulta(st_QueryBusc, lsp_Parametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        LoadAttendanceGrids()
    End Sub
End Class
End Namespace
