Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados

    ' Pieces of the employee filter ObtenerFiltroEmpleados builds: each criterion is a key and its
    ' value closed by ";", criteria joined with AND, the company as IdEmpresaRegistrada=id;.
    Private Const CadenaPuntoYComa As String = ";"
    Private Const CadenaOperadorAnd As String = " AND "
    Private Const CadenaIgualQue As String = "="
    ' Text of a filter label that restricts nothing. The labels start with designer text that is
    ' a hidden string (ResourceStringLibrary), so the value can only be known from hidden text:
    ' left as the plainest value.
    Private Const CadenaVaciaTodos As String = ""

    ' Payroll employee query, its sort and the tags of this form's messages and exceptions.
    Private Const CadenaPROC_NominasCamposEmpleadosCampoTablasSQL As String = "EXEC PROC_NominasCamposEmpleados"
    Private Const CadenaPROC_ValidaNumeroDeSeguroSocial As String = "PROC_ValidaNumeroDeSeguroSocial"
    Private Const CadenaOrdenarPor As String = " ORDER BY "
    Private Const CadenaAVISO As String = "AVISO"

    ' Status mnemonic saved with the employee (uspEmpleados_GrabarEmpleado, @StatusMnemonico).
    Private Const cstr_SE_ALTA As String = "ALTA"
    Private Const cstr_SE_MODIFICAR As String = "MODIFICAR"

    ' States of the filter labels for StatusDeFiltro.
    Private Const DE_EDICION As String = "DE_EDICION"
    Private Const SIN_FILTRO As String = "SIN_FILTRO"

    Private ReadOnly Property EtiquetasDeFiltro As Label()
        Get
            Return New Label() {LblTipoPeriodoSeleccionado, LblDepartamentoSeleccionado, LblPuestoSeleccionado, LblTipoEmpleadoSeleccionado,
                                LblTiposDeHorarioSeleccionado, LblHorarioSeleccionado, LblEstadoSeleccionado, LblAreaSeleccionada, LblCentroCostoSeleccionado}
        End Get
    End Property

    ''' <summary>
    ''' While an employee is being captured (DE_EDICION) the filter labels turn black, the colour
    ''' their click handlers read as "no filter dialog"; otherwise (SIN_FILTRO) they are blue and
    ''' open the filter.
    ''' </summary>
    Public Sub StatusDeFiltro(ByVal pEstado As String)
        Dim color As Color = If(pEstado = DE_EDICION, Color.Black, Color.Blue)
        For Each etiqueta As Label In EtiquetasDeFiltro
            etiqueta.ForeColor = color
        Next
    End Sub

    ''' <summary>
    ''' The F3/F4/F5 searches work only on the employee grid, so they are enabled while the grid is
    ''' shown and has rows.
    ''' </summary>
    Public Sub HabilitaBotonesSegunFiltro()
        Dim habilita As Boolean = dgvEmpleadosSegunFiltro.Visible AndAlso dgvEmpleadosSegunFiltro.RowCount > 0
        btnBusquedaCodigoF3.Enabled = habilita
        btnBusquedaNombreF4.Enabled = habilita
        btnBusquedaPinF5.Enabled = habilita
    End Sub

    ''' <summary>
    ''' Back to browsing: the combos laid over the read-only text boxes are hidden again.
    ''' </summary>
    Public Sub EstadoTextBoxYCombosORO()
        SetComboOverlayMode(False)
    End Sub

    ''' <summary>
    ''' True puts the form in capture (grid hidden behind the caption, Save and Cancel on); False
    ''' back to browsing.
    ''' </summary>
    Public Sub EstadoFrm(ByVal pEnCaptura As Boolean)
        dgvEmpleadosSegunFiltro.Visible = Not pEnCaptura
        LblDgvBack.Visible = pEnCaptura
        tsbGrabar.Enabled = pEnCaptura
        tsbCancelar.Enabled = pEnCaptura
        tsbNuevo.Enabled = Not pEnCaptura
        tsbFiltro.Enabled = Not pEnCaptura
        StatusDeFiltro(If(pEnCaptura, DE_EDICION, SIN_FILTRO))
        HabilitaBotonesSegunFiltro()
    End Sub

    ''' <summary>
    ''' Empties the employee capture: every text box of both data tabs, the photo and the
    ''' registered id.
    ''' </summary>
    Public Sub LimpiaCamposEmpleado()
        For Each pagina As TabPage In New TabPage() {tpDatosEmpresa, tpDatosPersonal}
            For Each ctrl As Control In pagina.Controls
                If TypeOf ctrl Is TextBoxBase Then ctrl.Text = String.Empty
            Next
        Next
        For Each txt As TextBoxBase In New TextBoxBase() {txtCodigoEmpleado, txtNombre, txtApellidoPaterno, txtApellidoMaterno, txtNombreLargo, txtDireccion,
                                                      txtCodigoPostal, txtPoblacion, txtIdEmpleado, txtPasswordPersonalizado, txtStatusEmpleadoMnemonico}
            txt.Text = String.Empty
        Next
        btnFotografia.BackgroundImage = Nothing
        lblIdEmpleadoRegistrado.Text = String.Empty
    End Sub

    ''' <summary>
    ''' A new employee is being captured: the form's state becomes NUEVO, with no registered id
    ''' yet.
    ''' </summary>
    Public Sub PreparaEdicionEmpleado()
        _currentFilter = "NUEVO"
        lblIdEmpleadoRegistrado.Text = "-1"
        UpdateFilterLabels()
    End Sub

    ''' <summary>
    ''' Opens the capture of a payroll employee: NUEVO state with pLeyenda over the hidden grid.
    ''' </summary>
    Public Sub EditarEmpleado(ByVal pLeyenda As String)
        PreparaEdicionEmpleado()
        LblDgvBack.Text = pLeyenda.ToUpper
        EstadoFrm(True)
    End Sub

    ''' <summary>
    ''' Loads payroll employee pIdNomina (idempleado of the payroll database) into the capture
    ''' fields; pIdEmpleadoRegistrado is its TalviVan id (-1 when it has none yet). Returns False,
    ''' after a notice unless pSinAviso, when the payroll has no such employee.
    ''' </summary>
    Public Function DesplegarEmpleadoDeNominas(ByVal pIdNomina As Integer, ByVal pIdEmpleadoRegistrado As Integer, ByVal pSinAviso As Boolean) As Boolean
        RefrescaDataSet_Nominas("idempleado" & CadenaIgualQue & pIdNomina & CadenaPuntoYComa)
        If _payrollDataSet Is Nothing OrElse _payrollDataSet.Tables.Count = 0 OrElse _payrollDataSet.Tables(0).Rows.Count = 0 Then
            If Not pSinAviso Then MsgBox("El empleado no existe en " & ini_Ad.NombreDelSistemaDeNominas & ".", MsgBoxStyle.Information, CadenaAVISO)
            Return False
        End If

        Dim fila As DataRow = _payrollDataSet.Tables(0).Rows(0)
        Dim campos As New Dictionary(Of String, TextBoxBase) From {
            {"codigoempleado", txtCodigoEmpleado}, {"nombre", txtNombre}, {"apellidopaterno", txtApellidoPaterno},
            {"apellidomaterno", txtApellidoMaterno}, {"nombrelargo", txtNombreLargo}, {"numerosegurosocial", txtNSS},
            {"direccion", txtDireccion}, {"codigopostal", txtCodigoPostal}, {"poblacion", txtPoblacion},
            {"departamento", txtDepartamentoEmpleado1}, {"puesto", txtPuestoEmpleado1}, {"tipoperiodo", txtTipoPeriodoEmpleado1},
            {"sueldodiario", txtSueldoDiario}, {"sueldointegrado", txtSueldoIntegrado}, {"registropatronal", txtRegistroPatronal}}
        For Each campo In campos
            If fila.Table.Columns.Contains(campo.Key) AndAlso Not IsDBNull(fila(campo.Key)) Then campo.Value.Text = fila(campo.Key).ToString.Trim
        Next
        txtIdEmpleado.Text = CStr(pIdNomina)
        If pIdEmpleadoRegistrado <> -1 Then lblIdEmpleadoRegistrado.Text = CStr(pIdEmpleadoRegistrado)
        Return True
    End Function

    ''' <summary>
    ''' Fields TalviVan keeps for employee pIdEmpleadoRegistrado (schedule, privilege, password…),
    ''' read from its row of the employee grid.
    ''' </summary>
    Public Sub ObtenerDatosEmpleadoPropiaDeTalviVan(ByVal pIdEmpleadoRegistrado As Integer)
        EnfocarEmpleadoEnGrid(dgvEmpleadosSegunFiltro, pIdEmpleadoRegistrado)
        LoadSelectedEmployee()
    End Sub

    ''' <summary>
    ''' Marks the employee loaded in the capture as a modification and returns the action for
    ''' GrabacionExitosa.
    ''' </summary>
    Public Function ActivarInactivar_Modificar_Empleado_code() As String
        txtStatusEmpleadoMnemonico.Text = cstr_SE_MODIFICAR
        Return "Modificar empleado"
    End Function

End Class
End Namespace
