' Lets the user pick employees from the checker system's database. RefrescarDataSetEmpleados loads
' every employee row into dsEmpleados and lists ID and number in the grid through llenarDGV. The
' filter button rebuilds the grid from a filtered view of that same table. The process button
' copies the selected grid rows into dsSeleccionado, which the caller reads after the form closes.
' The filter and process handlers read dsEmpleados.Tables(0), so the refresh must run before
' either one.
Imports System.Data.SqlClient

Namespace TalviVan
Public Class FrmNubeSeleccionEmpleadosTC
    ''' <summary>
    ''' Always the full, unfiltered result. Filtering only rebuilds the grid, so the process step
    ''' looks rows up here.
    ''' </summary>
    Private dsEmpleados As DataSet
    ''' <summary>
    ''' Rebuilt on each process click as an empty clone of the employee table, then filled with the
    ''' chosen rows.
    ''' </summary>
    Public dsSeleccionado As DataTable
    Private dv As DataView
    Private mascara As String
    Private empleadosPosFix As String
    Private empleadosSelect As String
    Private cantEmpleados As Integer

    Private Sub tlsb_Copy_Nomina_ZK_Click(sender As Object, e As EventArgs)
        RefrescarDataSetEmpleados()
        DataGridView_Empleados.Focus()
    End Sub

    'Refresca el dataset general con todos los datos de los empleados desde el servidor
    Public Sub RefrescarDataSetEmpleados()
        Dim strMandato As String
        strMandato = SELECT_Extraccion("", _
                                        "SiseEm.*," & gl_Ad.QueryEmpleados, _
                                        " AND IdBase=999", _
                                        ini_Ad.NombreDelSistemaChecador)
        dsEmpleados = Obtener_dsDeSQL(strMandato, "", "dsEmpleados", "strMandato",
                                      ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' With zero rows the grid is cleared so it matches the data set.
        If dsEmpleados.Tables(0).Rows.Count > 0 Then
            llenarDGV(dsEmpleados.Tables(0).Select())
        Else
            DataGridView_Empleados.Rows.Clear()
        End If

    End Sub

    'Llena el DGV de Empleados, con la matriz de Filas dada
    Public Sub llenarDGV(filaObtenidas As DataRow())
        DataGridView_Empleados.Rows.Clear()
        For Each RowSelected As DataRow In filaObtenidas
            ' Cells are added by position, so the grid's first column gets IdEmpleado and the
            ' second gets NumEmina. The process step reads the ID back from the column named
            ' idEmpleadoRegistrado.
            DataGridView_Empleados.Rows.Add(RowSelected("IdEmpleado").ToString, RowSelected("NumEmina").ToString)
        Next
    End Sub

    Private Sub tlsb_Select_All_Click(sender As Object, e As EventArgs) Handles tlsb_Seleccionar.Click
        DataGridView_Empleados.SelectAll()
    End Sub

    Private Sub tlsb_Agregar_Nomina_ZK_Click(sender As Object, e As EventArgs) Handles tlsb_Procesar.Click
        ' Clone copies only the schema, so ImportRow keeps the same column layout as the source.
        dsSeleccionado = dsEmpleados.Tables(0).Clone
        Dim fila As DataGridViewRow
        For Each fila In DataGridView_Empleados.SelectedRows
            If Not fila.IsNewRow Then
                ' Convert.ToInt32 throws if the cell is not numeric. For ID 15 the condition
                ' becomes "IdEmpleado=15", and only the first match is imported. An ID with no
                ' match is skipped.
                Dim IdEmpleado As Integer = Convert.ToInt32(fila.Cells("idEmpleadoRegistrado").Value)
                Dim condicionSelect As String = "IdEmpleado=" & IdEmpleado
                Dim filasObtenidas() As DataRow = dsEmpleados.Tables(0).Select(condicionSelect)
                If filasObtenidas.Length > 0 Then
                    dsSeleccionado.ImportRow(filasObtenidas(0))
                End If
            End If
        Next
        ' The form closes even when nothing was selected, which leaves dsSeleccionado as an empty
        ' table.
        Me.Close()

    End Sub

    Private Sub tlsb_Filtro_Empleados_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Dim dsCopiaEmpleados As DataTable = dsEmpleados.Tables(0).Copy()
            ' The view is built on the full table, so each filter starts from all employees and
            ' does not narrow the current grid.
            Dim dvTemporal As New DataView(dsEmpleados.Tables(0))

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim strFiltro As String = String.Empty
            My.Application.DoEvents()

            Dim Forma1 As New FrmFiltraEmpleados
            Forma1.strTipoPeriodo = "INICIO"
            Forma1.strArea = "INICIO"
            Forma1.strCentroCosto = "INICIO"
            Forma1.strDepartamento = "INICIO"
            Forma1.strPuesto = "INICIO"
            Forma1.strTipoEmpleado = "INICIO"
            Forma1.strTiposDeHorario = "INICIO"
            Forma1.strHorario = "INICIO"
            Forma1.strEstado = "Activo"

            Forma1.IniciarForma()
            My.Application.DoEvents()
            Forma1.ShowDialog(Me) 'Se lanza modal para que no cargue datos hasta que se cierre

            If Forma1.strFiltro = "Todos" Then
                dvTemporal.RowFilter = ""
            ElseIf Forma1.strFiltro.Length > 0 Then
                strFiltro = Forma1.strFiltro
                ' The text from the filter form is used as a DataView RowFilter expression. A
                ' malformed expression throws and is handled by the Catch.
                dvTemporal.RowFilter = strFiltro
            Else
                GoTo Liberar
            End If

            Dim dtFiltro As DataTable = dvTemporal.ToTable()

            ' Crear un nuevo DataSet
            Dim newDs As New DataSet()
            newDs.Tables.Add(dtFiltro.Copy())
            llenarDGV(newDs.Tables(0).Select())

            Me.DataGridView_Empleados.Refresh()
            Me.DataGridView_Empleados.Update()

' Both the filtered path and the empty-result path reach this point to dispose the dialog and
' restore the cursor.
Liberar:
            Forma1.Dispose()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "")
        End Try
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub
End Class
End Namespace
