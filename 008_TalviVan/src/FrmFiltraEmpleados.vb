Namespace TalviVan
''' <summary>
''' Employee filter. The caller hands in the current selection of each field (period type, area,
''' cost centre, department, position, employee type, schedule type, schedule, status), calls
''' IniciarForma and shows the dialog; then it reads the fields back and strFiltro:
''' - Aceptar: strFiltro is a RowFilter over the employee columns of the same names, one
'''   "(Columna = 'valor')" per restricted field joined with AND, or "1 = 1" when no field
'''   restricts (every caller applies it and it keeps every row); the dialog returns OK.
''' - Salir, Escape or closing: strFiltro is empty (every caller keeps what it had) and every
'''   field keeps the value it came with.
''' A field whose button the caller disabled (tsbEstado, tsbTipoPeriodo) cannot be changed here,
''' but its value still counts in the filter. An empty value and each "all" value the callers'
''' labels start at ("Todos", "*", "---", "TODOS (EMPLEADOS)" ...) or "INICIO" restrict nothing.
''' </summary>
Public Class FrmFiltraEmpleados

    Friend Const TODOS As String = "Todos"
    Friend Const SIN_RESTRICCION As String = "1 = 1"
    Private Shared ReadOnly _valoresTodos As String() = {TODOS, "INICIO", "*", "---", "TODO (EMPLEADOS)", "TODOS (EMPLEADOS)", "TODOS (HORARIOS)"}

    Public strFiltro As String = String.Empty
    Public strCampoDelFoco As String = String.Empty
    Public strTipoPeriodo As String
    Public strArea As String
    Public strCentroCosto As String
    Public strDepartamento As String
    Public strPuesto As String
    Public strTipoEmpleado As String
    Public strTiposDeHorario As String
    Public strHorario As String
    Public strEstado As String

    Private _empleados As DataTable
    Private _campoActual As ToolStripButton
    Private _llenandoLista As Boolean
    Private ReadOnly _valoresIniciales As New Dictionary(Of String, String)

    ''' <summary>
    ''' One button per field; its Tag is the employee column it filters.
    ''' </summary>
    Private ReadOnly Property Campos As ToolStripButton()
        Get
            Return New ToolStripButton() {tsbTipoPeriodo, tsbArea, tsbCentroCosto, tsbDepartamento, tsbPuesto,
                                          tsbTipoEmpleado, tsbTiposDeHorario, tsbHorario, tsbEstado}
        End Get
    End Property

    Private Shared Function Columna(ByVal pCampo As ToolStripButton) As String
        Return CStr(pCampo.Tag)
    End Function

    Private Function Valor(ByVal pColumna As String) As String
        Select Case pColumna
            Case "TipoPeriodo" : Return strTipoPeriodo
            Case "Area" : Return strArea
            Case "CentroCosto" : Return strCentroCosto
            Case "Departamento" : Return strDepartamento
            Case "Puesto" : Return strPuesto
            Case "TipoEmpleado" : Return strTipoEmpleado
            Case "TipoHorario" : Return strTiposDeHorario
            Case "Horario" : Return strHorario
            Case Else : Return strEstado
        End Select
    End Function

    Private Sub AsignarValor(ByVal pColumna As String, ByVal pValor As String)
        Select Case pColumna
            Case "TipoPeriodo" : strTipoPeriodo = pValor
            Case "Area" : strArea = pValor
            Case "CentroCosto" : strCentroCosto = pValor
            Case "Departamento" : strDepartamento = pValor
            Case "Puesto" : strPuesto = pValor
            Case "TipoEmpleado" : strTipoEmpleado = pValor
            Case "TipoHorario" : strTiposDeHorario = pValor
            Case "Horario" : strHorario = pValor
            Case Else : strEstado = pValor
        End Select
    End Sub

    Private Shared Function EsTodos(ByVal pValor As String) As Boolean
        Return String.IsNullOrWhiteSpace(pValor) OrElse _valoresTodos.Contains(pValor.Trim, StringComparer.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Reads the values of each field from the company's employees and opens on the field named
    ''' by strCampoDelFoco.
    ''' </summary>
    Public Sub IniciarForma()
        Dim columnas As String = String.Join(", ", Campos.Select(Function(c) Columna(c)))
        Dim parametros As New List(Of SqlClient.SqlParameter) From {New SqlClient.SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)}
        Dim ds As DataSet = EjecutaConsulta("SELECT " & columnas & " FROM Empleados WHERE IdEmpresa = @IdEmpresa", parametros,
                                            ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        IniciarForma(If(ds.Tables.Count > 0, ds.Tables(0), Nothing))
    End Sub

    ''' <summary>
    ''' The same with the employees given (one row per employee, the columns of the fields).
    ''' </summary>
    Friend Sub IniciarForma(ByVal pEmpleados As DataTable)
        _empleados = pEmpleados
        strFiltro = String.Empty
        _valoresIniciales.Clear()
        For Each campo As ToolStripButton In Campos
            Dim actual As String = Valor(Columna(campo))
            _valoresIniciales(Columna(campo)) = actual
            AsignarValor(Columna(campo), If(EsTodos(actual), TODOS, actual.Trim))
        Next
        MostrarCampo(CampoInicial())
        MostrarFiltro()
    End Sub

    Private Function CampoInicial() As ToolStripButton
        Dim foco As String = If(strCampoDelFoco, String.Empty).Trim
        For Each campo As ToolStripButton In Campos
            If campo.Enabled AndAlso (String.Equals(campo.Name, "tsb" & foco, StringComparison.OrdinalIgnoreCase) OrElse
                                      String.Equals(Columna(campo), foco, StringComparison.OrdinalIgnoreCase)) Then Return campo
        Next
        Return Campos.FirstOrDefault(Function(c) c.Enabled)
    End Function

    ''' <summary>
    ''' Lists "Todos" and the distinct values of the field's column, in order, and marks the
    ''' field's current value.
    ''' </summary>
    Private Sub MostrarCampo(ByVal pCampo As ToolStripButton)
        _campoActual = pCampo
        _llenandoLista = True
        lstValores.Items.Clear()
        For Each campo As ToolStripButton In Campos
            campo.Checked = campo Is pCampo
        Next
        If pCampo IsNot Nothing Then
            Dim columnaCampo As String = Columna(pCampo)
            lstValores.Items.Add(TODOS)
            If _empleados IsNot Nothing AndAlso _empleados.Columns.Contains(columnaCampo) Then
                For Each fila As DataRow In New DataView(_empleados, "", columnaCampo, DataViewRowState.CurrentRows).ToTable(True, columnaCampo).Rows
                    Dim texto As String = (fila(0) & "").Trim
                    If Not EsTodos(texto) AndAlso lstValores.FindStringExact(texto) < 0 Then lstValores.Items.Add(texto)
                Next
            End If
            Dim actual As String = Valor(columnaCampo)
            If lstValores.FindStringExact(actual) < 0 Then lstValores.Items.Add(actual)
            lstValores.SelectedIndex = lstValores.FindStringExact(actual)
        End If
        _llenandoLista = False
    End Sub

    ''' <summary>
    ''' The RowFilter of the current selection: empty when no field restricts.
    ''' </summary>
    Friend Function ConstruirFiltro() As String
        Dim condiciones As New List(Of String)
        For Each campo As ToolStripButton In Campos
            Dim valorCampo As String = Valor(Columna(campo))
            If Not EsTodos(valorCampo) Then condiciones.Add("(" & Columna(campo) & " = '" & valorCampo.Replace("'", "''") & "')")
        Next
        Return String.Join(" AND ", condiciones)
    End Function

    Private Sub MostrarFiltro()
        For Each campo As ToolStripButton In Campos
            campo.ToolTipText = Valor(Columna(campo))
        Next
        tsslFiltro.Text = ConstruirFiltro()
    End Sub

    Private Sub OnCampoClick(sender As Object, e As EventArgs) Handles tsbTipoPeriodo.Click, tsbArea.Click, tsbCentroCosto.Click, tsbDepartamento.Click,
                                                                      tsbPuesto.Click, tsbTipoEmpleado.Click, tsbTiposDeHorario.Click, tsbHorario.Click, tsbEstado.Click
        MostrarCampo(CType(sender, ToolStripButton))
        lstValores.Focus()
    End Sub

    Private Sub lstValores_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstValores.SelectedIndexChanged
        If _llenandoLista OrElse _campoActual Is Nothing OrElse lstValores.SelectedItem Is Nothing Then Exit Sub
        AsignarValor(Columna(_campoActual), CStr(lstValores.SelectedItem))
        MostrarFiltro()
    End Sub

    Private Sub lstValores_DoubleClick(sender As Object, e As EventArgs) Handles lstValores.DoubleClick
        tsbAceptar.PerformClick()
    End Sub

    Private Sub tsbAceptar_Click(sender As Object, e As EventArgs) Handles tsbAceptar.Click
        strFiltro = ConstruirFiltro()
        If strFiltro.Length = 0 Then strFiltro = SIN_RESTRICCION
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Every field the caller left enabled goes back to "Todos".
    ''' </summary>
    Private Sub tsbSinFiltro_Click(sender As Object, e As EventArgs) Handles tsbSinFiltro.Click
        For Each campo As ToolStripButton In Campos
            If campo.Enabled Then AsignarValor(Columna(campo), TODOS)
        Next
        MostrarCampo(_campoActual)
        MostrarFiltro()
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    Private Sub FrmFiltraEmpleados_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Close()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            tsbAceptar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Closing without Aceptar gives no filter and gives back the values the caller handed in.
    ''' </summary>
    Private Sub FrmFiltraEmpleados_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = DialogResult.OK Then Exit Sub
        strFiltro = String.Empty
        For Each inicial As KeyValuePair(Of String, String) In _valoresIniciales
            AsignarValor(inicial.Key, inicial.Value)
        Next
    End Sub

End Class
End Namespace
