Imports VariablesDeIniciacion

Namespace TalviVan
''' <summary>
''' Form for maintaining the periods of the selected company. Period types and their periods are
''' loaded once into gl_Periodos. Each type is shown in the tree with its exercises (years) under
''' it, and the periods are shown in the grid through dt_Remoto and the ds_TipoPeriodo
''' BindingSource. New periods are generated only in dt_Remoto. Changes reach the database only
''' through the SQL built in the toolbar handlers and run with Ejecutar_Afectacion.
''' </summary>
Public Class FrmPeriodos

    ''' <summary>
    ''' Holds three tables from the single query in lgs_RecuperarPeriodos, always used by index.
    ''' Table 0 gives the tree roots and the Dias length of each type. Table 1 gives the period rows
    ''' copied into dt_Remoto. Table 2 gives the exercises shown under each type.
    ''' </summary>
    Dim gl_Periodos As System.Data.DataSet
    ''' <summary>
    ''' View over table 0 sorted by FechaAfectacion. lgs_Almanaque filters it to the selected type
    ''' and reads Dias and IdTipoPeriodo from its first row, so that type must have at least one row
    ''' here.
    ''' </summary>
    Dim gl_PeriodosxEjercicio As System.Data.DataView
    ''' <summary>
    ''' View over table 1 sorted by Ejercicio. lgs_CargarPeriodos copies its rows into dt_Remoto in
    ''' this order. The filter handlers also set its RowFilter in parallel with the grid's
    ''' BindingSource.
    ''' </summary>
    Dim gl_TiposPeriodos As System.Data.DataView
    ''' <summary>
    ''' Sits between dt_Remoto and dgvPeriodos. Its Filter decides which rows the grid shows, and
    ''' its Count is the number of visible rows that lgs_NumerarPeriodos renumbers.
    ''' </summary>
    Dim ds_TipoPeriodo As New BindingSource
    ''' <summary>
    ''' Local editable copy of the periods. Loaded rows are accepted, so generated rows stay Added
    ''' and removed rows stay Deleted until tsbGrabar_Click accepts them or tsbCancelar_Click
    ''' rejects them.
    ''' </summary>
    Dim dt_Remoto As New DataTable
    ''' <summary>
    ''' Holds "ALTA", "MODIFICACION" or empty. Only lgs_ModoTiposPeriodos reads it, to decide
    ''' whether the form is browsing or editing.
    ''' </summary>
    Dim lgs_ModoActualizacion As String = String.Empty
    ''' <summary>
    ''' Grid row last picked in dgvPeriodos_CellClick. The loop variable in lgs_CargarPeriodos has
    ''' the same name but is a local DataRowView, not this field.
    ''' </summary>
    Dim drv As DataGridViewRow
    ''' <summary>
    ''' Cell values taken from the clicked row. tsbEliminar_Click uses them instead of the current
    ''' grid row, because focusing the tree before deletion rebinds the grid.
    ''' </summary>
    Dim lgo_IdPeriodoOrigen As Object
    Dim lgo_IdTipoPeriodoOrigen As Object
    ''' <summary>
    ''' Set by a grid cell click and cleared after a deletion that used the saved ids. It chooses
    ''' which deletion branch tsbEliminar_Click takes.
    ''' </summary>
    Dim lgb_Modificando As Boolean = False

    ''' <summary>
    ''' The controls must exist before the year is set and the data loaded. Setting nudEjercicio
    ''' raises ValueChanged, but the tree has no selected node yet, so lgs_FiltrarEjercicio does
    ''' nothing at that point.
    ''' </summary>
    Public Sub New()

        'Lista de componentes para compatibilidad con el Diseñador de Windows Forms.
        InitializeComponent()

        'Se muestra el ejercicio actual
        nudEjercicio.Value = Now.Year
        ' Starts in browse mode: the editing inputs are disabled and the tree is visible. Calling
        ' this before loading also applies the visibility rules that depend on
        ' gl_Ad.PerteneceANorrivo.
        lgb_Modo(False)
        lgs_RecuperarPeriodos()

    End Sub

    ''' <summary>
    ''' Builds one batch of three SELECT statements, each restricted by
    ''' gl_Ad.IdEmpresaRegistradaSeleccionada, and runs it in one call. It then creates the views,
    ''' fills dt_Remoto, binds the grid and fills the tree. Nodes are added without clearing the
    ''' tree first, so a reload must clear tvTiposPeriodos beforehand, as tsbAumentarPeriodos_Click
    ''' does.
    ''' </summary>
    Private Sub lgs_RecuperarPeriodos()

        Dim ls_Consulta As String = String.Empty

        'Extrae los datos de Tipos de periodos
        ls_Consulta += SELECT_Extraccion(ResourceStringDecoder42.Decode(1163007321, 440259605, 1539437668),
                                         ResourceStringDecoder42.Decode(127791996, 440259681, 1539437650) _
                                         & gl_Ad.IdEmpresaRegistradaSeleccionada _
                                         & ResourceStringDecoder42.Decode(211112725, 440259653, 1539437658),
                                         ResourceStringDecoder42.Decode(29628590, 440259769, 1539437674),
                                         ini_Ad.NombreDelSistemaChecador)
        ' A fixed decoded fragment closes each statement before the next one is appended. Together
        ' the three statements yield the three tables read below by index.
        ls_Consulta += ResourceStringDecoder42.Decode(2079958156, 440259747, 1539437688)
        'Extrae los datos de periodos
        ls_Consulta += SELECT_Extraccion(ResourceStringDecoder42.Decode(200927457, 440259731, 1539437678),
                                         ResourceStringDecoder42.Decode(444171034, 440259815, 1539437642) _
                                         & gl_Ad.IdEmpresaRegistradaSeleccionada _
                                         & ResourceStringDecoder42.Decode(1114469538, 440261407, 1539437606),
                                         ResourceStringDecoder42.Decode(1232887033, 440261501, 1539437660),
                                         ini_Ad.NombreDelSistemaChecador)
        ls_Consulta += ResourceStringDecoder42.Decode(869427754, 440261479, 1539437688)
        ls_Consulta += SELECT_Extraccion(ResourceStringDecoder42.Decode(162909524, 440261467, 1539437674),
                                         ResourceStringDecoder42.Decode(66875274, 440261551, 1539437642) _
                                         & gl_Ad.IdEmpresaRegistradaSeleccionada _
                                         & ResourceStringDecoder42.Decode(1069248786, 440261575, 1539437606),
                                         ResourceStringDecoder42.Decode(500599656, 440261157, 1539437660),
                                         ini_Ad.NombreDelSistemaChecador)
        ls_Consulta += ResourceStringDecoder42.Decode(399685090, 440261167, 1539437688)

        ' The batch string and the three table names go to Obtener_dsDeSQL. The code below relies
        ' only on the order of the returned tables, not on their names.
        gl_Periodos = Obtener_dsDeSQL(ls_Consulta, "TiposPeriodos",
                                      "Periodos",
                                      "matriz",
                                      ini_Ad.NombreDelSistemaChecador,
                                      ini_Ad.BaseDatosInstanciaTalviVan,
                                      True)
        ' An empty filter shows all types at first. The filter is replaced each time lgs_Almanaque
        ' runs for a selected type.
        gl_PeriodosxEjercicio = New DataView(gl_Periodos.Tables(0),
                                             "", "FechaAfectacion",
                                             DataViewRowState.CurrentRows)
        ' Sorting by Ejercicio makes dt_Remoto receive the periods grouped by year.
        gl_TiposPeriodos = New DataView(gl_Periodos.Tables(1),
                                        "", "Ejercicio", DataViewRowState.CurrentRows)

        ' Order matters here: the columns must exist before the rows are copied, and the rows must
        ' be in dt_Remoto before the grid is bound to it.
        lgb_ConstruyeDataTableDeGrilla()

        lgs_CargarPeriodos()

        lgs_CargarGrilla()

        Dim ll_Valor As Integer = 0
        'Construlle el arbol
        For Each lds_Fila As DataRow In gl_Periodos.Tables(0).Rows
            'Agrega el tipo de periodo a arbol
            tvTiposPeriodos.Nodes.Add(CStr(lds_Fila("IdTipoPeriodo")),
                                      CStr(lds_Fila("TipoPeriodo")), 0)
            ll_Valor += 1
        Next

        ' Each exercise is hung under the root whose Name equals its IdTipoPeriodo. Lookup by key
        ' returns Nothing for an unknown key, so each row here needs a matching type in table 0.
        ' Exercise nodes get the same text for Name and Text, which later lookups by year depend
        ' on.
        For Each drw As DataRow In gl_Periodos.Tables(2).Rows
            'Agrega el ejercicio al arbol
            tvTiposPeriodos.Nodes(drw("IdTipoPeriodo").ToString).Nodes.Add(
                drw("Ejercicio").ToString,
                drw("Ejercicio").ToString,
                1)
        Next

        ' Expanding the tree shows every type's years at once.
        Me.tvTiposPeriodos.ExpandAll()

        ' The Integer count is assigned to Text through implicit conversion, for example 4 types
        ' gives "4".
        tslTotalTiposPeriodos.Text = gl_Periodos.Tables(0).Rows.Count


    End Sub

    ''' <summary>
    ''' Defines the schema of dt_Remoto. Dates are kept as text: Inicio and Termina use a two-digit
    ''' year, and InicioAbr and FinalAbr use a four-digit year.
    ''' </summary>
    Private Sub lgb_ConstruyeDataTableDeGrilla()

        ' Columns are cleared first so that a repeated call on the same table does not fail on
        ' duplicate column names.
        dt_Remoto.Columns.Clear()
        dt_Remoto.Columns.Add(New DataColumn("IdEmpresa", GetType(Integer)))
        dt_Remoto.Columns.Add(New DataColumn("IdTipoPeriodo", GetType(Integer)))
        dt_Remoto.Columns.Add(New DataColumn("TipoPeriodo", GetType(String)))
        dt_Remoto.Columns.Add(New DataColumn("IdPeriodo", GetType(Integer)))
        dt_Remoto.Columns.Add(New DataColumn("Ejercicio", GetType(String)))
        dt_Remoto.Columns.Add(New DataColumn("Inicio", GetType(String)))
        dt_Remoto.Columns.Add(New DataColumn("InicioAbr", GetType(String)))
        dt_Remoto.Columns.Add(New DataColumn("Termina", GetType(String)))
        dt_Remoto.Columns.Add(New DataColumn("FinalAbr", GetType(String)))
        dt_Remoto.Columns.Add(New DataColumn("Afectacion", GetType(String)))

        dt_Remoto.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Copies every row visible through gl_TiposPeriodos into dt_Remoto and turns the four date
    ''' fields into text. These texts are what lgb_ExisteElPeriodo later compares against.
    ''' </summary>
    Private Sub lgs_CargarPeriodos()

        Dim lds_Fila As DataRow
        For Each drv As DataRowView In gl_TiposPeriodos

            lds_Fila = dt_Remoto.NewRow
            lds_Fila("IdEmpresa") = drv("IdEmpresa")
            lds_Fila("IdTipoPeriodo") = drv("IdTipoPeriodo")
            lds_Fila("TipoPeriodo") = drv("TipoPeriodo")
            lds_Fila("IdPeriodo") = drv("IdPeriodo")
            lds_Fila("Ejercicio") = drv("Ejercicio")
            ' Month abbreviations come from the current culture, so the stored text depends on it.
            ' The same format is used in lgb_InsertaEnRemoto and lgb_ExisteElPeriodo, which keeps
            ' comparisons consistent.
            lds_Fila("Inicio") = Format(drv("Inicio"), "dd/MMM/yy")
            lds_Fila("InicioAbr") = Format(drv("InicioAbr"), "dd/MMM/yyyy")
            lds_Fila("Termina") = Format(drv("Termina"), "dd/MMM/yy")
            lds_Fila("FinalAbr") = Format(drv("FinalAbr"), "dd/MMM/yyyy")
            lds_Fila("Afectacion") = drv("Afectacion")
            dt_Remoto.Rows.Add(lds_Fila)
        Next
        ' Marks the loaded rows as Unchanged. Without this, a cancel would run RejectChanges on
        ' them and empty the whole table, since they would still count as Added.
        dt_Remoto.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Rebinds the grid to dt_Remoto through the BindingSource, sorts it by IdPeriodo and reapplies
    ''' the shared grid setup and colouring. The filter handlers, lgs_Almanaque and the cancel path
    ''' all call it after changing data or filters.
    ''' </summary>
    Private Sub lgs_CargarGrilla()
        ' Detaching first makes the grid rebuild its columns from the source when it is attached
        ' again.
        dgvPeriodos.DataSource = Nothing
        ds_TipoPeriodo.DataSource = dt_Remoto

        dgvPeriodos.DataSource = ds_TipoPeriodo
        ' Sorting a bound grid sorts through the BindingSource. Generated rows all carry IdPeriodo
        ' 1 until they are renumbered, so they group together at that sort position.
        dgvPeriodos.Sort(dgvPeriodos.Columns("IdPeriodo"), System.ComponentModel.ListSortDirection.Ascending)

        'Dar configuración a la grilla
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvPeriodos, "periodos")

        'Colorear grilla
        Call ColorearGRILLA(dgvPeriodos, Color.White, Color.Lavender)

    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the DBIdPeriodo cell of each visible row, in display order.
    ''' The upper bound comes from the BindingSource, so only the filtered rows are numbered. For
    ''' example, three visible rows get "1", "2" and "3".
    ''' </summary>
    Private Sub lgs_NumerarPeriodos()
        For lp As Integer = 0 To ds_TipoPeriodo.Count - 1
            dgvPeriodos.Item("DBIdPeriodo", lp).Value = CStr(lp + 1)
        Next
    End Sub

    ''' <summary>
    ''' Finds the type node for whatever tree level is selected, adds the nudEjercicio year under it
    ''' if missing, then generates periods. With no node selected, SelectedNode is Nothing; the
    ''' resulting exception is caught and reported under "Agregando Ejercicio".
    ''' </summary>
    Private Sub lgs_Agregar() Handles btnAgregar.Click
        Dim lnd_Nodo As TreeNode = Nothing

        Try

            ' Level 0 is a type, level 1 is a year under it, and any deeper level is resolved two
            ' parents up.
            If tvTiposPeriodos.SelectedNode.Level = 0 Then
                lnd_Nodo = tvTiposPeriodos.SelectedNode
            ElseIf tvTiposPeriodos.SelectedNode.Level = 1 Then
                lnd_Nodo = tvTiposPeriodos.SelectedNode.Parent
            Else
                lnd_Nodo = tvTiposPeriodos.SelectedNode.Parent.Parent
            End If

            ' The year is compared with the Text of the existing children. The node is added with
            ' the same string as both key and text, so lgs_Almanaque can later find it with
            ' Nodes(year).
            If Not lgb_ExisteElKey(lnd_Nodo,
                                   nudEjercicio.Value.ToString) Then
                'Agrega el ejercicio al arbol
                tvTiposPeriodos.Nodes(lnd_Nodo.Name).Nodes.Add(
                    nudEjercicio.Value.ToString,
                    nudEjercicio.Value.ToString,
                    1)
            End If
            ' Runs after the year node is guaranteed to exist, which lgs_Almanaque needs for its
            ' tree lookups.
            lgs_Almanaque()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Agregando Ejercicio ")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when some non-deleted row of dt_Remoto has the same type and exercise and
    ''' either the same formatted start or the same formatted end. For example, a candidate that
    ''' starts on the same day as an existing period but ends a day earlier still counts as
    ''' existing. A candidate whose start and end both differ from every row does not count, even if
    ''' the dates overlap.
    ''' </summary>
    Private Function lgb_ExisteElPeriodo(ByVal pIdTipoPeriodo As Integer,
                                         ByVal pEjercicio As Integer,
                                         ByVal pInicio As Date,
                                         ByVal pFinal As Date) As Boolean

        Dim lgb_Existe As Boolean = False

        For Each lds_Fila As DataRow In dt_Remoto.Rows
            ' Deleted rows throw when their fields are read, so they must be skipped before any
            ' column access.
            If lds_Fila.RowState = DataRowState.Deleted Then Continue For
            ' The operators are the non-short-circuit And and Or, so every comparison is
            ' evaluated. The loop also keeps going after a match, and the result is the same.
            If lds_Fila("IdTipoPeriodo") = pIdTipoPeriodo And lds_Fila("Ejercicio") = pEjercicio _
                    And (lds_Fila("Inicio") = Format(pInicio, "dd/MMM/yy") _
                    Or lds_Fila("Termina") = Format(pFinal, "dd/MMM/yy")) Then
                lgb_Existe = True
            End If
        Next

        Return lgb_Existe
    End Function

    ''' <summary>
    ''' Linear search of the direct children of pArbol by Text, stopping at the first match. pArbol
    ''' must not be Nothing: a year node missing from the tree makes the caller's lookup return
    ''' Nothing and this loop throw.
    ''' </summary>
    Private Function lgb_ExisteElKey(ByVal pArbol As TreeNode,
                                    Optional ByVal pKey As String = "") As Boolean
        Dim lgb_Existe As Boolean = False
        For Each lnd As TreeNode In pArbol.Nodes
            If pKey = lnd.Text Then
                lgb_Existe = True
                Exit For
            End If
        Next
        Return lgb_Existe
    End Function


    ''' <summary>
    ''' Generates the periods of the selected type for the chosen year between dtpFechaInicio and
    ''' dtpFechaFinal. Dias, the period length, comes from the first row of table 0 for that type.
    ''' Each candidate is added through lgb_InsertaEnRemoto only if neither the year node nor
    ''' dt_Remoto already has it. The grid is then rebuilt and renumbered.
    ''' </summary>
    Private Sub lgs_Almanaque()
        'Calcula el almanaque

        Try
            Dim lnd_Nodo As TreeNode = Nothing

            ' Uses the same level resolution as lgs_Agregar, so generation always works on the
            ' type node whatever level is selected.
            If tvTiposPeriodos.SelectedNode.Level = 0 Then
                lnd_Nodo = tvTiposPeriodos.SelectedNode
            ElseIf tvTiposPeriodos.SelectedNode.Level = 1 Then
                lnd_Nodo = tvTiposPeriodos.SelectedNode.Parent
            Else
                lnd_Nodo = tvTiposPeriodos.SelectedNode.Parent.Parent
            End If

            ' The type's numeric id is stored in the root node's Name, which is why Name and not
            ' Text is used in the filter.
            gl_PeriodosxEjercicio.RowFilter = "IdTipoPeriodo=" & lnd_Nodo.Name _
                & ResourceStringDecoder42.Decode(923850816, 440258827, 1539437692)
            ' If the filter matches no row, indexing position 0 throws. The exception is reported
            ' under "Calculando Periodos" and nothing is generated.
            Dim ln_Diasl As Integer = gl_PeriodosxEjercicio(0)("Dias")
            Dim la_Fecha As Date = dtpFechaInicio.Value
            ' With Calcular unchecked, the whole range becomes one period (the final Else). With
            ' Calcular checked, the range is cut into blocks of Dias days, and with Ajustar also
            ' checked the blocks are aligned to month ends.
            If chkCalcular.Checked Then
                ' Fixed-length mode. Example with Dias = 7, from 1 to 20 January: the loop gives
                ' 1–7 and 8–14, stops at 15 because only 5 days remain, and the tail step adds
                ' 15–20.
                If Not chkAjustar.Checked Then

                    ' The loop only continues while at least Dias whole days remain before the end
                    ' date. Each pass therefore leaves la_Fecha on or before the end, and the loop
                    ' always leaves through the inner Exit While unless the start is already after
                    ' the end.
                    While la_Fecha <= dtpFechaFinal.Value
                        ' DateDiff counts whole days from la_Fecha to the end date. A range from 1
                        ' to 7 January with Dias = 7 gives 6 and exits at once, so the tail step
                        ' creates the single period 1–7.
                        If DateDiff(DateInterval.Day, la_Fecha, dtpFechaFinal.Value) < ln_Diasl Then
                            Exit While
                        End If
                        'Inserta en la base los datos obtenidos
                        Dim ls_Registro As String = "Periodo del " _
                            & Format(la_Fecha, "dd/MMM") _
                            & " al " _
                            & Format(la_Fecha.AddDays(ln_Diasl - 1), "dd/MMM")

                        If Not lgb_ExisteElKey(tvTiposPeriodos.Nodes(lnd_Nodo.Name).Nodes(nudEjercicio.Value.ToString),
                                               ls_Registro) Then
                            If Not lgb_ExisteElPeriodo(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                       nudEjercicio.Value,
                                                       la_Fecha,
                                                       la_Fecha.AddDays(ln_Diasl - 1)) Then
                                Call lgb_InsertaEnRemoto(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                         la_Fecha,
                                                         la_Fecha.AddDays(ln_Diasl - 1))
                            End If
                        End If
                        ' The next block starts the day after this one ends, so blocks never
                        ' overlap.
                        la_Fecha = la_Fecha.AddDays(ln_Diasl)

                    End While

                    ' The difference is la_Fecha minus the end date. After the loop it is zero or
                    ' negative, so the remainder always becomes a last period ending exactly on
                    ' the end date. It only fails the test when the start is more than Dias days
                    ' after the end.
                    If DateDiff(DateInterval.Day, dtpFechaFinal.Value, la_Fecha) <= ln_Diasl Then

                        'Inserta en la base los datos obtenidos
                        Dim ls_Registro As String = "Periodo del " _
                            & Format(la_Fecha, "dd/MMM") _
                            & " al " _
                            & Format(dtpFechaFinal.Value, "dd/MMM")

                        If Not lgb_ExisteElKey(tvTiposPeriodos.Nodes(lnd_Nodo.Name).Nodes(nudEjercicio.Value.ToString),
                                               ls_Registro) Then
                            If Not lgb_ExisteElPeriodo(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                       nudEjercicio.Value,
                                                       la_Fecha,
                                                       dtpFechaFinal.Value) Then
                                Call lgb_InsertaEnRemoto(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                         la_Fecha,
                                                         dtpFechaFinal.Value)
                            End If
                        End If
                        la_Fecha = la_Fecha.AddDays(ln_Diasl)

                    End If

                Else

                    ' Month-aligned mode. ld_Slide holds the end of the current block and starts
                    ' the day before the first start, so the first block ends Dias - 1 days after
                    ' the start.
                    Dim ld_Slide As Date = la_Fecha.AddDays(-1)

                    ' The test is on the end of the previous block. The last generated period can
                    ' therefore end after dtpFechaFinal, since it is never cut at the end date.
                    While ld_Slide < dtpFechaFinal.Value

                        ' Provisional end of the block, before it is clamped to the month.
                        ld_Slide = ld_Slide.AddDays(ln_Diasl)

                        ' The end stays unchanged when the following block would still end in
                        ' la_Fecha's month, or when the block starts on 1 February. Example with
                        ' Dias = 15 in March: the first block is 1–15 because 15 + 15 is still in
                        ' March. The next one, 16–30, is clamped to 31 March. For February the 1
                        ' February rule keeps 1–15, and the second block is clamped to the 28th or
                        ' 29th.
                        If Not (la_Fecha.Month = ld_Slide.AddDays(ln_Diasl).Month Or
                            la_Fecha.Month = 2 And la_Fecha.Day = 1) Then

                            ' If the provisional end is still inside la_Fecha's month, step
                            ' forward to the first day of the next month.
                            While ld_Slide.Month = la_Fecha.Month
                                'sigue avanzando ya que esta dentro del mes original
                                ld_Slide = ld_Slide.AddDays(1)
                            End While
                            ' Step back until the date is inside la_Fecha's month again. Both
                            ' branches end on the last day of that month, for example 31 March.
                            ' Only the month number is compared, not the year.
                            Do
                                'retrocede para ajustar el mes original
                                ld_Slide = ld_Slide.AddDays(-1)
                            Loop Until ld_Slide.Month = la_Fecha.Month

                        End If

                        'Inserta en la base los datos obtenidos
                        Dim ls_Registro As String = "Periodo del " _
                            & Format(la_Fecha, "dd/MMM") _
                            & " al " _
                            & Format(ld_Slide, "dd/MMM")

                        If Not lgb_ExisteElKey(tvTiposPeriodos.Nodes(lnd_Nodo.Name).Nodes(nudEjercicio.Value.ToString),
                                               ls_Registro) Then
                            If Not lgb_ExisteElPeriodo(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                       nudEjercicio.Value,
                                                       la_Fecha,
                                                       ld_Slide) Then
                                Call lgb_InsertaEnRemoto(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                         la_Fecha,
                                                         ld_Slide)
                            End If
                        End If

                        ' The next block starts the day after the clamped or unclamped end.
                        la_Fecha = ld_Slide.AddDays(1)
                    End While

                End If

            Else
                'Inserta en la base los datos obtenidos
                Dim ls_Registro As String = "Periodo del " _
                    & Format(dtpFechaInicio.Value, "dd/MMM") _
                    & " al " _
                    & Format(dtpFechaFinal.Value, "dd/MMM")

                ' Single-period mode: the exact start and end from the pickers are used, with the
                ' same two existence checks as the generated blocks.
                If Not lgb_ExisteElKey(tvTiposPeriodos.Nodes(lnd_Nodo.Name).Nodes(nudEjercicio.Value.ToString),
                                       ls_Registro) Then
                    If Not lgb_ExisteElPeriodo(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                               nudEjercicio.Value,
                                               dtpFechaInicio.Value,
                                               dtpFechaFinal.Value) Then
                        Call lgb_InsertaEnRemoto(gl_PeriodosxEjercicio(0)("IdTipoPeriodo"),
                                                 dtpFechaInicio.Value,
                                                 dtpFechaFinal.Value)
                    End If
                End If

            End If

            'Vuelve a cargar el origen de la grilla
            lgs_CargarGrilla()

            'Asigna número 
            lgs_NumerarPeriodos()

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Calculando Periodos")
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the range from pInicia to pTermina lies inside the DBInicio–DBTermina
    ''' range of some grid row. The comparison uses yyyyMMdd integers, so for example 20240131 &lt;
    ''' 20240201 follows date order. Both cells must hold values that CInt can read as such numbers.
    ''' </summary>
    Private Function lgb_ExisteEneDGV(ByVal pInicia As Date,
                                      ByVal pTermina As Date) As Boolean

        Dim lgb_Existe As Boolean = False

        For Each drw As DataGridViewRow In dgvPeriodos.Rows
            ' Every row is checked and the flag only ever goes from False to True, so a match
            ' anywhere decides the result.
            If CInt(Format(pInicia, "yyyyMMdd")) >= CInt(drw.Cells("DBInicio").Value) And
                CInt(Format(pTermina, "yyyyMMdd")) <= CInt(drw.Cells("DBTermina").Value) Then
                lgb_Existe = True
            End If
        Next

        Return lgb_Existe
    End Function

    ''' <summary>
    ''' Appends one generated period to dt_Remoto as an Added row. The pIdPeriodo argument is stored
    ''' in the IdTipoPeriodo column, and the type name is the text of the root node of the current
    ''' tree selection.
    ''' </summary>
    Private Sub lgb_InsertaEnRemoto(ByVal pIdPeriodo As Integer,
                                    ByVal pInicia As Date,
                                    ByVal pTermina As Date)

        ' If the selection is deeper than level 2, the label stays empty and the row gets an empty
        ' TipoPeriodo.
        Dim ls_Registro As String = String.Empty

        'Recupera el elemento del que nodos proviene

        Select Case tvTiposPeriodos.SelectedNode.Level
            Case 0
                ls_Registro = tvTiposPeriodos.SelectedNode.Text
            Case 1
                ls_Registro = tvTiposPeriodos.SelectedNode.Parent.Text
            Case 2
                ls_Registro = tvTiposPeriodos.SelectedNode.Parent.Parent.Text
        End Select


        ' The row is only local. It reaches the database through tsbGrabar_Click, and
        ' tsbCancelar_Click discards it through RejectChanges.
        Dim dr As DataRow = dt_Remoto.NewRow
        dr("IdEmpresa") = gl_Ad.IdEmpresaRegistradaSeleccionada
        dr("IdTipoPeriodo") = pIdPeriodo
        dr("TipoPeriodo") = ls_Registro
        ' Every new row starts with IdPeriodo 1. lgs_Almanaque calls lgs_NumerarPeriodos
        ' afterwards to write sequential numbers into the grid.
        dr("IdPeriodo") = 1
        dr("Ejercicio") = nudEjercicio.Value
        dr("Inicio") = Format(pInicia, "dd/MMM/yy")
        dr("InicioAbr") = Format(pInicia, "dd/MMM/yyyy")
        dr("Termina") = Format(pTermina, "dd/MMM/yy")
        dr("FinalAbr") = Format(pTermina, "dd/MMM/yyyy")
        ' Every generated row gets the same fixed Afectacion value. Loaded rows keep the value
        ' from the database.
        dr("Afectacion") = ResourceStringDecoder42.Decode(1742824301, 440259301, 1539437690)
        dt_Remoto.Rows.Add(dr)

    End Sub

    ''' <summary>
    ''' Applies the tree selection as a filter to both gl_TiposPeriodos and the grid's
    ''' BindingSource, then rebinds the grid. It runs on Enter and AfterSelect, and is also called
    ''' directly after saves, cancels and deletions to restore the view.
    ''' </summary>
    Private Sub lgs_Filtrar() Handles tvTiposPeriodos.Enter, tvTiposPeriodos.AfterSelect
        Try
            ' With no selected node nothing happens. This covers the constructor, before the tree
            ' is filled.
            If tvTiposPeriodos.Nodes IsNot Nothing And
                tvTiposPeriodos.SelectedNode IsNot Nothing Then
                ' Level 0 filters by type name only. Levels 1 and 2 add the year taken from the
                ' year node, which is the node itself or its parent. The type name is placed
                ' inside single quotes, so a name containing an apostrophe makes the expression
                ' invalid and the error is reported.
                Select Case tvTiposPeriodos.SelectedNode.Level
                    Case 0
                        gl_TiposPeriodos.RowFilter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Text & "'"
                        ds_TipoPeriodo.Filter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Text & "'"
                    Case 1
                        ' The same expression is built twice, once for the DataView and once for
                        ' the BindingSource, so the two views always agree.
                        gl_TiposPeriodos.RowFilter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Text & "' and Ejercicio=" & tvTiposPeriodos.SelectedNode.Text _
                            & ResourceStringDecoder42.Decode(386929136, 440259369, 1539437692)
                        ds_TipoPeriodo.Filter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Text & "' and Ejercicio=" & tvTiposPeriodos.SelectedNode.Text _
                            & ResourceStringDecoder42.Decode(259871835, 440259429, 1539437692)
                    Case 2
                        gl_TiposPeriodos.RowFilter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Parent.Text & "' and Ejercicio=" & tvTiposPeriodos.SelectedNode.Parent.Text _
                            & ResourceStringDecoder42.Decode(1762590120, 440259489, 1539437692)
                        ds_TipoPeriodo.Filter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Parent.Text & "' and Ejercicio=" & tvTiposPeriodos.SelectedNode.Parent.Text _
                            & ResourceStringDecoder42.Decode(1012621107, 440259581, 1539437692)
                End Select
                ' Rebinding makes the grid show the newly filtered rows and reapplies sorting and
                ' colouring.
                lgs_CargarGrilla()
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Quitando Filtrar malo")
        End Try
    End Sub

    ''' <summary>
    ''' Same filtering as lgs_Filtrar, except the year always comes from nudEjercicio instead of the
    ''' tree. At level 1 or 2 this replaces the year of the selected node with the spinner's value.
    ''' </summary>
    Private Sub lgs_FiltrarEjercicio() Handles nudEjercicio.ValueChanged
        Try
            If tvTiposPeriodos.Nodes IsNot Nothing And
                tvTiposPeriodos.SelectedNode IsNot Nothing Then
                ' The type name is again taken from the selected node or its ancestors, according
                ' to the level.
                Select Case tvTiposPeriodos.SelectedNode.Level
                    Case 0
                        gl_TiposPeriodos.RowFilter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Text & "' and Ejercicio=" & nudEjercicio.Value _
                            & ResourceStringDecoder42.Decode(2098200216, 440257973, 1539437692)
                        ds_TipoPeriodo.Filter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Text & "' and Ejercicio=" & nudEjercicio.Value _
                            & ResourceStringDecoder42.Decode(1173996127, 440258033, 1539437692)
                    Case 1
                        gl_TiposPeriodos.RowFilter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Text & "' and Ejercicio=" & nudEjercicio.Value _
                            & ResourceStringDecoder42.Decode(456963365, 440257997, 1539437692)
                        ds_TipoPeriodo.Filter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Text & "' and Ejercicio=" & nudEjercicio.Value _
                            & ResourceStringDecoder42.Decode(1557559275, 440257545, 1539437692)
                    Case 2
                        gl_TiposPeriodos.RowFilter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Parent.Text & "' and Ejercicio=" & nudEjercicio.Value _
                            & ResourceStringDecoder42.Decode(1937072576, 440257605, 1539437692)
                        ds_TipoPeriodo.Filter =
                            "TipoPeriodo = '" & tvTiposPeriodos.SelectedNode.Parent.Parent.Text & "' and Ejercicio=" & nudEjercicio.Value _
                            & ResourceStringDecoder42.Decode(353357749, 440257665, 1539437692)
                End Select
                lgs_CargarGrilla()
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Quitando Filtrar")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid rows. It builds one SQL statement per grid row into a single batch, first
    ''' runs a statement built from the type and exercise of the last row, then runs the batch. On
    ''' success it accepts the local changes and returns to browse mode.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        lgs_ModoActualizacion = String.Empty
        Dim ls_Sql As String = String.Empty
        Dim ls_Instruccion As String = String.Empty
        Dim ll_IdTipoPeriodo As Integer = 0
        Dim ll_Ejercicio As Integer = 0

        ' With no rows nothing is executed. The mode string has already been cleared, but the
        ' toolbar is not refreshed.
        If dgvPeriodos.RowCount > 0 Then
            ' The grid lists only the rows that pass the BindingSource filter, so only the visible
            ' periods go into the batch.
            For Each drw As DataGridViewRow In dgvPeriodos.Rows
                ls_Sql += ResourceStringDecoder42.Decode(2013653278, 440258371, 1539437708)
                ls_Sql += ResourceStringDecoder42.Decode(535685700, 440258375, 1539437690) _
                    & gl_Ad.IdEmpresaRegistradaSeleccionada _
                    & ResourceStringDecoder42.Decode(1814734391, 440258379, 1539437690) _
                    & drw.Cells(ResourceStringDecoder42.Decode(111123116, 440258465, 1539437668)).Value _
                    & ResourceStringDecoder42.Decode(612443341, 440258469, 1539437690) _
                    & drw.Cells(ResourceStringDecoder42.Decode(1705967754, 440258455, 1539437680)).Value _
                    & ResourceStringDecoder42.Decode(1172415825, 440258459, 1539437690) _
                    & drw.Cells(ResourceStringDecoder42.Decode(436421534, 440258441, 1539437676)).Value _
                    & ResourceStringDecoder42.Decode(2106286585, 440258547, 1539437688) _
                    & drw.Cells(ResourceStringDecoder42.Decode(1474653165, 440258535, 1539437674)).Value _
                    & ResourceStringDecoder42.Decode(1216407382, 440258543, 1539437686) _
                    & drw.Cells(ResourceStringDecoder42.Decode(1232545422, 440258497, 1539437672)).Value _
                    & ResourceStringDecoder42.Decode(1681685601, 440258097, 1539437678) _
                    & ResourceStringDecoder42.Decode(851982059, 440258101, 1539437690)
                ' These two variables are overwritten on every pass, so after the loop they hold
                ' the values of the last grid row.
                ll_IdTipoPeriodo = CInt(drw.Cells(ResourceStringDecoder42.Decode(579511059, 440258067, 1539437668)).Value)
                ll_Ejercicio = CInt(drw.Cells(ResourceStringDecoder42.Decode(1766134098, 440258049, 1539437676)).Value)
            Next

            ' Runs before the row batch, and its return value is not checked. The batch below runs
            ' whatever this call returns.
            Ejecutar_Afectacion(ResourceStringDecoder42.Decode(1756208469, 440258233, 1539437606) & ll_IdTipoPeriodo _
                                & ResourceStringDecoder42.Decode(739101173, 440258201, 1539437662) & ll_Ejercicio _
                                & ResourceStringDecoder42.Decode(2020376661, 440258201, 1539437694),
                                ini_Ad.NombreDelSistemaChecador,
                                ini_Ad.BaseDatosInstanciaTalviVan,
                                ResourceStringDecoder42.Decode(1903613101, 440258205, 1539437690), True)

            ' A positive result counts as success. Only then are the Added and Deleted rows
            ' accepted, so a later cancel no longer undoes them.
            If Ejecutar_Afectacion(ls_Sql, ini_Ad.NombreDelSistemaChecador,
                                   ini_Ad.BaseDatosInstanciaTalviVan,
                                   ResourceStringDecoder42.Decode(78166977, 440258177, 1539437690), True) > 0 Then
                ' After AcceptChanges, generated rows count as loaded rows, and RejectChanges in
                ' tsbCancelar_Click will keep them.
                dt_Remoto.AcceptChanges()
                lgs_Filtrar()
                lgs_ModoTiposPeriodos()
                lgb_Modo(False)
                MsgBox(ResourceStringDecoder42.Decode(1612026377, 440258251, 1539437624), MsgBoxStyle.Information,
                       ResourceStringDecoder42.Decode(2089379372, 440257851, 1539437678))
            Else
                MsgBox(ResourceStringDecoder42.Decode(1411272820, 440257907, 1539437638), MsgBoxStyle.Information,
                       ResourceStringDecoder42.Decode(249881210, 440257913, 1539437684))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sorting changes the row order, so the ColorearGRILLA call from lgs_CargarGrilla is repeated
    ''' with the same colours.
    ''' </summary>
    Private Sub dgvPeriodos_Sorted(sender As Object, e As EventArgs) Handles dgvPeriodos.Sorted

        ColorearGRILLA(dgvPeriodos, Color.White, Color.Lavender)

    End Sub

    ''' <summary>
    ''' Applies the same colouring when the form first loads.
    ''' </summary>
    Private Sub FrmPeriodos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ColorearGRILLA(dgvPeriodos, Color.White, Color.Lavender)

    End Sub

    ''' <summary>
    ''' Opens help with a topic pair chosen by gl_Ad.PerteneceANorrivo. Only the value 1 selects the
    ''' first pair.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        'Declara instancia para búsqueda de la ayuda
        Dim l_objBuscaAyuda As New RutasTempoAyuda

        'Recupera los datos
        If gl_Ad.PerteneceANorrivo = 1 Then
            ' The arguments differ only in the chosen names, so both branches call the same
            ' helper.
            l_objBuscaAyuda.ruta_tempoayuda("periodos", "periodosPersona")
        Else
            l_objBuscaAyuda.ruta_tempoayuda("Periodos", "periodos")
        End If
    End Sub

    ''' <summary>
    ''' Enters add mode. The mode string must be set before lgs_ModoTiposPeriodos runs, because that
    ''' method reads it to enable Save and Cancel and to disable New.
    ''' </summary>
    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        lgs_ModoActualizacion = "ALTA"

        lblStatus.Text = "COMENZANDO A AGREGAR"

        lgs_ModoTiposPeriodos()

        lgb_Modo(True)

    End Sub

    ''' <summary>
    ''' Sets the toolbar for browse or edit mode. In browse mode (neither ALTA nor MODIFICACION),
    ''' New is enabled and Modify, Delete and Delete-all are enabled only if the grid has rows. In
    ''' edit mode, only Save and Cancel are enabled.
    ''' </summary>
    Private Sub lgs_ModoTiposPeriodos()
        Dim lgb_Agregar As Boolean = False

        ' Any value other than the two edit modes, including empty, counts as browsing.
        If lgs_ModoActualizacion <> "ALTA" And lgs_ModoActualizacion <> "MODIFICACION" Then
            lgb_Agregar = True
        End If
        'Nuevo
        tsbNuevo.Enabled = lgb_Agregar

        'Nuevo,Eliminar
        If dgvPeriodos.RowCount > 0 Then
            tsbModificar.Enabled = lgb_Agregar
            tsbEliminar.Enabled = lgb_Agregar
            tsbEiminarTodos.Enabled = lgb_Agregar
        Else
            tsbModificar.Enabled = False
            tsbEliminar.Enabled = False
            tsbEiminarTodos.Enabled = False
        End If

        'Grabar
        tsbGrabar.Enabled = Not lgb_Agregar
        'Cancelar
        tsbCancelar.Enabled = Not lgb_Agregar
        'AumentarPeriodos
        tsbAumentar.Visible = False

        tsbAumentar.Visible = False

        ' When gl_Ad.PerteneceANorrivo is 1, tsbAumentar becomes the only visible action and every
        ' editing input is disabled. This applies whatever the mode string says.
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbAumentar.Visible = True
            tsbAumentar.Visible = True
            tsbModificar.Visible = False
            tsbEliminar.Visible = False
            tsbNuevo.Visible = False
            tsbGrabar.Visible = False
            tsbCancelar.Visible = False

            btnAgregar.Visible = False
            btnEliminar.Visible = False
            chkAjustar.Enabled = False
            chkCalcular.Enabled = False
            nudEjercicio.Enabled = False
            dtpFechaFinal.Enabled = False
            dtpFechaInicio.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' True switches to editing: the inputs are enabled and the tree is hidden behind the status
    ''' label. False returns to browsing. Since the tree is hidden while editing, its selection
    ''' cannot change until the mode ends.
    ''' </summary>
    Private Sub lgb_Modo(pModo As Boolean)

        btnAgregar.Enabled = pModo
        btnEliminar.Enabled = pModo
        nudEjercicio.Enabled = pModo
        dtpFechaInicio.Enabled = pModo
        dtpFechaFinal.Enabled = pModo
        chkCalcular.Enabled = pModo
        ' Ajustar is enabled only when Calcular is checked, matching chkCalcular_CheckedChanged
        ' and lgs_Almanaque, which reads Ajustar only inside the Calcular branch.
        chkAjustar.Enabled = pModo And chkCalcular.Checked
        ' The tree and the status label are never visible at the same time.
        tvTiposPeriodos.Visible = Not pModo
        lblStatus.Visible = pModo

        tsbAumentar.Visible = False

        ' This repeats the override from lgs_ModoTiposPeriodos, so it holds whichever of the two
        ' methods ran last.
        If gl_Ad.PerteneceANorrivo = 1 Then
            tsbAumentar.Visible = True
            tsbModificar.Visible = False
            tsbEliminar.Visible = False
            tsbNuevo.Visible = False
            tsbGrabar.Visible = False
            tsbCancelar.Visible = False

            btnAgregar.Visible = False
            btnEliminar.Visible = False
            chkAjustar.Enabled = False
            chkCalcular.Enabled = False
            nudEjercicio.Enabled = False
            dtpFechaFinal.Enabled = False
            dtpFechaInicio.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Discards every local change since the last AcceptChanges. Generated rows disappear, rows
    ''' removed in the grid come back, and the view is rebuilt in browse mode.
    ''' </summary>
    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        lgs_ModoActualizacion = String.Empty
        ' The grid is detached before the rows are restored and rebuilt once from the table
        ' afterwards.
        dgvPeriodos.DataSource = Nothing
        ' Removes Added rows and restores Deleted and Modified rows to their accepted state.
        dt_Remoto.RejectChanges()
        lgs_CargarGrilla()
        lgs_Filtrar()
        Call lgs_ModoTiposPeriodos()
        lgb_Modo(False)
    End Sub

    ''' <summary>
    ''' Enters modify mode. The mode string must be set first for lgs_ModoTiposPeriodos to disable
    ''' New and enable Save and Cancel.
    ''' </summary>
    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        lgs_ModoActualizacion = "MODIFICACION"

        lblStatus.Text = "COMENZANDO A MODIFICAR"

        Call lgs_ModoTiposPeriodos()

        lgb_Modo(True)

    End Sub

    ''' <summary>
    ''' Removes the current grid row, which marks its dt_Remoto row Deleted, then renumbers the
    ''' remaining visible rows. The removal is local only, and tsbCancelar_Click can restore it.
    ''' </summary>
    Private Sub btnEliminar_Click(sender As Object, e As EventArgs) Handles btnEliminar.Click
        dgvPeriodos.Select()
        If dgvPeriodos.CurrentRow IsNot Nothing Then
            ' With no current row, only the renumbering runs.
            dgvPeriodos.Rows.Remove(dgvPeriodos.CurrentRow)
        End If
        lgs_NumerarPeriodos()
    End Sub

    ''' <summary>
    ''' Keeps the period count label in step with the grid whenever rows are added or removed,
    ''' including on every rebind.
    ''' </summary>
    Private Sub lgb_ControlDeCambioDeDatos() Handles dgvPeriodos.RowsAdded, dgvPeriodos.RowsRemoved

        tslTotalPeriodos.Text = dgvPeriodos.RowCount

    End Sub

    ''' <summary>
    ''' A second handler on btnAgregar.Click with an empty body. The work for that button is done by
    ''' lgs_Agregar.
    ''' </summary>
    Private Sub btnAgregar_Click(sender As Object, e As EventArgs) Handles btnAgregar.Click
    End Sub

    ''' <summary>
    ''' Ajustar only affects the Calcular branch of lgs_Almanaque, so it follows Calcular's state.
    ''' </summary>
    Private Sub chkCalcular_CheckedChanged(sender As Object, e As EventArgs) Handles chkCalcular.CheckedChanged
        chkAjustar.Enabled = chkCalcular.Checked
    End Sub

    ''' <summary>
    ''' Saves the ids of the selected row for tsbEliminar_Click and switches that method to the
    ''' branch that uses them.
    ''' </summary>
    Private Sub dgvPeriodos_CellClick(ByVal sender As Object, e As DataGridViewCellEventArgs) Handles dgvPeriodos.CellClick

        ' Takes the first selected row. If no row is selected, indexing position 0 throws.
        Me.drv = dgvPeriodos.SelectedRows(0)

        ' Cells are read by the names IdPeriodo and IdTipoPeriodo, and the values are kept as
        ' Object to be appended into SQL text later.
        lgo_IdPeriodoOrigen = drv.Cells.Item("IdPeriodo").Value
        lgo_IdTipoPeriodoOrigen = drv.Cells.Item("IdTipoPeriodo").Value

        ' Stays True until a deletion through the saved ids clears it. Until then, any delete uses
        ' the row clicked last.
        lgb_Modificando = True

    End Sub

#Region "BORRADO DE TODOS LOS PERIODOS DE UN EJERCICIO"

    ''' <summary>
    ''' After confirmation, deletes one period in the database and then removes it from the grid.
    ''' The SQL depends on the tree level: level 0 uses the type, level 1 uses type and year. At any
    ''' other level the SQL stays empty and is still passed to Ejecutar_Afectacion.
    ''' </summary>
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click

        If MsgBox("¿Realmente desea eliminar todos los datos del período presentado por el sistema?" & vbCrLf _
                  & "(Esta acción no puede deshacerse) ",
                  vbInformation + vbYesNo, "Aviso") = vbYes Then

            'Se seleccionaron los detalles
            If lgb_Modificando Then
                ' This branch uses the ids saved at the last cell click.
                lgs_ModoActualizacion = String.Empty

                ' Focusing the tree can raise Enter, which runs lgs_Filtrar and rebinds the grid.
                ' That is why the ids were saved at click time instead of being read from the
                ' selection here.
                tvTiposPeriodos.Select()

                ' Indexing SelectedRows(0) throws when no row is selected, so an empty selection
                ' ends in an exception rather than skipping this block.
                If dgvPeriodos.SelectedRows(0) IsNot Nothing Then

                    Dim ls_Sql As String = String.Empty

                    If dgvPeriodos.RowCount > 0 Then
                        Dim ls_Afectacion As String = CStr(0)

                        'Se registra tambien en el sql la eliminacion de 
                        'acuerdo al nivel del cual se eliminará
                        Select Case tvTiposPeriodos.SelectedNode.Level
                            ' The Afectacion text built from the type name, and at level 1 also
                            ' the year, is appended to the statement after the ids.
                            Case 0
                                ls_Afectacion = ResourceStringDecoder42.Decode(679312816, 440255193, 1539437574) _
                                    & tvTiposPeriodos.SelectedNode.Text _
                                    & ResourceStringDecoder42.Decode(2108170466, 440254753, 1539437654)
                                ls_Sql += ResourceStringDecoder42.Decode(1180458219, 440254951, 1539437756) _
                                    & lgo_IdPeriodoOrigen _
                                    & ResourceStringDecoder42.Decode(1237035041, 440254489, 1539437608) _
                                    & lgo_IdTipoPeriodoOrigen _
                                    & ResourceStringDecoder42.Decode(960411405, 440254571, 1539437648) _
                                    & ls_Afectacion

                            Case 1
                                ls_Afectacion = ResourceStringDecoder42.Decode(171355122, 440254691, 1539437574) _
                                    & tvTiposPeriodos.SelectedNode.Parent.Text _
                                    & ResourceStringDecoder42.Decode(239485002, 440256297, 1539437620) _
                                    & tvTiposPeriodos.SelectedNode.Text
                                ls_Sql += ResourceStringDecoder42.Decode(1429770343, 440256415, 1539437804) _
                                    & tvTiposPeriodos.SelectedNode.Text _
                                    & ResourceStringDecoder42.Decode(276533269, 440256461, 1539437612) _
                                    & lgo_IdPeriodoOrigen _
                                    & ResourceStringDecoder42.Decode(1966564546, 440256103, 1539437608) _
                                    & lgo_IdTipoPeriodoOrigen _
                                    & ResourceStringDecoder42.Decode(1348436314, 440256177, 1539437648) _
                                    & ls_Afectacion
                        End Select

                        ' A positive result only decides whether the confirmation message is
                        ' shown. The row is removed from the grid below either way.
                        If Ejecutar_Afectacion(ls_Sql, ini_Ad.NombreDelSistemaChecador,
                                               ini_Ad.BaseDatosInstanciaTalviVan,
                                               ResourceStringDecoder42.Decode(535916720, 440256181, 1539437690), True) > 0 Then
                            MsgBox(ResourceStringDecoder42.Decode(1164729088, 440256255, 1539437624), MsgBoxStyle.Information,
                                   ResourceStringDecoder42.Decode(1085881927, 440256239, 1539437678))
                        End If
                    End If

                    ' Removing the row also marks its dt_Remoto row Deleted. Browse mode is then
                    ' restored and the saved-id flag is cleared.
                    dgvPeriodos.Rows.Remove(dgvPeriodos.SelectedRows(0))

                    lgs_Filtrar()
                    lgs_ModoTiposPeriodos()
                    lgb_Modo(False)
                    lgb_Modificando = False
                    dgvPeriodos.Select()

                End If
            Else
                ' This branch runs when no grid cell was clicked since the last deletion, so the
                ' ids are read from the current row instead.
                lgs_ModoActualizacion = String.Empty
                ' Focusing the tree and then the grid leaves the grid active after the possible
                ' rebind, so CurrentRow refers to the rebuilt grid.
                tvTiposPeriodos.Select()
                dgvPeriodos.Select()
                If dgvPeriodos.CurrentRow IsNot Nothing Then

                    Dim ls_Sql As String = String.Empty

                    If dgvPeriodos.RowCount > 0 Then
                        Dim ls_Afectacion As String = CStr(0)

                        'Se registra tambien en el sql la eliminacion de 
                        'acuerdo al nivel del cual se eliminará
                        Select Case tvTiposPeriodos.SelectedNode.Level
                            Case 0
                                ls_Afectacion = ResourceStringDecoder42.Decode(263331885, 440255847, 1539437574) _
                                    & tvTiposPeriodos.SelectedNode.Text _
                                    & ResourceStringDecoder42.Decode(611803125, 440255823, 1539437654)
                                ' Same statement shape as in the saved-id branch, but the ids come
                                ' from cells of the current row with decoded column names.
                                ls_Sql += ResourceStringDecoder42.Decode(1657721835, 440255501, 1539437756) _
                                    & dgvPeriodos.CurrentRow.Cells(ResourceStringDecoder42.Decode(107499348, 440255585, 1539437674)).Value _
                                    & ResourceStringDecoder42.Decode(1488721628, 440255643, 1539437608) _
                                    & dgvPeriodos.CurrentRow.Cells(ResourceStringDecoder42.Decode(2070000222, 440255629, 1539437672)).Value _
                                    & ResourceStringDecoder42.Decode(244589017, 440255711, 1539437648) _
                                    & ls_Afectacion

                            Case 1
                                ls_Afectacion = ResourceStringDecoder42.Decode(1571190726, 440257367, 1539437574) _
                                    & tvTiposPeriodos.SelectedNode.Parent.Text _
                                    & ResourceStringDecoder42.Decode(1452682833, 440257437, 1539437620) _
                                    & tvTiposPeriodos.SelectedNode.Text
                                ls_Sql += ResourceStringDecoder42.Decode(1541754290, 440257139, 1539437804) _
                                    & tvTiposPeriodos.SelectedNode.Text _
                                    & ResourceStringDecoder42.Decode(1705143949, 440257185, 1539437612) _
                                    & dgvPeriodos.CurrentRow.Cells(ResourceStringDecoder42.Decode(716448376, 440257173, 1539437674)).Value _
                                    & ResourceStringDecoder42.Decode(1669122192, 440257231, 1539437608) _
                                    & dgvPeriodos.CurrentRow.Cells(ResourceStringDecoder42.Decode(1804328112, 440256801, 1539437672)).Value _
                                    & ResourceStringDecoder42.Decode(671137279, 440256883, 1539437648) _
                                    & ls_Afectacion
                        End Select


                        If Ejecutar_Afectacion(ls_Sql, ini_Ad.NombreDelSistemaChecador,
                                               ini_Ad.BaseDatosInstanciaTalviVan,
                                               ResourceStringDecoder42.Decode(479085697, 440256887, 1539437690), True) > 0 Then
                            MsgBox(ResourceStringDecoder42.Decode(1706483372, 440256953, 1539437624), MsgBoxStyle.Information,
                                   ResourceStringDecoder42.Decode(1432121157, 440256937, 1539437678))
                        End If
                    End If

                    ' The flag is already False in this branch, so there is nothing to clear.
                    dgvPeriodos.Rows.Remove(dgvPeriodos.CurrentRow)
                    lgs_Filtrar()
                    lgs_ModoTiposPeriodos()
                    lgb_Modo(False)

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' After confirmation, deletes every period of the selected type (level 0) or of the selected
    ''' type and year (level 1). It then empties the grid. The tree filter is reapplied even when
    ''' the user answers No.
    ''' </summary>
    Private Sub tsbEliminarTodos_Click(sender As Object, e As EventArgs) Handles tsbEliminarTodos.Click

        Dim ll_Fila As Integer

        If MsgBox(ResourceStringDecoder42.Decode(1835595012, 440270743, 1539437604),
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Information,
                  ResourceStringDecoder42.Decode(1600350967, 440270727, 1539437678)) = MsgBoxResult.Yes Then

            Dim ls_Sql As String = String.Empty
            Dim ls_Afectacion As Object
            Dim ls_TablaPeriodos As String = ResourceStringDecoder42.Decode(1740247248, 440270839, 1539437678)
            Dim ls_TablaTipos As String = ResourceStringDecoder42.Decode(433167091, 440270823, 1539437678)
            lgs_ModoActualizacion = String.Empty

            tvTiposPeriodos.Select()

            ' The Afectacion text has the same shape as in tsbEliminar_Click, and the two table
            ' names come from decoded constants.
            Select Case tvTiposPeriodos.SelectedNode.Level
                Case 0
                    ls_Afectacion = ResourceStringDecoder42.Decode(623399875, 440270463, 1539437574) _
                        & tvTiposPeriodos.SelectedNode.Text _
                        & ResourceStringDecoder42.Decode(1857119869, 440270407, 1539437654)
                    ' The statement combines the periods table, the types table and the Afectacion
                    ' condition. At level 1 the year text is also included.
                    ls_Sql = ResourceStringDecoder42.Decode(1010503992, 440270117, 1539437788) & ls_TablaPeriodos _
                        & ResourceStringDecoder42.Decode(1835463059, 440270103, 1539437680) & ls_TablaTipos _
                        & ResourceStringDecoder42.Decode(347721659, 440270177, 1539437648) & ls_Afectacion
                Case 1
                    ls_Afectacion = ResourceStringDecoder42.Decode(2005848120, 440270329, 1539437574) _
                        & tvTiposPeriodos.SelectedNode.Parent.Text _
                        & ResourceStringDecoder42.Decode(538704256, 440269863, 1539437620) _
                        & tvTiposPeriodos.SelectedNode.Text
                    ls_Sql = ResourceStringDecoder42.Decode(852199986, 440269973, 1539437804) & tvTiposPeriodos.SelectedNode.Text _
                        & ResourceStringDecoder42.Decode(1357107976, 440270059, 1539437644) & ls_TablaPeriodos _
                        & ResourceStringDecoder42.Decode(953762207, 440270037, 1539437680) & ls_TablaTipos _
                        & ResourceStringDecoder42.Decode(155255556, 440255271, 1539437648) & ls_Afectacion
            End Select

            ' At levels other than 0 and 1 no statement is built, so the method shows a message
            ' and stops before touching the database or the grid.
            If ls_Sql = String.Empty Then
                MsgBox(ResourceStringDecoder42.Decode(1650518382, 440255313, 1539437616), MsgBoxStyle.Information,
                       ResourceStringDecoder42.Decode(1791373087, 440255297, 1539437678))
                Exit Sub
            End If

            If Ejecutar_Afectacion(ls_Sql, ini_Ad.NombreDelSistemaChecador,
                                   ini_Ad.BaseDatosInstanciaTalviVan,
                                   ResourceStringDecoder42.Decode(1103229370, 440255301, 1539437690), True) > 0 Then
                MsgBox(ResourceStringDecoder42.Decode(1503051396, 440255477, 1539437614), MsgBoxStyle.Information,
                       ResourceStringDecoder42.Decode(1217475666, 440255461, 1539437678))
            End If

            ' Rows are removed from the last one down, so each RemoveAt index stays valid. With 3
            ' rows, the indexes removed are 2, 1 and 0.
            For ll_Fila = dgvPeriodos.Rows.Count To 1 Step -1
                dgvPeriodos.Rows.RemoveAt(ll_Fila - 1)
            Next
        End If

        lgs_Filtrar()

    End Sub

#End Region

    ''' <summary>
    ''' Runs two fetch calls against an external service for the selected company, first the period
    ''' types and then the periods. It then rebuilds the form's data from the database. Each call
    ''' runs on a thread-pool task and is awaited with Wait, which blocks the UI until it finishes.
    ''' A failure inside surfaces from Wait as an AggregateException, and this handler has no Try.
    ''' </summary>
    Private Sub tsbAumentarPeriodos_Click(sender As Object, e As EventArgs) Handles tsbAumentar.Click

        'Obtiene los datos de la nómina de interés
        Dim ls_jsonTiposPeriodos As String = String.Empty

        ' Running the async call inside Task.Run keeps its continuation off the UI thread while
        ' this thread waits on Wait.
        Task.Run(Async Function()
                     ls_jsonTiposPeriodos = Await FunNorrivo_TiposPeriodo.ObtenerTiposPeriodosInicioAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, gl_Ad.IdEmpresaRegistradaSeleccionada)
                 End Function).Wait()

        MsgBox("Inserción de Tipos de periodos terminada", MsgBoxStyle.Information,
               ResourceStringDecoder42.Decode(1803302013, 440269011, 1539437672))

        Dim ls_jsonPeriodos As String = String.Empty

        Task.Run(Async Function()
                     ls_jsonPeriodos = Await FunNorrivo_Periodos.ObtenerPeriodosInicioAsync(iniMANTExt.tokenAut, iniMANTExt.InstanceID, iniMANTExt.Base_address, iniMANTExt.Primary_key, gl_Ad.IdEmpresaRegistradaSeleccionada)
                 End Function).Wait()

        MsgBox("Inserción de periodos terminada", MsgBoxStyle.Information,
               ResourceStringDecoder42.Decode(418071236, 440270713, 1539437672))

        'Limpiar arbol y grilla
        dt_Remoto = New DataTable()
        ' The tree must be emptied before the reload because lgs_RecuperarPeriodos only adds
        ' nodes. The fresh dt_Remoto gets its columns there and is bound to the grid again.
        Me.tvTiposPeriodos.Nodes.Clear()
        lgs_RecuperarPeriodos()

    End Sub

#Region "BORRADO DE TODOS LOS PERIODOS DE TODOS LOS TIPOS DE PERIODO"

    ''' <summary>
    ''' Same steps as tsbEliminarTodos_Click for the tsbEiminarTodos button, with its own decoded
    ''' table names and messages. This is the button that lgs_ModoTiposPeriodos enables and
    ''' disables.
    ''' </summary>
    Private Sub tsbEiminarTodos_Click(sender As Object, e As EventArgs) Handles tsbEiminarTodos.Click

        Dim ll_Fila As Integer

        If MsgBox("¿Realmente desea eliminar todos los datos del período presentado por el sistema?" & vbCrLf _
                  & "(Esta acción no puede deshacerse) ",
                  vbInformation + vbYesNo, "Aviso") = vbYes Then

            Dim ls_Sql As String = String.Empty
            Dim ls_Afectacion As Object
            Dim ls_TablaPeriodos As String = ResourceStringDecoder42.Decode(213891292, 440267873, 1539437678)
            Dim ls_TablaTipos As String = ResourceStringDecoder42.Decode(267004065, 440267857, 1539437678)
            lgs_ModoActualizacion = String.Empty

            tvTiposPeriodos.Select()

            ' Only levels 0 and 1 build a statement. Any other level leaves ls_Sql empty and ends
            ' at the check below.
            Select Case tvTiposPeriodos.SelectedNode.Level
                Case 0
                    ls_Afectacion = ResourceStringDecoder42.Decode(2114208913, 440268009, 1539437574) _
                        & tvTiposPeriodos.SelectedNode.Text _
                        & ResourceStringDecoder42.Decode(1251433151, 440269617, 1539437654)
                    ls_Sql = ResourceStringDecoder42.Decode(1313793613, 440269719, 1539437788) & ls_TablaPeriodos _
                        & ResourceStringDecoder42.Decode(1447315340, 440269697, 1539437680) & ls_TablaTipos _
                        & ResourceStringDecoder42.Decode(1920239690, 440269779, 1539437648) & ls_Afectacion
                Case 1
                    ls_Afectacion = ResourceStringDecoder42.Decode(29472435, 440269419, 1539437574) _
                        & tvTiposPeriodos.SelectedNode.Parent.Text _
                        & ResourceStringDecoder42.Decode(1413067287, 440269457, 1539437620) _
                        & tvTiposPeriodos.SelectedNode.Text
                    ls_Sql = ResourceStringDecoder42.Decode(625974979, 440269063, 1539437804) & tvTiposPeriodos.SelectedNode.Text _
                        & ResourceStringDecoder42.Decode(1224429149, 440269141, 1539437644) & ls_TablaPeriodos _
                        & ResourceStringDecoder42.Decode(2146043958, 440269127, 1539437680) & ls_TablaTipos _
                        & ResourceStringDecoder42.Decode(501014824, 440269201, 1539437648) & ls_Afectacion
            End Select

            ' An empty statement shows a message and exits, so neither the database nor the grid
            ' is touched.
            If ls_Sql = String.Empty Then
                MsgBox(ResourceStringDecoder42.Decode(1095898696, 440269251, 1539437616), MsgBoxStyle.Information,
                       ResourceStringDecoder42.Decode(1832720812, 440268851, 1539437678))
                Exit Sub
            End If

            If Ejecutar_Afectacion(ls_Sql, ini_Ad.NombreDelSistemaChecador,
                                   ini_Ad.BaseDatosInstanciaTalviVan,
                                   ResourceStringDecoder42.Decode(59944262, 440268855, 1539437690), True) > 0 Then
                MsgBox(ResourceStringDecoder42.Decode(434209361, 440268903, 1539437614), MsgBoxStyle.Information,
                       ResourceStringDecoder42.Decode(1087518136, 440268887, 1539437678))
            End If

            ' Removes the rows backwards for the same index reason as in tsbEliminarTodos_Click.
            ' The dt_Remoto rows become Deleted and stay that way until they are accepted or
            ' rejected.
            For ll_Fila = dgvPeriodos.Rows.Count To 1 Step -1
                dgvPeriodos.Rows.RemoveAt(ll_Fila - 1)
            Next
        End If

        lgs_Filtrar()

    End Sub

#End Region

End Class

End Namespace
