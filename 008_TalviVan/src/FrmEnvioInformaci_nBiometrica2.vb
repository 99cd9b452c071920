' A Windows form that sends employees' biometric data from the cloud to the terminals of a chosen
' branch. On load it reads a dataset of branch and terminal rows and fills the branch combo box
' along with a name-to-id dictionary. Choosing a branch lists that branch's terminals and fetches
' its cloud employees. The branch id, kept in ClaveSucursal, feeds both that employee query and
' the command registration in btnProcesar_Click, so a branch must be chosen before processing.
' Processing sends the selected employees, the first selected terminal and a data type taken from
' the radio buttons, then logs the response and disables itself.
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Globalization.CultureInfo
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq

Namespace TalviVan
Public Class FrmEnvioInformaciónBiometrica2

    ''' <summary>
    ''' Holds one row per terminal, read through the Sucursal, IdSucursal, SerieTerminal,
    ''' Descripcion and Modelo columns.
    ''' </summary>
    Private dsEmpleados As DataSet
    ''' <summary>
    ''' Id of the selected branch, set from diccionarioSucursales in
    ''' cbxTerminales_SelectedIndexChanged.
    ''' </summary>
    Private ClaveSucursal As String

    ''' <summary>
    ''' Maps each branch name shown in cbxTerminales to its IdSucursal value.
    ''' </summary>
    Private diccionarioSucursales As Dictionary(Of String, String)
    Private pkempleado As Object
    ''' <summary>
    ''' First holds the ObtenerEmpleados result, then the late-bound member read from it, which is
    ''' enumerated as DataRow objects.
    ''' </summary>
    Private empleadosNube As Object
    Private resp_general As Object

    '''''''''''''''''''''Módulos'''''''''''''''''''''''
    Private listTerminales As IList(Of CTCTerminalesCMD)
    Dim ClsTerminales As Funciones_Comandos

    Private Sub FrmEnvioInformaciónBiometricaZK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Loads the dataset first, because Cargar_cbTerminales and every later branch filter read
        ' from dsEmpleados.
        dsEmpleados = modLMDs.Obtener_dsDeSQL(modLMDs.SELECT_Extraccion("Empleados", ResourceStringTableFourteen.DecodeText(450121441, 568198747, 2143522271), ResourceStringTableFourteen.DecodeText(106959867, 568198747, 2143522285), ini_Ad.NombreDelSistemaChecador), "Empleados", "Empleados", ResourceStringTableFourteen.DecodeText(1304917971, 568198747, 2143522285), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        Cargar_cbTerminales()
    End Sub

    Private Sub Cargar_cbTerminales()
        For Each row In dsEmpleados.Tables(0).Rows
            Dim sucursal As String = row("Sucursal").ToString().Trim()
            Dim sucursalId As String = row("IdSucursal").ToString().Trim()

            ' Agregar al combo y al diccionario
            ' Each branch name is added only once, because Dictionary.Add throws on a repeated
            ' key.
            If Not diccionarioSucursales.ContainsKey(sucursal) Then
                cbxTerminales.Items.Add(sucursal)
                ' If two rows share a branch name with different ids, the id of the first row seen
                ' wins.
                diccionarioSucursales.Add(sucursal, sucursalId)
            End If
        Next
    End Sub

    Private Sub tsbOpcionesAvanzadas_Click(sender As Object, e As EventArgs) Handles tsbOpcionesAvanzadas.Click
        Dim Opc As New FrmOpcionesAvanzadas
        MessageBox.Show(ResourceStringTableFourteen.DecodeText(849523591, 568199147, 2143521893), "Atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Opc.ShowDialog()
        Opc.Dispose()
    End Sub

    Private Sub tsbComandos_Click(sender As Object, e As EventArgs) Handles tsbComandos.Click
        Dim frm As New FrmVisorComandos()
        frm.ShowDialog()
    End Sub

    Private Sub cbxTerminales_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTerminales.SelectedIndexChanged
        If cbxTerminales.SelectedIndex <> -1 Then
            ' Clears the previous branch's employees and locks processing until
            ' CargarEmpleadosNUBE loads the new list and unlocks it.
            dgvEmpleadosNUBE.Rows.Clear()
            btnProcesar.Enabled = False
            rbtHuellaDactilar.Checked = False
            btnSeleccionarTodos.Enabled = False

            'Obtener la clave de la sucursal seleccionada desde el diccionario
            Dim sucursalSeleccionada As String = cbxTerminales.SelectedItem.ToString()
            If diccionarioSucursales.ContainsKey(sucursalSeleccionada) Then
                ClaveSucursal = diccionarioSucursales(sucursalSeleccionada)

                'Filtrar los datos en el DataSet por la sucursal seleccionada
                Dim filtro As String = "Sucursal = '" & sucursalSeleccionada.Replace("'", "''") & "'"
                Dim filasFiltradas() As DataRow = dsEmpleados.Tables(0).Select(filtro)

                'Cargar las filas filtradas en el DataGridView
                CargarTerminalesEnDataGridView(filasFiltradas)
            End If
            ' Runs even when the name is missing from the dictionary, in which case ClaveSucursal
            ' keeps its earlier value.
            CargarEmpleadosNUBE()
        End If


    End Sub

    Private Sub CargarTerminalesEnDataGridView(filasFiltradas() As DataRow)
        ' Limpiar el DataGridView antes de cargar nuevos datos
        dgvTerminales.Rows.Clear()

        ' Cargar las filas filtradas en el DataGridView
        For Each fila As DataRow In filasFiltradas
            dgvTerminales.Rows.Add(fila("SerieTerminal").ToString(), fila("Descripcion").ToString(), fila("Modelo").ToString())
        Next
    End Sub

    Private Sub CargarEmpleadosNUBE()
        Dim FuncionEmpleados As New Funciones_Empleados
        empleadosNube = FuncionEmpleados.ObtenerEmpleados(Api_Resources.jwtoken, pkempleado, 0)
        ' Reads a member of the fetched object by name at run time, with ClaveSucursal in the
        ' argument, so the grid holds only that branch's employees.
        empleadosNube = CallByName(empleadosNube, ResourceStringTableFourteen.DecodeText(314704508, 568197625, 2143522273), CallType.Get, ResourceStringTableFourteen.DecodeText(114749356, 568197589, 2143522289) & ClaveSucursal & ResourceStringTableFourteen.DecodeText(1392298097, 568197591, 2143522287))
        For Each fila As DataRow In empleadosNube
            dgvEmpleadosNUBE.Rows.Add(fila("Nombre").ToString(), fila("uid").ToString())
        Next
        btnSeleccionarTodos.Enabled = True
        btnSeleccionarTodos.Visible = True
        'Solo si se habilitán los empleados permito que sean enviados.
        btnProcesar.Enabled = True
        ' Makes fingerprint the default data type each time a list is loaded.
        rbtHuellaDactilar.Checked = True
    End Sub

    Private Sub btnSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles btnSeleccionarTodos.Click
        ' Selects all rows only when the grid has more than one row.
        If dgvEmpleadosNUBE.Rows.Count > 1 Then
            dgvEmpleadosNUBE.SelectAll()
        End If
    End Sub

    Private Sub btnProcesar_Click(sender As Object, e As EventArgs) Handles btnProcesar.Click

        Dim tipo As Integer = 0

        'Tipo de información a enviar
        Dim checked As Boolean = tipo = 0
        If checked = rbtHuellaDactilar.Checked Then
            tipo = 1
        ElseIf checked = rbtRostro.Checked Then
            tipo = 2
        ElseIf checked = rbVisibleLightFace.Checked Then
            tipo = 9
        End If

        ' ArrayPersonas  a Enviar
        Dim arrayPersonas As New List(Of Integer)
        For Each personaRenglón As DataGridViewRow In dgvEmpleadosNUBE.SelectedRows
            If personaRenglón.Cells(ResourceStringTableFourteen.DecodeText(698820074, 568197481, 2143522281)).Value IsNot Nothing Then
                ' Throws if the cell holds a value that is not numeric; empty cells are skipped.
                arrayPersonas.Add(Convert.ToInt32(personaRenglón.Cells(ResourceStringTableFourteen.DecodeText(2147066253, 568197485, 2143522281)).Value))
            End If
        Next


        ' Stops before anything is sent, because the command needs a terminal serial from the
        ' first selected row.
        If dgvTerminales.SelectedRows.Count = 0 Then
            MessageBox.Show("Seleccione una terminal.", "Atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        resp_general = ClsTerminales.RegistrarComandos_BioDataPuntoAPunto(Api_Resources.jwtoken, ClaveSucursal, dgvTerminales.SelectedRows(0).Cells(ResourceStringTableFourteen.DecodeText(1221890643, 568197447, 2143522295)).Value.ToString().Trim(), tipo, arrayPersonas, pkempleado)

        modZK_Funciones.LanzarBitacora(Me, resp_general, "Error")
        ' Stays disabled until a branch is chosen again and CargarEmpleadosNUBE enables it.
        btnProcesar.Enabled = False
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim Ayuda As New RutasTempoAyuda
        Ayuda.ruta_tempoayuda(ResourceStringTableFourteen.DecodeText(1376039567, 568197439, 2143522277), ResourceStringTableFourteen.DecodeText(674271425, 568197477, 2143522219))
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both search boxes share this handler, and the sender tells IniciaBusqueda2 which box
    ''' changed.
    ''' </summary>
    Private Sub IniciaBusquedaNombre(sender As Object, e As EventArgs) Handles txtNombre.TextChanged, txtPIN.TextChanged
        modFunciones.IniciaBusqueda2(sender, txtNombre, txtPIN, dgvEmpleadosNUBE)
    End Sub

End Class
End Namespace
