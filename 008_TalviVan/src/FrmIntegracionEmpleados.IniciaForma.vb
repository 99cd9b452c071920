' Sets up the employee integration form. IniciaForma loads the data, builds the device menu, fills
' the controls, and applies visibility and permission rules. The Load and Shown handlers centre
' the form and enforce the licence limit. RefrescaDataSet runs one batched query into
' _employeeDataSet and two more employee queries, binds a filtered DataView of the first table to
' the grid, and updates the record counter. Later steps read _employeeDataSet by table index, so
' RefrescaDataSet must run first, and the order of its statements decides which table each index
' reaches. Key handlers turn Enter into Tab and map F3 to F5 to employee searches; the close
' handlers release the bound view.
Namespace TalviVan
Partial Public Class FrmIntegracionEmpleados
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by RefrescaDataSet from the _consultaEmpleados query. Despite the name, it does not
    ''' hold the _consultaEmpleadosAuxiliar result.
    ''' </summary>
    Private _dataSetEmpleadosAuxiliar As DataSet
    ''' <summary>
    ''' Filled by RefrescaDataSet from the _consultaEmpleadosAuxiliar query.
    ''' </summary>
    Private _dataSetEmpleadosExtra As DataSet
    ''' <summary>
    ''' The view bound to the grid over table 0 of _employeeDataSet. It is disposed and cleared in
    ''' LiberaVistaAlCerrar.
    ''' </summary>
    Private _filteredView As DataView

    Public Sub IniciaForma()
        Try
            Me.Cursor = Cursors.WaitCursor

            ' The filter is assigned before any later step, so the filter-dependent code in
            ' RefrescaDataSet and the F3–F5 check in TecladoAccionesForma see it.
            Me._currentFilter = ResourceStringLibrary.GetDecodedText(953387683, 757907706, 1511038857)

            ' Must come before CreaMenuDispositivos, which reads a table of the _employeeDataSet
            ' built here.
            RefrescaDataSet()
            ' Adds one menu item per row of table 9. If RefrescaDataSet failed and the dataset is
            ' missing, this line throws and control jumps to the Catch below.
            CreaMenuDispositivos(Me._employeeDataSet.Tables(9))
            Me.dtpFechaNac.Value = Today

            LlenaCombos()

            MuestraOpcionesContpaq()
            OcultaImportacion()
            LoadSelectedEmployee()

            ' versalarios must run before the visibility block below because it is the only place
            ' that sets _muestraSalarios.
            versalarios()
            ' Starts with the employee fields read-only; only the salary controls are toggled
            ' further down.
            SetEmployeeFieldsEditable(False)

            If Me._muestraSalarios = False Then
                Me.Label33.Visible = False
                Me.Label34.Visible = False
                Me.txtSueldoDiario.Visible = False
                Me.txtSueldoIntegrado.Visible = False
            Else
                Me.Label33.Visible = True
                Me.Label34.Visible = True
                Me.txtSueldoDiario.Visible = True
                Me.txtSueldoIntegrado.Visible = True
            End If

            privilegios()

            Me.lblAplicaEnChecador.Visible = False

            ' Lets pending window messages run so the visibility changes are processed before the
            ' cursor is restored.
            My.Application.DoEvents()

            Me.Cursor = Cursors.Default

            ClearMemory()

        Catch ex As Exception

            LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1926031379, 757907706, 1511038853))

        End Try

    End Sub

    Private Sub CentrarForma(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The sum works out to a centred top plus 28 pixels. For example, a 1040-pixel working
        ' area and a 600-pixel form give (1040+28-600+28)/2 = 248, against 220 for exact centring.
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2)
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        ClearMemory()

    End Sub

    ''' <summary>
    ''' Runs on Shown, after the grid has been filled by IniciaForma, so RowCount reflects the
    ''' loaded data.
    ''' </summary>
    Private Sub ValidaLicenciaAlCargar(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

            Me.tsmiActualizar.ToolTipText = "La opción modifica el registro en " & ini_Ad.NombreDelSistemaDeNominas

            If Me.dgvEmpleadosSegunFiltro.RowCount > 0 Then

                ' Compares the first cell of table 2 with the licensed limit. For example, 120
                ' against a limit of 100 shows the warning and closes the form; 100 against 100
                ' lets it stay open.
                If CInt(Me._employeeDataSet.Tables(2).Rows(0)(0)) > CInt(ini_Ad.LicNoUsuarios) Then
                    MsgBox("No es posible abrir el formulario, desde la navegación rápida.- Sobrepasa los empleados registrados en la licencia", MsgBoxStyle.Exclamation, ResourceStringLibrary.GetDecodedText(48852651, 757907702, 1511038869))
                    Me.Close()
                    ClearMemory()
                    ' Exit Sub skips the grid colouring, focus and mode setup below, since the
                    ' form is already closing.
                    Exit Sub
                End If

                ColorearGRILLA(Me.dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)

            End If

            Me.dgvEmpleadosSegunFiltro.AccessibleDescription = String.Empty

            Me.dgvEmpleadosSegunFiltro.Select()

            ApplyNorrivoMode()

            ClearMemory()

        Catch ex As Exception

            LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1736551724, 757907702, 1511038853))

        End Try
    End Sub

    Public Sub privilegios()

        ' The menu item that jumps to the schedule is enabled only when the permission check
        ' returns True.
        If RevisarMenuUsuario("Integracion de Empleados", ResourceStringLibrary.GetDecodedText(76329504, 757907486, 1511038869)) = False Then

            tsmiIrAlHorario.Enabled = False

        Else

            tsmiIrAlHorario.Enabled = True

        End If

    End Sub

    Public Sub versalarios()
        Dim dvaux As DataView
        ' The current user's id is concatenated straight into the statement text. Salaries are
        ' shown when this query returns at least one row for that user.
        Dim sqlaux As String = "Select sueldodiario from depersonasdependencias where idpersona = " & gl_Ad.idUsuario

        dvaux = New DataView(Obtener_dsDeSQL(sqlaux, ResourceStringLibrary.GetDecodedText(893225264, 757907966, 1511038853), ResourceStringLibrary.GetDecodedText(962539491, 757907966, 1511038853), ResourceStringLibrary.GetDecodedText(526362850, 757907966, 1511038853), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "sueldodiario", DataViewRowState.CurrentRows)

        ' _muestraSalarios is only ever set to True in this code, so once set it stays set for the
        ' life of the form.
        If dvaux.Count > 0 Then
            _muestraSalarios = True
        End If

    End Sub

    Private Sub TecladoAccionesForma(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            ' Moves focus forward on Enter. SuprimeEnter then marks the matching carriage-return
            ' KeyPress as handled, so the Enter character itself is not processed further.
            If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")

            ' The searches are active only when a filter is set and it differs from the one
            ' literal value excluded here. VB's And evaluates both comparisons.
            If Me._currentFilter <> "Cancun" And Me._currentFilter <> "" Then

                If e.KeyCode = Keys.F3 Then SearchAndFocusEmployee(ResourceStringLibrary.GetDecodedText(289872450, 757909030, 1511038849))
                If e.KeyCode = Keys.F4 Then SearchAndFocusEmployee(ResourceStringLibrary.GetDecodedText(1167450081, 757909026, 1511038849))
                If e.KeyCode = Keys.F5 Then SearchAndFocusEmployee(ResourceStringLibrary.GetDecodedText(710709832, 757909038, 1511038849))

            End If

        Catch ex As Exception

            LanzarFormaDeExcepciones(ex, ResourceStringLibrary.GetDecodedText(1314208010, 757909038, 1511038853))

        End Try
    End Sub

    Private Sub SuprimeEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If (e.KeyChar = ControlChars.Cr) Then
            e.Handled = True
        End If
    End Sub

    Private Sub AlCerrando(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ClearMemory()

    End Sub

    Private Sub LiberaVistaAlCerrar(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' FormClosed fires after FormClosing, so the bound view is released only once the close
        ' has gone ahead.
        If Me._filteredView IsNot Nothing Then Me._filteredView.Dispose()
        Me._filteredView = Nothing
        ClearMemory()

    End Sub

    Public Sub RefrescaDataSet()
        Try

            ' Builds a single batch from ten SELECT_Extraccion calls joined by separator strings.
            ' The table index code elsewhere reads from the resulting dataset (2 for the licence
            ' count, 9 for devices) depends on the order of these statements.
            _consultaSql = SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(1360849836, 757909610, 1511038917), ResourceStringLibrary.GetDecodedText(1280969249, 757909744, 1511038947) & gl_Ad.QueryEmpleados, ResourceStringLibrary.GetDecodedText(974359633, 757909740, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(1482325346, 757909738, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(184211284, 757910280, 1511038875), ResourceStringLibrary.GetDecodedText(1899702397, 757910364, 1511038889) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada) & ResourceStringLibrary.GetDecodedText(758237345, 757910392, 1511038881), ResourceStringLibrary.GetDecodedText(1443281345, 757910416, 1511038877), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(1671032260, 757910430, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(311064788, 757910482, 1511038905), ResourceStringLibrary.GetDecodedText(2015071919, 757910482, 1511038853), ResourceStringLibrary.GetDecodedText(344979400, 757910482, 1511038853), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(2029545033, 757910488, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(139506701, 757910024, 1511038933), ResourceStringLibrary.GetDecodedText(785000882, 757910024, 1511038853), ResourceStringLibrary.GetDecodedText(649994913, 757910024, 1511038853), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(548569581, 757910070, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(1835029527, 757910056, 1511038879), ResourceStringLibrary.GetDecodedText(1814670660, 757910168, 1511038933) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), ResourceStringLibrary.GetDecodedText(987151869, 757910196, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(961513865, 757910194, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(574707468, 757910228, 1511038879), ResourceStringLibrary.GetDecodedText(1026991511, 757908740, 1511038933) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), ResourceStringLibrary.GetDecodedText(868674283, 757908784, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(978098187, 757908798, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(1770476998, 757908780, 1511038859), ResourceStringLibrary.GetDecodedText(735309360, 757908892, 1511038933) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), ResourceStringLibrary.GetDecodedText(1468006522, 757908872, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(219101876, 757908918, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(1095566375, 757908920, 1511038863), ResourceStringLibrary.GetDecodedText(1651403178, 757908968, 1511038933) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), ResourceStringLibrary.GetDecodedText(1390343400, 757908484, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(2029684924, 757908482, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(1079876009, 757908536, 1511038867), ResourceStringLibrary.GetDecodedText(1189146485, 757908584, 1511038933) & CStr(gl_Ad.IdEmpresaRegistradaSeleccionada), ResourceStringLibrary.GetDecodedText(959975818, 757908612, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(344782702, 757908610, 1511038851)
            _consultaSql &= SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(1308022718, 757908670, 1511038865), ResourceStringLibrary.GetDecodedText(1146195316, 757908688, 1511038879), ResourceStringLibrary.GetDecodedText(1428279653, 757908688, 1511038853), ini_Ad.NombreDelSistemaChecador)
            _consultaSql &= ResourceStringLibrary.GetDecodedText(1269077870, 757908700, 1511038849)

            _consultaEmpleados = SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(364513812, 757908726, 1511038879), ResourceStringLibrary.GetDecodedText(2085532601, 757909340, 1511038947) & gl_Ad.QueryEmpleados, ResourceStringLibrary.GetDecodedText(2047478372, 757909320, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaEmpleados &= ResourceStringLibrary.GetDecodedText(1103673416, 757909364, 1511038849)

            _consultaEmpleadosAuxiliar = SELECT_Extraccion(ResourceStringLibrary.GetDecodedText(421409673, 757909352, 1511038873), ResourceStringLibrary.GetDecodedText(1227500491, 757909494, 1511038947) & gl_Ad.QueryEmpleados, ResourceStringLibrary.GetDecodedText(640466164, 757909474, 1511038865), ini_Ad.NombreDelSistemaChecador)
            _consultaEmpleadosAuxiliar &= ResourceStringLibrary.GetDecodedText(44091511, 757909486, 1511038849)

            ' The batched query becomes _employeeDataSet. The next two lines load the plain and
            ' auxiliary employee queries into their own datasets.
            Me._employeeDataSet = Obtener_dsDeSQL(_consultaSql, ResourceStringLibrary.GetDecodedText(510628939, 757909486, 1511038853), ResourceStringLibrary.GetDecodedText(1918615055, 757909486, 1511038853), ResourceStringLibrary.GetDecodedText(1602969983, 757909486, 1511038853), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            Me._dataSetEmpleadosAuxiliar = Obtener_dsDeSQL(_consultaEmpleados, ResourceStringLibrary.GetDecodedText(273036729, 757909486, 1511038853), ResourceStringLibrary.GetDecodedText(1880869585, 757909486, 1511038853), ResourceStringLibrary.GetDecodedText(1200591265, 757909486, 1511038853), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            Me._dataSetEmpleadosExtra = Obtener_dsDeSQL(_consultaEmpleadosAuxiliar, ResourceStringLibrary.GetDecodedText(474898987, 757909486, 1511038853), ResourceStringLibrary.GetDecodedText(29734053, 757909486, 1511038853), ResourceStringLibrary.GetDecodedText(1263660214, 757909486, 1511038853), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

            ' The row filter comes from ObtenerFiltroEmpleados, so the grid shows only the rows of
            ' table 0 that match the current filter state.
            Me._filteredView = New DataView(Me._employeeDataSet.Tables(0), ObtenerFiltroEmpleados(), ResourceStringLibrary.GetDecodedText(562281514, 757909486, 1511038853), DataViewRowState.CurrentRows)

            Me.dgvEmpleadosSegunFiltro.DataSource = Me._filteredView

            Me.dgvEmpleadosSegunFiltro.Refresh()

            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEmpleadosSegunFiltro, ResourceStringLibrary.GetDecodedText(1251855827, 757909020, 1511038859))

            ColorearGRILLA(Me.dgvEmpleadosSegunFiltro, Color.White, Color.Lavender)
            ' Format with an empty format string turns the grid's row count into its plain text
            ' form.
            Me.tsslNumeroDeRegistros.Text = Format(Me.dgvEmpleadosSegunFiltro.Rows.Count, "")

            ApplyFilterStateToControls()

            ClearMemory()

        Catch ex As Exception

            ' The batch text is passed as the error context. If the failure happened partway
            ' through building it, the context holds only the statements built up to that point.
            LanzarFormaDeExcepciones(ex, _consultaSql)

        End Try
    End Sub

    ''' <summary>
    ''' Each row must supply Nombre and IdDispositivo. CStr on a DBNull Nombre throws
    ''' InvalidCastException, which is caught by the caller's handler when called from IniciaForma.
    ''' Calling this twice adds duplicate items.
    ''' </summary>
    Private Sub CreaMenuDispositivos(ByVal pDispositivos As DataTable)

        For Each dr As DataRow In pDispositivos.Rows

            Dim tlsMenu As New ToolStripMenuItem() With {
                .Text = CStr(dr("Nombre")),
                .Tag = dr("IdDispositivo"),
                .ToolTipText = CStr("Enviar Empleado a " & dr("Nombre")),
                .Image = My.Resources.transmit
            }

            ' The item's Tag carries the device id that TransfiereADispositivo reads back from the
            ' sender.
            AddHandler tlsMenu.Click, AddressOf Me.TransfiereADispositivo
            Me.tsbAcciones.DropDownItems.Add(tlsMenu)

        Next

    End Sub

    Private Sub TransfiereADispositivo(ByVal sender As System.Windows.Forms.ToolStripMenuItem, ByVal e As System.EventArgs)
        ' Takes the device id from the clicked item's Tag and the employee id from the label, and
        ' shows the text returned by the transfer. CInt throws if the label is empty or not
        ' numeric, and no handler here catches it.
        MessageBox.Show(TransferirEmpleadoHaciaDispositivoBiometrico(CInt(sender.Tag), CInt(lblIdEmpleadoRegistrado.Text), True), "ZKTeco", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub MuestraOpcionesContpaq()
        ' All three update and bulk-integration items follow the same global membership flag, so
        ' they always appear or hide together.
        Me.tsmiIntegracionMasivaEmpleados.Visible = gl_Ad.PerteneceAContpaq
        Me.tssActualizar.Visible = gl_Ad.PerteneceAContpaq
        Me.tsmiActualizar.Visible = gl_Ad.PerteneceAContpaq

    End Sub

    Private Sub OcultaImportacion()
        ' Hides the import item if either global flag applies. Nothing here makes it visible
        ' again.
        If gl_Ad.PerteneceAContpaq = True Or gl_Ad.PerteneceANorrivo = 1 Then
            Me.ImportaciónEmpleadosToolStripMenuItem.Visible = False
        End If

    End Sub
End Class
End Namespace
