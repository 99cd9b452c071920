' Builds employee filters, loads payroll data and fills the employee-editing combos for the
' employee integration form. ObtenerFiltroEmpleados turns the selection labels into one filter
' string, and RefrescaDataSet_Nominas passes such a string to Obtener_dsDeSQL. LlenaCombos binds
' the combos to tables of _employeeDataSet and fills _schedules, which ExtraerIdHorario then
' searches. So LlenaCombos must run before ExtraerIdHorario can find any schedule. Grid events
' recolor rows after a sort and reload the selected employee on each cell entered.
Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

#Region "Declaraciones variables globales"
#End Region

#Region "Declaraciones de variables Privadas"
    ''' <summary>
    ''' Replaced as a whole on each call to RefrescaDataSet_Nominas.
    ''' </summary>
    Private _payrollDataSet As DataSet
#End Region

#Region "Controles"
#End Region

#Region "Integra el filtro"
    ''' <summary>
    ''' Each label whose text differs from CadenaVaciaTodos adds a key, CadenaPuntoYComa, its
    ''' trimmed upper-case text and CadenaPuntoYComa. Segments are joined with CadenaOperadorAnd,
    ''' and the company clause always comes last. Example: if only the department label reads
    ''' "Ventas", the result is "d", CadenaPuntoYComa, "VENTAS", CadenaPuntoYComa,
    ''' CadenaOperadorAnd, "IdEmpresaRegistrada", CadenaIgualQue, the company id, CadenaPuntoYComa.
    ''' </summary>
    Public Function ObtenerFiltroEmpleados() As String
        Dim filtrofinal As String = String.Empty


        If LblTipoPeriodoSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = "t" & CadenaPuntoYComa & LblTipoPeriodoSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        If LblDepartamentoSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = filtrofinal & "d" & CadenaPuntoYComa & LblDepartamentoSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        If LblPuestoSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = filtrofinal & "p" & CadenaPuntoYComa & LblPuestoSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        If LblTipoEmpleadoSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = filtrofinal & "sw" & CadenaPuntoYComa & LblTipoEmpleadoSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        If LblTiposDeHorarioSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = filtrofinal & "h" & CadenaPuntoYComa & LblTiposDeHorarioSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        If LblHorarioSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = filtrofinal & "he" & CadenaPuntoYComa & LblHorarioSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        If LblEstadoSeleccionado.Text <> CadenaVaciaTodos Then
            If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd
            filtrofinal = filtrofinal & "e" & CadenaPuntoYComa & LblEstadoSeleccionado.Text.Trim.ToUpper & CadenaPuntoYComa
        End If

        ' Adds the separator only when an earlier segment exists, so with no selections the filter
        ' holds just the company clause.
        If filtrofinal.Trim.Length > 0 Then filtrofinal = filtrofinal & CadenaOperadorAnd

        filtrofinal = filtrofinal & "IdEmpresaRegistrada" & CadenaIgualQue & gl_Ad.IdEmpresaRegistradaSeleccionada & CadenaPuntoYComa


        Return filtrofinal
    End Function
#End Region

#Region "Refresca DataSets"

    Public Sub RefrescaDataSet_Nominas(pFiltro As String)
        ' Passes the filter through unchanged and discards the previous dataset.
        _payrollDataSet = Obtener_dsDeSQL(CadenaPROC_NominasCamposEmpleadosCampoTablasSQL, CadenaOrdenarPor & "N", pFiltro, CadenaOrdenarPor & "N", ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True)
    End Sub

#End Region

#Region "LLenar combos"
    Public Sub LlenaCombos()
        Try
            ' With no rows in table 1 the form cannot start, so the flag is cleared and the form
            ' closes before any combo is bound.
            If _employeeDataSet.Tables(1).Rows.Count = 0 Then
                blnInicioCorrectoDeLaForma = False
                MsgBox("No hay Horarios cursados, debe de terminar de dar de alta los Horarios", MsgBoxStyle.Information, CadenaAVISO)
                Me.Close()
                Exit Sub
            End If

            ' Leaves one slot at index 0 that is never filled; entries start at index 1, matching
            ' the loop start in ExtraerIdHorario.
            ReDim _schedules(0)

            Dim strCodigo As String = String.Empty

            Dim dr

            For Each dr In _employeeDataSet.Tables(1).Select

                ' Compares only with the previous row's value, so duplicate names collapse only
                ' when such rows are adjacent.
                If dr("N") <> strCodigo Then
                    strCodigo = dr("N")
                    ' Grows the array by one: if the length is 1, ReDim Preserve to index 1 makes
                    ' the length 2, and the new entry sits at index 1.
                    ReDim Preserve _schedules(_schedules.GetLength(0))

                    _schedules(_schedules.GetLength(0) - 1).idHorario = dr("Idhorario")
                    _schedules(_schedules.GetLength(0) - 1).DescripcionHorario = dr("N")
                End If
            Next

            'Llena Combos
            cmbHorarioEmpleado1.DataSource = _employeeDataSet.Tables(1)
            cmbDepartamentoEmpleado1.DataSource = _employeeDataSet.Tables(4)
            cmbTipoPeriodoEmpleado1.DataSource = _employeeDataSet.Tables(5)
            cmbPuestoEmpleado1.DataSource = _employeeDataSet.Tables(6)
            cmbArea1.DataSource = _employeeDataSet.Tables(7)
            cmbCentroCostos1.DataSource = _employeeDataSet.Tables(8)

            'Define campos
            cmbHorarioEmpleado1.ValueMember = "IdHorario"
            cmbHorarioEmpleado1.DisplayMember = "N"
            cmbDepartamentoEmpleado1.ValueMember = "IdDepartamento"
            cmbDepartamentoEmpleado1.DisplayMember = "N"
            cmbTipoPeriodoEmpleado1.ValueMember = "IdTipoDePeriodo"
            cmbTipoPeriodoEmpleado1.DisplayMember = "N"
            cmbPuestoEmpleado1.ValueMember = "IdPuesto"
            cmbPuestoEmpleado1.DisplayMember = "N"
            cmbArea1.ValueMember = "IdArea"
            cmbArea1.DisplayMember = "N"
            cmbCentroCostos1.ValueMember = "IdCentroDeCosto"
            cmbCentroCostos1.DisplayMember = "N"

            'Valor por default
            cmbTipoDeEmpleado1.SelectedIndex = 0
            cmbTipoDeSueldoEmpleado1.SelectedIndex = 0
            cmbSexo1.SelectedIndex = 0
            cmbEstadoCivil1.SelectedIndex = 0
            cmbZonaSalarial1.SelectedIndex = 0
            cmbPrivilegio1.SelectedIndex = 0

        Catch ex As Exception
            ' Any failure while binding is reported with the procedure name constant instead of
            ' being rethrown.
            LanzarFormaDeExcepciones(ex, CadenaPROC_NominasCamposEmpleadosCampoTablasSQL)
        End Try



    End Sub
#End Region

#Region "Extraer idHorario"

    ''' <summary>
    ''' Returns the id of the first entry whose description equals the trimmed text. With no match,
    ''' or on a caught exception, it returns the Integer default of 0, and callers cannot tell that
    ''' apart from an id of 0.
    ''' </summary>
    Public Function ExtraerIdHorario(pTexto As String) As Integer

        Try
            For X As Integer = 1 To _schedules.GetLength(0) - 1
                If _schedules(X).DescripcionHorario = pTexto.Trim Then
                    Return _schedules(X).idHorario
                End If
            Next
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, CadenaPROC_ValidaNumeroDeSeguroSocial)
        End Try

    End Function

#End Region

#Region "Eventos de la grilla"

    Private Sub dgvEmpleadosSegunFiltro_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleadosSegunFiltro.Sorted
        ' Sorting reorders the rows, so the white and lavender colors are applied again afterward.
        ColorearGRILLA(dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
    End Sub

    Private Sub dgvEmpleadosSegunFiltro_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpleadosSegunFiltro.CellEnter
        ' Runs on every cell entered, even within the same row. Loading comes before
        ' ApplyNorrivoMode so the mode is applied to the newly loaded employee.
        LoadSelectedEmployee()
        ApplyNorrivoMode()
    End Sub

#End Region


End Class
End Namespace
