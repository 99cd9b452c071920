Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports PdfSharp.Drawing

Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits System.Windows.Forms.Form

    Private _dataView As DataView
    Private _dataSet As DataSet
    Private _isReady As Boolean
    Private _isInitializing As Boolean

    ' The designer's controls exist only once InitializeComponent has run.
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub LblTiposDeHorarioSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTiposDeHorarioSeleccionado.Click
        ' Late-bound read of a property of the clicked label, cast to Color; the filter is
        ' launched only when that colour is not black.
        If Not (CType(CallByName(sender, ResourceTextLookup.GetDecryptedValue(131817901, 1945070249, 1095826119), CallType.Get), Color) = Color.Black) Then
            LanzarFiltro(ResourceTextLookup.GetDecryptedValue(988599486, 1945070213, 1095826121))
        End If
    End Sub

    ' The other filter labels open the filter the same way, on the field of the label (its name
    ' without "Lbl" and "Seleccionado"/"Seleccionada", e.g. LblAreaSeleccionada gives "Area").
    Private Sub LblFiltroSeleccionado_Click(sender As Object, e As EventArgs) Handles LblTipoPeriodoSeleccionado.Click, LblAreaSeleccionada.Click,
            LblCentroCostoSeleccionado.Click, LblDepartamentoSeleccionado.Click, LblPuestoSeleccionado.Click,
            LblTipoEmpleadoSeleccionado.Click, LblHorarioSeleccionado.Click, LblEstadoSeleccionado.Click
        If CType(sender.ForeColor, Color) <> Color.Black Then
            LanzarFiltro(CStr(sender.Name).Substring(3).Replace("Seleccionado", "").Replace("Seleccionada", ""))
        End If
    End Sub

    ' "Cambiar": the payroll period is picked in FrmFiltraPeriodos; its dates become the period of
    ' the receipt and its year/number is chosen in cmbPeriodos.
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Using periodos As New FrmFiltraPeriodos
            periodos.IniciaForma()
            If periodos.ShowDialog(Me) = DialogResult.OK Then
                dtpFechaInicial.Value = CDate(periodos.strDesde)
                dtpFechaFinal.Value = CDate(periodos.strHasta)
                Dim periodo As String = periodos.intEjercicio & "/" & Format(periodos.intNumeroPeriodo, "00")
                If cmbPeriodos.FindStringExact(periodo) < 0 Then cmbPeriodos.Items.Add(periodo)
                cmbPeriodos.SelectedItem = periodo
            End If
        End Using
    End Sub

    ' Another period: the employees that can be stamped are read again into the list (which keeps
    ' its filter) and the selected one is shown.
    Private Sub cmbPeriodos_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbPeriodos.SelectedValueChanged
        RefrescaDataSetTimbrado()
        LlenarDatosDGV()
    End Sub

    ' Stamps the receipt of the selected employee; StampPayroll reports a refusal or an error and
    ' saves and opens the stamped receipt.
    Private Sub tsbTimbrar_Click(sender As Object, e As EventArgs) Handles tsbTimbrar.Click
        StampPayroll()
    End Sub

    ' Drops the perceptions and deductions captured for the receipt and shows the selected
    ' employee again (also done after a receipt is stamped).
    Private Sub LimpiarRecibo() Handles tsbCancelar.Click
        PerceptionsTable.Rows.Clear()
        DeductionsTable.Rows.Clear()
        dgvPercepciones.Rows.Clear()
        LlenarDatosDGV()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda
        ayuda.ruta_tempoayuda("", "")
    End Sub

    ' Days paid: Enter moves on to the next field; only digits and "." are typed (FilterAllowedChars),
    ' Backspace and the other control keys still edit the text.
    Private Sub txtDiaspagados_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDiaspagados.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtDiaspagados_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDiaspagados.KeyPress
        If Not Char.IsControl(e.KeyChar) Then FilterAllowedChars(sender, e)
    End Sub

    Sub IniciaForma()
        Try
            ' _isReady stays False while the grid, combo and working tables are set up, and turns
            ' True only just before LlenarDatosDGV.
            _isReady = False
            RefrescaDataSetTimbrado()

            ' RefrescaDataSetTimbrado must leave at least one table in _dataSet, or this throws.
            _dataView = New DataView(_dataSet.Tables(0))
            dgvEmpleadosTimbrables.DataSource = _dataView
            dgvEmpleadosTimbrables.RowTemplate.Height = 18
            ' Columns are chosen by position, so the first three columns of Tables(0) must be
            ' number, name and the extra field.
            For RA = 0 To dgvEmpleadosTimbrables.Columns.Count - 1
                If RA = 0 Or RA = 1 Or RA = 2 Then
                    dgvEmpleadosTimbrables.Columns(RA).Visible = True
                    Select Case RA
                        Case 0
                            dgvEmpleadosTimbrables.Columns(RA).Width = 78
                        Case 1
                            dgvEmpleadosTimbrables.Columns(RA).Width = 200
                        Case 2
                            dgvEmpleadosTimbrables.Columns(RA).Width = 46
                    End Select
                Else
                    dgvEmpleadosTimbrables.Columns(RA).Visible = False
                End If
            Next
            ' Throws ArgumentOutOfRangeException if the combo has no items.
            cmbContratacion.SelectedIndex = 0

            IniciaDatatables()
            _isInitializing = False
            _isReady = True

            LlenarDatosDGV()

            ' The comparison is exact and case-sensitive; a Nothing licence type throws here and
            ' lands in the Catch.
            If Not (ini_Ad.LicTipoLicencia.Equals("TRABAJADORES")) Then
                ' Any other licence forces test mode and locks the checkbox, after the grid has
                ' already been filled.
                chkPrueba.Checked = True
                chkPrueba.Enabled = False
            End If

        Catch exc As Exception
            ' Any failure above is reported with the form name and skips the remaining steps, so
            ' _isReady can stay False.
            LanzarFormaDeExcepciones(exc, Me.Name)
        End Try
    End Sub

End Class
End Namespace
