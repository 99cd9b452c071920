' Lets the user pick one terminal from a grid listing terminals returned by a cloud API, after
' hiding those already recorded in the SQL table Terminales_Checadores. CargarTerminales_General
' must fill ds_Sql first, because CargarTerminales_Nube_Api ends by comparing against it. The API
' list is turned into a DataTable by reflection, bound, formatted, and rows whose serial matches a
' SQL NumeroSerieID are hidden. Choosing a row copies its values into public fields and closes the
' form, so the caller reads them afterwards.
Imports System.ComponentModel
Imports Tempo_API_Contpaq

Namespace TalviVan
Public Class FrmMovilSeleccionTerminales

    ''' <summary>
    ''' Result fields read by the caller after the form closes; they keep their previous values if
    ''' the user closes without a current row.
    ''' </summary>
    Public numero_Terminal As Integer
    Public numeroSerie_Terminal As String
    Public modelo_Terminal As String
    Public ip_Termial As String

    Private tkn As String

    Private Last_Update As Date
    Private tipoTerminal As Integer

    Private _tokenCliente As String
    Private _numeroSerieTalviVan_TC As String

    Private Banderita As String

    Dim ds_API As New DataSet
    Private ds_Sql As DataSet
    Private tabla_seleccionada As Integer

    Private dt As New Data.DataTable

    Dim funcionesTerminales As New Funciones_Terminales

    ''' <summary>
    ''' Stores the client token and serial for later use and sets tipoTerminal to 2.
    ''' </summary>
    Public Sub IniciarForma(ByVal tokenCliente As String, ByVal numeroSerie_TC As String)
        _tokenCliente = tokenCliente
        _numeroSerieTalviVan_TC = numeroSerie_TC
        tipoTerminal = 2
    End Sub

    Private Sub ToolStripButton_Seleccionar_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Seleccionar.Click
        If DataGridView_Terminales_Inactivas.CurrentRow IsNot Nothing Then
            ' Each value is read by column name from the current row, so these columns must exist
            ' in the bound table.
            numero_Terminal = DataGridView_Terminales_Inactivas.Item("NumeroTerminal", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
            numeroSerie_Terminal = DataGridView_Terminales_Inactivas.Item("SerieTerminal", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
            modelo_Terminal = DataGridView_Terminales_Inactivas.Item("Modelo", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
            ip_Termial = DataGridView_Terminales_Inactivas.Item("Iplocal", DataGridView_Terminales_Inactivas.CurrentRow.Index).Value
        End If

        Me.Close()
    End Sub

    Public Sub CargarTerminales_Nube_Api()

        ' The API call takes its token from Api_Resources and passes terminal type 2 directly.
        Dim terminalesTalviVan_Api As IList(Of CTCTerminales) = funcionesTerminales.ObtenerTerminales_TalviVan_Series_TokenCliente(Api_Resources.jwtoken, Api_Resources.model_TCSerie_Dto.tokenCliente, 2)

        dt.Clear()
        dt = toDatatable(terminalesTalviVan_Api).Copy

        ' A copy is added so the table bound to the grid is separate from dt.
        ds_API.Tables.Add(dt.Copy)

        DataGridView_Terminales_Inactivas.DataSource = ds_API.Tables.Item(0)

        Formato_dgvSeleccionTerminales()
        ' Removing the table from the DataSet leaves the grid bound to it, and keeps ds_API empty
        ' so the next load again lands at index 0.
        ds_API.Tables.RemoveAt(0)

        ' False hides the terminals already present in SQL, leaving only the ones not yet
        ' registered.
        ComparacionTerminales_NubeGeneral(False)

    End Sub

    Public Sub CargarTerminales_General()
        Cursor = Cursors.WaitCursor

        Dim select_Validar As String
        select_Validar = String.Empty

        select_Validar += SELECT_Extraccion(tabla_o_vista:="Terminales_Checadores", campos:="*", nombresDeSistema:=ini_Ad.NombreDelSistemaChecador)

        ' Fills ds_Sql, which ComparacionTerminales_NubeGeneral reads; the API load must come
        ' after this.
        ds_Sql = Obtener_dsDeSQL(select_Validar, "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        Cursor = Cursors.Default

    End Sub

    Public Sub ComparacionTerminales_NubeGeneral(mostrarTodo As Boolean)
        Dim descripcionSql As String = String.Empty

        Dim descripcionApi As String = String.Empty

        ' Nested loop compares each SQL serial with each grid serial after trimming both; for
        ' example, SQL " AB12 " trims to "AB12" and matches a grid value "AB12".
        For Each dr As DataRow In ds_Sql.Tables(tabla_seleccionada).Rows
            descripcionSql = Trim(CStr(dr.Item("NumeroSerieID")))

            For Each dgvR As DataGridViewRow In DataGridView_Terminales_Inactivas.Rows
                descripcionApi = Trim(dgvR.Cells("SerieTerminal").Value.ToString)

                If descripcionSql = descripcionApi Then

                    If Not mostrarTodo Then
                        ' A DataGridView cannot hide the row that is current in its bound
                        ' CurrencyManager, so binding is suspended around the change.
                        Dim cm As CurrencyManager = CType(DataGridView_Terminales_Inactivas.BindingContext(DataGridView_Terminales_Inactivas.DataSource), CurrencyManager)
                        cm.SuspendBinding()
                        DataGridView_Terminales_Inactivas.Rows(dgvR.Index).Visible = False
                        cm.ResumeBinding()
                    Else
                        ' In show-all mode matches are made visible again and highlighted yellow
                        ' instead of being hidden.
                        DataGridView_Terminales_Inactivas.Rows(dgvR.Index).Visible = True
                        DataGridView_Terminales_Inactivas.Rows(dgvR.Index).DefaultCellStyle.BackColor = Color.Yellow
                    End If

                End If

            Next
        Next
        ' Clears any selection so no row appears chosen.
        DataGridView_Terminales_Inactivas.ClearSelection()

    End Sub

    Private Sub tsbSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda
        ayuda.ruta_tempoayuda("FORMAS_DE_EMISION_Y_supervision", "CVNB59pexQ4")
    End Sub

    Private Sub Button_CargarTerminales_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        CargarTerminales_General()
        CargarTerminales_Nube_Api()
        DataGridView_Terminales_Inactivas.Focus()

    End Sub

    Private Sub tsbVerTodo_Click(sender As System.Object, e As System.EventArgs) Handles tsbVerTodo.Click
        ' Re-shows the hidden matches; they stay visible until the list is reloaded.
        ComparacionTerminales_NubeGeneral(True)
        DataGridView_Terminales_Inactivas.Update()
        DataGridView_Terminales_Inactivas.Refresh()
    End Sub
    Public Function toDatatable(ByVal list As List(Of CTCTerminales)) As DataTable

        ' Builds a table with one column per public instance property of CTCTerminales, in the
        ' order GetProperties returns them.
        Dim dt As DataTable = New DataTable(GetType(CTCTerminales).Name)

        Dim info As System.Reflection.PropertyInfo() = GetType(CTCTerminales).GetProperties(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)

        'add dt columns
        For Each pi As System.Reflection.PropertyInfo In info
            Dim propertyType As Type = pi.PropertyType

            ' DataTable columns cannot use Nullable(Of T), so a Nullable property gets a column of
            ' its underlying type; an Integer? property becomes an Integer column.
            If (propertyType.IsGenericType AndAlso propertyType.GetGenericTypeDefinition().Equals(GetType(Nullable(Of )))) Then
                propertyType = (New NullableConverter(propertyType)).UnderlyingType
            End If

            dt.Columns.Add(pi.Name, propertyType)
        Next
        'add dt rows
        For Each t As CTCTerminales In list
            ' Row values are gathered in the same property order used for the columns, so each
            ' value lands in its matching column.
            Dim obj(info.Length - 1) As Object

            For i As Integer = 0 To info.Length - 1
                obj(i) = info(i).GetValue(t, Nothing)
            Next

            dt.Rows.Add(obj)
        Next

        Return dt

    End Function


    Private Sub tsbActualizarLista_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbActualizarLista.Click
        ' Unbinding first drops the old columns before the new table is bound.
        DataGridView_Terminales_Inactivas.DataSource = Nothing
        CargarTerminales_General()
        CargarTerminales_Nube_Api()

        DataGridView_Terminales_Inactivas.Focus()
    End Sub

    Public Sub Formato_dgvSeleccionTerminales()

        ' Each named column must exist in the bound table for these settings to apply; the names are
        ' CTCTerminales property names.
        DataGridView_Terminales_Inactivas.Columns("Id").Visible = False
        DataGridView_Terminales_Inactivas.Columns("Status").Visible = False
        DataGridView_Terminales_Inactivas.Columns("TokenCliente").Visible = False
        DataGridView_Terminales_Inactivas.Columns("State").Visible = False

        DataGridView_Terminales_Inactivas.Columns("NumeroTerminal").DisplayIndex = 0
        DataGridView_Terminales_Inactivas.Columns("SerieTerminal").DisplayIndex = 1

        DataGridView_Terminales_Inactivas.Columns("Modelo").DisplayIndex = 2

        DataGridView_Terminales_Inactivas.Columns("Iplocal").DisplayIndex = 3


    End Sub
End Class
End Namespace
