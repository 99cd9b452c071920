' Builds and applies employee filters for the dining-room settings form, and handles clearing the
' form and closing it. Nine selection labels are the shared state. ObtenerFiltroEmpleados reads
' them to build a filter expression. LanzarFiltro copies them into a FrmFiltraEmpleados dialog and
' copies the dialog's values back afterward. The filter the dialog returns becomes the RowFilter
' of _employeeView, which then feeds dgvEmpleadosRegistrados. ApplyAffectationsAndClose works on
' whatever rows that grid shows at the time.
Namespace TalviVan
Partial Public Class FrmAjustesComedor
    Inherits System.Windows.Forms.Form

    Friend WithEvents LblEstadoSeleccionado As Label
    Friend WithEvents LblTipoPeriodoSeleccionado As Label
    Friend WithEvents LblCentroCostoSeleccionado As Label
    Friend WithEvents LblAreaSeleccionada As Label
    Friend WithEvents LblTiposDeHorarioSeleccionado As Label
    Friend WithEvents LblPuestoSeleccionado As Label
    Friend WithEvents LblTipoEmpleadoSeleccionado As Label
    Friend WithEvents LblDepartamentoSeleccionado As Label
    Friend WithEvents LblHorarioSeleccionado As Label
    Friend WithEvents btnEliminar As Button
    Friend WithEvents dgvHorariosComedor As DataGridView

    ''' <summary>
    ''' Holds the DELETE statement built in ApplyAffectationsAndClose; each row in the loop
    ''' overwrites it, so after the loop it keeps only the last one.
    ''' </summary>
    Dim _affectationCommand As String

    ''' <summary>
    ''' Adds one clause for each selection label whose text differs from String000007, then always
    ''' adds a company clause. Example: with only the department set to "ventas", the result is
    ''' String000100 + "VENTAS" + String000101 + String000113 + String000122 + company id +
    ''' String000101. With no labels set, it is just the company clause. _Filtro is never read.
    ''' </summary>
    Public Function ObtenerFiltroEmpleados() As String

        Dim _Filtro As String = String.Empty
        Dim strAUX As String = String.Empty

        ' Every block follows the same pattern: a resource prefix, the trimmed upper-cased label
        ' text, then String000101. String000102 goes between clauses, and only once a clause
        ' already exists.
        If LblDepartamentoSeleccionado.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000100 & LblDepartamentoSeleccionado.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        If LblAreaSeleccionada.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000104 & LblAreaSeleccionada.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        If LblCentroCostoSeleccionado.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000106 & LblCentroCostoSeleccionado.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        If LblPuestoSeleccionado.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000107 & LblPuestoSeleccionado.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        If LblTipoEmpleadoSeleccionado.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000108 & LblTipoEmpleadoSeleccionado.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        If LblTiposDeHorarioSeleccionado.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000109 & LblTiposDeHorarioSeleccionado.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        If LblHorarioSeleccionado.Text <> My.Resources.Resource.String000007 Then
            If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000102)
            strAUX &= My.Resources.Resource.String000110 & LblHorarioSeleccionado.Text.Trim.ToUpper & My.Resources.Resource.String000101
        End If

        ' String000113 is added only when at least one label clause was written, so it can join
        ' those clauses to the company clause.
        If strAUX.Trim.Length > 0 Then strAUX = String.Concat(strAUX, My.Resources.Resource.String000113)

        ' Because this clause is always appended, the method never returns an empty string.
        strAUX = strAUX & My.Resources.Resource.String000122 & gl_Ad.IdEmpresaRegistradaSeleccionada & My.Resources.Resource.String000101

        Return strAUX

    End Function

    ''' <summary>
    ''' Each focus handler opens the filter dialog only when the sender's ForeColor is not black. It
    ''' passes the resource key of its own field as pCampoDelFoco. ForeColor is read through late
    ''' binding, so the sender must expose that property.
    ''' </summary>
    Private Sub OnFocusFilterDepartamento(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000100)
    End Sub

    Private Sub OnFocusFilterArea(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000104)
    End Sub

    Private Sub OnFocusFilterCentroCosto(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000106)
    End Sub

    Private Sub OnFocusFilterPuesto(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000107)
    End Sub

    Private Sub OnFocusFilterTipoEmpleado(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000108)
    End Sub

    Private Sub OnFocusFilterTiposDeHorario(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000109)
    End Sub

    Private Sub OnFocusFilterHorario(sender As Object, e As EventArgs)
        If Not CType(sender.ForeColor, Color) = Color.Black Then LanzarFiltro(My.Resources.Resource.String000110)
    End Sub

    ''' <summary>
    ''' Opens the filter dialog modally, seeded with the current label values, and writes its
    ''' results back into the labels. It then reapplies the returned filter to the employee grid.
    ''' </summary>
    Public Sub LanzarFiltro(ByVal pCampoDelFoco As String)

        Dim Forma As FrmFiltraEmpleados = Nothing
        Dim X As String

        Try

            Me.Cursor = Cursors.WaitCursor

            X = String.Empty
            ' DoEvents lets the wait cursor paint before the dialog is built and initialised.
            My.Application.DoEvents()
            Forma = New FrmFiltraEmpleados
            Forma.strCampoDelFoco = pCampoDelFoco
            Forma.strTipoPeriodo = LblTipoPeriodoSeleccionado.Text
            Forma.strArea = LblAreaSeleccionada.Text
            Forma.strCentroCosto = LblCentroCostoSeleccionado.Text
            Forma.strDepartamento = LblDepartamentoSeleccionado.Text
            Forma.strPuesto = LblPuestoSeleccionado.Text
            Forma.strTipoEmpleado = LblTipoEmpleadoSeleccionado.Text
            Forma.strTiposDeHorario = LblTiposDeHorarioSeleccionado.Text
            Forma.strHorario = LblHorarioSeleccionado.Text
            Forma.strEstado = LblEstadoSeleccionado.Text
            ' IniciarForma runs after every str field is set, so the dialog starts from the
            ' current selections.
            Forma.IniciarForma()
            My.Application.DoEvents()
            Forma.ShowDialog(Me)
            ' The labels are overwritten with the dialog's values however the dialog was closed.
            LblTipoPeriodoSeleccionado.Text = Forma.strTipoPeriodo
            LblAreaSeleccionada.Text = Forma.strArea
            LblCentroCostoSeleccionado.Text = Forma.strCentroCosto
            LblDepartamentoSeleccionado.Text = Forma.strDepartamento
            LblPuestoSeleccionado.Text = Forma.strPuesto
            LblTipoEmpleadoSeleccionado.Text = Forma.strTipoEmpleado
            LblTiposDeHorarioSeleccionado.Text = Forma.strTiposDeHorario
            LblHorarioSeleccionado.Text = Forma.strHorario
            LblEstadoSeleccionado.Text = Forma.strEstado
            ' The grid is rebound only when the dialog returned either String000007 or a non-empty
            ' filter. An empty strFiltro leaves the view and the grid untouched.
            If Forma.strFiltro = My.Resources.Resource.String000007 OrElse Forma.strFiltro.Length > 0 Then
                If Forma.strFiltro = My.Resources.Resource.String000007 Then
                    X = String.Empty
                    ' String000007 from the dialog is passed straight through to RowFilter in
                    ' place of an expression.
                    _employeeView.RowFilter = My.Resources.Resource.String000007

                Else
                    X = Forma.strFiltro
                    _employeeView.RowFilter = X

                End If
                dgvEmpleadosRegistrados.DataSource = _employeeView
                ' Grid configuration is reapplied after each rebind so that the column setup
                ' follows the new DataSource.
                modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosRegistrados, Me.Text)
                dgvEmpleadosRegistrados.Refresh()
                dgvEmpleadosRegistrados.Update()

                If dgvEmpleadosRegistrados.RowCount > 0 Then
                    modFunciones.ColorearGRILLA(dgvEmpleadosRegistrados, Color.White, Color.Lavender)
                    ' Selects the employee whose String000118 cell is in the first visible row.
                    ' The RowCount check above ensures row 0 exists.
                    modFunciones.EnfocarEmpleadoEnGrid(dgvEmpleadosRegistrados, dgvEmpleadosRegistrados.Item(My.Resources.Resource.String000118, 0).Value)
                End If
            End If

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, My.Resources.Resource.String000001)

        Finally
            ' The dialog is disposed and the cursor restored even when an exception was reported.
            If Forma IsNot Nothing Then Forma.Dispose()
            Cursor = Cursors.Default

        End Try

        ' Runs after the Try block, so the record count is refreshed on both the success path and
        ' the exception path.
        tsslNumeroDeRegistros.Text = Format(dgvEmpleadosRegistrados.Rows.Count, My.Resources.Resource.String000120)


    End Sub


    ''' <summary>
    ''' Issues one DELETE on tbImagenesDeChecadas for each row currently in the grid, keyed by that
    ''' row's String000123 cell. Single quotes in the value are doubled before it is placed in the
    ''' statement. The form closes whether or not any rows were present.
    ''' </summary>
    Private Sub ApplyAffectationsAndClose(sender As Object, e As EventArgs)
        If dgvEmpleadosRegistrados.RowCount > 0 Then

            For Each _Renglon As DataGridViewRow In dgvEmpleadosRegistrados.Rows

                _affectationCommand = "Delete from dbo.tbImagenesDeChecadas where IdEmpleado='" & Convert.ToString(_Renglon.Cells(My.Resources.Resource.String000123).Value).Replace("'", "''") & "'"
                ' Statements run one at a time, so deletions that ran before a failing row are not
                ' undone by this loop.
                Ejecutar_Afectacion(_affectationCommand, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, My.Resources.Resource.String000124, False)

            Next

        End If

        Me.Close()

    End Sub

    Private Sub OnClearButtonClick(sender As Object, e As EventArgs)
        LimpiarCampos()
    End Sub

    ''' <summary>
    ''' Reloads the dataset first, then re-enables the delete button and empties the schedule grid.
    ''' Setting SelectedIndex to 0 requires cmbempleadoshorarios to hold at least one item.
    ''' </summary>
    Sub LimpiarCampos()
        RefrescaDataset()

        btnEliminar.Enabled = True
        dgvHorariosComedor.Rows.Clear()
        cmbempleadoshorarios.SelectedIndex = 0
    End Sub
End Class
End Namespace
