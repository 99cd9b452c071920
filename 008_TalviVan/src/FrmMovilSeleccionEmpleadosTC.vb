' Lets the user pick one employee from a locally queried list, and hides or flags the employees
' whose PIN already appears in the cloud employee list. The caller first passes the cloud
' credentials through IniciarForma. Loading the form then runs RefrescaDataSet, which queries the
' local database, fetches the cloud employees, puts both tables in one DataSet and binds the local
' table to the grid. ComparacionEmpleados_TCNUBE matches the two tables by PIN and either hides
' the matched rows or paints them yellow, and the yellow color decides whether the select button
' is enabled. When the form closes, the public fields hold the chosen employee and
' seleccionoEmpleado tells the caller whether a choice was made.
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Windows.Forms

Namespace TalviVan
Public Class FrmMovilSeleccionEmpleadosTC
    Private _Funciones_Empleados As New Funciones_Empleados
    Private NombreEmpresaNube As String
    Private ID_EmpresaNube As String
    ''' <summary>
    ''' These output fields are read by the caller after the form closes; they are filled only when
    ''' a row was current at selection time.
    ''' </summary>
    Public pinEmpleado As Integer
    Public nombreEmpleado As String
    Public apellidoPaterno As String
    Public apellidoMaterno As String
    Public correoEmpleado As String
    Public seleccionoEmpleado As Boolean
    Private _dsEmpleados_TCNube As DataSet
    ''' <summary>
    ''' Nothing here assigns this index, so it stays 0 and the grid binds the first table the query
    ''' returns.
    ''' </summary>
    Private _TablaDatosEmpleados As Integer
    ''' <summary>
    ''' Holds the index of the cloud employee table, which is the last table once that table has
    ''' been appended.
    ''' </summary>
    Private _TablaDatosMarcajes As Integer
    Private dvDatosEmpleados As DataView
    Private _dtEmpleadosRecibidos As DataTable
    Private _token_cliente As String
    Private s_NumeroSerie_TC As String
    Private s_token_dispositivo As String
    Private can_idCliente As Integer
    ''' <summary>
    ''' Holds the grid row indices painted yellow by the most recent comparison pass; each pass
    ''' empties it at the start.
    ''' </summary>
    Private _FilasAmarillas As New List(Of Integer)
    Private _Query As String

    ''' <summary>
    ''' This must run before the form loads, because CargarEmpleados_Nube uses the token and client
    ''' id stored here.
    ''' </summary>
    Public Sub IniciarForma(tokenCliente As String, numeroSerie_TC As String, jwtToken As String, idCliente As Integer)
        _token_cliente = tokenCliente
        s_NumeroSerie_TC = numeroSerie_TC
        can_idCliente = idCliente
        s_token_dispositivo = jwtToken
    End Sub

    Private Sub FrmMovilSeleccionEmpleadosTC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        RefrescaDataSet()
        DataGridView_EmpleadosTC.Focus()
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub RefrescaDataSet()

        Try

            Dim Origen As String

            Origen = "FrmMovilSeleccionEmpleadosTC"

            _Query = SELECT_Extraccion("", Origen & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)
            _Query &= ";"

            CargarEmpleados_Nube()

            _dsEmpleados_TCNube = Obtener_dsDeSQL(_Query, "DatosEmpleados", "Empleados", "DatosMarcajes", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

            ' Copy gives the DataSet its own table, since a DataTable can belong to only one
            ' DataSet; appending it last is what makes Count - 1 its index.
            _dsEmpleados_TCNube.Tables.Add(_dtEmpleadosRecibidos.Copy)
            _TablaDatosMarcajes = _dsEmpleados_TCNube.Tables.Count - 1

            dvDatosEmpleados = New DataView(_dsEmpleados_TCNube.Tables(_TablaDatosEmpleados), "", "", DataViewRowState.CurrentRows)
            DataGridView_EmpleadosTC.DataSource = dvDatosEmpleados
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, DataGridView_EmpleadosTC, NameOf(FrmMovilSeleccionEmpleadosTC) & vbCrLf)

            ' The first pass runs in hide mode, so matched employees stay out of the grid until
            ' tsbVerTodo shows them.
            ComparacionEmpleados_TCNUBE(False)

            DataGridView_EmpleadosTC.Refresh()

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, _Query)
        End Try

    End Sub

    Public Sub CargarEmpleados_Nube()
        _dtEmpleadosRecibidos = _Funciones_Empleados.ObtenerEmpleados(s_token_dispositivo, can_idCliente, 1)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Seleccionar_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Seleccionar.Click

        If DataGridView_EmpleadosTC.CurrentRow IsNot Nothing Then
            ' A null Correo cell becomes an empty string instead of reaching Trim as DBNull;
            ' Apellido_Materno is trimmed, but Nombre and Apellido_Paterno are kept as they are.
            pinEmpleado = DataGridView_EmpleadosTC("PIN", DataGridView_EmpleadosTC.CurrentRow.Index).Value
            nombreEmpleado = Convert.ToString(DataGridView_EmpleadosTC("Nombre", DataGridView_EmpleadosTC.CurrentRow.Index).Value)
            apellidoPaterno = Convert.ToString(DataGridView_EmpleadosTC("Apellido_Paterno", DataGridView_EmpleadosTC.CurrentRow.Index).Value)
            apellidoMaterno = Trim(Convert.ToString(DataGridView_EmpleadosTC("Apellido_Materno", DataGridView_EmpleadosTC.CurrentRow.Index).Value))
            correoEmpleado = Trim(IIf(DataGridView_EmpleadosTC("Correo", DataGridView_EmpleadosTC.CurrentRow.Index).Value Is DBNull.Value, String.Empty, DataGridView_EmpleadosTC("Correo", DataGridView_EmpleadosTC.CurrentRow.Index).Value))
            seleccionoEmpleado = True
        End If

        ' The form closes whether or not a row was current, so callers must check
        ' seleccionoEmpleado before using the fields.
        Me.Close()

    End Sub


    Private Sub DataGridView_EmpleadosTC_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_EmpleadosTC.CellClick, DataGridView_EmpleadosTC.RowEnter
        ' RowIndex is negative for header cells, which have no row style to check.
        If e.RowIndex < 0 Then
            Return
        End If

        ' Yellow marks employees already in the cloud, so they cannot be picked. Cell clicks, row
        ' entry and each comparison pass set this state.
        If DataGridView_EmpleadosTC.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Yellow Then
            ToolStripButton_Seleccionar.Enabled = False
        Else
            ToolStripButton_Seleccionar.Enabled = True
        End If

    End Sub

    Public Sub ComparacionEmpleados_TCNUBE(ByVal mostrarTodo As Boolean)
        _FilasAmarillas.Clear()
        ' Recorrer cada empleado en el DataTable de Contpaq para comparar y pintar los usuarios que ya estan sincronizados
        For Each row As DataRow In _dsEmpleados_TCNube.Tables(_TablaDatosMarcajes).Rows
            ' Each cloud PIN is compared with every grid row, so 200 cloud and 500 local employees
            ' make 100,000 comparisons; PIN must convert to Integer on both sides.
            Dim contpaqNumEmpleado As Integer = CInt(row("PIN")) ' Número de empleado de contpaq

            ' Ciclo que recorre los renglones del DataGridView
            For Each dgvRow As DataGridViewRow In DataGridView_EmpleadosTC.Rows
                Dim dgvNumEmpleado As Integer = CInt(dgvRow.Cells("PIN").Value) ' Número de empleado del datagrid

                ' Si existe el número de empleado del Datatable de Contpaq dentro del DataGridView entonces
                If contpaqNumEmpleado = dgvNumEmpleado Then

                    If mostrarTodo = False Then
                        ' dejo el resgistro como no visible para que no aparezca en la tabla el empleado
                        DataGridView_EmpleadosTC.CurrentCell = Nothing
                        DataGridView_EmpleadosTC.Rows(dgvRow.Index).Visible = False
                    Else
                        ' pinto de amarillo que indica que ya está existe en la nube como empleado.
                        DataGridView_EmpleadosTC.Rows(dgvRow.Index).Visible = True
                        DataGridView_EmpleadosTC.Rows(dgvRow.Index).DefaultCellStyle.BackColor = Color.Yellow
                        '  lo agregamos a la lista
                        _FilasAmarillas.Add(dgvRow.Index)
                    End If

                End If
            Next
        Next

        ' After a hide pass the list is empty, so this repaints nothing.
        RestaurarFilasAmarillas()
        ' The button is also enabled when no row is current.
        ToolStripButton_Seleccionar.Enabled = DataGridView_EmpleadosTC.CurrentRow Is Nothing OrElse DataGridView_EmpleadosTC.CurrentRow.DefaultCellStyle.BackColor <> Color.Yellow
        DataGridView_EmpleadosTC.ClearSelection()
    End Sub

    Public Sub RestaurarFilasAmarillas()
        For Each num As Integer In _FilasAmarillas
            ' This skips indices that are no longer inside the grid, which can happen if the rows
            ' changed after they were recorded.
            If num >= 0 And num < DataGridView_EmpleadosTC.Rows.Count Then
                DataGridView_EmpleadosTC.Rows(num).DefaultCellStyle.BackColor = Color.Yellow
            End If
        Next
    End Sub


    Private Sub tsbVerTodo_Click(sender As Object, e As EventArgs) Handles tsbVerTodo.Click

        ComparacionEmpleados_TCNUBE(True)

        DataGridView_EmpleadosTC.Update()
        DataGridView_EmpleadosTC.Refresh()

    End Sub

    Private Sub tsbActualizarLista_Click(sender As Object, e As EventArgs) Handles tsbActualizarLista.Click
        ' Unbinding first makes the grid drop the old rows, along with their hidden and yellow
        ' state, before it binds to the new DataSet.
        DataGridView_EmpleadosTC.DataSource = Nothing
        RefrescaDataSet()
        DataGridView_EmpleadosTC.Focus()
    End Sub


    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda

        ' Opens help by section title and topic title for employee synchronization.
        ayuda.ruta_tempoayuda("14 - Sincronización con Nube Tempo", "03-  Sincronización de Empleados")

    End Sub

End Class
End Namespace
