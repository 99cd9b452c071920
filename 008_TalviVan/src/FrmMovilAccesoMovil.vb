' Manages mobile-access assignments for the current client's employees: it loads the client's
' quota record, terminals and employees from the web API and the local database, lists assigned
' employees in a grid, and creates, edits, activates or removes their access. Load reads the quota
' record first, because RefrescaDataSet uses selectedAM.id to fetch detail rows. RefrescaDataSet
' then builds vg_cargar_grid_ds from two local queries plus four API tables, and the combo and
' grid are filled from that dataset. Saving runs ValidarDatos, then employee, user, detail and
' quota calls in a fixed order, each gated by the previous result. After a change, the reload
' chain RefrescaDataSet, Actualizar_AccesosDisponibles_Api, Poblar_ComboBoxTerminales and
' Poblar_DatagridViewEmpleados rebuilds the screen. State passes between steps through fields such
' as m_pin, m_empleado, selectedAM, selectedDAM and the shared models inside f_Empleados and
' f_modeloUsuario.
Namespace TalviVan
Public Class FrmMovilAccesoMovil
#Region "Variables&Declaraciones"
    ''' <summary>
    ''' Supplies ValidarEmail, ValidarContrasena and EncriptaClave, which validation and saving use.
    ''' </summary>
    Private Funciones As New TCC_FuncionesGenerales
    Private Funciones2 As TCC_FuncionesGenerales_V2
    Private Funciones_V1 As TCC_FuncionesGenerales_V1
    ''' <summary>
    ''' f_Empleados carries one modeloEmpleados object that RegistrarEmpleado and
    ''' ActivarInactivar_Modificar_Empleado_AccMovil fill before each API call; any field a call
    ''' does not set keeps the value written by an earlier call.
    ''' </summary>
    Private f_Empleados As New Funciones_Empleados
    Private f_Terminales As New Funciones_Terminales
    ''' <summary>
    ''' f_modeloUsuario keeps model_Usuario as loaded by its last GetUsuarios call;
    ''' ModificarUsuarioEmpleado, ActivarInactivarEmpleado and MostrarEstatusUsuario read or edit
    ''' that same record, so the right lookup must come before them.
    ''' </summary>
    Private f_modeloUsuario As New Funciones_Usuarios
    Private ftcAccMovil As New Funciones_AccMovil
    Private ftcDetAccMovil As New Funciones_DetAccMovil

    ''' <summary>
    ''' Entries mirror the terminal combo one to one (see ComparacionTerminales_VirtualGeneral); the
    ''' list is also handed to the bulk integration dialog.
    ''' </summary>
    Private terminalesDispoCN As List(Of Funciones_Terminales.ListaTerminales)
    Private lstTerminales As IEnumerable

    Private envioCorreo As New NetMail_SMTP_MailSender
    Private fc_MailTC As New MailTC_FuncionesGenerales

    Private vgpredet_uc As String
    ''' <summary>
    ''' Copied from the current serial at Load; an empty value closes the form before anything else
    ''' is loaded.
    ''' </summary>
    Private vgTokenCliente As String

    'Variables de Gral
    Private m_idcliente As Integer
    Private vgacceso As Boolean
    Private m_pin As Integer
    Private m_nombre As String
    Private m_apaterno As String
    Private m_amaterno As String
    Private m_correoEmpleado As String
    Private m_correoNuevo As String
    Private m_nombres_completo As String
    Private m_nombreCorto As String
    Private m_nsUsuario As String

    Private m_empleado As Integer
    Private m_tipoempleado As Integer
    Private m_resultadoRegistro As Integer
    Private m_estatusaccmovil As Integer
    Private m_empleadoK As String
    ''' <summary>
    ''' Left at 0 and used as the empty value for m_resultadoRegistro and m_idSeleccionado.
    ''' </summary>
    Private m_idVacio As Integer
    ''' <summary>
    ''' Shown in the label as available, separator, total; Guardar assigns a new access only while
    ''' m_accesosDisponibles is above 0.
    ''' </summary>
    Private m_accesosTotales As Integer
    Private m_accesosDisponibles As Integer
    Private m_indiceTerminal As Integer
    Private m_serieTerminal As String
    Private m_contrasenaEncriptada As String
    Private m_idcliente_busqueda As Integer
    Private m_idAccMovil As Integer
    Private m_idDetAccMovil As Integer
    ''' <summary>
    ''' Id of the grid row last loaded into the fields; Seleccion_dgvEmpleados skips reloading while
    ''' the clicked row has this same id.
    ''' </summary>
    Private m_idSeleccionado As Integer
    Private m_serieSeleccionada As String
    Private m_indiceSeleccionado As Integer
    ''' <summary>
    ''' These mode flags choose branches in ValidarProcesosUsuarioEmpleado, HabilitarControles and
    ''' ActivarInactivar_Modificar_Empleado_AccMovil; the click handlers raise them just before the
    ''' work and lower them after it.
    ''' </summary>
    Private m_modoModificar As Boolean
    Private m_modoEliminar As Boolean
    Private m_enviarCorreo As Boolean
    Private m_modoActivar As Boolean

    Private m_estatusActivo As String
    Private m_estatusInactivo As String
    Private m_tipoUsuario As Integer

    'Administración datos generales para CRUD
    Private vg_cargar_grid_ds As DataSet

    'Numeros para identificar que tabla le corresponde los datos
    Private target_dt_TCTerminales As Integer
    ''' <summary>
    ''' Positions of the tables inside vg_cargar_grid_ds, set by RefrescaDataSet: terminals 0,
    ''' employees 1, virtual terminals 2, detail rows 3, integrated 4, registered 5.
    ''' </summary>
    Private target_dt_TCTerminalesVirtuales As Integer
    Private target_dt_DetAccMovil As Integer
    Private target_dt_EmpleadosIntegrados As Integer
    Private target_dt_EmpleadosRegistrados As Integer
    Private target_dt_TCEmpleados As Integer

    ''' <summary>
    ''' Set to True when ComparacionEmpleados_NubeActivosMovil leaves no grid row visible;
    ''' Seleccion_dgvEmpleados then ignores clicks.
    ''' </summary>
    Private m_sinEmpleadosVisibles As Boolean
    Private vgConsulta As String

    Private dt_TerminalesVirtuales As DataTable
    Private dt_FiltrarTerminales As DataTable
    Private dt_EmpleadosIntegrados As DataTable
    Private dt_EmpleadosRegistrados As DataTable

    ''' <summary>
    ''' These are the filter values passed to ObtenerEmpleados. The registered filter keeps its
    ''' default of 0 and the integrated filter starts at 1. CargarEmpleados_Nube tells the two lists
    ''' apart by comparing its argument with these fields.
    ''' </summary>
    Private m_filtroRegistrados As Integer
    Private m_filtroIntegrados As Integer = 1
    Private m_idSerie As Integer

    ''' <summary>
    ''' Quota record from the API: total and asignados give the counter, id scopes the detail rows,
    ''' and IncrementarAsignados and DecrementarAsignados write it back.
    ''' </summary>
    Private selectedAM As AccMovilDto
    Private selectedDAM As New DetAccMovilDto      'Variable a utilizar en la consulta detAccMovil bajo demanda 

    Private dt_activosMovil As DataTable
    Private dt_SerieCliente As DataTable

    Private ubicacionGPS As New Funciones_UbicaGPS
    ''' <summary>
    ''' Holds whatever ObtenerUbicacionGPS returned; EliminarUbicacionGPS reads it late-bound, and
    ''' Nothing means there is no location to delete.
    ''' </summary>
    Private selectedUBI As Object
#End Region

    ''' <summary>
    ''' Order matters here: client ids come first, an empty token stops the form, and the quota
    ''' record loads before RefrescaDataSet because CargarDetAccMovil reads selectedAM.id. The combo
    ''' and grid are filled only after the dataset exists. The e-mail checkbox is seeded from the
    ''' saved setting; if that changes the box, CheckedChanged runs and may check the mail
    ''' configuration and uncheck it again.
    ''' </summary>
    Private Sub FrmMovilAccesoMovil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ObtenerDatosCliente()
        vgTokenCliente = modVariables.Api_Resources.model_TCSerie_Dto.tokenCliente
        If vgTokenCliente.Length <= 0 Then
            MsgBox(ResourceDecoder10.DecryptResource10(163764735, 1883181408, 956717534), MsgBoxStyle.Critical, ResourceDecoder10.DecryptResource10(1909575629, 1883181436, 956717492))
            Close()
            Exit Sub
        End If
        m_tipoempleado = 2
        Actualizar_AccesosDisponibles_Api()
        RefrescaDataSet()
        Poblar_ComboBoxTerminales()
        Poblar_DatagridViewEmpleados()
        m_enviarCorreo = My.Settings.EnviarCorreo
        CheckBox_EnviarCorreo.Checked = m_enviarCorreo
        ToolTip_EnviarCorreo.SetToolTip(CheckBox_EnviarCorreo, ResourceDecoder10.DecryptResource10(337266038, 1883181268, 956717368))
    End Sub

    ''' <summary>
    ''' Runs after Load has filled the grid, so the row-count test inside HabilitarControles sees
    ''' the loaded rows; ClearSelection leaves no row picked at startup.
    ''' </summary>
    Private Sub FrmMovilAccesoMovil_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        HabilitarControles(ResourceDecoder10.DecryptResource10(1546679720, 1883181550, 956717452))
        DataGridView_EmpleadosIntegrados.ClearSelection()
    End Sub

    ''' <summary>
    ''' Builds vg_cargar_grid_ds in two parts: one batched local query that returns two tables, and
    ''' four tables fetched from the API into fields and appended as copies. indice counts positions
    ''' as they are assigned: terminals 0, employees 1, virtual terminals 2, detail 3, integrated 4,
    ''' registered 5. The TableName lines must follow that same order. An exception, including one
    ''' from the API loaders, goes to LanzarFormaDeExcepciones with the query text; if it comes
    ''' before Obtener_dsDeSQL returns, the dataset keeps its previous content.
    ''' </summary>
    Public Sub RefrescaDataSet()
        Try
            Dim indice As Integer = 0
            vgConsulta = modLMDs.SELECT_Extraccion(ResourceDecoder10.DecryptResource10(2035707637, 1883182052, 956717440), ResourceDecoder10.DecryptResource10(1767159168, 1883182076, 956717496), ResourceDecoder10.DecryptResource10(141697579, 1883182036, 956717496), modVariables.ini_Ad.NombreDelSistemaChecador)
            vgConsulta &= ResourceDecoder10.DecryptResource10(369795141, 1883182046, 956717478)
            target_dt_TCTerminales = indice
            indice += 1
            vgConsulta &= modLMDs.SELECT_Extraccion(ResourceDecoder10.DecryptResource10(1567978794, 1883181920, 956717550), ResourceDecoder10.DecryptResource10(633448976, 1883181706, 956717510) & modVariables.gl_Ad.QueryEmpleados, ResourceDecoder10.DecryptResource10(972506449, 1883181798, 956717492), modVariables.ini_Ad.NombreDelSistemaChecador)
            vgConsulta &= ResourceDecoder10.DecryptResource10(1931094687, 1883181792, 956717478)
            target_dt_TCEmpleados = indice
            indice += 1
            CargarTerminales_Virtuales()
            target_dt_TCTerminalesVirtuales = indice
            indice += 1
            ' Needs selectedAM from Actualizar_AccesosDisponibles_Api; without it, reading
            ' selectedAM.id throws and the Catch below reports it.
            CargarDetAccMovil()
            target_dt_DetAccMovil = indice
            indice += 1
            ' Integrated first, then registered, matching the indices 4 and 5 assigned right after
            ' each call.
            CargarEmpleados_Nube(m_filtroIntegrados)
            target_dt_EmpleadosIntegrados = indice
            indice += 1
            CargarEmpleados_Nube(m_filtroRegistrados)
            target_dt_EmpleadosRegistrados = indice
            indice += 1
            vg_cargar_grid_ds = modLMDs.Obtener_dsDeSQL(vgConsulta, ResourceDecoder10.DecryptResource10(1976833842, 1883181792, 956717472), ResourceDecoder10.DecryptResource10(778870396, 1883181792, 956717472), ResourceDecoder10.DecryptResource10(1447010208, 1883181792, 956717472), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
            vg_cargar_grid_ds.Tables(0).TableName = ResourceDecoder10.DecryptResource10(1066356796, 1883181770, 956717446)
            vg_cargar_grid_ds.Tables(1).TableName = ResourceDecoder10.DecryptResource10(1438981543, 1883181604, 956717494)
            ' Copy() is added instead of the field table, because a DataTable can belong to only
            ' one DataSet; the field tables stay free for the next reload.
            vg_cargar_grid_ds.Tables.Add(dt_TerminalesVirtuales.Copy())
            vg_cargar_grid_ds.Tables(2).TableName = ResourceDecoder10.DecryptResource10(932207849, 1883181582, 956717446)
            vg_cargar_grid_ds.Tables.Add(dt_activosMovil.Copy())
            vg_cargar_grid_ds.Tables(3).TableName = ResourceDecoder10.DecryptResource10(964289415, 1883181668, 956717498)
            vg_cargar_grid_ds.Tables.Add(dt_EmpleadosIntegrados.Copy())
            vg_cargar_grid_ds.Tables(4).TableName = ResourceDecoder10.DecryptResource10(448851367, 1883181648, 956717460)
            vg_cargar_grid_ds.Tables.Add(dt_EmpleadosRegistrados.Copy())
            vg_cargar_grid_ds.Tables(5).TableName = ResourceDecoder10.DecryptResource10(1561943155, 1883181498, 956717446)
        Catch ex As Exception
            modFunciones.LanzarFormaDeExcepciones(ex, vgConsulta)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the API terminals for the client token into a DataTable, whose serial column
    ''' ComparacionTerminales_VirtualGeneral matches against the local terminals.
    ''' </summary>
    Public Sub CargarTerminales_Virtuales()
        Dim terminales As IList(Of CTCTerminales) = f_Terminales.ObtenerTerminales_TalviVan_Series_TokenCliente(modVariables.Api_Resources.jwtoken, modVariables.Api_Resources.model_TCSerie_Dto.tokenCliente, 2)
        dt_TerminalesVirtuales = f_Terminales.toDatatable(terminales)
    End Sub

    ''' <summary>
    ''' Detail rows under selectedAM.id become the table at target_dt_DetAccMovil, which
    ''' Actualizar_AccesosDisponibles counts and filters.
    ''' </summary>
    Public Sub CargarDetAccMovil()
        Dim detalles As IList(Of DetAccMovilDto) = ftcDetAccMovil.ObtenerDetAccMovil_TalviVan(modVariables.Api_Resources.jwtoken, selectedAM.id, 0)
        dt_activosMovil = ftcDetAccMovil.toDatatable(detalles)
    End Sub

    ''' <summary>
    ''' Loads one of the two cloud employee lists by filter value. With m_filtroRegistrados at 0 and
    ''' m_filtroIntegrados at 1, CargarEmpleados_Nube(1) fills dt_EmpleadosIntegrados and
    ''' CargarEmpleados_Nube(0) fills dt_EmpleadosRegistrados. Any other value loads nothing and
    ''' leaves both fields as they were.
    ''' </summary>
    Public Sub CargarEmpleados_Nube(filtro As Integer)
        If filtro = m_filtroRegistrados Then
            dt_EmpleadosRegistrados = f_Empleados.ObtenerEmpleados(modVariables.Api_Resources.jwtoken, m_idcliente, m_filtroRegistrados)
        ElseIf filtro = m_filtroIntegrados Then
            dt_EmpleadosIntegrados = f_Empleados.ObtenerEmpleados(modVariables.Api_Resources.jwtoken, m_idcliente, m_filtroIntegrados)
        End If
    End Sub

    ''' <summary>
    ''' Builds the counter from the local detail table instead of the API record. Total is the row
    ''' count and available is the number of rows passing the Select filter, so 10 rows with 3
    ''' matching shows 3 and 10. With no rows it warns, locks the GUI and shows the previous
    ''' available value over 0.
    ''' </summary>
    Public Sub Actualizar_AccesosDisponibles()
        m_accesosTotales = vg_cargar_grid_ds.Tables(target_dt_DetAccMovil).Rows.Count
        If m_accesosTotales > 0 Then
            m_accesosDisponibles = vg_cargar_grid_ds.Tables(target_dt_DetAccMovil).Select(ResourceDecoder10.DecryptResource10(1479320645, 1883182296, 956717454)).Count()
        Else
            MsgBox(ResourceDecoder10.DecryptResource10(1276543613, 1883181994, 956717358), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(524807971, 1883182010, 956717488))
            bloquearControlesGUI()
        End If
        Label_DisponiblesTotales.Text = m_accesosDisponibles.ToString() & ResourceDecoder10.DecryptResource10(361352029, 1883181956, 956717478) & m_accesosTotales.ToString()
    End Sub

    ''' <summary>
    ''' Reloads selectedAM for the current client and serial and derives the counter: total 10 with
    ''' asignados 7 gives available 3, shown as 3, separator, 10. When no record comes back the GUI
    ''' is locked and the label repeats the old numbers.
    ''' </summary>
    Public Sub Actualizar_AccesosDisponibles_Api()
        selectedAM = ftcAccMovil.ObtenerAccMovil_TalviVan(modVariables.Api_Resources.jwtoken, modVariables.Api_Resources.model_Cliente_Dto.id, modVariables.Api_Resources.model_TCSerie_Dto.id)
        If Not IsNothing(selectedAM) Then
            m_accesosDisponibles = selectedAM.total - selectedAM.asignados
            m_accesosTotales = selectedAM.total
        Else
            MsgBox(ResourceDecoder10.DecryptResource10(1834318271, 1883182236, 956717358), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(346098519, 1883182316, 956717488))
            bloquearControlesGUI()
        End If
        Label_DisponiblesTotales.Text = m_accesosDisponibles.ToString() & ResourceDecoder10.DecryptResource10(238477634, 1883182326, 956717478) & m_accesosTotales.ToString()
    End Sub

    ''' <summary>
    ''' Rebuilds the combo from scratch. Both table tests use And, so both are evaluated. The first
    ''' entry is preselected when at least one terminal matched.
    ''' </summary>
    Public Sub Poblar_ComboBoxTerminales()
        ComboBox_Terminales.Items.Clear()
        If vg_cargar_grid_ds.Tables(target_dt_TCTerminales) IsNot Nothing And vg_cargar_grid_ds.Tables(target_dt_TCTerminalesVirtuales) IsNot Nothing Then
            ComparacionTerminales_VirtualGeneral()
            If ComboBox_Terminales.Items.Count > 0 Then
                ComboBox_Terminales.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting DataSource to Nothing first makes the grid rebind and regenerate its rows and
    ''' columns from the current integrated table. Layout and row hiding run only when there are
    ''' rows. Afterwards no row is selected and the edit fields are cleared, so a reload always
    ''' leaves nothing picked.
    ''' </summary>
    Public Sub Poblar_DatagridViewEmpleados()
        DataGridView_EmpleadosIntegrados.DataSource = Nothing
        DataGridView_EmpleadosIntegrados.DataSource = vg_cargar_grid_ds.Tables(target_dt_EmpleadosIntegrados)
        If DataGridView_EmpleadosIntegrados.RowCount > 0 Then
            modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, DataGridView_EmpleadosIntegrados, ResourceDecoder10.DecryptResource10(394342933, 1883182346, 956717458))
            ComparacionEmpleados_NubeActivosMovil()
        End If
        DataGridView_EmpleadosIntegrados.ClearSelection()
        LimpiarDatos()
    End Sub

    ''' <summary>
    ''' Caches the client and serial ids from the API resources; it must run before any loader that
    ''' uses m_idcliente or m_idSerie.
    ''' </summary>
    Public Sub ObtenerDatosCliente()
        m_idcliente = modVariables.Api_Resources.model_Cliente_Dto.id
        m_idSerie = modVariables.Api_Resources.model_TCSerie_Dto.id
    End Sub

    ''' <summary>
    ''' Keeps only the local terminals whose trimmed serial also appears among the API terminals,
    ''' and adds the local description of each match to the combo. The nested loops compare every
    ''' local row with every API row, so n local and m API terminals cost n×m comparisons. Trimming
    ''' both sides lets a serial of 'A1 ' match 'A1'.
    ''' </summary>
    Public Sub ComparacionTerminales_VirtualGeneral()
        Dim serie, serieVirtual, descripcion As String
        Dim indice As Integer
        serie = String.Empty
        serieVirtual = String.Empty
        descripcion = String.Empty
        ' Emptied together with the combo, which the caller cleared, so refilling both keeps their
        ' positions aligned.
        terminalesDispoCN.Clear()
        indice = 0
        For Each filaTerminal As DataRow In vg_cargar_grid_ds.Tables(target_dt_TCTerminales).Rows
            serie = Trim(CStr(filaTerminal(ResourceDecoder10.DecryptResource10(2067080553, 1883182572, 956717494))))
            descripcion = Trim(CStr(filaTerminal(ResourceDecoder10.DecryptResource10(360225173, 1883182534, 956717494))))
            For Each filaVirtual As DataRow In vg_cargar_grid_ds.Tables(target_dt_TCTerminalesVirtuales).Rows
                serieVirtual = Trim(CStr(filaVirtual(ResourceDecoder10.DecryptResource10(1904718683, 1883182556, 956717498))))
                If serie = serieVirtual Then
                    ' Combo items and terminalesDispoCN entries are added together here, so an
                    ' entry's index equals its combo position. ObtenerSerieTerminal_Seleccionada
                    ' and Obtener_DesdeTalviVan rely on this. A serial repeated in the virtual
                    ' list adds a duplicate entry.
                    ComboBox_Terminales.Items.Add(descripcion)
                    Dim terminal As New Funciones_Terminales.ListaTerminales()
                    terminal.descripcionTerminal = descripcion
                    terminal.serieTerminal = serie
                    terminal.index = indice
                    terminalesDispoCN.Add(terminal)
                    indice += 1
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Opens the employee picker modally. DoEvents first lets pending messages run before the
    ''' dialog blocks. A cancelled pick restores the toolbar through HabilitarControles; a confirmed
    ''' pick copies pin, names and e-mail into the fields. Close and Dispose run after ShowDialog
    ''' returns, because a modal form is hidden rather than disposed when it closes.
    ''' </summary>
    Private Sub SeleccionarEmpleado()
        My.Application.DoEvents()
        Dim frmSeleccion As New FrmMovilSeleccionEmpleadosTC()
        frmSeleccion.IniciarForma(vgTokenCliente, vgpredet_uc, modVariables.Api_Resources.jwtoken, m_idcliente)
        frmSeleccion.ShowDialog()
        If Not frmSeleccion.seleccionoEmpleado Then
            HabilitarControles(ResourceDecoder10.DecryptResource10(1623833609, 1883182482, 956717452))
        Else
            PoblarCampos_SeleccionEmpleados(frmSeleccion.pinEmpleado, frmSeleccion.nombreEmpleado, frmSeleccion.apellidoPaterno, frmSeleccion.apellidoMaterno, frmSeleccion.correoEmpleado)
        End If
        frmSeleccion.Close()
        frmSeleccion.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the bulk integration dialog with the current terminal list and e-mail setting. It then
    ''' reruns the full reload chain, so the grid, combo and counter show the API state after the
    ''' dialog. RefrescaDataSet comes before Actualizar_AccesosDisponibles_Api, so the detail rows
    ''' are fetched with the selectedAM.id already held.
    ''' </summary>
    Private Sub IntegracionMasiva()
        My.Application.DoEvents()
        Dim frmIntegracion As New FrmMovilIntegracionMasiva()
        frmIntegracion.IniciarForma(modVariables.Api_Resources.model_TCSerie_Dto.tokenCliente, modVariables.Api_Resources.model_TCSerie_Dto.NumeroSerie, modVariables.Api_Resources.jwtoken, m_idcliente, m_idSerie, m_enviarCorreo, terminalesDispoCN)
        frmIntegracion.ShowDialog()
        frmIntegracion.Close()
        frmIntegracion.Dispose()
        LimpiarDatos()
        RefrescaDataSet()
        Actualizar_AccesosDisponibles_Api()
        Poblar_ComboBoxTerminales()
        Poblar_DatagridViewEmpleados()
        DataGridView_EmpleadosIntegrados.Focus()
        DataGridView_EmpleadosIntegrados.ClearSelection()
        HabilitarControles(ResourceDecoder10.DecryptResource10(1168246315, 1883182510, 956717452))
    End Sub

    ''' <summary>
    ''' The parameters are ByRef but only read. The picked employee is stored in m_ fields, which
    ''' RegistrarEmpleado and ActualizarCorreoEmpleado use later, and the two surnames are shown
    ''' joined in one box.
    ''' </summary>
    Public Sub PoblarCampos_SeleccionEmpleados(ByRef pin As Integer, ByRef nombre As String, ByRef aPaterno As String, ByRef aMaterno As String, ByRef correoEmp As String)
        m_pin = pin
        m_nombre = nombre
        m_apaterno = aPaterno
        m_amaterno = aMaterno
        m_correoEmpleado = correoEmp
        TextBox_PinEmpleado.Text = m_pin.ToString()
        TextBox_NombreEmpleado.Text = m_nombre
        TextBox_ApellidoEmpleado.Text = m_apaterno & ResourceDecoder10.DecryptResource10(736175034, 1883182714, 956717474) & m_amaterno
        TextBox_Correo.Text = m_correoEmpleado
    End Sub

    ''' <summary>
    ''' Reads pin, quota id, employee id, detail id and m_nsUsuario from the grid's current row into
    ''' fields. A current row is required; with none, CurrentRow is Nothing and reading its Index
    ''' throws. CInt also throws on a DBNull cell.
    ''' </summary>
    Public Sub Set_Variables()
        m_pin = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1826386943, 1883182650, 956717478), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
        m_idAccMovil = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(838729004, 1883182614, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
        m_empleado = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(254211536, 1883182610, 956717476), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
        m_idDetAccMovil = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1929790958, 1883182702, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
        m_nsUsuario = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1551249117, 1883182716, 956717490), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
    End Sub

    ''' <summary>
    ''' Clears only the visible inputs; the m_ fields and m_idSeleccionado keep their values.
    ''' SelectedIndex -1 leaves the combo with no item selected.
    ''' </summary>
    Public Sub LimpiarDatos()
        ComboBox_Terminales.SelectedIndex = -1
        TextBox_PinEmpleado.Text = String.Empty
        TextBox_NombreEmpleado.Text = String.Empty
        TextBox_ApellidoEmpleado.Text = String.Empty
        TextBox_Correo.Text = String.Empty
        TextBox_Contrasena.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Switches the toolbar and inputs between three layouts chosen by the upper-cased pAccion; a
    ''' text that matches no case changes nothing. The first layout is for browsing: row buttons
    ''' follow the grid's row count, inputs are read-only, and both mode flags reset. The second
    ''' disables and hides the grid and opens the combo, e-mail and password. The third opens the
    ''' same inputs but keeps the disabled grid visible. Pin and names stay read-only in every
    ''' layout, because the picker or the selected row fills them.
    ''' </summary>
    Public Sub HabilitarControles(pAccion As String)
        Select Case pAccion.ToString().ToUpper()
            Case ResourceDecoder10.DecryptResource10(1681550903, 1883182948, 956717452)
                tsbNuevo.Enabled = True
                ' Modify, deactivate and activate need a row, so they follow RowCount, which also
                ' counts hidden rows.
                If DataGridView_EmpleadosIntegrados.RowCount > 0 Then
                    tsbModificar.Enabled = True
                    tsbInactivarEliminar.Enabled = True
                    tsbActivar.Enabled = True
                Else
                    tsbModificar.Enabled = False
                    tsbInactivarEliminar.Enabled = False
                    tsbActivar.Enabled = False
                End If
                tsbGrabar.Enabled = False
                tsbCancelar.Enabled = False
                lblACIN.Visible = True
                LblStatusEmpleadoPic.Visible = True
                DataGridView_EmpleadosIntegrados.Enabled = True
                DataGridView_EmpleadosIntegrados.Visible = True
                ComboBox_Terminales.Enabled = False
                TextBox_Correo.ReadOnly = True
                TextBox_Contrasena.ReadOnly = True
                TextBox_PinEmpleado.ReadOnly = True
                TextBox_NombreEmpleado.ReadOnly = True
                TextBox_ApellidoEmpleado.ReadOnly = True
                Text = ResourceDecoder10.DecryptResource10(1694666715, 1883182760, 956717456)
                m_modoEliminar = False
                m_modoModificar = False
            Case ResourceDecoder10.DecryptResource10(100002042, 1883182954, 956717482)
                tsbNuevo.Enabled = False
                tsbModificar.Enabled = False
                tsbInactivarEliminar.Enabled = False
                tsbActivar.Enabled = False
                tsbGrabar.Enabled = True
                tsbCancelar.Enabled = True
                lblACIN.Visible = False
                LblStatusEmpleadoPic.Visible = False
                DataGridView_EmpleadosIntegrados.Enabled = False
                DataGridView_EmpleadosIntegrados.Visible = False
                ComboBox_Terminales.Enabled = True
                TextBox_Correo.ReadOnly = False
                TextBox_Contrasena.ReadOnly = False
                TextBox_PinEmpleado.ReadOnly = True
                TextBox_NombreEmpleado.ReadOnly = True
                TextBox_ApellidoEmpleado.ReadOnly = True
                Text = ResourceDecoder10.DecryptResource10(446145787, 1883182824, 956717536)
            Case ResourceDecoder10.DecryptResource10(1031418598, 1883182968, 956717490)
                tsbNuevo.Enabled = False
                tsbModificar.Enabled = False
                tsbInactivarEliminar.Enabled = False
                tsbActivar.Enabled = False
                tsbGrabar.Enabled = True
                tsbCancelar.Enabled = True
                lblACIN.Visible = False
                LblStatusEmpleadoPic.Visible = False
                DataGridView_EmpleadosIntegrados.Enabled = False
                DataGridView_EmpleadosIntegrados.Visible = True
                ComboBox_Terminales.Enabled = True
                TextBox_Correo.ReadOnly = False
                TextBox_Contrasena.ReadOnly = False
                TextBox_PinEmpleado.ReadOnly = True
                TextBox_NombreEmpleado.ReadOnly = True
                TextBox_ApellidoEmpleado.ReadOnly = True
                Text = ResourceDecoder10.DecryptResource10(156026576, 1883182640, 956717544)
        End Select
    End Sub

    ''' <summary>
    ''' Checks the inputs in a fixed order and stops at the first failure, showing its message and
    ''' focusing the field; valido stays False unless every check passes. The combined name is cut
    ''' to 24 characters for m_nombreCorto, with a notice: a 30-character name keeps its first 24. A
    ''' name of exactly 24 also gets the notice, though nothing is cut. The notice does not fail
    ''' validation.
    ''' </summary>
    Public Function ValidarDatos() As Boolean
        Dim valido As Boolean
        Dim resultadoContrasena As Integer = 1000
        valido = False
        m_nombres_completo = Trim(TextBox_NombreEmpleado.Text & ResourceDecoder10.DecryptResource10(640115802, 1883180462, 956717474) & TextBox_ApellidoEmpleado.Text)
        If m_nombres_completo.Length >= 24 Then
            m_nombreCorto = m_nombres_completo.Substring(0, 24)
            MsgBox(ResourceDecoder10.DecryptResource10(409932048, 1883180380, 956717394), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1664945291, 1883180204, 956717488))
        Else
            m_nombreCorto = m_nombres_completo
        End If
        If ComboBox_Terminales.Text.Length = 0 Then
            MsgBox(ResourceDecoder10.DecryptResource10(481558777, 1883180274, 956717546), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(364371386, 1883180226, 956717488))
            ComboBox_Terminales.Focus()
            valido = False
        ElseIf TextBox_Correo.TextLength = 0 Then
            MsgBox(ResourceDecoder10.DecryptResource10(1780646593, 1883180034, 956717536), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(622459091, 1883180050, 956717488))
            TextBox_Correo.Focus()
            valido = False
        ElseIf TextBox_Correo.TextLength > 50 Then
            MsgBox(ResourceDecoder10.DecryptResource10(261203077, 1883179906, 956717520), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(2005578406, 1883179922, 956717488))
            TextBox_Correo.Focus()
            valido = False
        ElseIf Not Funciones.ValidarEmail(TextBox_Correo.Text) Then
            MsgBox(ResourceDecoder10.DecryptResource10(87801746, 1883179976, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(325129367, 1883179992, 956717488))
            TextBox_Correo.Focus()
            valido = False
        ElseIf TextBox_Contrasena.TextLength = 0 Then
            MsgBox(ResourceDecoder10.DecryptResource10(1655641286, 1883179878, 956717538), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(463867052, 1883179894, 956717488))
            TextBox_Contrasena.Focus()
            valido = False
        Else
            ' ValidarContrasena returns 0 or less for an accepted password and a positive code
            ' otherwise. Codes 1 to 6 and 1000 each have a message; any other positive code fails
            ' without one. The starting value 1000 is always overwritten here.
            resultadoContrasena = Funciones.ValidarContrasena(TextBox_Contrasena.Text)
            If resultadoContrasena > 0 Then
                Select Case resultadoContrasena
                    Case 1
                        MsgBox(ResourceDecoder10.DecryptResource10(1484246067, 1883179750, 956717520), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(327927719, 1883179766, 956717488))
                    Case 2
                        MsgBox(ResourceDecoder10.DecryptResource10(1300628655, 1883179622, 956717520), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(390797649, 1883179638, 956717488))
                    Case 3
                        MsgBox(ResourceDecoder10.DecryptResource10(1013740419, 1883179414, 956717504), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(89454881, 1883179494, 956717488))
                    Case 4
                        MsgBox(ResourceDecoder10.DecryptResource10(452100682, 1883179270, 956717504), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1189731448, 1883179286, 956717488))
                    Case 5
                        MsgBox(ResourceDecoder10.DecryptResource10(447260339, 1883179180, 956717562), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1189968775, 1883179196, 956717488))
                    Case 6
                        MsgBox(ResourceDecoder10.DecryptResource10(980426036, 1883179052, 956717520), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1847133286, 1883179068, 956717488))
                    Case 1000
                        MsgBox(ResourceDecoder10.DecryptResource10(272900149, 1883179132, 956717536), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(530425837, 1883179084, 956717488))
                End Select
                TextBox_Contrasena.Focus()
            Else
                ' Runs only after the password passes. The user tied to the client serial is
                ' looked up, and the typed e-mail is rejected when it exactly equals that user's
                ' e-mail while the user is active with tipoUsuario 3.
                Dim serieCliente As String = dt_SerieCliente.Rows(0)(ResourceDecoder10.DecryptResource10(984334874, 1883179090, 956717482)).ToString().Trim()
                f_modeloUsuario.GetUsuarios(modVariables.Api_Resources.jwtoken, serieCliente, Nothing, 0)
                If f_modeloUsuario.model_Usuario.email = TextBox_Correo.Text And f_modeloUsuario.model_Usuario.estatus = m_estatusActivo And f_modeloUsuario.model_Usuario.tipoUsuario = 3 Then
                    MsgBox(ResourceDecoder10.DecryptResource10(840104904, 1883182880, 956717362), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1891305471, 1883182896, 956717488))
                    TextBox_Correo.Focus()
                    valido = False
                Else
                    valido = True
                End If
            End If
        End If
        Return valido
    End Function

    ''' <summary>
    ''' Decides whether the picked employee already exists among the registered cloud employees. The
    ''' RowFilter narrows the registered table, and the first row whose pin equals m_pin sets
    ''' m_empleado. If that row's boolean column is True the result is False; otherwise the existing
    ''' record is updated through ActivarInactivar_Modificar_Empleado_AccMovil and that result is
    ''' returned. With no pin match a new employee is registered, and a nonzero returned id counts
    ''' as success.
    ''' </summary>
    Public Function ValidarRegistroEmpleado() As Boolean
        Dim registrado As Boolean = False
        m_empleado = 0
        Dim fila As DataRowView
        Dim vista As New DataView(vg_cargar_grid_ds.Tables(target_dt_EmpleadosRegistrados))
        vista.RowFilter = ResourceDecoder10.DecryptResource10(1427259170, 1883180658, 956717454)
        For Each fila In vista
            If CInt(fila(ResourceDecoder10.DecryptResource10(998874094, 1883180668, 956717478))) = m_pin Then
                m_empleado = CInt(fila(ResourceDecoder10.DecryptResource10(246970147, 1883180664, 956717476)))
                If fila(ResourceDecoder10.DecryptResource10(442769053, 1883180626, 956717494)) = True Then
                    Return False
                End If
                Return ActivarInactivar_Modificar_Empleado_AccMovil(ResourceDecoder10.DecryptResource10(1760532769, 1883180448, 956717490))
            End If
        Next
        ' registrado is still False here, so reaching this line always means no pin matched.
        If Not registrado Then
            m_empleado = RegistrarEmpleado()
            If m_empleado <> 0 Then
                registrado = True
            End If
        End If
        Return registrado
    End Function

    ''' <summary>
    ''' Fills the shared employee model from the picked data and posts it. The returned integer is
    ''' the new employee id, and ValidarRegistroEmpleado reads 0 as failure. Id, accesoMovil and
    ''' idAccMovil are not set here, so they keep whatever an earlier call left in the model. The
    ''' wait cursor is reset before the API call, so it only covers building the model.
    ''' </summary>
    Public Function RegistrarEmpleado() As Integer
        Me.Cursor = Cursors.WaitCursor
        f_Empleados.modeloEmpleados.clienteId = m_idcliente
        f_Empleados.modeloEmpleados.serieId = m_idSerie
        f_Empleados.modeloEmpleados.pin = m_pin
        f_Empleados.modeloEmpleados.nsterminal = ObtenerSerieTerminal_Seleccionada()
        f_Empleados.modeloEmpleados.nombre = Trim(m_nombreCorto)
        f_Empleados.modeloEmpleados.amusuario = Trim(TextBox_Correo.Text)
        f_Empleados.modeloEmpleados.ampassword = ObtenerContrasenaEncriptada()
        Me.Cursor = Cursors.Default
        Return f_Empleados.RegistroEmpleado(modVariables.Api_Resources.jwtoken)
    End Function

    ''' <summary>
    ''' Brings the login user in line with the current mode and returns False when no branch sets a
    ''' result. Deactivate or activate looks the user up by m_nsUsuario and toggles it with
    ''' InAcUsuario when it belongs to m_empleado with type m_tipoUsuario; an inactive user is
    ''' toggled only outside delete mode, so deleting never reactivates. Modify looks the user up
    ''' with m_empleado and rewrites it. Otherwise the typed e-mail decides: an inactive match is
    ''' reactivated and rewritten, an active match is refused, and no match registers a new user.
    ''' </summary>
    Public Function ValidarProcesosUsuarioEmpleado() As Boolean
        Dim resultado As Boolean
        If m_modoEliminar Or m_modoActivar Then
            If f_modeloUsuario.GetUsuarios(modVariables.Api_Resources.jwtoken, Nothing, m_nsUsuario, 0) Then
                If f_modeloUsuario.model_Usuario.estatus = m_estatusActivo And f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado And f_modeloUsuario.model_Usuario.tipoUsuario = m_tipoUsuario Then
                    resultado = f_modeloUsuario.InAcUsuario(modVariables.Api_Resources.jwtoken, f_modeloUsuario.model_Usuario.id)
                ElseIf f_modeloUsuario.model_Usuario.estatus = m_estatusInactivo And f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado And f_modeloUsuario.model_Usuario.tipoUsuario = m_tipoUsuario And Not m_modoEliminar Then
                    resultado = f_modeloUsuario.InAcUsuario(modVariables.Api_Resources.jwtoken, f_modeloUsuario.model_Usuario.id)
                End If
            End If
        ElseIf m_modoModificar Then
            Dim correoNuevo As String = String.Empty
            correoNuevo = TextBox_Correo.Text
            If f_modeloUsuario.GetUsuarios(modVariables.Api_Resources.jwtoken, Nothing, m_nsUsuario, m_empleado) Then
                If f_modeloUsuario.model_Usuario.email = correoNuevo Then
                    ' The ModificarUsuarioEmpleado mode depends on whether the stored e-mail
                    ' equals the typed text; this comparison is exact, unlike the upper-cased ones
                    ' in the last branch.
                    resultado = ModificarUsuarioEmpleado(ResourceDecoder10.DecryptResource10(2031930931, 1883180982, 956717492))
                Else
                    resultado = ModificarUsuarioEmpleado(ResourceDecoder10.DecryptResource10(747676129, 1883180946, 956717444))
                End If
            Else
                MsgBox(ResourceDecoder10.DecryptResource10(1653751256, 1883180840, 956717562), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1648616993, 1883180856, 956717488))
            End If
        ElseIf f_modeloUsuario.GetUsuarios(modVariables.Api_Resources.jwtoken, Nothing, TextBox_Correo.Text, 0) Then
            If f_modeloUsuario.model_Usuario.email.ToUpper() = TextBox_Correo.Text.ToUpper() And f_modeloUsuario.model_Usuario.estatus = m_estatusInactivo And f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado And f_modeloUsuario.model_Usuario.tipoUsuario = m_tipoUsuario Then
                If f_modeloUsuario.InAcUsuario(modVariables.Api_Resources.jwtoken, f_modeloUsuario.model_Usuario.id) Then
                    resultado = ModificarUsuarioEmpleado(ResourceDecoder10.DecryptResource10(2036098453, 1883180820, 956717492))
                Else
                    resultado = False
                End If
            ElseIf f_modeloUsuario.model_Usuario.email.ToUpper() = TextBox_Correo.Text.ToUpper() And f_modeloUsuario.model_Usuario.estatus = m_estatusInactivo And Not (f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado) Then
                If f_modeloUsuario.InAcUsuario(modVariables.Api_Resources.jwtoken, f_modeloUsuario.model_Usuario.id) Then
                    resultado = ModificarUsuarioEmpleado(ResourceDecoder10.DecryptResource10(1858484174, 1883180920, 956717452))
                Else
                    resultado = False
                End If
            ElseIf f_modeloUsuario.model_Usuario.email.ToUpper() = TextBox_Correo.Text.ToUpper() And f_modeloUsuario.model_Usuario.estatus = m_estatusActivo And (Not (f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado) And f_modeloUsuario.model_Usuario.tipoUsuario = m_tipoUsuario Or f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado And Not (f_modeloUsuario.model_Usuario.tipoUsuario = m_tipoUsuario)) Then
                MsgBox(ResourceDecoder10.DecryptResource10(433728710, 1883180692, 956717556), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1066150088, 1883180772, 956717488))
                resultado = False
            Else
                MsgBox(ResourceDecoder10.DecryptResource10(1778571717, 1883180592, 956717556), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(439872815, 1883180544, 956717488))
                resultado = False
            End If
        Else
            ' GetUsuarios returned False for the typed e-mail, so a new user is created.
            resultado = RegistrarUsuario()
        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Posts a new user built from the typed e-mail, password and names and linked to m_empleado.
    ''' Only result code 1 counts as success; 2, 3, 4 and any other value return False without a
    ''' message.
    ''' </summary>
    Public Function RegistrarUsuario() As Boolean
        m_resultadoRegistro = m_idVacio
        m_resultadoRegistro = f_modeloUsuario.RegistroUsuarioEmpleado_ACCMovil(modVariables.Api_Resources.jwtoken, TextBox_Correo.Text, TextBox_Contrasena.Text, TextBox_NombreEmpleado.Text, TextBox_ApellidoEmpleado.Text, m_empleado)
        Dim registrado As Boolean
        Select Case m_resultadoRegistro
            Case 1
                registrado = True
            Case 2
                registrado = False
            Case 3
                registrado = False
            Case 4
                registrado = False
            Case Else
                registrado = False
        End Select
        Return registrado
    End Function

    ''' <summary>
    ''' Edits fields of model_Usuario as the last GetUsuarios left it, then sends it with
    ''' PutUsuario, so a lookup of the right user must come first. Depending on modo it replaces the
    ''' password, replaces the e-mail and password, marks the user inactive with idTipoUsuario 0, or
    ''' links it to m_empleado with type, names and password. An unmatched modo sends the record
    ''' unchanged.
    ''' </summary>
    Public Function ModificarUsuarioEmpleado(modo As String) As Boolean
        Select Case modo
            Case ResourceDecoder10.DecryptResource10(1723762927, 1883177020, 956717492)
                f_modeloUsuario.model_Usuario.password = TextBox_Contrasena.Text
            Case ResourceDecoder10.DecryptResource10(1644758586, 1883176984, 956717444)
                f_modeloUsuario.model_Usuario.email = TextBox_Correo.Text
                f_modeloUsuario.model_Usuario.password = TextBox_Contrasena.Text
            Case ResourceDecoder10.DecryptResource10(189868013, 1883177078, 956717490)
                f_modeloUsuario.model_Usuario.estatus = m_estatusInactivo
                f_modeloUsuario.model_Usuario.idTipoUsuario = 0
            Case ResourceDecoder10.DecryptResource10(910831213, 1883177050, 956717452)
                f_modeloUsuario.model_Usuario.password = TextBox_Contrasena.Text
                f_modeloUsuario.model_Usuario.idTipoUsuario = m_empleado
                f_modeloUsuario.model_Usuario.tipoUsuario = m_tipoUsuario
                f_modeloUsuario.model_Usuario.nombres = TextBox_NombreEmpleado.Text
                f_modeloUsuario.model_Usuario.apellidos = TextBox_ApellidoEmpleado.Text
        End Select
        Return f_modeloUsuario.PutUsuario(modVariables.Api_Resources.jwtoken)
    End Function

    ''' <summary>
    ''' Creates the detail row that ties m_empleado to the quota record selectedAM, sent with id 0.
    ''' The end date plus 9999 ticks lands on the last tick of that day: 999 ms plus 0.9999 ms gives
    ''' 23:59:59.9999999. On success selectedDAM is replaced by the returned record, whose id the
    ''' linking step copies into the employee.
    ''' </summary>
    Public Function RegistrarDetAccMovil() As Boolean
        Dim registrado As Boolean
        Dim fechaFin As New DateTime(2099, 12, 31, 23, 59, 59, 999)
        selectedDAM.id = 0
        selectedDAM.accMovilId = selectedAM.id
        selectedDAM.empleadoId = m_empleado
        selectedDAM.estatus = m_estatusActivo
        selectedDAM.fechaInicio = DateTime.Now
        selectedDAM.fechaTermino = fechaFin.AddTicks(9999L)
        selectedDAM.fechaAsignacion = DateTime.Now
        selectedDAM.UbiGPS = False
        Dim registro As DetAccMovilDto = ftcDetAccMovil.RegistrarDetAccMovil(modVariables.Api_Resources.jwtoken, selectedDAM)
        If registro IsNot Nothing Then
            selectedDAM = registro
            registrado = True
        Else
            registrado = False
        End If
        Return registrado
    End Function

    ''' <summary>
    ''' Deletes the detail row m_idDetAccMovil. Set_Variables, or the grid-reading branch of
    ''' ActivarInactivar_Modificar_Empleado_AccMovil, must already have set it from the selected
    ''' row.
    ''' </summary>
    Public Function LiberarDetAccMovil() As Boolean
        Return ftcDetAccMovil.EliminarDetAccMovil(modVariables.Api_Resources.jwtoken, m_idDetAccMovil)
    End Function

    ''' <summary>
    ''' Fills the shared employee model for one of three actions and sends it with
    ''' ModificarEmpleado. The first links access with selectedDAM.id, so it must follow a
    ''' successful RegistrarDetAccMovil. The second copies every value from the selected grid row,
    ''' clears accesoMovil and idAccMovil, and refreshes m_idDetAccMovil for LiberarDetAccMovil. The
    ''' third takes the form inputs and keeps the link only in modify mode. Action texts are
    ''' compared exactly; an unmatched one sends whatever the model already holds.
    ''' </summary>
    Public Function ActivarInactivar_Modificar_Empleado_AccMovil(Accion As String) As Boolean
        If Accion = ResourceDecoder10.DecryptResource10(164471245, 1883177122, 956717486) Then
            f_Empleados.modeloEmpleados.id = m_empleado
            f_Empleados.modeloEmpleados.clienteId = m_idcliente
            f_Empleados.modeloEmpleados.serieId = m_idSerie
            f_Empleados.modeloEmpleados.pin = m_pin
            ' The serial comes from the combo position through terminalesDispoCN, so the combo
            ' must have a selection.
            f_Empleados.modeloEmpleados.nsterminal = ObtenerSerieTerminal_Seleccionada()
            f_Empleados.modeloEmpleados.nombre = Trim(TextBox_NombreEmpleado.Text & ResourceDecoder10.DecryptResource10(1110810842, 1883177120, 956717474) & TextBox_ApellidoEmpleado.Text)
            f_Empleados.modeloEmpleados.amusuario = Trim(TextBox_Correo.Text)
            f_Empleados.modeloEmpleados.ampassword = ObtenerContrasenaEncriptada()
            f_Empleados.modeloEmpleados.accesoMovil = True
            f_Empleados.modeloEmpleados.idAccMovil = selectedDAM.id
        ElseIf Accion = ResourceDecoder10.DecryptResource10(1842497355, 1883177150, 956717490) Then
            f_Empleados.modeloEmpleados.id = DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1563076582, 1883177146, 956717476), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value
            f_Empleados.modeloEmpleados.clienteId = m_idcliente
            f_Empleados.modeloEmpleados.serieId = m_idSerie
            f_Empleados.modeloEmpleados.pin = DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1780084962, 1883177092, 956717478), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value
            f_Empleados.modeloEmpleados.nsterminal = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1082734328, 1883177104, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            f_Empleados.modeloEmpleados.nombre = Trim(TextBox_NombreEmpleado.Text & ResourceDecoder10.DecryptResource10(661064901, 1883177118, 956717474) & TextBox_ApellidoEmpleado.Text)
            f_Empleados.modeloEmpleados.amusuario = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(720056707, 1883177196, 956717490), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            f_Empleados.modeloEmpleados.ampassword = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(305297535, 1883177208, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            f_Empleados.modeloEmpleados.accesoMovil = False
            m_idDetAccMovil = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(29613263, 1883177172, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            f_Empleados.modeloEmpleados.idAccMovil = 0
        ElseIf Accion = ResourceDecoder10.DecryptResource10(2055682663, 1883176994, 956717490) Then
            f_Empleados.modeloEmpleados.id = m_empleado
            f_Empleados.modeloEmpleados.clienteId = m_idcliente
            f_Empleados.modeloEmpleados.serieId = m_idSerie
            f_Empleados.modeloEmpleados.pin = m_pin
            f_Empleados.modeloEmpleados.nsterminal = ObtenerSerieTerminal_Seleccionada()
            f_Empleados.modeloEmpleados.nombre = Trim(TextBox_NombreEmpleado.Text & ResourceDecoder10.DecryptResource10(1029201097, 1883176992, 956717474) & TextBox_ApellidoEmpleado.Text)
            f_Empleados.modeloEmpleados.amusuario = Trim(TextBox_Correo.Text)
            ' The password is encrypted from the text box each time; ValidarDatos has already
            ' required a non-empty password before Guardar or Modificar reach this.
            f_Empleados.modeloEmpleados.ampassword = ObtenerContrasenaEncriptada()
            ' Modify mode keeps access on with the row's m_idAccMovil; otherwise access is turned
            ' off and the link set to 0.
            If m_modoModificar Then
                f_Empleados.modeloEmpleados.accesoMovil = True
                f_Empleados.modeloEmpleados.idAccMovil = m_idAccMovil
            Else
                f_Empleados.modeloEmpleados.accesoMovil = False
                f_Empleados.modeloEmpleados.idAccMovil = 0
            End If
        End If
        Return f_Empleados.ModificarEmpleado(modVariables.Api_Resources.jwtoken)
    End Function

    ''' <summary>
    ''' A grid click loads the row into the fields only when four tests pass. AccessibleDescription
    ''' must be non-empty, since VB treats a Nothing string as empty in &lt;&gt;, and must differ
    ''' from a set text. Some row must be visible, and the row id must differ from m_idSeleccionado.
    ''' That last test stops a second click on the same row from wiping edits; tsbCancelar resets
    ''' m_idSeleccionado so the row can load again.
    ''' </summary>
    Public Sub Seleccion_dgvEmpleados()
        If DataGridView_EmpleadosIntegrados.AccessibleDescription <> Nothing And DataGridView_EmpleadosIntegrados.AccessibleDescription <> ResourceDecoder10.DecryptResource10(1021877433, 1883177288, 956717494) AndAlso Not m_sinEmpleadosVisibles AndAlso m_idSeleccionado <> DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1726383319, 1883177300, 956717476), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value Then
            m_idSeleccionado = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(517714632, 1883177296, 956717476), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            LimpiarDatos()
            Obtener_DesdeTalviVan()
            MostrarEstatusUsuario(TextBox_Correo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Loads the current row into the fields. The combo is positioned by finding the row's serial
    ''' in terminalesDispoCN; FindIndex returns -1 for an unknown serial, which leaves the combo
    ''' empty. Names come from the local employee table through Presentar_NombreApellido, and the
    ''' e-mail comes from the row.
    ''' </summary>
    Public Sub Obtener_DesdeTalviVan()
        If DataGridView_EmpleadosIntegrados.RowCount > 0 Then
            m_idSeleccionado = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(2043789262, 1883177216, 956717476), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            LimpiarDatos()
            m_serieSeleccionada = String.Empty
            m_indiceSeleccionado = 0
            m_serieSeleccionada = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(947599989, 1883177244, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            m_indiceSeleccionado = terminalesDispoCN.FindIndex(Function(p) p.serieTerminal = m_serieSeleccionada)
            ComboBox_Terminales.SelectedIndex = m_indiceSeleccionado
            TextBox_PinEmpleado.Text = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1043539038, 1883177318, 956717478), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            Presentar_NombreApellido()
            TextBox_Correo.Text = CStr(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(955629837, 1883177332, 956717490), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
            ' The password box gets a fixed text, not the stored password. Edit mode clears it, so
            ' an edit needs the password typed again.
            TextBox_Contrasena.Text = ResourceDecoder10.DecryptResource10(375578871, 1883177342, 956717478)
        End If
    End Sub

    ''' <summary>
    ''' Searches the local employee table in order for the row's pin. The first match fills the name
    ''' box and the two surnames joined; no match leaves the boxes as LimpiarDatos cleared them.
    ''' </summary>
    Public Sub Presentar_NombreApellido()
        Dim pinSeleccionado As Integer = CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1370246305, 1883177366, 956717478), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value)
        Dim pinEmpleado As Integer
        For Each filaEmpleado As DataRow In vg_cargar_grid_ds.Tables(target_dt_TCEmpleados).Rows
            pinEmpleado = CInt(filaEmpleado(ResourceDecoder10.DecryptResource10(1010926424, 1883177470, 956717448)))
            If pinSeleccionado = pinEmpleado Then
                TextBox_NombreEmpleado.Text = CStr(filaEmpleado(ResourceDecoder10.DecryptResource10(979665414, 1883177410, 956717484)))
                TextBox_ApellidoEmpleado.Text = CStr(filaEmpleado(ResourceDecoder10.DecryptResource10(1614954891, 1883177252, 956717502)) & ResourceDecoder10.DecryptResource10(1642088449, 1883177250, 956717474) & filaEmpleado(ResourceDecoder10.DecryptResource10(1811412256, 1883177220, 956717502)))
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps the combo position to its serial through the index stored in each terminalesDispoCN
    ''' entry, which equals the combo position. ValidarDatos rejects an empty combo before the save
    ''' paths reach this. The trimmed result is also kept in m_serieTerminal.
    ''' </summary>
    Public Function ObtenerSerieTerminal_Seleccionada() As String
        m_indiceTerminal = 0
        m_serieTerminal = String.Empty
        m_indiceTerminal = ComboBox_Terminales.SelectedIndex
        m_serieTerminal = terminalesDispoCN.Find(Function(p) p.index = m_indiceTerminal).serieTerminal.ToString()
        Return Trim(m_serieTerminal)
    End Function

    ''' <summary>
    ''' Encrypts the current password text with EncriptaClave and trims the result; the plain text
    ''' is still used separately for the user record and the e-mail.
    ''' </summary>
    Public Function ObtenerContrasenaEncriptada() As String
        m_contrasenaEncriptada = String.Empty
        m_contrasenaEncriptada = Funciones.EncriptaClave(TextBox_Contrasena.Text)
        Return Trim(m_contrasenaEncriptada)
    End Function

    ''' <summary>
    ''' Saves a new assignment; each stage runs only if the previous one succeeded, and each failure
    ''' shows its own message. ValidarRegistroEmpleado may already create or update the employee
    ''' before the quota check; the user, detail and link steps follow. On full success it mails the
    ''' credentials, stores the e-mail locally and raises asignados by one. Once ValidarDatos has
    ''' passed, the screen reloads whatever the outcome; a failed ValidarDatos leaves the form in
    ''' entry mode for correction.
    ''' </summary>
    Public Sub Guardar()
        If ValidarDatos() Then
            If ValidarRegistroEmpleado() Then
                ' Availability comes from the last Actualizar_AccesosDisponibles_Api; at 0 the
                ' assignment is blocked.
                If m_accesosDisponibles > 0 Then
                    If ValidarProcesosUsuarioEmpleado() Then
                        If RegistrarDetAccMovil() Then
                            If ActivarInactivar_Modificar_Empleado_AccMovil(ResourceDecoder10.DecryptResource10(1552492872, 1883178098, 956717486)) Then
                                MsgBox(ResourceDecoder10.DecryptResource10(473293760, 1883178076, 956717446), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1338589437, 1883177900, 956717488))
                                EnviarCorreo_Empleado()
                                ActualizarCorreoEmpleado(True)
                                IncrementarAsignados()
                            Else
                                MsgBox(ResourceDecoder10.DecryptResource10(780345010, 1883177976, 956717556), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1664651154, 1883177928, 956717488))
                            End If
                        Else
                            MsgBox(ResourceDecoder10.DecryptResource10(581834471, 1883177754, 956717550), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1155999355, 1883177834, 956717488))
                        End If
                    Else
                        MsgBox(ResourceDecoder10.DecryptResource10(1912757278, 1883177658, 956717552), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1123899500, 1883177610, 956717488))
                    End If
                Else
                    MsgBox(ResourceDecoder10.DecryptResource10(2088711732, 1883177516, 956717566), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1684294783, 1883177532, 956717488))
                End If
            Else
                MsgBox(ResourceDecoder10.DecryptResource10(446275908, 1883177544, 956717556), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1285542701, 1883177560, 956717488))
            End If
            LimpiarDatos()
            RefrescaDataSet()
            Actualizar_AccesosDisponibles_Api()
            Poblar_ComboBoxTerminales()
            Poblar_DatagridViewEmpleados()
            HabilitarControles(ResourceDecoder10.DecryptResource10(1532984080, 1883177356, 956717452))
        End If
    End Sub

    ''' <summary>
    ''' Saves an edit. AndAlso stops at the first False in this order: inputs, employee record,
    ''' login user. A user failure can therefore leave the employee already updated. Unlike Guardar,
    ''' the reload runs even when ValidarDatos fails, which ends edit mode and clears the typed
    ''' changes.
    ''' </summary>
    Public Sub Modificar()
        If ValidarDatos() AndAlso ActivarInactivar_Modificar_Empleado_AccMovil(ResourceDecoder10.DecryptResource10(173082588, 1883178178, 956717490)) AndAlso ValidarProcesosUsuarioEmpleado() Then
            MsgBox(ResourceDecoder10.DecryptResource10(1433458622, 1883178028, 956717446), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(2008375020, 1883178044, 956717488))
            EnviarCorreo_Empleado()
            ActualizarCorreoEmpleado(False)
        End If
        LimpiarDatos()
        RefrescaDataSet()
        Actualizar_AccesosDisponibles_Api()
        Poblar_ComboBoxTerminales()
        Poblar_DatagridViewEmpleados()
        HabilitarControles(ResourceDecoder10.DecryptResource10(1289857673, 1883178080, 956717452))
        m_modoModificar = False
    End Sub

    ''' <summary>
    ''' Removes an employee's mobile access. The user is deactivated first through
    ''' ValidarProcesosUsuarioEmpleado, which relies on m_modoEliminar set by the caller; its result
    ''' is ignored. Any GPS location for the row is deleted next. Then the employee is unlinked;
    ''' only a successful unlink frees the detail row, and only a freed row lowers asignados.
    ''' </summary>
    Public Sub Eliminar()
        If DataGridView_EmpleadosIntegrados.CurrentRow.Index <= -1 Then
            MsgBox(ResourceDecoder10.DecryptResource10(1586848585, 1883178360, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1845674751, 1883178312, 956717488))
            Exit Sub
        End If
        ' The lookup is keyed by the serial id and a value from the current row; Nothing means the
        ' row has no location record.
        selectedUBI = ubicacionGPS.ObtenerUbicacionGPS(modVariables.Api_Resources.jwtoken, m_idSerie, CInt(DataGridView_EmpleadosIntegrados(ResourceDecoder10.DecryptResource10(1137033129, 1883178148, 956717492), DataGridView_EmpleadosIntegrados.CurrentRow.Index).Value))
        Set_Variables()
        ValidarProcesosUsuarioEmpleado()
        If selectedUBI IsNot Nothing Then
            EliminarUbicacionGPS()
        End If
        If ActivarInactivar_Modificar_Empleado_AccMovil(ResourceDecoder10.DecryptResource10(572069229, 1883178162, 956717490)) Then
            MsgBox(ResourceDecoder10.DecryptResource10(479277985, 1883178212, 956717454), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(520957515, 1883178228, 956717488))
            If LiberarDetAccMovil() Then
                DecrementarAsignados()
            End If
        End If
        ' The quota reload runs whatever the unlink result was.
        Actualizar_AccesosDisponibles_Api()
    End Sub

    ''' <summary>
    ''' Disables every toolbar button and input. HabilitarControles sets ReadOnly rather than
    ''' Enabled on the text boxes, so text boxes disabled here stay disabled while the form is open.
    ''' </summary>
    Public Sub bloquearControlesGUI()
        tsbNuevo.Enabled = False
        tsbModificar.Enabled = False
        tsbInactivarEliminar.Enabled = False
        tsbGrabar.Enabled = False
        tsbCancelar.Enabled = False
        tsbActivar.Enabled = False
        ComboBox_Terminales.Enabled = False
        TextBox_PinEmpleado.Enabled = False
        TextBox_NombreEmpleado.Enabled = False
        TextBox_ApellidoEmpleado.Enabled = False
        TextBox_Correo.Enabled = False
        TextBox_Contrasena.Enabled = False
    End Sub

    ''' <summary>
    ''' Mails the pin and the plain password from the box, only when the option is on, so it must
    ''' run before LimpiarDatos empties the box. The SMTP client is fetched again for each send.
    ''' </summary>
    Public Sub EnviarCorreo_Empleado()
        If m_enviarCorreo Then
            envioCorreo.smtp_Class = Mod_LoadSMTPClient.Get_SMTPClient()
            envioCorreo.Send_CorreoContrasena(m_pin, TextBox_Correo.Text.Trim(), TextBox_Contrasena.Text, False)
        End If
    End Sub

    ''' <summary>
    ''' Writes the typed e-mail into the local employee record. Each pair of branches runs the same
    ''' update, so only modo matters. True updates with m_pin from the pick; False first reloads the
    ''' row fields with Set_Variables, so m_pin is the edited row's. The function returns the
    ''' default False, and callers ignore it.
    ''' </summary>
    Private Function ActualizarCorreoEmpleado(ByRef modo As Boolean) As Boolean
        Dim resultado As Boolean
        If modo And m_correoEmpleado = TextBox_Correo.Text.Trim() Then
            ActualizarCorreoLocal_Nuevo()
        ElseIf modo And m_correoEmpleado <> TextBox_Correo.Text.Trim() Then
            ActualizarCorreoLocal_Nuevo()
        Else
            Set_Variables()
            m_correoNuevo = TextBox_Correo.Text.Trim()
            If m_nsUsuario = m_correoNuevo Then
                ActualizarCorreoLocal()
            Else
                ActualizarCorreoLocal()
            End If
        End If
        Return resultado
    End Function

    Private Sub ActualizarCorreoLocal_Nuevo()
        m_correoNuevo = TextBox_Correo.Text.Trim()
        modLMDs.Ejecutar_Afectacion(ResourceDecoder10.DecryptResource10(192761816, 1883178436, 956717506) & m_correoNuevo.Replace("'", "''") & ResourceDecoder10.DecryptResource10(1069524079, 1883178246, 956717470) & CStr(m_pin), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder10.DecryptResource10(2022681414, 1883178242, 956717476), True)
    End Sub

    ''' <summary>
    ''' Same statement shape as ActualizarCorreoLocal_Nuevo, but it uses m_correoNuevo as the caller
    ''' set it instead of reading the box.
    ''' </summary>
    Private Sub ActualizarCorreoLocal()
        modLMDs.Ejecutar_Afectacion(ResourceDecoder10.DecryptResource10(332445287, 1883178520, 956717506) & m_correoNuevo.Replace("'", "''") & ResourceDecoder10.DecryptResource10(858681711, 1883178586, 956717470) & CStr(m_pin), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ResourceDecoder10.DecryptResource10(550511756, 1883178406, 956717476), True)
    End Sub

    ''' <summary>
    ''' Adds one to asignados in memory before the write, so 7 becomes 8. If the call fails, the
    ''' in-memory 8 remains until the next Actualizar_AccesosDisponibles_Api reloads the record.
    ''' </summary>
    Private Function IncrementarAsignados() As Boolean
        selectedAM.asignados += 1
        Return ftcAccMovil.ActualizarAccMovil(modVariables.Api_Resources.jwtoken, selectedAM)
    End Function

    ''' <summary>
    ''' Mirror of IncrementarAsignados: 8 becomes 7 locally, then the whole record is sent.
    ''' </summary>
    Private Function DecrementarAsignados() As Boolean
        selectedAM.asignados -= 1
        Return ftcAccMovil.ActualizarAccMovil(modVariables.Api_Resources.jwtoken, selectedAM)
    End Function

    ''' <summary>
    ''' Hides each grid row whose pin is missing from the local employee table, comparing every grid
    ''' row with every local row. m_sinEmpleadosVisibles ends True only if every row was hidden.
    ''' Convert.ToUInt32 throws OverflowException on a negative pin, and CInt throws on values above
    ''' Int32.MaxValue.
    ''' </summary>
    Public Sub ComparacionEmpleados_NubeActivosMovil()
        m_sinEmpleadosVisibles = True
        For Each filaGrid As DataGridViewRow In DataGridView_EmpleadosIntegrados.Rows
            Dim pinGrid, encontrado As Integer
            encontrado = 0
            pinGrid = Convert.ToInt32(filaGrid.Cells(ResourceDecoder10.DecryptResource10(264764521, 1883178736, 956717478)).Value.ToString())
            For Each filaEmpleado As DataRow In vg_cargar_grid_ds.Tables(target_dt_TCEmpleados).Rows
                If CInt(Convert.ToUInt32(filaEmpleado(ResourceDecoder10.DecryptResource10(1390155323, 1883178746, 956717478)))) = pinGrid Then
                    encontrado = 1
                    Exit For
                End If
            Next
            If encontrado = 0 Then
                ' Binding is suspended around the change because a DataGridView refuses to hide
                ' the row the CurrencyManager holds as current; suspending and resuming lets any
                ' row be hidden.
                Dim cmGrid As CurrencyManager = CType(DataGridView_EmpleadosIntegrados.BindingContext(DataGridView_EmpleadosIntegrados.DataSource), CurrencyManager)
                cmGrid.SuspendBinding()
                DataGridView_EmpleadosIntegrados.Rows(filaGrid.Index).Visible = False
                cmGrid.ResumeBinding()
            ElseIf encontrado > 0 Then
                m_sinEmpleadosVisibles = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Switches to the entry layout and clears the fields before the picker opens, so a cancelled
    ''' pick leaves empty inputs.
    ''' </summary>
    Private Sub tsbNuevo_Click(sender As Object, e As EventArgs) Handles tsbNuevo.Click
        HabilitarControles(ResourceDecoder10.DecryptResource10(508107591, 1883178742, 956717482))
        LimpiarDatos()
        SeleccionarEmpleado()
        CheckBox_EnviarCorreo.Enabled = True
    End Sub

    ''' <summary>
    ''' m_modoModificar, set by tsbModificar_Click, sends the save to Modificar; otherwise it is a
    ''' new assignment. The e-mail checkbox is locked again after either one.
    ''' </summary>
    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click
        If m_modoModificar Then
            Modificar()
        Else
            Guardar()
        End If
        DataGridView_EmpleadosIntegrados.Focus()
        DataGridView_EmpleadosIntegrados.ClearSelection()
        CheckBox_EnviarCorreo.Enabled = False
    End Sub

    ''' <summary>
    ''' Discards input and reloads everything; m_idSeleccionado returns to m_idVacio, so the next
    ''' click reloads even the same row.
    ''' </summary>
    Private Sub tsbCancelar_Click(sender As Object, e As EventArgs) Handles tsbCancelar.Click
        LimpiarDatos()
        m_idSeleccionado = m_idVacio
        RefrescaDataSet()
        Actualizar_AccesosDisponibles_Api()
        Poblar_ComboBoxTerminales()
        Poblar_DatagridViewEmpleados()
        DataGridView_EmpleadosIntegrados.ClearSelection()
        HabilitarControles(ResourceDecoder10.DecryptResource10(279316097, 1883178720, 956717452))
        CheckBox_EnviarCorreo.Enabled = False
    End Sub

    ''' <summary>
    ''' m_modoEliminar stays raised for the whole operation so ValidarProcesosUsuarioEmpleado only
    ''' deactivates, and it is lowered at the end on every path. A declined confirmation just
    ''' restores the toolbar layout.
    ''' </summary>
    Private Sub tsbInactivarEliminar_Click(sender As Object, e As EventArgs) Handles tsbInactivarEliminar.Click
        m_modoEliminar = True
        If DataGridView_EmpleadosIntegrados.SelectedRows.Count > 0 Then
            If MsgBox(ResourceDecoder10.DecryptResource10(704377591, 1883178804, 956717350), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceDecoder10.DecryptResource10(825079239, 1883178754, 956717490)) = MsgBoxResult.Yes Then
                Eliminar()
                RefrescaDataSet()
                Actualizar_AccesosDisponibles_Api()
                Poblar_ComboBoxTerminales()
                Poblar_DatagridViewEmpleados()
                DataGridView_EmpleadosIntegrados.Focus()
                DataGridView_EmpleadosIntegrados.ClearSelection()
            Else
                HabilitarControles(ResourceDecoder10.DecryptResource10(387509758, 1883178870, 956717452))
            End If
        Else
            MsgBox(ResourceDecoder10.DecryptResource10(999457131, 1883178668, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(61830932, 1883178684, 956717488))
        End If
        m_modoEliminar = False
    End Sub

    Private Sub DataGridView_EmpleadosIntegrados_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_EmpleadosIntegrados.CellEnter
    End Sub

    ''' <summary>
    ''' Edit mode needs a selected row. Set_Variables captures its ids, and the password box is
    ''' emptied so ValidarDatos requires a new password on save.
    ''' </summary>
    Private Sub tsbModificar_Click(sender As Object, e As EventArgs) Handles tsbModificar.Click
        If DataGridView_EmpleadosIntegrados.SelectedRows.Count > 0 Then
            If DataGridView_EmpleadosIntegrados.CurrentRow.Index <= -1 Then
                MsgBox(ResourceDecoder10.DecryptResource10(289977158, 1883191302, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(2078266256, 1883191318, 956717488))
            Else
                m_modoModificar = True
                HabilitarControles(ResourceDecoder10.DecryptResource10(307965484, 1883191396, 956717490))
                Set_Variables()
                TextBox_Contrasena.Text = String.Empty
            End If
        Else
            MsgBox(ResourceDecoder10.DecryptResource10(1596106510, 1883191386, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1205840397, 1883178922, 956717488))
        End If
        CheckBox_EnviarCorreo.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the mail settings dialog modally and disposes it afterwards; same body as
    ''' ToolStripMenuItem_AdministradorDeCorreo_Click.
    ''' </summary>
    Private Sub AdministradorDeCorreo_Click(sender As Object, e As EventArgs)
        Dim frmCorreo As New FrmAdministradorCorreo_Cliente()
        frmCorreo.ShowDialog()
        frmCorreo.Close()
        frmCorreo.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the current e-mail choice in the user settings and saves them; Load reads the value
    ''' back into m_enviarCorreo.
    ''' </summary>
    Private Sub FrmMovilAccesoMovil_FormClosing(sender As Object, e As FormClosingEventArgs)
        My.Settings.EnviarCorreo = m_enviarCorreo
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Turning the option on loads the SMTP client and checks its settings with
    ''' ValidarConfiguracionCorreo. On failure the box is unchecked, which raises this handler again
    ''' with False, and that run only stores the value.
    ''' </summary>
    Private Sub CheckBox_EnviarCorreo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_EnviarCorreo.CheckedChanged
        m_enviarCorreo = CheckBox_EnviarCorreo.Checked
        If m_enviarCorreo Then
            envioCorreo.smtp_Class = Mod_LoadSMTPClient.Get_SMTPClient()
            If Not fc_MailTC.ValidarConfiguracionCorreo(envioCorreo.smtp_Class) Then
                m_enviarCorreo = False
                CheckBox_EnviarCorreo.Checked = m_enviarCorreo
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem_AdministradorDeCorreo_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_AdministradorDeCorreo.Click
        Dim frmCorreo As New FrmAdministradorCorreo_Cliente()
        frmCorreo.ShowDialog()
        frmCorreo.Close()
        frmCorreo.Dispose()
    End Sub

    ''' <summary>
    ''' Menu entry for IntegracionMasiva, which ends with the full reload.
    ''' </summary>
    Private Sub IntegracionMasivaMovilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IntegracionMasivaMovilToolStripMenuItem.Click
        IntegracionMasiva()
    End Sub

    ''' <summary>
    ''' After a column sort the grid is rebound, so the pin-based hiding and the cleared selection
    ''' are applied again.
    ''' </summary>
    Private Sub DataGridView_EmpleadosIntegrados_Sorted(sender As Object, e As EventArgs) Handles DataGridView_EmpleadosIntegrados.Sorted
        Poblar_DatagridViewEmpleados()
    End Sub

    ''' <summary>
    ''' Mouse clicks on cells are what load the row into the fields.
    ''' </summary>
    Private Sub DataGridView_EmpleadosIntegrados_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView_EmpleadosIntegrados.CellMouseClick
        Seleccion_dgvEmpleados()
    End Sub

    Private Sub tsbActivar_Click(sender As Object, e As EventArgs) Handles tsbActivar.Click
        ActivarInactivarEmpleado()
    End Sub

    ''' <summary>
    ''' Toggles the selected employee's login user. m_modoActivar sends
    ''' ValidarProcesosUsuarioEmpleado to the toggle branch, and the message is chosen from the
    ''' status held in model_Usuario afterwards. MostrarEstatusUsuario then fetches the user again
    ''' by e-mail to refresh the icons. The counter reloads and the flag clears on every path.
    ''' </summary>
    Private Sub ActivarInactivarEmpleado()
        m_modoActivar = True
        If DataGridView_EmpleadosIntegrados.SelectedRows.Count > 0 Then
            If DataGridView_EmpleadosIntegrados.CurrentRow.Index <= -1 Then
                MsgBox(ResourceDecoder10.DecryptResource10(1733766486, 1883191738, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1660827162, 1883191690, 956717488))
            Else
                Set_Variables()
                ValidarProcesosUsuarioEmpleado()
                If f_modeloUsuario.model_Usuario.estatus = m_estatusActivo Then
                    MsgBox(ResourceDecoder10.DecryptResource10(495557647, 1883191774, 956717548), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1409865250, 1883191598, 956717488))
                    MostrarEstatusUsuario(TextBox_Correo.Text)
                ElseIf f_modeloUsuario.model_Usuario.estatus = m_estatusInactivo Then
                    MsgBox(ResourceDecoder10.DecryptResource10(1004140692, 1883191670, 956717544), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1967699684, 1883191622, 956717488))
                    MostrarEstatusUsuario(TextBox_Correo.Text)
                End If
            End If
        Else
            MsgBox(ResourceDecoder10.DecryptResource10(592097100, 1883191484, 956717466), MsgBoxStyle.Information, ResourceDecoder10.DecryptResource10(1516693053, 1883191436, 956717488))
        End If
        Actualizar_AccesosDisponibles_Api()
        m_modoActivar = False
    End Sub

    ''' <summary>
    ''' Looks the user up by e-mail and shows its status. Active puts the accept icon on the status
    ''' label and the decline icon on tsbActivar; anything else does the reverse. Exit Sub ends the
    ''' active case, so the lines after it run only otherwise.
    ''' </summary>
    Private Sub MostrarEstatusUsuario(correo As String)
        f_modeloUsuario.GetUsuarios(modVariables.Api_Resources.jwtoken, Nothing, correo, 0)
        If f_modeloUsuario.model_Usuario.estatus = m_estatusActivo Then
            tsbActivar.Text = ResourceDecoder10.DecryptResource10(74178650, 1883191838, 956717490)
            tsbActivar.Image = My.Resources.decline
            LblStatusEmpleadoPic.Image = My.Resources.accept
            lblACIN.Text = ResourceDecoder10.DecryptResource10(653636238, 1883191906, 956717484)
            Exit Sub
        End If
        tsbActivar.Text = ResourceDecoder10.DecryptResource10(1609701638, 1883191924, 956717486)
        tsbActivar.Image = My.Resources.accept
        LblStatusEmpleadoPic.Image = My.Resources.decline
        lblACIN.Text = ResourceDecoder10.DecryptResource10(1999345044, 1883191876, 956717488)
    End Sub

    ''' <summary>
    ''' Modal zone dialog, disposed after it closes.
    ''' </summary>
    Private Sub AbrirZonaEmpresa()
        Dim frmZona As New FrmMovilZonaEmpresa()
        frmZona.ShowDialog()
        frmZona.Dispose()
    End Sub

    ''' <summary>
    ''' selectedUBI has no declared type here, so CallByName reads a property by name at run time;
    ''' the value is converted to the Integer id the delete call takes.
    ''' </summary>
    Private Sub EliminarUbicacionGPS()
        ubicacionGPS.EliminarUbicacionGPS(modVariables.Api_Resources.jwtoken, CInt(CallByName(selectedUBI, ResourceDecoder10.DecryptResource10(595412825, 1883191808, 956717476), CallType.Get)))
    End Sub

    Private Sub CreaciónDeZonaMovilEmpresarialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreaciónDeZonaMovilEmpresarialToolStripMenuItem.Click
        AbrirZonaEmpresa()
    End Sub

    Private Sub IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IntegraciónDeEmpledosAZonaMóvilToolStripMenuItem.Click
        AbrirIntegracionEmpleadosZona()
    End Sub

    Private Sub AbrirIntegracionEmpleadosZona()
        Dim frmIntegracion As New FrmIntegracionEmpleadosZonaMóvil()
        frmIntegracion.ShowDialog()
        frmIntegracion.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the per-employee zone dialog modally and disposes it after it closes.
    ''' </summary>
    Private Sub CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreaciónDeZonaMovilPorEmpleadoToolStripMenuItem.Click
        Dim frmZona As New FrmMovilZonaEmpleado()
        frmZona.ShowDialog()
        frmZona.Dispose()
    End Sub

    ''' <summary>
    ''' Opens help through RutasTempoAyuda with two fixed arguments.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim ayuda As New RutasTempoAyuda()
        ayuda.ruta_tempoayuda(ResourceDecoder10.DecryptResource10(813900527, 1883191442, 956717482), ResourceDecoder10.DecryptResource10(793126885, 1883191488, 956717458))
    End Sub
End Class
End Namespace
