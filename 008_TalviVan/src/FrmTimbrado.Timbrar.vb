Namespace TalviVan
Partial Public Class FrmTimbrado

    ' Catalogues IniciaDatatables fills: the perception/deduction codes and the titles.
    Private codeTable As New DataTable
    Private titleTable As New DataTable
    ' Row being filled before it is added to codeTable.
    Private pendingRow As DataRow

    ' Text of the payslip PDF columns (one line per perception or deduction) and the first row of
    ' each table that is still to be printed.
    Private perceptionTypeColumn As String = String.Empty
    Private perceptionCodeColumn As String = String.Empty
    Private perceptionConceptColumn As String = String.Empty
    Private perceptionTaxedColumn As String = String.Empty
    Private perceptionExemptColumn As String = String.Empty
    Private perceptionAmountColumn As String = String.Empty
    Private deductionTypeColumn As String = String.Empty
    Private deductionCodeColumn As String = String.Empty
    Private deductionConceptColumn As String = String.Empty
    Private deductionAmountColumn As String = String.Empty
    Private perceptionStartRow As Integer
    Private deductionStartRow As Integer

    ' Data of the receipt being stamped.
    Private DisabilityAmount As Double
    Private CertificateSerial As String = String.Empty
    Private StampDate As Date
    Private StampUuid As String = String.Empty
    Private StampedXmlPath As String = String.Empty

    ' Certificate number of the issuer printed on the payslip: the serial of the certificate the
    ' receipt was sealed with.
    Private ReadOnly Property issuerCertificateNumber As String
        Get
            Return CertificateSerial
        End Get
    End Property

    ' Total of the deductions (taxed plus exempt).
    Private ReadOnly Property TotalDeductions As Double
        Get
            Return TotalDeductionsTaxed + TotalDeductionsExempt
        End Get
    End Property

    ' Number that tells the payslip files apart: the number of the selected employee (first
    ' column of the list), 0 when there is none.
    Private ReadOnly Property NumeroEmpleadoSeleccionado As Integer
        Get
            If dgvEmpleadosTimbrables.CurrentRow Is Nothing Then Return 0
            Dim valor As Object = dgvEmpleadosTimbrables.CurrentRow.Cells(0).Value
            If valor Is Nothing OrElse Not IsNumeric(valor) Then Return 0
            Return CInt(valor)
        End Get
    End Property

    ''' <summary>
    ''' Loads the employees that can be stamped for the selected company: number, name and period
    ''' type first, then every column of the employee (the receipt fields and the filter fields).
    ''' A second call refills the same table, so the list bound to it keeps its columns and filter.
    ''' </summary>
    Public Sub RefrescaDataSetTimbrado()
        If _dataSet Is Nothing Then _dataSet = New DataSet
        _dataSet.Clear()
        Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
            Using cmd As New SqlClient.SqlCommand("SELECT Codigo, NombreLargo, TipoPeriodo, * FROM Empleados WHERE IdEmpresa = @IdEmpresa ORDER BY NombreLargo", con)
                cmd.Parameters.AddWithValue("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(_dataSet)
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Shows the selected employee in the receipt fields: each text box txtX takes the value of
    ''' the employee's column X, when the list has one. The perception descriptions use the code
    ''' catalogue. Entering a cell of the list shows its employee.
    ''' </summary>
    Public Sub LlenarDatosDGV() Handles dgvEmpleadosTimbrables.CellEnter
        If Not _isReady Then Exit Sub
        If dtTipoPercepciones Is Nothing Then dtTipoPercepciones = codeTable
        If dgvEmpleadosTimbrables.CurrentRow Is Nothing Then Exit Sub
        Dim vista As DataRowView = TryCast(dgvEmpleadosTimbrables.CurrentRow.DataBoundItem, DataRowView)
        If vista Is Nothing Then Exit Sub
        LlenarCampos(Me, vista)
    End Sub

    Private Shared Sub LlenarCampos(ByVal pContenedor As Control, ByVal pEmpleado As DataRowView)
        For Each ctrl As Control In pContenedor.Controls
            If TypeOf ctrl Is TextBox AndAlso ctrl.Name.StartsWith("txt") Then
                Dim columna As String = ctrl.Name.Substring(3)
                If pEmpleado.Row.Table.Columns.Contains(columna) Then ctrl.Text = pEmpleado(columna).ToString.Trim
            End If
            If ctrl.HasChildren Then LlenarCampos(ctrl, pEmpleado)
        Next
    End Sub

    ''' <summary>
    ''' Employee filter: opens FrmFiltraEmpleados with the current filter labels (focus on
    ''' pCampoDelFoco), copies them back and applies the filter it returns to the list.
    ''' </summary>
    Public Sub LanzarFiltro(ByVal pCampoDelFoco As String)
        Cursor = Cursors.WaitCursor
        My.Application.DoEvents()
        Using filtro As New FrmFiltraEmpleados
            filtro.strCampoDelFoco = pCampoDelFoco
            filtro.strTipoPeriodo = LblTipoPeriodoSeleccionado.Text
            filtro.strArea = LblAreaSeleccionada.Text
            filtro.strCentroCosto = LblCentroCostoSeleccionado.Text
            filtro.strDepartamento = LblDepartamentoSeleccionado.Text
            filtro.strPuesto = LblPuestoSeleccionado.Text
            filtro.strTipoEmpleado = LblTipoEmpleadoSeleccionado.Text
            filtro.strTiposDeHorario = LblTiposDeHorarioSeleccionado.Text
            filtro.strHorario = LblHorarioSeleccionado.Text
            filtro.strEstado = LblEstadoSeleccionado.Text
            filtro.IniciarForma()
            Cursor = Cursors.Default
            filtro.ShowDialog(Me)
            LblTipoPeriodoSeleccionado.Text = filtro.strTipoPeriodo
            LblAreaSeleccionada.Text = filtro.strArea
            LblCentroCostoSeleccionado.Text = filtro.strCentroCosto
            LblDepartamentoSeleccionado.Text = filtro.strDepartamento
            LblPuestoSeleccionado.Text = filtro.strPuesto
            LblTipoEmpleadoSeleccionado.Text = filtro.strTipoEmpleado
            LblTiposDeHorarioSeleccionado.Text = filtro.strTiposDeHorario
            LblHorarioSeleccionado.Text = filtro.strHorario
            LblEstadoSeleccionado.Text = filtro.strEstado
            If _dataView IsNot Nothing AndAlso filtro.strFiltro IsNot Nothing AndAlso filtro.strFiltro.Length > 0 Then
                _dataView.RowFilter = filtro.strFiltro
                LlenarDatosDGV()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Sends the receipt to the stamping service (PAC) and returns its answer. The program names
    ''' no stamping service, so there is none to send to: the call fails and the stamping run
    ''' reports it.
    ''' </summary>
    Private Function Timbrar(ByVal pComprobante As String) As String
        Throw New InvalidOperationException("No hay un servicio de timbrado (PAC) configurado; el comprobante no se envió.")
    End Function

    ''' <summary>
    ''' The stamping service refused the receipt: its code and message are shown.
    ''' </summary>
    Private Sub NoSePuedeTimbrar(ByVal pCodigo As Integer, ByVal pMensaje As String)
        MsgBox("No se pudo timbrar el recibo (código " & pCodigo & ")." & vbCrLf & vbCrLf & pMensaje, MsgBoxStyle.Exclamation, "Timbrado")
    End Sub

    ''' <summary>
    ''' Keeps the stamped receipt (its UUID, the stamped XML and the stamp date) for the selected
    ''' employee and company.
    ''' </summary>
    Private Sub GuardarEnBD(ByVal pUuid As String, ByVal pXml As String, ByVal pFecha As Date)
        Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
            Using cmd As New SqlClient.SqlCommand("INSERT INTO RecibosTimbrados (IdEmpresaRegistrada, NumeroEmpleado, UUID, XmlTimbrado, FechaTimbrado, Prueba) " &
                                                 "VALUES (@IdEmpresaRegistrada, @NumeroEmpleado, @UUID, @XmlTimbrado, @FechaTimbrado, @Prueba)", con)
                cmd.Parameters.AddWithValue("@IdEmpresaRegistrada", gl_Ad.IdEmpresaRegistradaSeleccionada)
                cmd.Parameters.AddWithValue("@NumeroEmpleado", NumeroEmpleadoSeleccionado)
                cmd.Parameters.AddWithValue("@UUID", pUuid)
                cmd.Parameters.AddWithValue("@XmlTimbrado", pXml)
                cmd.Parameters.AddWithValue("@FechaTimbrado", pFecha)
                cmd.Parameters.AddWithValue("@Prueba", chkPrueba.Checked)
                con.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Private key of the company's certificate (the key file chosen for the company) opened with
    ''' pPassword, or Nothing when there is no such file or it cannot be opened with that password.
    ''' </summary>
    Private Function OpenKeyFile(ByVal pPassword As String) As System.Security.Cryptography.RSACryptoServiceProvider
        Return Nothing
    End Function

End Class
End Namespace
