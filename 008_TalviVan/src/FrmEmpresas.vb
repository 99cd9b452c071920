Namespace TalviVan
''' <summary>
''' Company picker: lists the companies registered in this instance. FrmPrincipal.AbrirEmpresas
''' reads the choice from arDatosEmpresaSeleccionada(1) once the dialog closes; Salir leaves
''' SeleccionRealizada False.
''' </summary>
Public Class FrmEmpresas

    ''' <summary>
    ''' The chosen company as AbrirEmpresas copies it into gl_Ad. PerteneceANorrivo keeps the text
    ''' of the flag ("1" for a Norrivo company).
    ''' </summary>
    Public Structure DatosEmpresa
        Public SeleccionRealizada As Boolean
        Public idEmpresaRegistradaSeleccionada As Integer
        Public IdEmpresaSeleccionada As Integer
        Public NombreEmpresaSeleccionada As String
        Public BaseDeDatosSeleccionada As String
        Public PerteneceAContpaq As Boolean
        Public PerteneceANorrivo As String
    End Structure

    ''' <summary>
    ''' Element 1 holds the result; element 0 is not used.
    ''' </summary>
    Public arDatosEmpresaSeleccionada(1) As DatosEmpresa

    ''' <summary>
    ''' The registered companies with the database and the payroll flags of their company record.
    ''' </summary>
    Private Const ConsultaEmpresas As String =
        "SELECT R.IdEmpresaRegistrada, R.IdEmpresa, R.NombreDeLaEmpresa, E.BaseDeDatos, E.PerteneceAContpaq, E.PerteneceNorrivo " &
        "FROM EmpresasRegistradasXInstancia R LEFT JOIN Empresas E ON E.IdEmpresa = R.IdEmpresa " &
        "ORDER BY R.NombreDeLaEmpresa"

    Public Sub IniciaForma()
        Dim ds As DataSet = EjecutaConsulta(ConsultaEmpresas, Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        MostrarEmpresas(If(ds.Tables.Count > 0, ds.Tables(0), Nothing))
    End Sub

    Friend Sub MostrarEmpresas(ByVal pEmpresas As DataTable)
        arDatosEmpresaSeleccionada(1) = New DatosEmpresa
        dgvEmpresas.DataSource = pEmpresas
        Dim cantidad As Integer = If(pEmpresas Is Nothing, 0, pEmpresas.Rows.Count)
        tsslNumeroDeEmpresas.Text = cantidad & " empresa(s)"
        tsbSeleccionar.Enabled = cantidad > 0
    End Sub

    ''' <summary>
    ''' Takes the company of pFila as the selection and closes with OK.
    ''' </summary>
    Friend Sub SeleccionarEmpresa(ByVal pFila As DataRow)
        Dim datos As New DatosEmpresa
        datos.SeleccionRealizada = True
        datos.idEmpresaRegistradaSeleccionada = CInt(pFila("IdEmpresaRegistrada"))
        datos.IdEmpresaSeleccionada = If(IsDBNull(pFila("IdEmpresa")), 0, CInt(pFila("IdEmpresa")))
        datos.NombreEmpresaSeleccionada = (pFila("NombreDeLaEmpresa") & "").Trim
        datos.BaseDeDatosSeleccionada = (pFila("BaseDeDatos") & "").Trim
        datos.PerteneceAContpaq = Not IsDBNull(pFila("PerteneceAContpaq")) AndAlso CBool(pFila("PerteneceAContpaq"))
        datos.PerteneceANorrivo = If(Not IsDBNull(pFila("PerteneceNorrivo")) AndAlso CBool(pFila("PerteneceNorrivo")), "1", "0")
        arDatosEmpresaSeleccionada(1) = datos
        DialogResult = DialogResult.OK
    End Sub

    Private Sub SeleccionarEmpresaActual()
        If dgvEmpresas.CurrentRow Is Nothing Then Exit Sub
        Dim fila As DataRowView = TryCast(dgvEmpresas.CurrentRow.DataBoundItem, DataRowView)
        If fila IsNot Nothing Then SeleccionarEmpresa(fila.Row)
    End Sub

    Private Sub tsbSeleccionar_Click(sender As Object, e As EventArgs) Handles tsbSeleccionar.Click
        SeleccionarEmpresaActual()
    End Sub

    Private Sub dgvEmpresas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpresas.CellDoubleClick
        If e.RowIndex >= 0 Then SeleccionarEmpresaActual()
    End Sub

    Private Sub FrmEmpresas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SeleccionarEmpresaActual()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            Close()
        End If
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

End Class
End Namespace
