' Loads the calendar rows of the DiasInhabiles table through modLMDs into a DataView, copies them
' into an in-memory table bound to a grid, lets the user add, edit and remove date entries, and
' writes the grid back as one SQL batch inside a transaction. IniciarForma must run before the
' form is shown, because Shown calls InicializaDTPs, which reads strAnio and, through the picker's
' ValueChanged handler, filters dvDias. dvDias is the database source, tblDiasInhabilesMaestro is
' what the grid shows, tblTemporal is scratch space for filtering and renumbering, and strAnio
' holds the last year string seen.
Imports Tempo_API_Contpaq
Imports Newtonsoft.Json

Namespace TalviVan
Public Class FrmDiasInhabiles

    Public intIdHorarioMaestro As Integer = -1
    Public strModo As String = String.Empty

    Dim tblDiasInhabilesMaestro As New DataTable
    Dim tblTemporal As New DataTable

    ''' <summary>
    ''' Year as text, set first from the server's current year and then from each picker year
    ''' change, so ValueChanged can tell when the year differs.
    ''' </summary>
    Dim strAnio As String = String.Empty

    Dim dvDias As DataView

    ''' <summary>
    ''' Order matters: the columns must exist before PoblarTabla fills them, and RefrescaDataSet
    ''' must set dvDias first.
    ''' </summary>
    Public Sub IniciarForma()

        CrearEstructuraDataTable()
        RefrescaDataSet()
        PoblarTabla()

    End Sub
    Private Sub FrmDiasInhabiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Centres the form horizontally; the two added 27s move it 27 pixels lower than the exact
        ' vertical centre.
        Me.Top = ((System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

    End Sub
    Private Sub FrmDiasInhabiles_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Try

            tsbSalir.Visible = False


            ' ValueChanged only filters while the picker carries this same marker string, so value
            ' changes before this point do nothing.
            dtpDiaInhabil.AccessibleName = "üòé"

            LimpiarCaptura()

            ' Runs after the marker is set, so the year changes it causes fire the filter and
            ' repopulate the grid.
            InicializaDTPs()

            ColorearGRILLA(dgvDiasInhabiles, Color.White, Color.Lavender)

            dtpDiaInhabil.Focus()

            tsslNumeroDeElementos.Text = Format(dgvDiasInhabiles.RowCount, "###000")

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "2")
        End Try

    End Sub

    Private Sub dtpDiaInhabil_ValueChanged(sender As Object, e As EventArgs) Handles dtpDiaInhabil.ValueChanged

        ' Only a change of year refilters; moving to another day in the same year leaves the grid
        ' alone.
        If Year(dtpDiaInhabil.Value).ToString <> strAnio And dtpDiaInhabil.AccessibleName = "üòé" Then
            strAnio = Year(dtpDiaInhabil.Value).ToString
            ' The picker date becomes eight digits, e.g. 15 Mar 2024 gives '20240315', and is
            ' compared with the first four characters of DiaInhabil and characters five to eight
            ' of FechaAJG.
            dvDias.RowFilter = "'" & CStr(CInt(Format(dtpDiaInhabil.Value, "yyyyMMdd"))) & "'=SUBSTRING(DiaInhabil,1,4) AND '" & CStr(CInt(Format(dtpDiaInhabil.Value, "yyyyMMdd"))) & "'=SUBSTRING(FechaAJG,5,4)"
            PoblarTabla()
        End If

    End Sub

    Public Sub RefrescaDataSet()

        ' The cursor is set back to the default only at the end of this method.
        Cursor = Cursors.WaitCursor

        dvDias = Nothing

        Dim ds As DataSet

        ' Table 0 of the result holds the calendar rows and table 1 the server's current year;
        ' only those two are read here.
        ds = modLMDs.Obtener_dsDeSQL(
  String.Empty &
  vbCrLf & "SET LANGUAGE SPANISH" &
  vbCrLf &
  modLMDs.SELECT_Extraccion(
  tabla_o_vista:="DiasInhabiles",
  campos:="*",
  nombresDeSistema:=modVariables.ini_Ad.NombreDelSistemaChecador
  ) &
  vbCrLf & "WHERE NombreIntervalo LIKE '%Calendario%'" &
  vbCrLf & "SELECT YEAR(GETDATE())Ver" &
  vbCrLf & "SELECT DiaInhabil,Indice,FechaAJG,DiaInhabil" &
  vbCrLf & "FROM DiasInhabiles   WHERE '2100'=SUBSTRING(DiaInhabil,1,4) and NombreIntervalo" & "='FechasCalendario'" & vbCrLf &
  "ORDER BY DiaInhabil ASC" & vbCrLf &
  vbCrLf & "SELECT YEAR(GETDATE())now",
  pSistema:=modVariables.ini_Ad.NombreDelSistemaChecador,
  pBaseDatos:=modVariables.ini_Ad.BaseDatosInstanciaTalviVan)

        ' Sorted by DiaInhabil with no filter; the year filter is added later by
        ' dtpDiaInhabil_ValueChanged.
        dvDias = New DataView(ds.Tables(0), "", "DiaInhabil", DataViewRowState.CurrentRows)

        strAnio = ds.Tables(1).Rows(0).Item(0)

        ' Shows the grid's count before any repopulation; "####00" pads to two digits, so 5 shows
        ' as "05", while other callers use "###000" and show "005".
        tsslNumeroDeElementos.Text = Format(dgvDiasInhabiles.RowCount, "####00")

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Gives both tables the same seven string columns, in the same order. The names must match the
    ''' keys read in PoblarTabla, PoblarTablaTemporal and AFECTAR_DiasInhabiles. Clearing first lets
    ''' this run again.
    ''' </summary>
    Public Sub CrearEstructuraDataTable()

        '\\tblDiasInhabilesMaestro
        tblDiasInhabilesMaestro.Columns.Clear()
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("üòé", GetType(System.String)))
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("DiaInhabil", GetType(System.String)))
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("Indice", GetType(System.String)))
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("FechaAJG", GetType(System.String)))
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("Descripcion", GetType(System.String)))
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("ClaveAuditoria", GetType(System.String)))
        tblDiasInhabilesMaestro.Columns.Add(New System.Data.DataColumn("UUID", GetType(System.String)))

        tblDiasInhabilesMaestro.Rows.Clear()

        tblTemporal.Columns.Clear()
        tblTemporal.Columns.Add(New System.Data.DataColumn("üòé", GetType(System.String)))
        tblTemporal.Columns.Add(New System.Data.DataColumn("DiaInhabil", GetType(System.String)))
        tblTemporal.Columns.Add(New System.Data.DataColumn("Indice", GetType(System.String)))
        tblTemporal.Columns.Add(New System.Data.DataColumn("FechaAJG", GetType(System.String)))
        tblTemporal.Columns.Add(New System.Data.DataColumn("Descripcion", GetType(System.String)))
        tblTemporal.Columns.Add(New System.Data.DataColumn("ClaveAuditoria", GetType(System.String)))
        tblTemporal.Columns.Add(New System.Data.DataColumn("UUID", GetType(System.String)))

        tblTemporal.Rows.Clear()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid's table from dvDias in its current sort and filter, numbering rows from 1
    ''' in the first column.
    ''' </summary>
    Public Sub PoblarTabla()

        Dim wRow As DataRow

        Dim coniterador As Int16 = 0

        tblDiasInhabilesMaestro.Rows.Clear()

        For coniterador = 0 To dvDias.Count - 1
            wRow = tblDiasInhabilesMaestro.NewRow

            wRow.Item("üòé") = Format(coniterador + 1, "####")
            ' The DiaInhabil column is filled from the source's CodigoDelDiaInhabil field, not
            ' from its DiaInhabil field.
            wRow.Item("DiaInhabil") = dvDias.Item(coniterador).Item("CodigoDelDiaInhabil")
            wRow.Item("Indice") = dvDias.Item(coniterador).Item("Indice")
            wRow.Item("FechaAJG") = dvDias.Item(coniterador).Item("FechaAJG")
            wRow.Item("Descripcion") = dvDias.Item(coniterador).Item("Descripcion")
            wRow.Item("ClaveAuditoria") = dvDias.Item(coniterador).Item("ClaveAuditoria")
            wRow.Item("UUID") = dvDias.Item(coniterador).Item("UUID")

            tblDiasInhabilesMaestro.Rows.Add(wRow)

        Next

        RelacionarTablaConDGV()

    End Sub

    ''' <summary>
    ''' Adds the captured entry to tblDiasInhabilesMaestro. For 5 Feb 2024 in both pickers,
    ''' DiaInhabil, Indice, Descripcion and ClaveAuditoria all become "20240205".
    ''' </summary>
    Public Sub IntegrarFilaEnTablaTemporal()
        Dim wRow As DataRow

        wRow = tblDiasInhabilesMaestro.NewRow
        ' Placeholder number; PoblarTablaTemporal renumbers every row that passes its filter.
        wRow.Item("üòé") = Format(0, "####")
        wRow.Item("DiaInhabil") = Format(dtpDiaInhabil.Value, "yyyyMMdd")
        wRow.Item("Indice") = Format(dtpDiaInhabil.Value, "yyyyMMdd")
        wRow.Item("FechaAJG") = txtSeConmemora.Text.Trim.ToUpper
        wRow.Item("Descripcion") = Format(dtpDiaAplicacion.Value, "yyyyMMdd")
        wRow.Item("ClaveAuditoria") = CStr(dtpDiaAplicacion.Value.Year) + Format(dtpDiaAplicacion.Value.Month, "00") + Format(dtpDiaAplicacion.Value.Day, "00")
        wRow.Item("UUID") = cmbAplica.Text

        tblDiasInhabilesMaestro.Rows.Add(wRow)

        PoblarTablaTemporal()
        RelacionarTablaConDGV()
    End Sub
    ''' <summary>
    ''' Filters tblDiasInhabilesMaestro with the same comparison as ValueChanged, renumbers the
    ''' matching rows 1..n in DiaInhabil order inside tblTemporal, then copies them back. Rows that
    ''' fail the filter are not carried back into tblDiasInhabilesMaestro.
    ''' </summary>
    Public Sub PoblarTablaTemporal()
        Dim wRow As DataRow
        Dim coniterador As Int16 = 0
        Dim dv As DataView
        Dim dv2 As DataView


        dv = New DataView(tblDiasInhabilesMaestro, "'" & CStr(CInt(Format(dtpDiaInhabil.Value, "yyyyMMdd"))) & "'=SUBSTRING(DiaInhabil,1,4) AND '" & CStr(CInt(Format(dtpDiaInhabil.Value, "yyyyMMdd"))) & "'=SUBSTRING(FechaAJG,5,4)", "DiaInhabil", DataViewRowState.CurrentRows)


        tblTemporal.Rows.Clear()
        For coniterador = 0 To dv.Count - 1
            wRow = tblTemporal.NewRow

            wRow.Item("üòé") = Format(coniterador + 1, "####")
            wRow.Item("DiaInhabil") = dv.Item(coniterador).Item("DiaInhabil")
            wRow.Item("Indice") = dv.Item(coniterador).Item("Indice")
            wRow.Item("FechaAJG") = dv.Item(coniterador).Item("FechaAJG")
            wRow.Item("Descripcion") = dv.Item(coniterador).Item("Descripcion")
            wRow.Item("ClaveAuditoria") = dv.Item(coniterador).Item("ClaveAuditoria")
            wRow.Item("UUID") = dv.Item(coniterador).Item("UUID")

            tblTemporal.Rows.Add(wRow)

        Next


        dv = Nothing

        dv2 = New DataView(tblTemporal, "", "DiaInhabil", DataViewRowState.CurrentRows)

        ' Cleared only after tblTemporal holds its copy, because dv reads from this table.
        tblDiasInhabilesMaestro.Rows.Clear()

        For coniterador = 0 To dv2.Count - 1
            wRow = tblDiasInhabilesMaestro.NewRow
            wRow.Item("üòé") = dv2.Item(coniterador).Item("üòé")
            wRow.Item("DiaInhabil") = dv2.Item(coniterador).Item("DiaInhabil")
            wRow.Item("Indice") = dv2.Item(coniterador).Item("Indice")
            wRow.Item("FechaAJG") = dv2.Item(coniterador).Item("FechaAJG")
            wRow.Item("Descripcion") = dv2.Item(coniterador).Item("Descripcion")
            wRow.Item("ClaveAuditoria") = dv2.Item(coniterador).Item("ClaveAuditoria")
            wRow.Item("UUID") = dv2.Item(coniterador).Item("UUID")

            tblDiasInhabilesMaestro.Rows.Add(wRow)
        Next


    End Sub

    ''' <summary>
    ''' The grid is unbound before Rows.Clear, since a DataGridView does not allow clearing rows
    ''' while it is data-bound. A new BindingSource then wraps the table.
    ''' </summary>
    Public Sub RelacionarTablaConDGV()

        dgvDiasInhabiles.DataSource = Nothing
        dgvDiasInhabiles.Rows.Clear()

        Dim tblSource As New BindingSource

        tblSource.DataSource = tblDiasInhabilesMaestro
        dgvDiasInhabiles.DataSource = tblSource

        ' The first column holds strings, so the sort is textual: "10" comes before "2".
        dgvDiasInhabiles.Sort(dgvDiasInhabiles.Columns("üòé"), System.ComponentModel.ListSortDirection.Ascending)

        modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, dgvDiasInhabiles, "MantenimientoAGrabarEnBaseDeDatos_FechasConmemorativas")
        modFunciones.ColorearGRILLA(dgvDiasInhabiles, Color.White, Color.Lavender)

    End Sub
    ''' <summary>
    ''' Saves only when the grid has rows. A positive count from Ejecutar_Afectacion counts as
    ''' success, and RefrescaDataSet then reloads dvDias but does not repopulate the grid.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click

        Dim x As Integer = 0

        If dgvDiasInhabiles.RowCount > 0 Then

            x = modLMDs.Ejecutar_Afectacion(
                AFECTAR_DiasInhabiles(), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, "AFECTAR_DiasInhabiles()", True)

            If x > 0 Then
                RefrescaDataSet()
                MsgBox("Actualización exitosa...", MsgBoxStyle.Information, "Excelso")
            Else
                MsgBox("Error en actualización", MsgBoxStyle.Information, "Excelso")
            End If


        End If

    End Sub
    ''' <summary>
    ''' Builds one batch: a DELETE of the calendar rows that match the same comparisons as the grid
    ''' filter, then one INSERT per grid row, with statements separated by semicolons and wrapped in
    ''' Begin and Commit Transaction.
    ''' </summary>
    Public Function AFECTAR_DiasInhabiles() As String


        Dim strSQL As String = String.Empty


        strSQL = strSQL & "Begin Transaction "
        strSQL = strSQL &
            vbCrLf & "DELETE FROM DiasInhabiles " &
            vbCrLf & "WHERE NombreIntervalo LIKE '%Calendario%'" &
            vbCrLf & "AND '" & CStr(CInt(Format(dtpDiaInhabil.Value, "yyyyMMdd"))) & "'=SUBSTRING(DiaInhabil,1,4)" &
            vbCrLf & "AND '" & CStr(CInt(Format(dtpDiaInhabil.Value, "yyyyMMdd"))) & "'=SUBSTRING(FechaAJG,5,4)" &
        ""

        ' Reads the grid cells rather than the table, so it writes the rows exactly as displayed,
        ' including their renumbered first column.
        For i As Integer = 0 To (dgvDiasInhabiles.RowCount - 1)
            ' CodigoDelDiaInhabil is written empty, NombreIntervalo as FechasCalendario, and
            ' DiaInhabil from the row number. ClaveAuditoria goes in unquoted, so "20240205"
            ' becomes a numeric literal. Single quotes in the quoted values are doubled.
            strSQL = strSQL & ";" &
                vbCrLf & "INSERT INTO [DiasInhabiles] " &
                vbCrLf & " ([CodigoDelDiaInhabil],[NombreIntervalo],[DiaInhabil],[FechaAJG],[Descripcion],[ClaveAuditoria],[UUID])" &
                vbCrLf & "VALUES (" &
                vbCrLf & Comilla & Comilla & "," & vbCrLf &
                vbCrLf & Comilla & "FechasCalendario" & Comilla & "," & vbCrLf &
                Comilla & dgvDiasInhabiles.Item("üòé", i).Value.ToString.Trim.Replace("'", "''") & Comilla & "," & vbCrLf &
                Comilla & dgvDiasInhabiles.Item("FechaAJG", i).Value.ToString.Trim.Replace("'", "''") & Comilla & "," & vbCrLf &
                Comilla & dgvDiasInhabiles.Item("Descripcion", i).Value.ToString.Replace("'", "''") & Comilla & "," & vbCrLf &
                dgvDiasInhabiles.Item("ClaveAuditoria", i).Value.ToString & "," & vbCrLf &
                Comilla & dgvDiasInhabiles.Item("UUID", i).Value.ToString.Replace("'", "''") & Comilla & vbCrLf &
                ")" & vbCrLf
        Next
        strSQL = strSQL & ";" & vbCrLf & "Commit Transaction"

        Return strSQL

    End Function

    ''' <summary>
    ''' Ctrl+Down moves focus from the text box to the grid.
    ''' </summary>
    Private Sub txtSeConmemora_KeyDown(sender As Object, e As KeyEventArgs)

        If e.Control And e.KeyCode = Keys.Down Then
            dgvDiasInhabiles.Focus()
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Enter acts as Tab and moves to the next control; marking the key handled stops the Enter
    ''' from reaching the control.
    ''' </summary>
    Private Sub txtSeConmemora_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSeConmemora.KeyPress, dtpDiaAplicacion.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' strAnio must be a numeric year, or Convert.ToInt32 throws. Setting the picker to 1900 first
    ''' guarantees that setting FechaBase changes the year. For example, with strAnio "2024": the
    ''' 1900 step sets strAnio to "1900", then 1 Jan 2024 differs again and refilters for 2024.
    ''' </summary>
    Public Sub InicializaDTPs()

        Dim FechaBase As Date = New DateTime(Convert.ToInt32(strAnio), 1, 1, 0, 0, 0)

        dtpDiaInhabil.Value = New DateTime(1900, 1, 1)
        dtpDiaInhabil.Value = FechaBase

        dtpDiaAplicacion.Value = dtpDiaInhabil.Value

    End Sub
    ''' <summary>
    ''' Enter in the combo completes an entry: validate, add it, clear the inputs and refresh the
    ''' save button and counter. The key is swallowed even when validation fails.
    ''' </summary>
    Private Sub cmbAplica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbAplica.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If CapturaValida() Then
                IntegrarFilaEnTablaTemporal()
                LimpiarCaptura()
                HabilitaInhabilita_tsbGrabar()

                tsslNumeroDeElementos.Text = Format(dgvDiasInhabiles.RowCount, "###000")
            End If
            e.Handled = True

        End If
    End Sub
    ''' <summary>
    ''' Returns False on empty text or on the first duplicate found; the jump to salirAca skips
    ''' setting blnResuelto to True.
    ''' </summary>
    Public Function CapturaValida() As Boolean

        Dim blnResuelto As Boolean = False

        If txtSeConmemora.Text.Trim.Length = 0 Then
            MsgBox("Refiérase al evento conmemorado...", MsgBoxStyle.Information, "Excelso")
            txtSeConmemora.Focus()
            Return False
        End If

        If dgvDiasInhabiles.RowCount > 0 Then
            Dim dt As New DateTimePicker
            Dim dt2 As New DateTimePicker

            For i As Integer = 0 To (dgvDiasInhabiles.RowCount - 1)
                ' Each row's Descripcion is converted with CDate and compared, as yyyyMMdd, with
                ' the dtpDiaInhabil date.
                If CStr(CDate(dgvDiasInhabiles.Item("Descripcion", i).Value).Year) + Format(CDate(dgvDiasInhabiles.Item("Descripcion", i).Value).Month, "00") + Format(CDate(dgvDiasInhabiles.Item("Descripcion", i).Value).Day, "00") = CStr(dtpDiaInhabil.Value.Year) + Format(dtpDiaInhabil.Value.Month, "00") + Format(dtpDiaInhabil.Value.Day, "00") Then
                    MsgBox("Se repite la fecha: " & dgvDiasInhabiles.Item("Descripcion", i).Value.ToString, MsgBoxStyle.Information, "Excelso")
                    dtpDiaAplicacion.Focus()
                    GoTo salirAca
                End If

                ' Compares the row's Indice text with the dtpDiaAplicacion date as yyyyMMdd, e.g.
                ' "20240205".
                If dgvDiasInhabiles.Item("Indice", i).Value.ToString = CStr(dtpDiaAplicacion.Value.Year) + Format(dtpDiaAplicacion.Value.Month, "00") + Format(dtpDiaAplicacion.Value.Day, "00") Then
                    MsgBox("Se repite la Descripcion a Ternero: " & dgvDiasInhabiles.Item("FechaAJG", i).Value.ToString, MsgBoxStyle.Information, "Excelso")
                    dtpDiaAplicacion.Focus()
                    GoTo salirAca
                End If
            Next

        End If

        blnResuelto = True

salirAca:

        Return blnResuelto

    End Function
    ''' <summary>
    ''' SelectedIndex 0 needs at least one item in cmbAplica. The pickers keep their dates for the
    ''' next entry.
    ''' </summary>
    Public Sub LimpiarCaptura()

        txtSeConmemora.Text = String.Empty
        cmbAplica.SelectedIndex = 0

        dtpDiaInhabil.Focus()
    End Sub
    Public Sub HabilitaInhabilita_tsbGrabar()

        If dgvDiasInhabiles.RowCount = 0 Then
            tsbGrabar.Enabled = False
        Else
            tsbGrabar.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Ctrl+Up returns to the picker, Enter moves the current row into the inputs for editing, and
    ''' Delete removes it. The last two then refresh the save button and counter and select the
    ''' first row.
    ''' </summary>
    Private Sub dgvDiasInhabiles_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvDiasInhabiles.KeyDown

        Dim blnRefrescarGrid As Boolean = False

        If e.Control And e.KeyCode = Keys.Up Then
            dtpDiaInhabil.Focus()
            e.Handled = True
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            DisponerDeCapturaParaSuModificacion()
            blnRefrescarGrid = True
        End If

        If e.KeyCode = Keys.Delete Then
            e.Handled = True
            EliminarFilaDelDGV()
            blnRefrescarGrid = True
        End If

        If blnRefrescarGrid Then
            HabilitaInhabilita_tsbGrabar()

            tsslNumeroDeElementos.Text = Format(dgvDiasInhabiles.RowCount, "###000")

            If dgvDiasInhabiles.RowCount > 0 Then
                dgvDiasInhabiles.CurrentCell() = dgvDiasInhabiles.Item("üòé", 0)
            End If
        End If

    End Sub
    ''' <summary>
    ''' The stored yyyyMMdd text gets "000000" appended and is assigned to the pickers through
    ''' implicit string-to-date conversion. Indice goes to dtpDiaAplicacion and Descripcion to
    ''' cmbAplica. The row is then removed, so committing the edit re-adds it.
    ''' </summary>
    Public Sub DisponerDeCapturaParaSuModificacion()

        If dgvDiasInhabiles.CurrentRow IsNot Nothing Then

            dtpDiaInhabil.Value = dgvDiasInhabiles.CurrentRow.Cells("DiaInhabil").Value & "000000"
            txtSeConmemora.Text = dgvDiasInhabiles.CurrentRow.Cells("FechaAJG").Value
            dtpDiaAplicacion.Value = dgvDiasInhabiles.CurrentRow.Cells("Indice").Value & "000000"
            cmbAplica.Text = dgvDiasInhabiles.CurrentRow.Cells("Descripcion").Value

        End If

        EliminarFilaDelDGV()

    End Sub
    ''' <summary>
    ''' Removing a bound row deletes it from tblDiasInhabilesMaestro through the BindingSource; the
    ''' rebind then shows the table without it.
    ''' </summary>
    Public Sub EliminarFilaDelDGV()

        If dgvDiasInhabiles.CurrentRow IsNot Nothing Then
            dgvDiasInhabiles.Rows.Remove(dgvDiasInhabiles.CurrentRow)
        End If

        RelacionarTablaConDGV()

        dtpDiaInhabil.Focus()

    End Sub
    ''' <summary>
    ''' Defaults to No. On Yes, unsaved grid changes are discarded by rebuilding the table from
    ''' dvDias.
    ''' </summary>
    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click

        If MsgBox("¿Cancelar nueva captura?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "Excelso") = MsgBoxResult.Yes Then
            LimpiarCaptura()
            tblDiasInhabilesMaestro.Rows.Clear()
            PoblarTabla()
            tsslNumeroDeElementos.Text = Format(dgvDiasInhabiles.RowCount, "###000")
        End If

    End Sub
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click

        Dim rutas_url As New RutasTempoAyuda

        ' Hands the Calendarios help folder and the name "Calendarios" to ruta_tempoayuda.
        rutas_url.ruta_tempoayuda(CarpetasDeAyuda.Calendarios, "Calendarios")

    End Sub
    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub
    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Shows the open-door image while the pointer is over the exit button; MouseLeave restores
        ' the closed door.
        tsbSalir.Image = My.Resources.door_open
    End Sub
    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub


End Class
End Namespace
