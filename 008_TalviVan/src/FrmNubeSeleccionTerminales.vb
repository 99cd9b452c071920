Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports Tempo_API_Contpaq.Objetos
Imports System.ComponentModel
Imports System.Reflection

Namespace TalviVan
Public Class FrmNubeSeleccionTerminales
    ''' <summary>
    ''' Results read by the caller after the form closes; if no row was current when Seleccionar was
    ''' clicked, they keep their previous values.
    ''' </summary>
    Public numero_Terminal As Integer
    Public numeroSerie_Terminal As String
    Public modelo_Terminal As String
    Public ip_Termial As String
    Dim NumeroOpcion As Integer
    Dim CadenaDeConexion As String

    Dim FechaHoy As Date

    Dim tokenCliente As String
    Dim NumeroSerieCliente As String
    ''' <summary>
    ''' Declared as Object but holds the Integer passed to IniciarForma; when it is 0,
    ''' already-registered terminals are hidden after loading.
    ''' </summary>
    Dim ActualizarListaEmpleados As Object

    Dim Cadena_No_Extraccion As String = String.Empty

    Dim dsTerminalesLocales As New DataSet
    Dim dsTerminales As New DataSet
    ''' <summary>
    ''' Index of the table in dsTerminalesLocales that holds the Terminal query result; the
    ''' comparison reads only this table.
    ''' </summary>
    Private indiceTablaTerminales As Integer = 0
    Dim dtTerminales As New DataTable

    Dim objFuncionesTerm As New Funciones_Terminales

    Public Sub New()
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Call before showing the form, because Load reads ActualizarListaEmpleados; the token and
    ''' serial stored here are not the ones passed to the API call.
    ''' </summary>
    Public Sub IniciarForma(ByVal tokenCliente As String, ByVal numeroSerie_TC As String, ByVal Optional ActualizarListaEmpleados As Integer = 0)
        Me.tokenCliente = tokenCliente
        Me.NumeroSerieCliente = numeroSerie_TC
        Me.ActualizarListaEmpleados = ActualizarListaEmpleados

        Me.NumeroOpcion = 1

    End Sub

    Private Sub SeleccionarTerminal(sender As Object, e As EventArgs) Handles ToolStripButton_Seleccionar.Click
        If DataGridView_Terminales_Inactivas.CurrentRow IsNot Nothing Then

            ' Each value is read by column name from the current row's index, so these names must
            ' match CTCTerminales property names, which become the column names in toDatatable.
            Me.numero_Terminal = DataGridView_Terminales_Inactivas.Item("NumeroTerminal", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
            Me.numeroSerie_Terminal = DataGridView_Terminales_Inactivas.Item("SerieTerminal", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
            Me.modelo_Terminal = DataGridView_Terminales_Inactivas.Item("Modelo", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
            Me.ip_Termial = DataGridView_Terminales_Inactivas.Item("Iplocal", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value

        End If

        Me.Close()
    End Sub

    Public Sub CargarTerminales_Nube_Api()
        ' The token comes from Api_Resources, not from the tokenCliente field.
        Dim tcTerminal_Data As IList(Of CTCTerminales) = objFuncionesTerm.ObtenerTerminales_TalviVan_Series_TokenCliente(Api_Resources.jwtoken, Api_Resources.model_TCSerie_Dto.tokenCliente, 1)

        dtTerminales.Clear()
        ' The CType cast requires the returned IList to actually be a List(Of CTCTerminales).
        dtTerminales = toDatatable(CType(tcTerminal_Data, List(Of CTCTerminales))).Copy()

        ' The grid is bound to the copy added here, and the table is removed from the dataset
        ' right after binding. The grid keeps its reference, and dsTerminales stays empty, so the
        ' next refresh can again add and bind at index 0.
        dsTerminales.Tables.Add(dtTerminales.Copy())

        Me.DataGridView_Terminales_Inactivas.DataSource = dsTerminales.Tables(0)
        Formato_dgvSeleccionTerminales()
        dsTerminales.Tables.RemoveAt(0)

        If ActualizarListaEmpleados = 0 Then
            ' This relies on CargarTerminales_General having filled dsTerminalesLocales first,
            ' which is why Load and refresh call it before this method.
            ComparacionTerminales_NubeGeneral(False)
        End If
    End Sub
    Public Sub CargarTerminales_General()
        Me.Cursor = Cursors.WaitCursor

        Dim sql As String = String.Empty
        ' Builds the query for the Terminal table with the listed columns, ordered by [Ip-Host].
        sql = sql + SELECT_Extraccion(tabla_o_vista:="Terminal", campos:="Numero, NumeroSerie, Modelo,Tipo_Conexion, Estado_Pantalla, [Ip-Host], Puerto, Descripcion, NumeroModulo, Timbre", orden:="[Ip-Host]", nombresDeSistema:=modVariables.ini_Ad.NombreDelSistemaChecador)

        dsTerminalesLocales = Obtener_dsDeSQL(sql, "", "", "", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub ComparacionTerminales_NubeGeneral(ByVal mostrarTodo As Boolean)
        Dim str_ID_NubeTerminal As String = String.Empty
        Dim str_numeroTerminal_Genreal As String = String.Empty


        ' Local terminals are matched to cloud rows by comparing the trimmed local Numero with the
        ' trimmed NumeroTerminal as strings. This checks every local row against every grid
        ' row.
        For Each fila As DataRow In dsTerminalesLocales.Tables(indiceTablaTerminales).Rows()
            str_ID_NubeTerminal = Trim((fila.Item("Numero")))

            For Each dgvFila As DataGridViewRow In DataGridView_Terminales_Inactivas.Rows()
                str_numeroTerminal_Genreal = Trim((dgvFila.Cells("NumeroTerminal").Value.ToString))

                If (str_ID_NubeTerminal) = (str_numeroTerminal_Genreal) Then
                    If mostrarTodo = False Then
                        ' Hiding the row that is the CurrencyManager's current row throws
                        ' InvalidOperationException, so binding is suspended around the change.
                        Dim cm As CurrencyManager = CType(DataGridView_Terminales_Inactivas.BindingContext(DataGridView_Terminales_Inactivas.DataSource), CurrencyManager)
                        cm.SuspendBinding()
                        DataGridView_Terminales_Inactivas.Rows(dgvFila.Index).Visible = False
                        cm.ResumeBinding()
                    Else
                        DataGridView_Terminales_Inactivas.Rows(dgvFila.Index).Visible = True
                        DataGridView_Terminales_Inactivas.Rows(dgvFila.Index).DefaultCellStyle.BackColor = Color.Yellow
                    End If

                End If
            Next
        Next
        DataGridView_Terminales_Inactivas.ClearSelection()
    End Sub

    Private Sub Salir(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub Ayuda(sender As Object, e As EventArgs) Handles tsbAyuda.Click

        Dim objRutasTempoAyuda As New RutasTempoAyuda
        objRutasTempoAyuda.ruta_tempoayuda("TC_SeleccionarTerminalesNube.htm", "")
    End Sub

    Private Sub VerTodo_FormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        'llamada al método para que extraiga los datos. 
        CargarTerminales_General()
        CargarTerminales_Nube_Api()
        DataGridView_Terminales_Inactivas.Focus()

    End Sub

    Private Sub Ver_Todo_Click(sender As Object, e As EventArgs) Handles tsbVerTodo.Click


        ComparacionTerminales_NubeGeneral(True)

        ' Forces the grid to repaint so the yellow rows and newly visible rows appear at once.
        DataGridView_Terminales_Inactivas.Update()
        DataGridView_Terminales_Inactivas.Refresh()

    End Sub

    Public Function toDatatable(list As List(Of CTCTerminales)) As DataTable
        Dim dt As New DataTable(GetType(CTCTerminales).Name)

        ' Only public instance properties become columns, in the order reflection returns them.
        Dim fields() As PropertyInfo = GetType(CTCTerminales).GetProperties(BindingFlags.Instance Or BindingFlags.Public)

        'creando header de Columnas. 
        For Each pInfo As PropertyInfo In fields
            Dim type = pInfo.PropertyType
            ' A DataTable column cannot be typed Nullable(Of T), so an Integer? property, for
            ' example, gets an Int32 column.
            If (type.IsGenericType AndAlso type.GetGenericTypeDefinition().Equals(GetType(Nullable(Of )))) Then
                type = (New NullableConverter(type)).UnderlyingType
            End If

            dt.Columns.Add(pInfo.Name, type)
        Next

        ' filas
        For Each obj As CTCTerminales In list


            ' One value per property, in the same order as the columns, so Rows.Add places each
            ' value under its own column.
            Dim vals(fields.Length - 1) As Object
            For i As Integer = 0 To fields.Length - 1
                vals(i) = fields(i).GetValue(obj, Nothing)
            Next

            dt.Rows.Add(vals)

        Next

        Return dt

    End Function
    Private Sub Actualizar_Tabla(sender As Object, e As EventArgs) Handles tsbActualizarLista.Click


        'Limpiando la tabla 
        Me.DataGridView_Terminales_Inactivas.DataSource = Nothing
        'llamada al método para que extraiga los datos. 
        CargarTerminales_General()
        CargarTerminales_Nube_Api()
        DataGridView_Terminales_Inactivas.Focus()
    End Sub


    ''' <summary>
    ''' Every name here is a CTCTerminales property. The display indexes are set because the
    ''' column order comes from reflection.
    ''' </summary>
    Public Sub Formato_dgvSeleccionTerminales()
        Me.DataGridView_Terminales_Inactivas.Columns("Id").Visible = False
        Me.DataGridView_Terminales_Inactivas.Columns("TokenCliente").Visible = False

        Me.DataGridView_Terminales_Inactivas.Columns("NumeroTerminal").DisplayIndex = 0
        Me.DataGridView_Terminales_Inactivas.Columns("SerieTerminal").DisplayIndex = 1
        Me.DataGridView_Terminales_Inactivas.Columns("Modelo").DisplayIndex = 2
        Me.DataGridView_Terminales_Inactivas.Columns("Iplocal").DisplayIndex = 3

    End Sub
End Class
End Namespace
