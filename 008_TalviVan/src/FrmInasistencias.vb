' Shows employees and their absences in a user-chosen date range, with the absence list filtered
' to the selected employee. IniciarForma asks for the range through FrmRangoDeFechas and, only on
' OK, stores the dates and calls RefrescarDataSet. RefrescarDataSet reloads both grids, fills the
' search boxes' autocomplete lists and selects the first employee. Whenever the employee selection
' changes, the absence view's RowFilter is rebuilt from that row's EmpleadoID. The two date fields
' are therefore state shared between the dialog and the absence query.
Namespace TalviVan
Partial Public Class FrmInasistencias
    Inherits Form

    Private ds As DataSet
    Private dv As DataView

    Private dsFaltas As DataSet
    Private dvFaltas As DataView

    Private fechaInicio As Object
    Private fechaFin As Object

    Public Sub IniciarForma()
        Dim fecha = New FrmRangoDeFechas
        fecha.IniciarForma(fechaInicio, fechaFin)
        fecha.ShowDialog(Me)
        If fecha.DialogResult = DialogResult.OK Then
            Me.fechaInicio = fecha.dtpDesde.Value
            fechaFin = DateTime.Parse(fecha.dtpHasta.Value).Date
            RefrescarDataSet()
        End If
    End Sub

    Public Sub RefrescarDataSet()

        Dim query As String = SeleccionaQuery("3")

        ds = Obtener_dsDeSQL(query, "Misistencias", "sp_Empleados_ListadoYBusquedaParaSeleccionar", "TextoBusqueda,PagoTrabajoPor_Key,EsDranoVio,IncluyeBajas", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False)
        dv = New DataView(ds.Tables(0), "Misistencias", "RazonSocial", DataViewRowState.CurrentRows)
        dgvEmpleadosRegistrados.DataSource = dv
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleadosRegistrados, "EmpleadosRegistrados")

        txtCodigo.AutoCompleteCustomSource = ConvierteColumnaEnFuente(ds.Tables(0), 1)
        txtNombre.AutoCompleteCustomSource = ConvierteColumnaEnFuente(ds.Tables(0), 2)
        txtPIN.AutoCompleteCustomSource = ConvierteColumnaEnFuente(ds.Tables(0), 3)

        ' The dates are joined into the SQL text through their implicit string conversion, so the
        ' text the procedure receives follows that conversion's format.
        Dim paramDetalleAsistencia = "DECLARE @idBase int
SET @idBase = (SELECT dbo.fn_Base_BuscaIDPoolPorEmpresa(''))
EXEC sp_Asistencia_ListadoDeFaltasPorRango '" & fechaInicio & "', '" & fechaFin & "', @idBase"
        dsFaltas = Obtener_dsDeSQL(paramDetalleAsistencia, "DetalleAsistencia", "DetalleAsistencia", "DetalleAsistencia", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False)
        dvFaltas = New DataView(dsFaltas.Tables(0), "DetalleAsistencia", "Fecha", DataViewRowState.CurrentRows)
        dgvFaltas.DataSource = dvFaltas
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvFaltas, "Faltas")

        ' This passes the first row's ID for the case where no current row exists yet; otherwise
        ' dgvEmpleadosFaltas_RowEnter uses the current row's ID instead.
        If dgvEmpleadosRegistrados.Rows.Count > 0 Then
            dgvEmpleadosRegistrados.Rows(0).Selected = True
            Dim idEmpleado As Integer
            idEmpleado = CInt(Me.dgvEmpleadosRegistrados.Rows(0).Cells("EmpleadoID").Value)
            dgvEmpleadosFaltas_RowEnter(idEmpleado)
        End If

    End Sub

    Private Sub ctsAsistenciasRapidas_ItemClicked(sender As Object, e As EventArgs)
        IniciarForma()

    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbRangosFecha_Click(sender As Object, e As EventArgs) Handles tsbRangosFecha.Click
        IniciarForma()
    End Sub

    Private Sub dgvEmpleadosRegistrados_SelectionChanged(sender As Object, e As EventArgs) Handles dgvEmpleadosRegistrados.SelectionChanged
        dgvEmpleadosFaltas_RowEnter()
    End Sub

    ''' <summary>
    ''' The current row's ID takes precedence over the argument. With no current row and no
    ''' argument, the filter becomes "EmpleadoId = 0".
    ''' </summary>
    Private Sub dgvEmpleadosFaltas_RowEnter(Optional ByVal idEmpleado As Integer = 0)
        If dgvEmpleadosRegistrados.CurrentRow Is Nothing = False Then
            idEmpleado = CInt(dgvEmpleadosRegistrados.CurrentRow.Cells("EmpleadoID").Value)
        End If
        If dvFaltas Is Nothing Then Exit Sub
        dvFaltas.RowFilter = "EmpleadoId = " & idEmpleado
    End Sub

    ''' <summary>
    ''' A single handler serves all three search boxes, and sender tells IniciaBusqueda which box
    ''' changed.
    ''' </summary>
    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged, txtNombre.TextChanged, txtPIN.TextChanged
        IniciaBusqueda(sender, txtCodigo, txtNombre, txtPIN, dgvEmpleadosRegistrados)
    End Sub

    ''' <summary>
    ''' Returns the index of the first row whose cell text equals pValor, or -1 when none matches or
    ''' an exception is reported. Blank cells are compared as "Sin valor", so searching "Sin valor"
    ''' finds the first empty cell.
    ''' </summary>
    Private Function encuentraValorDeColumna(pColumna As String, pValor As String, ByRef pDgvEmpleados As DataGridView) As Integer
        Dim registro As Integer
        Try
            registro = -1

            For Each row As DataGridViewRow In pDgvEmpleados.Rows
                If row.Cells(pColumna).Value Is Nothing = False Then
                    If CStr(IIf(row.Cells(pColumna).Value.ToString.Trim = "", "Sin valor", row.Cells(pColumna).Value)) = pValor Then
                        registro = row.Index
                        Exit Try
                    End If
                End If
            Next row
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Busqueda de valor en ")
        End Try
        Return registro
    End Function

    ''' <summary>
    ''' Setting CurrentCell moves the current row, which refilters the absences. pFila must be a
    ''' valid row index, so -1 from encuentraValorDeColumna throws here.
    ''' </summary>
    Private Sub seleccionaRenglon(pFila As Integer, ByRef pDgvEmpleados As DataGridView)
        pDgvEmpleados.Rows(pFila).Selected = True
        pDgvEmpleados.CurrentCell = pDgvEmpleados.Rows(pFila).Cells(2)
    End Sub

End Class
End Namespace
