Imports System.Reflection
Imports System.ComponentModel
Imports Tempo_API_Contpaq

Namespace TalviVan
Public Class FrmExtraccionAsistencias

    ''' <summary>
    ''' Client for terminal calls to the API. Only VerificarTerminalesActivasNube uses it, to fetch
    ''' the client's list of terminals.
    ''' </summary>
    Private funcTerminales As New Funciones_Terminales
    ''' <summary>
    ''' Client for attendance calls to the API. ExtraerRegistrosDesdeTerminales reads punches with
    ''' it, and EliminarEntradasNube_Api reads punches and then deletes them one id at a time.
    ''' </summary>
    Private funcAsistencias As New Funciones_Asistencias

    Private intCliente_id As Integer
    ''' <summary>
    ''' Holds the row count of the second result set loaded by RefrescaDataSet, or -1 when that
    ''' count is above ini_Ad.LicNoUsuarios. The field is public, so other code can read -1 as the
    ''' over-licence signal.
    ''' </summary>
    Public intCantidadEmpleadosRegistrados As Integer

    ''' <summary>
    ''' Kept across extractions so LanzarExtraccionNoSincronizada can reuse the dialog while it is
    ''' not disposed, and build a new one otherwise.
    ''' </summary>
    Private FormularioNoEncontrados As FrmZKExtraccionNoEncontrados
    Private form_EventosGenerados As FrmZKEventosGenerados

    ''' <summary>
    ''' Collects the punches of every selected terminal. ExtraerRegistrosDesdeTerminales resets it
    ''' on each run, dropping rows and columns. LimpiarVentana clears only its rows.
    ''' </summary>
    Private dtTodosLosRegistros As DataTable
    Private dtTablaEmpleados As DataTable

    ''' <summary>
    ''' View over the second result set loaded by RefrescaDataSet. Its RowFilter is rewritten for
    ''' each punch during extraction and set back to Nothing afterwards, so no caller should rely on
    ''' a filter left on it.
    ''' </summary>
    Private dvUsuariosRegistradosEnAccesos As DataView
    ''' <summary>
    ''' Result of the combined query in RefrescaDataSet. Tables(0) backs the terminals grid and
    ''' receives the "CAN" marks. Tables(1) supplies the row count checked against the licence.
    ''' </summary>
    Private dsUsuariosRegistradosEnLaNube As DataSet

    ''' <summary>
    ''' Log text built during an extraction, with one line per terminal whose attendance request
    ''' returned Nothing. It is handed to LanzarBitacora at the end of the run.
    ''' </summary>
    Private strMensajeTerminales As String
    ''' <summary>
    ''' Id of the terminal row that dgvTerminales_CellEnter last saw. Entering a row with a
    ''' different value clears the previous results.
    ''' </summary>
    Private IdTerminal_PreparadoAExtraer As Integer
    ''' <summary>
    ''' Concatenation of employee ids. Each id is wrapped in the same looked-up prefix and suffix
    ''' that ExtraerRegistrosDesdeTerminales builds for its Contains test, so the two pieces of text
    ''' must stay in step.
    ''' </summary>
    Private IdsEmpleadosAfiltrar As String

    'Usados para el filtrado de empleados por área, centro de costo, depto, 
    Private filtro_ListaEmpleados As FrmAsistencias.FiltroEmpleados

    Private dsEmpleados As DataSet

    Private _strPeriodoSeleccionado As String
    Private _strCriterioFiltro As String

    ''' <summary>
    ''' Client token read by obtenerInfoCliente. While it is "N/A", IniciarForma does not ask the
    ''' API for terminals.
    ''' </summary>
    Private ClienteToken_Cliente As String
    Private PeticionApiExitosa As Boolean

    Private dtTablePeriodoEmpresa As DataTable
    ''' <summary>
    ''' Terminals the API returned for the client. Grid rows are matched to it by serial number, and
    ''' punches by terminal Id, to obtain the API terminal id, number and model.
    ''' </summary>
    Private lstTeminalesCliente As List(Of CTCTerminales)
    Private intNumeroDeSerieEnTempoCorecctamente As Integer

    Private strMsg As String

    Private IdNumRegistroDeTerminalCliqueada As Integer
    ''' <summary>
    ''' Fixed at 1 by IniciarForma and passed unchanged to the API terminal query.
    ''' </summary>
    Private Cliente_ReconocimientoDactilar As Integer

    ''' <summary>
    ''' Time range picked in tsbEliminar_Click and passed to EliminarEntradasNube_Api.
    ''' </summary>
    Private dtHoraDesde As DateTime
    Private dtHoraHasta As DateTime
    ''' <summary>
    ''' Date range picked through either date menu. ExtraerRegistrosDesdeTerminales sends only the
    ''' date part of these values to the API.
    ''' </summary>
    Private dtFechaDesde As DateTime
    Private dtFechaHasta As DateTime

    ''' <summary>
    ''' View of the employee source chosen in RefrescaDataSet, either the payroll system or the
    ''' checker system. The save routine filters it for each punch by user and date, and needs
    ''' exactly one matching period.
    ''' </summary>
    Private dvUsuariosRegistradosEnLaNube As DataView

    ''' <summary>
    ''' Mode value handed to IniciarForma. Several methods compare it with looked-up text to choose
    ''' the title, the extraction table and SQL fragments.
    ''' </summary>
    Private ModoForma As Object

    ''' <summary>
    ''' Runs once when the form opens: it places the form, loads the data, sets the initial button
    ''' state, stripes both grids and repaints inactive terminals last.
    ''' </summary>
    Private Sub FrmExtraccionAsistencias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Centres the form horizontally and places it 28 pixels below the vertical centre, since
        ' (H + 28 - h + 28) / 2 = (H - h) / 2 + 28. For example, a working height of 1040 and a
        ' form height of 600 give (1040 + 28 - 600 + 28) / 2 = 248, against 220 for exact
        ' centring.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2

        IniciarForma(ModoForma)
        Me.tsbSalir.Visible = False

        ' This flag text is set only after IniciarForma has cleared it and bound the grid. As a
        ' result, dgvTerminales_CellEnter ignores the cell-enter events raised by that first
        ' binding and reacts only when the user moves to another terminal later.
        Me.dgvTerminales.AccessibleDescription = "BOTON_ZK_EXTRAER_ASISTENCIAS"

        ' The initial state also calls LimpiarVentana, which touches dtTodosLosRegistros, so that
        ' table must already exist at this point.
        HabilitarBotones("PRIMER_CARGADO_DE_LA_FORMA")

        ColorearGRILLA(Me.dgvTerminales, Color.White, Color.Lavender)
        ColorearGRILLA(Me.dgvRegistros, Color.White, Color.Lavender)
        ColorearTerminales_Inactivas()

    End Sub

    ''' <summary>
    ''' The order of calls matters. obtenerInfoCliente sets the token. RefrescaDataSet must fill the
    ''' data set before VerificarTerminalesActivasNube marks rows of Tables(0) and before
    ''' LlenarElGridDeTerminales binds them. Colouring comes after binding because it reads the grid
    ''' cells.
    ''' </summary>
    Public Sub IniciarForma(Optional ByVal modo As Object = "")
        ModoForma = modo

        ' Only a mode equal to this looked-up text changes the window title. Any other mode keeps
        ' the designer title.
        If ModoForma = MenuTextLookup.GetText(1895478657, 1943579882, 1739440970) Then
            Me.Text = "Extracción de asistencias"
        End If

        ' Clearing the flag makes dgvTerminales_CellEnter skip its terminal-change handling while
        ' the grid is rebound below.
        Me.dgvTerminales.AccessibleDescription = ""
        obtenerInfoCliente()

        Cliente_ReconocimientoDactilar = 1

        RefrescaDataSet()

        ' When the token is still "N/A", no terminal is checked, no row is marked "CAN" and
        ' lstTeminalesCliente keeps whatever it held. A Nothing token compares unequal to "N/A",
        ' because VB treats Nothing as an empty string in this comparison.
        If ClienteToken_Cliente <> "N/A" Then
            VerificarTerminalesActivasNube()
        End If

        LlenarElGridDeTerminales()
        ColorearTerminales_Inactivas()

        ' Disables the delete button when there are no terminals. Nothing here enables it again
        ' when rows exist.
        If Me.dgvTerminales.Rows.Count <= 0 Then
            Me.tsbEliminar.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Reloads two sources. The first is a view of employees from either the payroll system or the
    ''' checker system. The second is one combined query whose result sets feed the terminals grid
    ''' and the licence count. The wait cursor is shown for the whole reload.
    ''' </summary>
    Public Sub RefrescaDataSet()
        Me.Cursor = Cursors.WaitCursor

        Dim strTablaExtraccion As String

        ' The mode decides which extraction table the first SELECT reads.
        If ModoForma = MenuTextLookup.GetText(365616006, 1943580638, 1739440970) Then
            strTablaExtraccion = "Contpaq_Extraccion"
        Else
            strTablaExtraccion = "Contpaq_Extraccion_Cajas"
        End If

        ' PerteneceAContpaq selects the payroll system as the source. Otherwise the checker system
        ' is queried, with the selected company id inserted into the query text.
        If gl_Ad.PerteneceAContpaq = True Then
            dvUsuariosRegistradosEnLaNube = New DataView(Obtener_dsDeSQL(MenuTextLookup.GetText(2037034217, 1943580538, 1739440964),
                                                                         MenuTextLookup.GetText(871477489, 1943580522, 1739440980),
                                                                         MenuTextLookup.GetText(1261996015, 1943580522, 1739440964),
                                                                         MenuTextLookup.GetText(658967293, 1943580522, 1739440964),
                                                                         ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0),
                                                        "", "", DataViewRowState.CurrentRows)
        Else
            dvUsuariosRegistradosEnLaNube = New DataView(Obtener_dsDeSQL(MenuTextLookup.GetText(1023389028, 1943580522, 1739440964),
                                                                         MenuTextLookup.GetText(827059231, 1943580500, 1739440982),
                                                                         MenuTextLookup.GetText(1443552556, 1943580448, 1739441008) & gl_Ad.IdEmpresaRegistradaSeleccionada & MenuTextLookup.GetText(502932310, 1943580404, 1739441000),
                                                                         MenuTextLookup.GetText(811290188, 1943580404, 1739440964),
                                                                         ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0),
                                                        "", "", DataViewRowState.CurrentRows)
        End If

        'Comenzando creando la estructura de sql
        Dim strConsulta As String = String.Empty

        ' The statements are joined with line breaks so that one call returns several result sets.
        ' Tables(0) and Tables(1) below are those results in statement order, so reordering the
        ' statements changes what every later index refers to.
        strConsulta += SELECT_Extraccion("*", strTablaExtraccion, MenuTextLookup.GetText(942943434, 1943580344, 1739440988), ini_Ad.NombreDelSistemaChecador)

        'Las terminales por cliente
        strConsulta += vbCrLf
        strConsulta += SELECT_Extraccion("*", "TerminalesControlAsistencia", MenuTextLookup.GetText(1676285269, 1943580218, 1739440970), ini_Ad.NombreDelSistemaChecador)

        strConsulta += vbCrLf
        strConsulta += MenuTextLookup.GetText(1384328035, 1943579892, 1739440760)

        dsUsuariosRegistradosEnLaNube = Obtener_dsDeSQL(strConsulta, MenuTextLookup.GetText(1641806569, 1943579892, 1739440964),
                                                        MenuTextLookup.GetText(2045805616, 1943579892, 1739440964),
                                                        MenuTextLookup.GetText(405985966, 1943579892, 1739440964),
                                                        ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' View over the second result set. Its Count is the number compared with the licence below
        ' and in EstablecerExtraccionDeAsistencias.
        dvUsuariosRegistradosEnAccesos = New DataView(dsUsuariosRegistradosEnLaNube.Tables(1), "", "", DataViewRowState.CurrentRows)

        intCantidadEmpleadosRegistrados = dvUsuariosRegistradosEnAccesos.Count

        'Si la licencia es menor a los empleados dados de alta sería si tengo 400 licencias y
        'estoy registrando uno adicional, en este caso ya no debo permitir el registro del 
        'empleado en nomina.
        If intCantidadEmpleadosRegistrados > ini_Ad.LicNoUsuarios Then
            ' -1 marks the over-licence case. For example, 401 rows with a licence of 400 give -1,
            ' while exactly 400 rows keep the value 400 because the test is strictly greater than.
            intCantidadEmpleadosRegistrados = -1
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asks the API for the client's terminals and, in memory only, sets Status to "CAN" on every
    ''' row of Tables(0) whose trimmed serial is not in that list. The status label and
    ''' ColorearTerminales_Inactivas read that mark later. Rows are only ever marked here, never
    ''' unmarked.
    ''' </summary>
    Public Sub VerificarTerminalesActivasNube()
        Try
            lstTeminalesCliente = funcTerminales.ObtenerTerminales_TalviVan_Series_TokenCliente(Api_Resources.jwtoken, ClienteToken_Cliente,
                                                                                         Cliente_ReconocimientoDactilar)

            Dim Encontrada As Boolean
            ' Nested scan that makes up to n × m comparisons for n rows and m terminals, and stops
            ' at the first match. The grid serial is trimmed but the API serial is not, so an API
            ' serial with padding never matches.
            For Each dr As DataRow In dsUsuariosRegistradosEnLaNube.Tables(0).Rows
                Encontrada = False

                For Each Terminal As CTCTerminales In lstTeminalesCliente
                    If Trim(dr("SerieTerminal")) = Terminal.SerieTerminal Then
                        Encontrada = True
                        Exit For
                    End If
                Next

                If Encontrada = False Then
                    dr("Status") = "CAN"
                End If
            Next

            ' An empty list means every row above has just been marked "CAN", and the message
            ' tells the user so. A Nothing list already failed in the loop and is handled by the
            ' Catch instead.
            If lstTeminalesCliente.Count = 0 Then
                MsgBox(MenuTextLookup.GetText(693620342, 1943580758, 1739440902), MsgBoxStyle.Critical, "APP. Cliente")
            End If
        Catch ex As Exception
            ' Any failure ends here, and rows marked before the failure keep their mark.
            MsgBox(MenuTextLookup.GetText(464618127, 1943580664, 1739440918), MsgBoxStyle.Critical, "APP. Cliente")
        End Try

    End Sub   'VerificarTerminalesActivasNube

    ''' <summary>
    ''' Binds a new view over Tables(0) on every call, so any filter or sort on the previous view is
    ''' dropped. ConfiguraDgv then applies the column setup stored under the grid key.
    ''' </summary>
    Public Sub LlenarElGridDeTerminales()
        Me.dgvTerminales.DataSource = New DataView(dsUsuariosRegistradosEnLaNube.Tables(0), "", "", DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvTerminales, "GRID_CONTROL_ASISTENCIA")

        ' The "#,###" pattern shows 1234 as "1,234" and shows nothing for zero terminals, because
        ' the pattern has no required digit.
        Me.tsslNumeroDeTerminales.Text = Format(Me.dgvTerminales.Rows.Count, "#,###")
    End Sub   'LlenarElGridDeTerminales()

    'Conversión de la lista de asistencias en DataTable
    Public Function toDatatable_Asistencias(ByVal list As ICollection(Of CTCRegistrosTerminales)) As DataTable
        ' Builds a DataTable from the API list by reflection. There is one column per public
        ' instance property, in GetProperties order, and one row per item. The same props array
        ' drives both steps, so value i always lands in column i. An empty list gives a table with
        ' columns and no rows.
        Dim dt = New DataTable(GetType(CTCRegistrosTerminales).Name)
        Dim props = GetType(CTCRegistrosTerminales).GetProperties(BindingFlags.Public Or BindingFlags.Instance)

        'STEP 1 - Setup columns for DataTable:
        For Each prop In props
            Dim propType = prop.PropertyType
            'Is nullable?
            If (propType.IsGenericType AndAlso
                propType.GetGenericTypeDefinition().Equals(GetType(Nullable(Of )))) Then
                ' DataColumn cannot take a Nullable(Of T) type, so the column uses the inner type;
                ' for example, an Integer? property becomes an Integer column.
                propType = New NullableConverter(propType).UnderlyingType
            End If
            dt.Columns.Add(prop.Name, propType)
        Next

        'STEP 2 - Add rows to DataTable:
        For Each item In list
            ' The array has one slot per property, so Rows.Add receives exactly one value per
            ' column.
            Dim values = New Object(props.Length - 1) {}
            For i = 0 To props.Length - 1
                'inserting property values to datatable rows
                values(i) = props(i).GetValue(item, Nothing)
            Next
            dt.Rows.Add(values)
        Next

        Return dt
    End Function

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSeleccionarTodas_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodas.Click

        ' Full-row mode is needed because extraction iterates SelectedRows. In cell-selection
        ' mode, SelectAll selects cells but SelectedRows stays empty.
        Me.dgvTerminales.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Select()
        Me.dgvTerminales.SelectAll()

    End Sub

    ''' <summary>
    ''' Opens the range picker with today as both ends. On OK it stores and shows the dates, asks
    ''' for the employee filter with the period type still editable, then extracts. Cancelling
    ''' changes nothing.
    ''' </summary>
    Private Sub tsmiRangoDeFechas_Click(sender As Object, e As EventArgs) Handles tsmiRangoDeFechas.Click

        Dim frm_RangoDeFechas As New FrmRangoDeFechas
        frm_RangoDeFechas.IniciarForma(Now, Now)
        frm_RangoDeFechas.ShowDialog()

        If frm_RangoDeFechas.DialogResult = Windows.Forms.DialogResult.OK Then
            dtFechaDesde = frm_RangoDeFechas.dtpDesde.Value
            dtFechaHasta = frm_RangoDeFechas.dtpHasta.Value
            Me.lblFechaInicial.Text = Format(dtFechaDesde, "dd-MMM-yyyy")
            Me.lblFechaFinal.Text = Format(dtFechaHasta, "dd-MMM-yyyy")

            SeleccionarFiltroDeEmpleado(False)

            EstablecerExtraccionDeAsistencias()
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a payroll period, whose dates and upper-cased period type feed the
    ''' employee filter. The While True block with an unconditional Exit While runs its body exactly
    ''' once, whether or not the dialog was accepted.
    ''' </summary>
    Private Sub tsmiFechasSegunPeriodo_Click(sender As Object, e As EventArgs) Handles tsmiFechasSegunPeriodo.Click
        While True
            Dim frm_Periodos As New FrmFiltraPeriodos

            frm_Periodos.IniciaForma()

            frm_Periodos.ShowDialog()

            If frm_Periodos.DialogResult = Windows.Forms.DialogResult.OK Then
                dtFechaDesde = frm_Periodos.strDesde
                dtFechaHasta = frm_Periodos.strHasta

                lblFechaInicial.Text = Format(dtFechaDesde, "dd-MMM-yyyy")
                lblFechaFinal.Text = Format(dtFechaHasta, "dd-MMM-yyyy")

                'Seleccionamos el tipo de periodo de los pagos.
                filtro_ListaEmpleados.TipoPeriodo = frm_Periodos.strTipoPeriodo.ToUpper

                ' Passing True disables the period-type button in the filter dialog, so the period
                ' chosen here cannot be changed there.
                SeleccionarFiltroDeEmpleado(True)

                'Extración de asistencias
                EstablecerExtraccionDeAsistencias()
            End If

            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Seeds the filter dialog with the criteria used last time. On OK it stores the new criteria,
    ''' rebuilds the filter text, queries the matching employees and rebuilds IdsEmpleadosAfiltrar.
    ''' On cancel, the list from the previous run stays and is what extraction filters with.
    ''' </summary>
    Private Sub SeleccionarFiltroDeEmpleado(Optional ByVal pPorPeriodo As Boolean = False)
        'Aquí va el código de los filtros.
        Dim frm_FiltraEmpleados As New FrmFiltraEmpleados

        frm_FiltraEmpleados.strTipoPeriodo = filtro_ListaEmpleados.TipoPeriodo
        frm_FiltraEmpleados.strArea = filtro_ListaEmpleados.Area
        frm_FiltraEmpleados.strCentroCosto = filtro_ListaEmpleados.CentroCosto
        frm_FiltraEmpleados.strDepartamento = filtro_ListaEmpleados.Departamento
        frm_FiltraEmpleados.strPuesto = filtro_ListaEmpleados.Puesto
        frm_FiltraEmpleados.strTiposDeHorario = filtro_ListaEmpleados.TipoHorario
        frm_FiltraEmpleados.strHorario = filtro_ListaEmpleados.Horario
        frm_FiltraEmpleados.strTipoEmpleado = filtro_ListaEmpleados.TipoEmpleado

        ' The employee state is fixed to "A" and its button is disabled, so the dialog cannot
        ' widen the list beyond that state.
        frm_FiltraEmpleados.strEstado = "A"

        frm_FiltraEmpleados.tsbEstado.Enabled = False

        If pPorPeriodo = True Then
            frm_FiltraEmpleados.tsbTipoPeriodo.Enabled = False
        End If

        frm_FiltraEmpleados.IniciarForma()

        frm_FiltraEmpleados.ShowDialog()

        If frm_FiltraEmpleados.DialogResult = Windows.Forms.DialogResult.OK Then
            filtro_ListaEmpleados.TipoPeriodo = frm_FiltraEmpleados.strTipoPeriodo
            filtro_ListaEmpleados.Area = frm_FiltraEmpleados.strArea
            filtro_ListaEmpleados.CentroCosto = frm_FiltraEmpleados.strCentroCosto
            filtro_ListaEmpleados.Departamento = frm_FiltraEmpleados.strDepartamento
            filtro_ListaEmpleados.Puesto = frm_FiltraEmpleados.strPuesto
            filtro_ListaEmpleados.TipoEmpleado = frm_FiltraEmpleados.strTipoEmpleado
            filtro_ListaEmpleados.TipoHorario = frm_FiltraEmpleados.strTiposDeHorario
            filtro_ListaEmpleados.Horario = frm_FiltraEmpleados.strHorario

            'Esto es para el estado del empleado, sin importar que esté el estado deseleccionado
            'siempre van a llegar los Activos
            filtro_ListaEmpleados.Status = "A"
            ' Six Replace calls run left to right, each on the output of the one before. Their
            ' order matters whenever one replacement's output contains a later search text.
            filtro_ListaEmpleados.Filtro = frm_FiltraEmpleados.strFiltro.
                                    Replace(MenuTextLookup.GetText(526541404, 1943581750, 1739440980), MenuTextLookup.GetText(1024604812, 1943581742, 1739440972)).
                                    Replace(MenuTextLookup.GetText(2118947248, 1943581714, 1739440984), MenuTextLookup.GetText(959604081, 1943581652, 1739441022)).
                                    Replace(MenuTextLookup.GetText(1958493360, 1943581622, 1739440998), MenuTextLookup.GetText(532113969, 1943581598, 1739440988)).
                                    Replace(MenuTextLookup.GetText(370634964, 1943581556, 1739440994), MenuTextLookup.GetText(1425596572, 1943581472, 1739440912)).
                                    Replace(MenuTextLookup.GetText(1107185263, 1943581458, 1739440982), MenuTextLookup.GetText(1880441603, 1943581418, 1739441004)).
                                    Replace(MenuTextLookup.GetText(1621278765, 1943581398, 1739440976), MenuTextLookup.GetText(600025958, 1943581352, 1739441006))

            ' The rewritten filter text is appended directly to the employee query text.
            dtTablaEmpleados = Obtener_dsDeSQL(MenuTextLookup.GetText(1935847287, 1943581012, 1739440656) & filtro_ListaEmpleados.Filtro, "", "", "",
                                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, False).Tables(0)

            ' Cleared before each rebuild. If no employee matches, the text stays empty, and
            ' extraction then drops every punch because no wrapped id can be found in it.
            IdsEmpleadosAfiltrar = String.Empty

            For Each drEmpleados As DataRow In dtTablaEmpleados.Rows
                IdsEmpleadosAfiltrar += MenuTextLookup.GetText(2002671701, 1943581014, 1739440966) & drEmpleados.Item(MenuTextLookup.GetText(1733557867, 1943580974, 1739441004)) & MenuTextLookup.GetText(1921429042, 1943580970, 1739440960)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Acts as a licence gate. If the row count of Tables(1) is above ini_Ad.LicNoUsuarios, it only
    ''' warns. Otherwise it extracts, shows the rows not synchronized, moves the buttons to the
    ''' after-extraction state and repaints the grids. For example, with a licence of 400, 401 rows
    ''' stop here and 400 rows proceed.
    ''' </summary>
    Private Sub EstablecerExtraccionDeAsistencias()

        Dim TotalAsistencias As Integer = dsUsuariosRegistradosEnLaNube.Tables(1).Rows.Count

        If TotalAsistencias > CInt(ini_Ad.LicNoUsuarios) Then
            'No se pueden mostrar las asistencias por falta de licencias.
            MsgBox("Con su licencia actual puede realizar descargas de asistencias solamente para " & ini_Ad.LicNoUsuarios & " empleados" &
                   vbCrLf & "Usted cuenta con " & TotalAsistencias & " empleados registrado(s) en el sistema, por lo que no se pueden extraer asistencias.", MsgBoxStyle.Exclamation, MenuTextLookup.GetText(1076049346, 1943581800, 1739440980))
        Else
            ExtraerRegistrosDesdeTerminales()
            LanzarExtraccionNoSincronizada()

            HabilitarBotones("TBBGrabar")
            ColorearGRILLA(Me.dgvTerminales, Color.White, Color.Lavender)
            ColorearGRILLA(Me.dgvRegistros, Color.White, Color.Lavender)
            ColorearTerminales_Inactivas()
        End If

    End Sub

    ''' <summary>
    ''' Fetches punches from the API for each selected terminal over the chosen dates and merges
    ''' them. It then drops punches of employees outside the filter, adds and fills control columns,
    ''' binds the records grid and shows the log. The date range and IdsEmpleadosAfiltrar must
    ''' already be set, which happens through the date menus.
    ''' </summary>
    Public Sub ExtraerRegistrosDesdeTerminales()

        Me.Cursor = Cursors.WaitCursor
        Dim dtTablaAux As New DataTable

        Dim YaRegis As Boolean = False

        strMensajeTerminales = String.Empty

        ' dtTodosLosRegistros is reset just below, dropping rows and columns. The first Merge then
        ' rebuilds its schema, and the control columns added later do not collide with those of a
        ' previous run.
        dtTablaAux = Nothing

        'Reseteamos el dtTodosLosRegistros
        dtTodosLosRegistros.Reset()

        'Y reseteamos hasta el grid de los registros
        Me.dgvRegistros.DataSource = Nothing

        ' YaRegis is False at this point, so the block runs. The condition would skip it only when
        ' every grid row is selected and YaRegis is True.
        If Not (Me.dgvTerminales.Rows.Count = Me.dgvTerminales.SelectedRows.Count And YaRegis) Then

            'por cada una de las terminales seleccionadas
            Try
                For Each vrFila In Me.dgvTerminales.SelectedRows
                    Dim _serieTerminal As String = CStr(Me.dgvTerminales.Item(MenuTextLookup.GetText(1793442202, 1943583760, 1739440978), CInt(vrFila.Index)).Value)

                    ' FirstOrDefault returns Nothing for a serial missing from
                    ' lstTeminalesCliente. Reading .Id then throws, so the loop ends in the Catch
                    ' and the remaining terminals are not read.
                    Dim lIdTermi As String = lstTeminalesCliente.
                            FirstOrDefault(Function(e) e.SerieTerminal = _serieTerminal).Id

                    ' Only the date part is sent, as yyyy-MM-dd for both ends.
                    Dim lstAsistencias = funcAsistencias.ObtenerAsistencias_TalviVan(Api_Resources.jwtoken, CInt(lIdTermi),
                                                 Format(dtFechaDesde, "yyyy-MM-dd"),
                                                 Format(dtFechaHasta, "yyyy-MM-dd"))

                    If lstAsistencias IsNot Nothing Then

                        dtTablaAux = toDatatable_Asistencias(lstAsistencias)

                        ' Merging with MissingSchemaAction.Add lets the first terminal's table
                        ' supply the schema of the empty reset table, and later tables add any new
                        ' columns. AcceptChanges after each merge leaves the rows Unchanged, which
                        ' the deletion pass below depends on.
                        dtTodosLosRegistros.Merge(dtTablaAux, True, MissingSchemaAction.Add)

                        dtTodosLosRegistros.AcceptChanges()

                        lstAsistencias = Nothing
                    Else
                        ' A Nothing reply adds no rows; it only adds a log line naming the
                        ' terminal's serial.
                        strMensajeTerminales += vbCrLf & "Número de serie: " & Me.dgvTerminales.Item(MenuTextLookup.GetText(925242109, 1943583518, 1739440978), CInt(vrFila.Index)).Value & MenuTextLookup.GetText(1232941717, 1943583500, 1739440960)
                    End If

                    dtTablaAux = Nothing

                Next   'para cada vrFila en Me.dgvTerminales.SelectedRows

                'Se eliminan los registros de los empleados que no están en el filtro
                For Each dr As Data.DataRow In Me.dtTodosLosRegistros.Rows
                    ' Delete on an Unchanged row only flags it as Deleted and leaves it in Rows,
                    ' so this For Each is not disturbed. The AcceptChanges call that follows
                    ' removes the flagged rows. The id is wrapped exactly as
                    ' SeleccionarFiltroDeEmpleado wraps it.
                    If IdsEmpleadosAfiltrar.Contains(MenuTextLookup.GetText(1884021058, 1943583502, 1739440966) & dr.Item(MenuTextLookup.GetText(921670764, 1943583492, 1739440962)) & MenuTextLookup.GetText(820510997, 1943583494, 1739440966)) = False Then
                        dr.Delete()
                    End If
                Next

                dtTodosLosRegistros.AcceptChanges()

                ' The header word is appended after the per-terminal lines and depends on how many
                ' rows are selected.
                If dtTodosLosRegistros.Rows.Count > 0 Then
                    If Me.dgvTerminales.SelectedRows.Count = 1 Then
                        strMensajeTerminales += " --> TERMINAL: "
                    ElseIf Me.dgvTerminales.SelectedRows.Count > 1 Then
                        strMensajeTerminales += " --> TERMINALES: "
                    End If
                End If

            Catch ex As Exception
                MsgBox("Error al extraer los registros de las terminales seleccionadas" & vbCrLf & "Error: " & ex.Message & vbCrLf & ex.StackTrace, MsgBoxStyle.Critical, MenuTextLookup.GetText(1902087613, 1943583044, 1739440980))
            End Try
        End If

        ' Control columns are added only when punches remain, so an empty result keeps just the
        ' merged schema.
        If dtTodosLosRegistros.Rows.Count > 0 Then
            'Agregamos datos de control
            dtTodosLosRegistros.Columns.Add(New DataColumn("clRow_id", GetType(String)))
            dtTodosLosRegistros.Columns.Add(New DataColumn("Id", GetType(Integer)))
            dtTodosLosRegistros.Columns.Add(New DataColumn("NumEmp", GetType(Integer)))
            dtTodosLosRegistros.Columns.Add(New DataColumn("NombreEmpleado", GetType(String)))
            dtTodosLosRegistros.Columns.Add(New DataColumn("Modelo", GetType(String)))

            ' Fills in each punch: the first match in the registered-users view supplies two
            ' values, DBNull gets a default text, the API list gives the terminal number and
            ' model, and Tables(0) is scanned for a further value. These writes come after the
            ' last AcceptChanges, so each row written becomes Modified, which is the state the
            ' not-synchronized view selects.
            For _rowIndex As Integer = 0 To dtTodosLosRegistros.Rows.Count - 1
                dvUsuariosRegistradosEnAccesos.RowFilter = Nothing

                ' Buscamos datos en las tablas de registros por si acaso ya existen en el sistema.
                dvUsuariosRegistradosEnAccesos.RowFilter = MenuTextLookup.GetText(182627382, 1943582902, 1739441002) & dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(623917759, 1943582892, 1739440962))
                ' With no match, the two values stay DBNull, and the next check fills the default
                ' text.
                If dvUsuariosRegistradosEnAccesos.Count > 0 Then
                    'Buscamos los nombres de los empleados registrados en las tablas auxiliares.
                    dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(42698392, 1943582876, 1739440980)) = dvUsuariosRegistradosEnAccesos.Item(0).Item(MenuTextLookup.GetText(907108551, 1943582860, 1739440980))
                    dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(1357271891, 1943582842, 1739440978)) = dvUsuariosRegistradosEnAccesos.Item(0).Item(MenuTextLookup.GetText(668145731, 1943582816, 1739440978))
                End If

                If dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(1177297698, 1943582800, 1739440980)) Is DBNull.Value Then
                    dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(1841164116, 1943582784, 1739440980)) = MenuTextLookup.GetText(696448316, 1943582784, 1739440964)
                End If

                'Colocamos el número y el modelo de la terminal
                dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(181480560, 1943582754, 1739440998)) = lstTeminalesCliente.
                            FirstOrDefault(Function(p) p.Id = dtTodosLosRegistros.Rows(_rowIndex).Item(StringDecoderFive.DecodeResourceString(437315312, 348907876, 1255701910))).
                            NumeroTerminal
                dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(302044703, 1943582742, 1739440968)) = lstTeminalesCliente.
                            FirstOrDefault(Function(p) p.Id = dtTodosLosRegistros.Rows(_rowIndex).Item(StringDecoderFive.DecodeResourceString(388551038, 348907888, 1255701910))).
                            Modelo

                ' There is no Exit For, so when several rows of Tables(0) match, the last one sets
                ' the value.
                For Each Emp As DataRow In dsUsuariosRegistradosEnLaNube.Tables(0).Rows
                    If Emp(MenuTextLookup.GetText(1744786405, 1943582704, 1739440998)) = dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(1256235538, 1943582674, 1739440998)) Then
                        dtTodosLosRegistros.Rows(_rowIndex).Item(MenuTextLookup.GetText(691211926, 1943582658, 1739440980)) = Emp(MenuTextLookup.GetText(16551398, 1943582642, 1739440980))
                    End If
                Next Emp
            Next

            ' Clears the shared filter so the last punch's filter does not stay on the view.
            dvUsuariosRegistradosEnAccesos.RowFilter = Nothing

            'Mostramos las grillas.
            If dgvTerminales.SelectedRows.Count = 1 Then
                ' With one terminal selected, the grid shows only rows whose CompanyCode equals
                ' the current terminal's value, sorted by ini_Id. With several selected, it shows
                ' every row unfiltered.
                Me.dgvRegistros.DataSource = New DataView(dtTodosLosRegistros, "CompanyCode = '" & Me.dgvTerminales.Item(MenuTextLookup.GetText(291834010, 1943582600, 1739440980), Me.dgvTerminales.CurrentRow.Index).Value & "'", "ini_Id", DataViewRowState.CurrentRows)
                ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvRegistros, "GRID_CONTROL_ASISTENCIA")
                Me.lblRegistrosDeLasTerminales.Text = "Registros descargados de la terminal: " & Me.dgvTerminales.Item(MenuTextLookup.GetText(1460577792, 1943582388, 1739440980), Me.dgvTerminales.CurrentRow.Index).Value
            ElseIf dgvTerminales.SelectedRows.Count > 1 Then
                Me.dgvRegistros.DataSource = New DataView(dtTodosLosRegistros, "", "", DataViewRowState.CurrentRows)
                ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvRegistros, "GRID_CONTROL_ASISTENCIA")
                Me.lblRegistrosDeLasTerminales.Text = "Registros descargados de las terminales"
            End If

            Me.dgvRegistros.Visible = True

            ' Counts every row in the table, not only those visible in a filtered single-terminal
            ' view.
            Me.tsslNumRegistrosTodasTerminales.Text = Format((dtTodosLosRegistros.Rows.Count), "#,###")

            Me.dgvRegistros.Focus()
        Else
            Me.dgvTerminales.Focus()

        End If

        ' DoEvents lets the grids repaint before the log window opens.
        My.Application.DoEvents()

        Me.Cursor = Cursors.Default

        ' Both branches make the same call, so the log appears only when at least one terminal row
        ' is selected.
        If dgvTerminales.SelectedRows.Count = 1 Then
            'mostramos el mensaje de terminales no accesibles o no encontradas
            LanzarBitacora(Me, strMensajeTerminales, "Rep")
        ElseIf dgvTerminales.SelectedRows.Count > 1 Then
            LanzarBitacora(Me, strMensajeTerminales, "Rep")
        End If
    End Sub

    ''' <summary>
    ''' Shows, in a modal dialog, the rows of dtTodosLosRegistros that are in the Modified state. An
    ''' empty table returns at once with the cursor restored. The not-synchronized label is updated
    ''' only when such rows exist.
    ''' </summary>
    Public Sub LanzarExtraccionNoSincronizada()

        My.Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        If dtTodosLosRegistros.Rows.Count = 0 Then

            Me.Cursor = Cursors.Default

            Exit Sub

        End If

        ' ModifiedCurrent picks rows changed since the last AcceptChanges; rows that are Added or
        ' Unchanged are left out.
        Dim dvTodosNoSincronizados As New DataView(dtTodosLosRegistros, "", "", DataViewRowState.ModifiedCurrent)

        'Si se encuentran registros no encontrados les mando llamar la forma.
        If dvTodosNoSincronizados.Count <> 0 Then

            Me.tsslNumRegistrosNoSincronizados.Text = Format(dvTodosNoSincronizados.Count, "#,###")

            ' Reuses the dialog while it is alive, and builds a new one once it has been disposed.
            If Me.FormularioNoEncontrados Is Nothing OrElse Me.FormularioNoEncontrados.IsDisposed = True Then

                FormularioNoEncontrados = New FrmZKExtraccionNoEncontrados

            Else
                FormularioNoEncontrados.BringToFront()
            End If

            FormularioNoEncontrados.IniciarForma(dvTodosNoSincronizados, "Error extrayendo los registros")

            ' ShowDialog blocks until the user closes the dialog, and only then does the cursor
            ' return to normal.
            FormularioNoEncontrados.ShowDialog()

            FormularioNoEncontrados.Close()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Paints Salmon only the rows whose Status cell is "CAN", and never resets any other row. It
    ''' is called after each ColorearGRILLA so the salmon colour is applied last.
    ''' </summary>
    Public Sub ColorearTerminales_Inactivas()
        For Each dr As DataGridViewRow In Me.dgvTerminales.Rows
            If dr.Cells("Status").Value = "CAN" Then
                dr.DefaultCellStyle.BackColor = Color.Salmon
            End If
        Next
    End Sub

    ''' <summary>
    ''' Does two jobs. On a move to a different terminal row it clears the previous results, and on
    ''' every cell entry it shows whether the current terminal is active in the status bar.
    ''' </summary>
    Private Sub dgvTerminales_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTerminales.CellEnter
        ' VB compares Nothing as an empty string, so both tests check the same thing. The flag is
        ' empty while IniciarForma rebinds the grid, which skips the clearing during that binding.
        If dgvTerminales.AccessibleDescription <> Nothing And
            dgvTerminales.AccessibleDescription <> "" Then

            ' A row of the same terminal keeps the extracted results; only a different value
            ' clears them.
            If IdTerminal_PreparadoAExtraer <> dgvTerminales.Item(MenuTextLookup.GetText(2027475059, 1943584066, 1739440980), Me.dgvTerminales.CurrentRow.Index).Value Then
                IdTerminal_PreparadoAExtraer = dgvTerminales.Item(MenuTextLookup.GetText(168470432, 1943584050, 1739440980), Me.dgvTerminales.CurrentRow.Index).Value

                LimpiarVentana()

            End If
        End If

        ' "CAN" shows "INACTIVA" in green, and any other status shows "ACTIVA" in red.
        If Me.dgvTerminales.CurrentRow.Cells("Status").Value = "CAN" Then
            Me.ToolStripStatusLabel_ActivoInactivo.Text = "INACTIVA"
            Me.ToolStripStatusLabel_ActivoInactivo.ForeColor = Color.Green
        Else
            Me.ToolStripStatusLabel_ActivoInactivo.Text = "ACTIVA"
            Me.ToolStripStatusLabel_ActivoInactivo.ForeColor = Color.Red
        End If

        ColorearTerminales_Inactivas()
    End Sub

    ''' <summary>
    ''' Rows.Clear keeps the table's columns, unlike the Reset used at the start of extraction. The
    ''' labels go back to their placeholders.
    ''' </summary>
    Public Sub LimpiarVentana()
        Me.dtTodosLosRegistros.Rows.Clear()
        Me.dgvRegistros.DataSource = Nothing
        Me.tsslNumRegistrosTodasTerminales.Text = "-"
        Me.tsslNumRegistrosNoSincronizados.Text = "-"
        Me.lblRegistrosDeLasTerminales.Text = "Registros descargados de la terminal"

    End Sub

    'Habilitar los botones
    Public Sub HabilitarBotones(ByVal pAccion As String)

        ' Sets the toolbar and grid state for a named step: first load or return, after extraction
        ' ("TBBGrabar"), or during extraction. Any other action text matches no Case and leaves
        ' every control as it is.
        Select Case pAccion
            Case "PRIMER_CARGADO_DE_LA_FORMA"
                ' Selecting and extracting are enabled only when terminals exist, and saving and
                ' going back start disabled.
                If Me.dgvTerminales.Rows.Count > 0 Then
                    Me.tsbSeleccionarTodas.Enabled = True
                    Me.tsbExtraer.Enabled = True
                    Me.tsbGrabar.Enabled = False
                    Me.tsbVolver.Enabled = False
                    Me.dgvTerminales.Enabled = True

                Else
                    Me.tsbSeleccionarTodas.Enabled = False
                    Me.tsbExtraer.Enabled = False
                    Me.tsbGrabar.Enabled = False
                    Me.tsbVolver.Enabled = False
                    Me.dgvTerminales.Enabled = True

                End If

                Me.LimpiarVentana()
                Me.dgvTerminales.Focus()

            Case "TBBGrabar"
                ' Only extracted records unlock saving and going back. Otherwise the controls
                ' return to the pre-extraction state.
                If Me.dgvRegistros.Rows.Count > 0 Then
                    Me.tsbSeleccionarTodas.Enabled = False
                    Me.tsbExtraer.Enabled = False
                    Me.tsbGrabar.Enabled = True
                    Me.tsbVolver.Enabled = True
                    Me.dgvTerminales.Enabled = False

                    Me.dgvRegistros.Focus()
                Else
                    Me.tsbSeleccionarTodas.Enabled = True
                    Me.tsbExtraer.Enabled = True
                    Me.tsbGrabar.Enabled = False
                    Me.tsbVolver.Enabled = False
                    Me.dgvTerminales.Enabled = True

                    Me.dgvTerminales.Focus()
                End If

            Case "TBBExtraer"
                Me.tsbSeleccionarTodas.Enabled = False
                Me.tsbExtraer.Enabled = False
                Me.tsbGrabar.Enabled = False
                Me.tsbVolver.Enabled = True
                Me.dgvTerminales.Enabled = False

                Me.dgvRegistros.Focus()
        End Select

    End Sub   'HabilitarBotones

    ''' <summary>
    ''' Saves the records grid to the checker database in batches of up to 500 rows. It returns True
    ''' when the last executed batch returned text. For each row it needs exactly one period match
    ''' in dvUsuariosRegistradosEnLaNube; otherwise it writes a log line instead of inserting. The
    ''' log is shown on both the normal path and the error path.
    ''' </summary>
    Public Function Proceso_Grabado_y_Generacion_Exitosos(ByVal pGrabarEnBaseA As String) As Boolean
        Proceso_Grabado_y_Generacion_Exitosos = False

        Me.Cursor = Cursors.WaitCursor

        'deshabilitamos el botón de extraer y el de grabar. 
        HabilitarBotones("GrabarPeriodoPorCliente")

        ' Hides any progress window left open before the per-row progress starts.
        InhabilitarShowWindow()

        Dim strOrigen As String = String.Empty

        'En esta variable se guarda el mensaje que se va a pasar después a bitácora para mostrar al
        'usuario las acciones realizadas
        Dim strMensajeDeBitacora As String = String.Empty
        Dim strResultado As String = String.Empty

        Dim intInsertados As Integer = 0
        Dim intActualizados As Integer = 0

        Dim lngIdUsuario As String = String.Empty
        Dim intAnio As Integer = 0
        Dim intIdPeriodo As Integer = 0
        Dim intIdTipoPeriodo As Integer = 0

        Dim strInsertEncabezado As String = String.Empty
        ' The header is built once and reused at the start of each batch.
        strInsertEncabezado += MenuTextLookup.GetText(1577967361, 1943573192, 1739441000)
        strInsertEncabezado += MenuTextLookup.GetText(1635728808, 1943573138, 1739441022)
        strInsertEncabezado += MenuTextLookup.GetText(180533595, 1943573054, 1739440912)
        strInsertEncabezado += MenuTextLookup.GetText(1277656492, 1943572970, 1739440912)
        strInsertEncabezado += MenuTextLookup.GetText(348037510, 1943572870, 1739440928)
        strInsertEncabezado += MenuTextLookup.GetText(891507293, 1943572770, 1739440928)
        strInsertEncabezado += MenuTextLookup.GetText(616090114, 1943572670, 1739440928)
        strInsertEncabezado += MenuTextLookup.GetText(714574365, 1943572570, 1739440928)
        strInsertEncabezado += MenuTextLookup.GetText(55158360, 1943572402, 1739441132)
        strInsertEncabezado += MenuTextLookup.GetText(1656261705, 1943572246, 1739441112)

        Dim strInsertCierre As String = String.Empty
        ' The closing text is appended at each batch flush.
        strInsertCierre += MenuTextLookup.GetText(1449464539, 1943572072, 1739441134)
        strInsertCierre += MenuTextLookup.GetText(2126541110, 1943571918, 1739441114)
        strInsertCierre += MenuTextLookup.GetText(914684989, 1943571716, 1739441026)
        strInsertCierre += MenuTextLookup.GetText(626686739, 1943571522, 1739441026)
        strInsertCierre += MenuTextLookup.GetText(548950216, 1943571256, 1739440706)

        Try 'evita que el sistema se caiga al intentar meter la información

            Dim strInsert As String = String.Empty
            Dim intIdEmpleado As Integer = 0
            Dim intContador As Integer = 0
            Dim intMaximoPorLote As Integer = 500

            ' Rows are walked in the order of the grid's bound view, so a filtered single-terminal
            ' view saves only the rows it shows.
            For Each fila As DataGridViewRow In Me.dgvRegistros.Rows

                HabilitarShowWindow(MenuTextLookup.GetText(1736088015, 1943571190, 1739440898) & (fila.Index + 1), Color.White, Color.Blue, False, MenuTextLookup.GetText(676694797, 1943571124, 1739441018))

                strOrigen = MenuTextLookup.GetText(1211814041, 1943571120, 1739440960)

                lngIdUsuario = dgvRegistros.Item(MenuTextLookup.GetText(1151375189, 1943571102, 1739440978), fila.Index).Value.ToString

                ' The year of the row's date is written later among the values.
                intAnio = CDate(dgvRegistros.Item(MenuTextLookup.GetText(1304603813, 1943571072, 1739440990), fila.Index).Value).Year

                dvUsuariosRegistradosEnLaNube.RowFilter = Nothing
                ' Filters by the row's user id and by the row's date placed in the looked-up range
                ' pieces, converted with FechaHaciaANSI.
                dvUsuariosRegistradosEnLaNube.RowFilter = MenuTextLookup.GetText(1269860623, 1943571046, 1739440986) & lngIdUsuario &
                    MenuTextLookup.GetText(185414498, 1943570992, 1739441014) & FechaHaciaANSI(CDate(dgvRegistros.Item(MenuTextLookup.GetText(624702445, 1943570970, 1739440990), fila.Index).Value)) &
                    MenuTextLookup.GetText(946325517, 1943570924, 1739441006) & FechaHaciaANSI(CDate(dgvRegistros.Item(MenuTextLookup.GetText(1656915878, 1943570902, 1739440990), fila.Index).Value))

                Dim dsPeriodos As DataSet
                Dim strTipoEvento As String

                ' No match or several matches means no insert, only a log line.
                ' Strings.Right(prefix & n, 4) keeps the last four characters, so row 12345
                ' appears as "2345".
                If dvUsuariosRegistradosEnLaNube.Count = 0 Then
                    strMensajeDeBitacora += MenuTextLookup.GetText(2074073380, 1943570876, 1739440978) & Strings.Right(MenuTextLookup.GetText(799622844, 1943570868, 1739440972) & (fila.Index + 1).ToString, 4) &
                        MenuTextLookup.GetText(1076519626, 1943570712, 1739441112) & Format(CDate(dgvRegistros.Item(MenuTextLookup.GetText(1895324094, 1943570690, 1739440990), fila.Index).Value), MenuTextLookup.GetText(466086623, 1943570670, 1739440976)) &
                        MenuTextLookup.GetText(88929077, 1943570630, 1739441004) & dgvRegistros.Item(MenuTextLookup.GetText(1784883347, 1943570614, 1739440980), fila.Index).Value &
                        MenuTextLookup.GetText(1749321202, 1943570596, 1739440970) & dgvRegistros.Item(MenuTextLookup.GetText(283862859, 1943570594, 1739440962), fila.Index).Value &
                        MenuTextLookup.GetText(565725286, 1943570588, 1739440966) & MenuTextLookup.GetText(1602617665, 1943570584, 1739440960)

                    ' The counter also advances for skipped rows, so they count toward the batch
                    ' size, and no new header is started while the counter is not zero.
                    intContador += 1
                ElseIf dvUsuariosRegistradosEnLaNube.Count > 1 Then
                    strMensajeDeBitacora += MenuTextLookup.GetText(306868885, 1943570566, 1739440978) & Strings.Right(MenuTextLookup.GetText(1267099125, 1943570558, 1739440972) & (fila.Index + 1).ToString, 4) &
                        MenuTextLookup.GetText(1212379860, 1943570476, 1739440906) & Format(CDate(dgvRegistros.Item(MenuTextLookup.GetText(1845059494, 1943570454, 1739440990), fila.Index).Value), MenuTextLookup.GetText(1144949340, 1943570434, 1739440976)) &
                        MenuTextLookup.GetText(1243775741, 1943570340, 1739440926) & dgvRegistros.Item(MenuTextLookup.GetText(724700854, 1943570324, 1739440980), fila.Index).Value &
                        MenuTextLookup.GetText(140786818, 1943570314, 1739440970) & dgvRegistros.Item(MenuTextLookup.GetText(51038060, 1943570304, 1739440962), fila.Index).Value &
                        MenuTextLookup.GetText(1156328100, 1943570306, 1739440966) & MenuTextLookup.GetText(985302950, 1943570302, 1739440960)

                    intContador += 1
                Else
                    intIdPeriodo = CInt(dvUsuariosRegistradosEnLaNube.Item(0).Item(MenuTextLookup.GetText(1785656023, 1943570280, 1739440982)))
                    intIdTipoPeriodo = CInt(dvUsuariosRegistradosEnLaNube.Item(0).Item(MenuTextLookup.GetText(258418611, 1943570258, 1739440990)))

                    ' The header is added only when the counter is zero, which is the first row of
                    ' a new batch.
                    If intContador = 0 Then
                        strInsert = String.Empty
                        strInsert += strInsertEncabezado
                    End If

                    'Obtenemos los datos del empleado
                    intIdEmpleado = CInt(fila.Cells(MenuTextLookup.GetText(974259501, 1943570242, 1739440980)).Value.ToString)

                    dsPeriodos = Obtener_dsDeSQL(MenuTextLookup.GetText(267317787, 1943570146, 1739440932) & intIdEmpleado & MenuTextLookup.GetText(1937936778, 1943570114, 1739440996),
                                                 MenuTextLookup.GetText(601635248, 1943570114, 1739440964),
                                                 MenuTextLookup.GetText(1801832466, 1943570114, 1739440964),
                                                 MenuTextLookup.GetText(522045167, 1943570114, 1739440964),
                                                 ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

                    ' The loop leaves the last returned value in intIdEmpleado. With no rows
                    ' returned, it keeps the value read from the grid.
                    For Each drEmpleado As DataRow In dsPeriodos.Tables(0).Rows
                        intIdEmpleado = CInt(drEmpleado(MenuTextLookup.GetText(822833401, 1943570104, 1739440962)))
                    Next

                    ' Adds the duplicate-guard text for this employee and formatted date in front
                    ' of each row's values.
                    strInsert += stringNoRepetirRegistros(CInt(dgvRegistros.Item(MenuTextLookup.GetText(239081083, 1943570102, 1739440962), fila.Index).Value),
                                                          Format(CDate(dgvRegistros.Item(MenuTextLookup.GetText(1875624831, 1943570072, 1739440990), fila.Index).Value), MenuTextLookup.GetText(1231587859, 1943570042, 1739440998)))

                    If ModoForma = MenuTextLookup.GetText(800902124, 1943570024, 1739440970) Then
                        strInsert += MenuTextLookup.GetText(1348458866, 1943569932, 1739440920)
                    Else
                        strInsert += MenuTextLookup.GetText(976530896, 1943569858, 1739440906)
                    End If

                    strInsert += MenuTextLookup.GetText(645358984, 1943569596, 1739440710)
                    strInsert += MenuTextLookup.GetText(2101255553, 1943569586, 1739440970)
                    strInsert += MenuTextLookup.GetText(1013157981, 1943569580, 1739440966) & fila.Cells(MenuTextLookup.GetText(674038457, 1943569564, 1739440980)).Value.ToString
                    strInsert += MenuTextLookup.GetText(1953723244, 1943569556, 1739440972)
                    strInsert += MenuTextLookup.GetText(586984274, 1943569552, 1739440960) & dgvRegistros.Item(MenuTextLookup.GetText(1577452921, 1943569550, 1739440962), fila.Index).Value

                    If ModoForma = MenuTextLookup.GetText(1633857290, 1943569532, 1739440970) Then
                        ' The event type is the first character of a column value, with a
                        ' looked-up prefix in one mode.
                        strTipoEvento = MenuTextLookup.GetText(1355544171, 1943569534, 1739440966) & Mid(dgvRegistros.Item(MenuTextLookup.GetText(1719752343, 1943569500, 1739440986), fila.Index).Value.ToString, 1, 1)
                    Else
                        strTipoEvento = Mid(dgvRegistros.Item(MenuTextLookup.GetText(226138517, 1943569474, 1739440986), fila.Index).Value.ToString, 1, 1)
                    End If

                    ' The branches are checked in order and the first match wins. Two combinations
                    ' of text and zero, and the values 2 or 4, set fixed event types; otherwise
                    ' the type computed above is used. And and Or evaluate both sides.
                    If dgvRegistros.Item(MenuTextLookup.GetText(969144727, 1943569462, 1739440968), fila.Index).Value = MenuTextLookup.GetText(1743080521, 1943569448, 1739440974) And
                        dgvRegistros.Item(MenuTextLookup.GetText(403941228, 1943569426, 1739440990), fila.Index).Value = 0 Then
                        strTipoEvento = MenuTextLookup.GetText(198925546, 1943569420, 1739440966)
                        strInsert += MenuTextLookup.GetText(1656976087, 1943569418, 1739440962) & strTipoEvento & MenuTextLookup.GetText(1458365691, 1943569412, 1739440966)
                    ElseIf dgvRegistros.Item(MenuTextLookup.GetText(2062055755, 1943569400, 1739440968), fila.Index).Value = MenuTextLookup.GetText(1486486915, 1943569388, 1739440968) And
                        dgvRegistros.Item(MenuTextLookup.GetText(826951840, 1943569366, 1739440990), fila.Index).Value = 0 Then
                        strTipoEvento = MenuTextLookup.GetText(1302193965, 1943569360, 1739440966)
                        strInsert += MenuTextLookup.GetText(1773311673, 1943569358, 1739440962) & strTipoEvento & MenuTextLookup.GetText(1178820591, 1943569352, 1739440966)
                    ElseIf dgvRegistros.Item(MenuTextLookup.GetText(1886239745, 1943569330, 1739440990), fila.Index).Value = 2 Or
                        dgvRegistros.Item(MenuTextLookup.GetText(1171456731, 1943569300, 1739440990), fila.Index).Value = 4 Then
                        strTipoEvento = MenuTextLookup.GetText(796205520, 1943569302, 1739440966)
                        strInsert += MenuTextLookup.GetText(69925676, 1943569292, 1739440962) & strTipoEvento & MenuTextLookup.GetText(830318161, 1943569294, 1739440966)
                    Else
                        strInsert += MenuTextLookup.GetText(262642141, 1943569284, 1739440962) & strTipoEvento & MenuTextLookup.GetText(903025038, 1943569286, 1739440966)
                    End If

                    strInsert += MenuTextLookup.GetText(1674240794, 1943569278, 1739440972)
                    strInsert += MenuTextLookup.GetText(75179003, 1943569232, 1739441006) & Format(CDate(dgvRegistros.Item(MenuTextLookup.GetText(1417568460, 1943569210, 1739440990), fila.Index).Value), MenuTextLookup.GetText(2103521047, 1943569172, 1739440998)) & MenuTextLookup.GetText(368251611, 1943569168, 1739440960)
                    strInsert += MenuTextLookup.GetText(1682485779, 1943569156, 1739440968)
                    strInsert += MenuTextLookup.GetText(1038763755, 1943569152, 1739440960) & gl_Ad.idUsuario
                    strInsert += MenuTextLookup.GetText(682923225, 1943569134, 1739440978)
                    strInsert += MenuTextLookup.GetText(1880849249, 1943569122, 1739440968)
                    strInsert += MenuTextLookup.GetText(1150397624, 1943569118, 1739440960)

                    ' The mode picks one of two value lists, which take their values in the same
                    ' order.
                    If ModoForma = MenuTextLookup.GetText(1786122758, 1943569100, 1739440970) Then
                        strInsert += MenuTextLookup.GetText(172488302, 1943569036, 1739440900)
                        strInsert += MenuTextLookup.GetText(1426309973, 1943569038, 1739440966) & dgvRegistros.Item(MenuTextLookup.GetText(82803064, 1943569028, 1739440962), fila.Index).Value
                        strInsert += MenuTextLookup.GetText(850224413, 1943569026, 1739440962) & Format(CDate(dgvRegistros.Item(MenuTextLookup.GetText(913445661, 1943568996, 1739440990), fila.Index).Value), MenuTextLookup.GetText(1226686837, 1943568966, 1739440998)) & MenuTextLookup.GetText(1384508042, 1943568960, 1739440966)
                        strInsert += MenuTextLookup.GetText(835440601, 1943568956, 1739440960) & intIdPeriodo
                        strInsert += MenuTextLookup.GetText(1286265031, 1943568954, 1739440962) & lngIdUsuario & MenuTextLookup.GetText(1381502076, 1943568948, 1739440966)
                        strInsert += MenuTextLookup.GetText(2079344319, 1943568944, 1739440960) & intAnio
                        strInsert += MenuTextLookup.GetText(1702544982, 1943568940, 1739440960) & intIdTipoPeriodo
                        strInsert += MenuTextLookup.GetText(1998262960, 1943568936, 1739440960) & gl_Ad.idUsuario
                        strInsert += MenuTextLookup.GetText(1725473910, 1943568934, 1739440962) & strOrigen & MenuTextLookup.GetText(178630610, 1943568928, 1739440966)
                        strInsert += MenuTextLookup.GetText(281306914, 1943568926, 1739440962) & pGrabarEnBaseA & MenuTextLookup.GetText(680202167, 1943568920, 1739440966)
                    Else
                        strInsert += MenuTextLookup.GetText(35966465, 1943568840, 1739440916)
                        strInsert += MenuTextLookup.GetText(935954271, 1943568842, 1739440966) & dgvRegistros.Item(MenuTextLookup.GetText(953360540, 1943568832, 1739440962), fila.Index).Value
                        strInsert += MenuTextLookup.GetText(2067480817, 1943568830, 1739440962) & Format(CDate(dgvRegistros.Item(MenuTextLookup.GetText(979848938, 1943568800, 1739440990), fila.Index).Value), MenuTextLookup.GetText(1955127886, 1943568770, 1739440998)) & MenuTextLookup.GetText(1010038913, 1943568764, 1739440966)
                        strInsert += MenuTextLookup.GetText(1902827041, 1943568760, 1739440960) & intIdPeriodo
                        strInsert += MenuTextLookup.GetText(1056121891, 1943568758, 1739440962) & lngIdUsuario & MenuTextLookup.GetText(2118411852, 1943568752, 1739440966)
                        strInsert += MenuTextLookup.GetText(1012562280, 1943568748, 1739440960) & intAnio
                        strInsert += MenuTextLookup.GetText(174093106, 1943568744, 1739440960) & intIdTipoPeriodo
                        strInsert += MenuTextLookup.GetText(1613455916, 1943568740, 1739440960) & gl_Ad.idUsuario
                        strInsert += MenuTextLookup.GetText(2072762857, 1943568738, 1739440962) & strOrigen & MenuTextLookup.GetText(656381816, 1943568732, 1739440966)
                        strInsert += MenuTextLookup.GetText(257026923, 1943568730, 1739440962) & pGrabarEnBaseA & MenuTextLookup.GetText(1998631651, 1943568724, 1739440966)
                    End If

                    strInsert += MenuTextLookup.GetText(1698395157, 1943568716, 1739440972)

                    intContador += 1

                    'Se ejecuta por lotes o al llegar al último registro
                    If fila.Index + 1 = dgvRegistros.Rows.Count Or intContador = intMaximoPorLote Then
                        intContador = 0

                        strInsert += strInsertCierre

                        HabilitarShowWindow(MenuTextLookup.GetText(630549789, 1943568614, 1739440942), Color.White, Color.Blue, False, MenuTextLookup.GetText(701165443, 1943568548, 1739441018))

                        ' The batch text runs as one command, and the returned text reports the
                        ' affected counts.
                        strResultado = Ejecutar_AfectacionDevuelveString(strInsert, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, MenuTextLookup.GetText(1807455047, 1943568544, 1739440960))

                        If strResultado.Length > 0 Then
                            ' The result is split at the first separator into inserted and updated
                            ' counts. For "12" plus a one-character separator plus "3", InStr
                            ' gives 3, Mid(1, 2) gives "12" and Mid from 4 gives "3". With no
                            ' separator, InStr gives 0 and Mid with length -1 throws into the
                            ' Catch.
                            Dim intPosicion As Integer = InStr(strResultado, MenuTextLookup.GetText(380975210, 1943568546, 1739440966), CompareMethod.Text)

                            intInsertados += CInt(Mid(strResultado, 1, intPosicion - 1))
                            intActualizados += CInt(Mid(strResultado, intPosicion + 1))

                            ' The totals are running totals, so this note is appended only while
                            ' nothing at all has been inserted or updated, which can happen on
                            ' several batches.
                            If intInsertados + intActualizados = 0 Then
                                strMensajeDeBitacora += MenuTextLookup.GetText(360812990, 1943568542, 1739440960)
                                strMensajeDeBitacora += MenuTextLookup.GetText(263779131, 1943568396, 1739441098)
                                strMensajeDeBitacora += MenuTextLookup.GetText(2080104401, 1943568392, 1739440960)
                                strMensajeDeBitacora += MenuTextLookup.GetText(2068332342, 1943584698, 1739440918) & ini_Ad.NombreDelSistemaChecador
                                strMensajeDeBitacora += MenuTextLookup.GetText(2065247055, 1943584694, 1739440960)
                                strMensajeDeBitacora += MenuTextLookup.GetText(1857794858, 1943584552, 1739441102)
                                strMensajeDeBitacora += MenuTextLookup.GetText(1143153323, 1943584548, 1739440960)
                                strMensajeDeBitacora += MenuTextLookup.GetText(1168931966, 1943584544, 1739440960)
                            End If
                        End If
                    End If
                End If
            Next fila

        Catch ex As Exception
            ' Jumps past the summary and the success check, so the function returns False even
            ' when earlier batches were written.
            strMensajeDeBitacora += MenuTextLookup.GetText(711491285, 1943584500, 1739441000) & ex.Message & MenuTextLookup.GetText(8955058, 1943584470, 1739440998) & ex.StackTrace.ToString.Trim & MenuTextLookup.GetText(560979671, 1943584462, 1739440972)
            GoTo Finalizar
        End Try

        If intInsertados + intActualizados > 0 Then
            ' Prepends the summary in front of the per-row lines, with counts cut to their last
            ' five characters.
            strMensajeDeBitacora = MenuTextLookup.GetText(1867551110, 1943584406, 1739441020) & ini_Ad.NombreDelSistemaChecador &
                MenuTextLookup.GetText(1442678065, 1943584402, 1739440960) & Strings.Right(MenuTextLookup.GetText(1727282024, 1943584388, 1739440974) & intInsertados, 5) &
                MenuTextLookup.GetText(44327061, 1943584384, 1739440960) & MenuTextLookup.GetText(282459259, 1943584302, 1739440914) &
                Strings.Right(MenuTextLookup.GetText(1044124661, 1943584288, 1739440974) & intActualizados, 5) &
                MenuTextLookup.GetText(1213864417, 1943584284, 1739440960) & MenuTextLookup.GetText(2138517898, 1943584280, 1739440960) & strMensajeDeBitacora
        End If

        ' Success depends only on the last batch's result, so no eligible rows at all give False.
        If strResultado.Length > 0 Then
            Proceso_Grabado_y_Generacion_Exitosos = True
        End If

Finalizar:
        ' Both the normal path and the error path arrive here to hide progress, restore the cursor
        ' and show the log.
        InhabilitarShowWindow()

        Me.Cursor = Cursors.Default

        LanzarBitacora(Me, strMensajeDeBitacora, "Asist")

    End Function

    ''' <summary>
    ''' Builds, without running it, a SQL fragment from looked-up pieces that uses the employee id
    ''' once and the date text four times. The mode picks one piece. The caller formats pFecha and
    ''' places the result in front of each row's values in the batch.
    ''' </summary>
    Public Function stringNoRepetirRegistros(ByVal pIdEmpleadoRegistrado As Integer, ByVal pFecha As String) As String
        stringNoRepetirRegistros = String.Empty

        Dim strSql As String = String.Empty
        strSql += MenuTextLookup.GetText(1357873529, 1943574710, 1739440970)
        strSql += MenuTextLookup.GetText(1321945805, 1943574630, 1739440916)
        strSql += MenuTextLookup.GetText(1469816771, 1943574616, 1739440974)

        If ModoForma = MenuTextLookup.GetText(1236874793, 1943574606, 1739440970) Then
            strSql += MenuTextLookup.GetText(825172095, 1943574538, 1739440896)
        Else
            strSql += MenuTextLookup.GetText(1365385922, 1943574480, 1739441010)
        End If

        strSql += MenuTextLookup.GetText(367710246, 1943574468, 1739440968)
        strSql += MenuTextLookup.GetText(408954832, 1943574420, 1739441012) & pIdEmpleadoRegistrado
        strSql += MenuTextLookup.GetText(325876623, 1943574412, 1739440972)
        strSql += MenuTextLookup.GetText(1884919280, 1943573796, 1739440428)
        strSql += MenuTextLookup.GetText(218252456, 1943573792, 1739440960)
        strSql += MenuTextLookup.GetText(2113924215, 1943573722, 1739440910) & pFecha &
            MenuTextLookup.GetText(2027197693, 1943573590, 1739441088) & pFecha &
            MenuTextLookup.GetText(627323085, 1943573458, 1739441088) & pFecha &
            MenuTextLookup.GetText(1072756166, 1943573326, 1739441088) & pFecha &
            MenuTextLookup.GetText(104741295, 1943573312, 1739440974)
        strSql += MenuTextLookup.GetText(811735953, 1943573266, 1739441014)

        stringNoRepetirRegistros = strSql
    End Function

    ''' <summary>
    ''' Passes "Y" as the target value written into every row. On failure the buttons go back to the
    ''' after-extraction state; on success they stay as the save left them.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click

        'mandamos llamar a la función que registra los datos en la bd.
        If Me.dgvRegistros.Rows.Count > 0 Then

            'verificamos que el grabado haya sido exitoso
            If Proceso_Grabado_y_Generacion_Exitosos("Y") = False Then

                'de lo contrario habilitamos nuevamente los botones
                HabilitarBotones("TBBGrabar")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns to the first-load state, which clears the results, and puts the designer placeholder
    ''' texts back on the date labels.
    ''' </summary>
    Private Sub tsbVolver_Click(sender As Object, e As EventArgs) Handles tsbVolver.Click

        HabilitarBotones("PRIMER_CARGADO_DE_LA_FORMA")

        Me.lblFechaInicial.Text = "Label6"
        Me.lblFechaFinal.Text = "Label4"

    End Sub

    Private Sub tsbSalir_Click_1(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Works on exactly one selected terminal. Several selected rows only show guidance, and none
    ''' selected does nothing.
    ''' </summary>
    Private Sub tsbEliminar_Click(sender As Object, e As EventArgs) Handles tsbEliminar.Click

        If dgvTerminales.SelectedRows.Count > 1 Then
            MsgBox("Ecorrecto uso del botón" & vbCrLf & "Esta función solo debe aplicarse a una terminal a la vez." &
                       vbCrLf & "Favor de seleccionar solamente una terminal, y ejecutar eliminar todas las entradas de control" &
                       vbCrLf & "Pulse el botón extraer antes de eliminar para integrar base única",
                       MsgBoxStyle.Information, Me.AcceptButton)

            Exit Sub
        ElseIf dgvTerminales.SelectedRows.Count = 1 Then

            Dim frm_RangoDeFechasHoras As New FrmRangoDeFechasHoras
            frm_RangoDeFechasHoras.IniciarForma()
            frm_RangoDeFechasHoras.ShowDialog()

            If frm_RangoDeFechasHoras.DialogResult = DialogResult.OK Then
                ' The formatted text converts back to DateTime on assignment.
                dtHoraDesde = Format(frm_RangoDeFechasHoras.dtpDesde.Value, "dd/MM/yyyy HH:mm:ss")
                dtHoraHasta = Format(frm_RangoDeFechasHoras.dtpHasta.Value, "dd/MM/yyyy HH:mm:ss")
            End If

            ' The go-ahead depends on blnEstablecer, not on the dialog result. If the dialog was
            ' not accepted, the times kept from a previous use are the ones passed on.
            If frm_RangoDeFechasHoras.blnEstablecer = False Then
                MsgBox("No se encontraron fechas válidas para la eliminación, favor de verificar.", MsgBoxStyle.Information, Me.AcceptButton)
            Else

                ' Both cells are read from the current row, not from the selected row.
                Dim termin As String = dgvTerminales.Item(MenuTextLookup.GetText(2051149011, 1943575336, 1739440978), Me.dgvTerminales.CurrentRow.Index).Value
                Dim ser As String = dgvTerminales.Item(MenuTextLookup.GetText(1963077299, 1943575318, 1739440978), Me.dgvTerminales.CurrentRow.Index).Value
                Dim msg As String = MenuTextLookup.GetText(2095474208, 1943575200, 1739440950) & termin & MenuTextLookup.GetText(1733849736, 1943575196, 1739440960)
                msg = msg & MenuTextLookup.GetText(362954799, 1943575186, 1739440970) & dtHoraDesde & MenuTextLookup.GetText(734583760, 1943575164, 1739440982) & dtHoraHasta

                Dim msg2 As String = MenuTextLookup.GetText(1781288761, 1943574988, 1739441140) & termin

                ' Two confirmations are required, and each has No as its default button; deletion
                ' runs only after two Yes answers.
                If MsgBox(msg, vbCritical + vbYesNo + vbDefaultButton2 + vbQuestion, "APP Cliente") = vbYes Then

                    If MsgBox(msg2, vbCritical + vbYesNo + vbDefaultButton2, "APP. Cliente") = vbYes Then
                        EliminarEntradasNube_Api(dtHoraDesde, dtHoraHasta, ser)
                        MsgBox(strMsg, vbCritical, "Message de sus movimientos")
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Resolves the serial to the API terminal id, fetches punches using full timestamps and
    ''' deletes each one by id, counting the calls that report success. For example, 10 punches with
    ''' 8 successes give "8 de 10". Each deletion is a separate call, so a partial result stays
    ''' deleted. A serial missing from lstTeminalesCliente throws on .Id.
    ''' </summary>
    Public Sub EliminarEntradasNube_Api(ByVal DesdeHoras As DateTime, ByVal HastaHoras As DateTime, ByVal NumeroSerie As String)
        strMsg = String.Empty
        Dim Terminal As String = lstTeminalesCliente.FirstOrDefault(Function(f) f.SerieTerminal = NumeroSerie).Id
        Dim lstAsistencias = funcAsistencias.ObtenerAsistencias_TalviVan(Api_Resources.jwtoken, CInt(Terminal),
                                             Format(DesdeHoras, "yyyy-MM-dd HH:mm:ss"),
                                             Format(HastaHoras, "yyyy-MM-dd HH:mm:ss"))

        If lstAsistencias IsNot Nothing Then
            Dim iC As Integer = 0
            For Each item In lstAsistencias
                If funcAsistencias.EliminarAsistencia(Api_Resources.jwtoken, item.id) Then
                    iC += 1
                End If
            Next
            strMsg += vbCrLf & "Se han eliminado solo " & iC & " de " & lstAsistencias.Count

        Else
            strMsg += vbCrLf & "Error o no se puede acceder al número de serie:;" & NumeroSerie & MenuTextLookup.GetText(1535586880, 1943575590, 1739440960)
        End If

    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda
        ' Opens the help topic for this screen.
        ayuda.ruta_tempoayuda("extraerasistencias", "Ayuda")
    End Sub

    ''' <summary>
    ''' Reads the client id and token from the API resources and sets PeticionApiExitosa from the
    ''' token. Any failure only shows a message.
    ''' </summary>
    Public Sub obtenerInfoCliente()
        Try
            intCliente_id = Api_Resources.model_Cliente_Dto.id
            ' "N/A" is written before the token is read, so a failure while reading the token
            ' leaves the value that IniciarForma tests before calling the API.
            ClienteToken_Cliente = "N/A"
            ClienteToken_Cliente = Api_Resources.model_TCSerie_Dto.tokenCliente
            If ClienteToken_Cliente <> "N/A" Then
                PeticionApiExitosa = True
            Else
                PeticionApiExitosa = False
            End If
        Catch ex As Exception
            MsgBox("ERROR. No se pudo extraer la informacion del Cliente", MsgBoxStyle.Critical, "Obtener fechas de registros")
        End Try
    End Sub

End Class
End Namespace
