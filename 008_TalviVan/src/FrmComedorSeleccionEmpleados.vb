' Shows a grid of employee ids and long names from the registered company, lets the user select
' rows, and exposes the chosen rows in dsSeleccionado for the caller to read after the form
' closes. A caller can first pass an extra SQL fragment through iniciarForma; Load then runs the
' query and fills the grid through llenarDGV. The filter button opens FrmFiltraEmpleados and
' rebuilds the grid from a filtered view of the same loaded table, so filtering never queries the
' database again. Processing matches selected grid rows back to that loaded table by id.
Namespace TalviVan
Public Class FrmComedorSeleccionEmpleados

    Dim dsEmpleados As DataSet
    ''' <summary>
    ''' Null until the process button runs; afterwards it holds only the rows that were selected.
    ''' </summary>
    Public dsSeleccionado As DataTable            ' Para llevarme un datatable con los contactos seleccionados
    Dim mDataViewLista As DataView                     'archvio que almacenara la lista de sucedido
    Private Const strTipoPeriodo As String = ""
    Private Const strArea As String = ""
    Private Const strCentroCosto As String = ""
    Private Const strDepartamento As String = ""
    Private Const strPuesto As String = ""
    Private Const strTipoEmpleado As String = ""
    Private Const strTiposDeHorario As String = ""
    Private Const strHorario As String = ""
    Dim strFiltro As String
    Dim strAuxiliar As String
    Dim strTemporal As String
    Dim intContador As Integer
    Private Const mEstado As String = ""

    ''' <summary>
    ''' Filled only by iniciarForma; while it is Nothing, the &amp; concatenation adds nothing to
    ''' the WHERE clause.
    ''' </summary>
    Dim cIdsExcluidos As Object

    Private Sub FrmComedorSeleccionEmpleados_Load(sender As Object, e As EventArgs) Handles Me.Load

        RefrescarDataSetEmpleados()

        Me.DataGridView_Empleados.Focus()
    End Sub


    'AQUI PASO UN STRING QUE LA FORMA DEBE DE INTEGRAR EN EL REFRESCO DE EMPLEADOS
    Public Sub iniciarForma(listaIds As String)
        cIdsExcluidos = listaIds
    End Sub

    Public Sub RefrescarDataSetEmpleados()
        ' The extra text lands inside the parentheses right after the IdEmpresa comparison, so it
        ' must continue that condition as valid SQL.
        Dim strSqlEmp As String = modLMDs.SELECT_Extraccion("IdEmpleado, NombreLargo",
                                                         " Empleados WHERE (Empleados.IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada & "" & cIdsExcluidos & ") ORDER BY NombreLargo",
                                                         "",
                                                         ini_Ad.NombreDelSistemaChecador)

        dsEmpleados = modLMDs.Obtener_dsDeSQL(strSqlEmp, "EmpleadosTemp", "EmpleadosTemp", "EmpleadosTemp", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' With zero rows the grid is neither cleared nor filled.
        If dsEmpleados.Tables(0).Rows.Count > 0 Then
            llenarDGV(dsEmpleados.Tables(0).Select())
        End If
    End Sub

    Public Sub llenarDGV(filaObtenidas() As DataRow)
        ' Clearing first makes each call replace the grid contents instead of appending to them.
        Me.DataGridView_Empleados.Rows.Clear()


        For Each item As DataRow In filaObtenidas
            Me.DataGridView_Empleados.Rows.Add(item("IdEmpleado").ToString, item("NombreLargo").ToString)
        Next
    End Sub


    Private Sub tlsb_Seleccionar_Click(sender As Object, e As EventArgs) Handles tlsb_Seleccionar.Click
        Me.DataGridView_Empleados.SelectAll()
    End Sub


    Private Sub tlsb_Procesar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlsb_Procesar.Click
        ' Clone copies the columns but not the rows, so ImportRow can take rows from the loaded
        ' table into this empty one.
        dsSeleccionado = dsEmpleados.Tables(0).Clone       ' Para copiarme todas las reglas gramaticales
        For Each rFila As DataGridViewRow In DataGridView_Empleados.SelectedRows
            If Not rFila.IsNewRow Then
                ' The grid cell value is converted to an integer id; a value that is not numeric
                ' throws here.
                Dim nuevoIdString As Integer = Convert.ToInt32(rFila.Cells("idEmpleadoRegistrado").Value)
                Dim IdBuscar As String = "IdEmpleado = " & nuevoIdString

                Dim rSeleccionados() As DataRow = dsEmpleados.Tables(0).Select(IdBuscar)

                ' Only the first matching row is imported, so a duplicated id still yields one
                ' entry.
                If rSeleccionados.Length > 0 Then
                    dsSeleccionado.ImportRow(rSeleccionados(0))
                End If
            End If
        Next

        Me.Close()
    End Sub

    Private Sub tlsb_Filtro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Try
            Dim temp As DataView
            Dim dsClonada As DataSet       ' Copiamos el dataset puede ser .Copy o .Clone
            Dim dtClonado As DataTable

            ' The copy returned here is not kept; the view on the next line reads the original
            ' table.
            dsEmpleados.Tables(0).Copy()
            temp = New DataView(dsEmpleados.Tables(0))

            Cursor = Cursors.WaitCursor

            Dim temporalFiltro As String = String.Empty
            My.Application.DoEvents()
            Dim FrmFiltraEmpleados As New FrmFiltraEmpleados
            FrmFiltraEmpleados.strTipoPeriodo = strTipoPeriodo
            FrmFiltraEmpleados.strArea = strArea
            FrmFiltraEmpleados.strCentroCosto = strCentroCosto
            FrmFiltraEmpleados.strDepartamento = strDepartamento
            FrmFiltraEmpleados.strPuesto = strPuesto
            FrmFiltraEmpleados.strTipoEmpleado = strTipoEmpleado
            FrmFiltraEmpleados.strTiposDeHorario = strTiposDeHorario
            FrmFiltraEmpleados.strHorario = strHorario
            FrmFiltraEmpleados.strEstado = mEstado

            FrmFiltraEmpleados.IniciarForma()   ' Inicializamos algunas variables
            My.Application.DoEvents()
            FrmFiltraEmpleados.ShowDialog(Me)  ' Para que se despliegue 

            ' "NoFiltrar" clears the row filter and jumps straight to rebuilding the grid with
            ' every loaded row.
            If FrmFiltraEmpleados.strFiltro = "NoFiltrar" Then
                temp.RowFilter = String.Empty
                GoTo TodaLaTabla
            End If

            ' An empty filter skips the rebuild, so the grid keeps its current rows.
            If FrmFiltraEmpleados.strFiltro.Length <= 0 Then GoTo FinFiltro

            temporalFiltro = FrmFiltraEmpleados.strFiltro
            temp.RowFilter = temporalFiltro
TodaLaTabla:
            ' ToTable turns only the rows that pass the filter into a new table, and llenarDGV
            ' then fills the grid from it.
            dtClonado = temp.ToTable
            dsClonada = New DataSet
            dsClonada.Tables.Add(dtClonado.Copy)

            Call llenarDGV(dsClonada.Tables(0).Select())

            Me.DataGridView_Empleados.Refresh()
            Me.DataGridView_Empleados.Update()

FinFiltro:
            FrmFiltraEmpleados.Dispose()
            Cursor = Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "TodaLaTabla")
        End Try

    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub


End Class

End Namespace
