' Lets the user pick one company from the database for integration through an external API, once
' that API's credentials are configured. The config button opens the maintenance dialog and, if a
' client id is then present, enables the sync and pick buttons and loads the grid from a stored
' procedure into the shared dataset ds. The sync button asks the API for companies and reloads the
' grid. Picking by button or double-click checks the current row's id against ds, copies the row
' into EmpresaAIntegrar, sets SeSelecciono and closes the form, so whoever opened it can read both
' fields afterwards.
Imports TempoMantenimiento
Imports VariablesDeIniciacion

Namespace TalviVan
Public Class FrmEmpresasExtP

    ''' <summary>
    ''' Filled only by ObtenerEmpresaAIntegrar from the grid's current row; it stays Nothing if the
    ''' form closes without a pick.
    ''' </summary>
    Public EmpresaAIntegrar As Model_Empresas_TC
    Dim ds As DataSet
    ''' <summary>
    ''' Starts False and only ObtenerEmpresaAIntegrar sets it True, so closing through
    ''' tsbSeleccionar or the window leaves it False.
    ''' </summary>
    Public SeSelecciono As Boolean

    Private Sub tsbSeleccionar_Click(sender As Object, e As EventArgs) Handles tsbSeleccionar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The sync and pick buttons only become usable here, after the dialog closes with a Client_ID
    ''' set; otherwise they keep their current state and the grid is not loaded.
    ''' </summary>
    Private Sub tsbConfig_Click(sender As Object, e As EventArgs) Handles tsbConfig.Click

        Dim f As New FrmMantenimientoExt
        f.IniciaForma(ini_Ad)
        f.ShowDialog(Me)

        If iniMANTExt.Client_ID <> Nothing Then
            ToolStripButton1.Enabled = True
            ToolStripButton2.Enabled = True
            MostrarDatosDeBaseDatos()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs)
        ToolStripButton1.Enabled = False
        ToolStripButton2.Enabled = False
        LeerIni_APINorrivo()
        If iniMANTExt.Client_ID <> Nothing Then
            ToolStripButton1.Enabled = True
            ToolStripButton2.Enabled = True
            MostrarDatosDeBaseDatos()
        End If
    End Sub
    Private Sub MostrarDatosDeBaseDatos()
        ' Replaces ds on every call, so f_InsEmpCia always checks against the latest load.
        ds = Obtener_dsDeSQL("spEmpExtP_CON", "Personal_Empresas", "CtlEmpExtP",
                    "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' Rows with idEmpresa of 0 or less stay in ds but are hidden from the grid, which lists
        ' the rest in ascending idEmpresa order.
        Dim dv As New DataView(ds.Tables(0), "idEmpresa > 0", "idEmpresa", DataViewRowState.CurrentRows)
        Me.dgvEmpresas.DataSource = dv
        ConfigurarDataGrid()
    End Sub
    ''' <summary>
    ''' Reads only the first row of the system configuration table and decrypts each column into the
    ''' matching iniMANTExt field, so the table must have at least one row or Rows(0) throws.
    ''' </summary>
    Private Sub LeerIni_APINorrivo()
        Dim dtIni As DataTable = csInicializacion.Obtener_ConfiguracionesSistema_TempoAPI
        Dim nrow As Integer = dtIni.Rows.Count

        'Ini api Personio
        iniMANTExt.Client_ID = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("Client_ID").ToString.Trim)
        iniMANTExt.Key_Secret = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("Key_Secret").ToString.Trim)
        iniMANTExt.Scopes = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("Scopes").ToString.Trim)
        iniMANTExt.Authority = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("Authority").ToString.Trim)
        iniMANTExt.Callback = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("Callback").ToString.Trim)
        iniMANTExt.Signin_Policy = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("Signin_Policy").ToString.Trim)
        iniMANTExt.Primary_key = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("PrimaryKey").ToString.Trim)
        iniMANTExt.Secondary_key = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("SecondaryKey").ToString.Trim)
        iniMANTExt.Base_address = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("BaseAddress").ToString.Trim)
        iniMANTExt.Usuario_Norrivo = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("UserOrMail").ToString.Trim)
        iniMANTExt.Clave_Norrivo = csFuncionesGenerales.Desencripta(dtIni.Rows(0)("ClavePer").ToString.Trim)

    End Sub
    ''' <summary>
    ''' Asks the external API for the companies using the stored token, base address and primary
    ''' key, then reloads the grid from the database.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim funEmpresas As New FunNorrivo_Empresas
        Dim respuesta As String = String.Empty

        ' The async call runs on a pool thread and Wait blocks the UI until it finishes, so the
        ' message and the reload come only after it completes.
        Task.Run(Async Function()
                     respuesta = Await funEmpresas.ObtenerEmpresas(iniMANTExt.tokenAut, iniMANTExt.Base_address, iniMANTExt.Primary_key)
                 End Function).Wait()

        MsgBox("Listo, empresas actualizadas.", MsgBoxStyle.Information)
        MostrarDatosDeBaseDatos()

        Exit Sub
    End Sub

    ''' <summary>
    ''' Hides columns 0, 1 and 5 to 10 by position, leaving 2, 3 and 4 visible, which
    ''' ObtenerEmpresaAIntegrar reads as name, alias and RFC; this relies on the stored procedure's
    ''' column order.
    ''' </summary>
    Private Sub ConfigurarDataGrid()
        If Me.dgvEmpresas.Columns.Count > 0 Then
            Me.dgvEmpresas.Columns(0).Visible = False
            Me.dgvEmpresas.Columns(1).Visible = False
            Me.dgvEmpresas.Columns(5).Visible = False
            Me.dgvEmpresas.Columns(6).Visible = False
            Me.dgvEmpresas.Columns(7).Visible = False
            Me.dgvEmpresas.Columns(8).Visible = False
            Me.dgvEmpresas.Columns(9).Visible = False
            Me.dgvEmpresas.Columns(10).Visible = False
            Me.dgvEmpresas.Columns(2).Width = 250
        End If
    End Sub

    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        If Me.dgvEmpresas.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ninguna empresa.")
            Exit Sub
        End If

        ' Column 0 holds idEmpresa; the current row is used, not necessarily the first of
        ' SelectedRows.
        Dim idempresa As String = Me.dgvEmpresas.CurrentRow.Cells(0).Value.ToString()

        If f_InsEmpCia(idempresa) Then
            ObtenerEmpresaAIntegrar()
        End If
    End Sub

    Private Function f_InsEmpCia(ByVal idempresa As String) As Boolean
        ' True only when a loaded row has idEmpresa equal to the given id. For
        ' example, with loaded ids 3, 5 and 8, id "5" gives True and id "9" gives False. The id is
        ' pasted into the filter text, so it must be numeric for the expression to parse.
        Dim dv As New DataView(ds.Tables(0), "idEmpresa=" & idempresa, "idEmpresa", DataViewRowState.CurrentRows)
        If dv.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Copies the current row's cells by position into a new model, so cell 0 becomes idEmpresa,
    ''' cell 7 ZipCode and cell 10 idBaseDatosTalviVan. Cells 0, 7 and 10 go through
    ''' Convert.ToInt32, so non-numeric text in them throws before the form closes.
    ''' </summary>
    Friend Sub ObtenerEmpresaAIntegrar()
        EmpresaAIntegrar = New Model_Empresas_TC

        EmpresaAIntegrar.idEmpresa = Convert.ToInt32(Me.dgvEmpresas.CurrentRow.Cells(0).Value.ToString())
        EmpresaAIntegrar.InstanceID = Me.dgvEmpresas.CurrentRow.Cells(1).Value.ToString
        EmpresaAIntegrar.Name = Me.dgvEmpresas.CurrentRow.Cells(2).Value.ToString
        EmpresaAIntegrar.Aliass = Me.dgvEmpresas.CurrentRow.Cells(3).Value.ToString
        EmpresaAIntegrar.RFC = Me.dgvEmpresas.CurrentRow.Cells(4).Value.ToString
        EmpresaAIntegrar.StreetAddress = Me.dgvEmpresas.CurrentRow.Cells(5).Value.ToString
        EmpresaAIntegrar.Municipality = Me.dgvEmpresas.CurrentRow.Cells(6).Value.ToString
        EmpresaAIntegrar.ZipCode = Convert.ToInt32(Me.dgvEmpresas.CurrentRow.Cells(7).Value.ToString)
        EmpresaAIntegrar.FederalEntity = Me.dgvEmpresas.CurrentRow.Cells(8).Value.ToString

        EmpresaAIntegrar.Suburb = Me.dgvEmpresas.CurrentRow.Cells(9).Value.ToString
        EmpresaAIntegrar.idBaseDatosTalviVan = Convert.ToInt32(Me.dgvEmpresas.CurrentRow.Cells(10).Value.ToString)

        SeSelecciono = True
        ' The program's payroll API calls go to the company picked here.
        iniMANTExt.InstanceID = EmpresaAIntegrar.InstanceID
        Me.Close()

    End Sub

    ''' <summary>
    ''' Same checks and pick as the select button, so a double-click on a row picks it and closes
    ''' the form.
    ''' </summary>
    Private Sub dgvEmpresas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpresas.CellDoubleClick
        If Me.dgvEmpresas.SelectedRows.Count = 0 Then
            MsgBox("No se ha seleccionado ninguna empresa.")
            Exit Sub
        End If

        Dim idempresa As String = Me.dgvEmpresas.CurrentRow.Cells(0).Value.ToString()

        If f_InsEmpCia(idempresa) Then
            ObtenerEmpresaAIntegrar()

        End If
    End Sub

    ''' <summary>
    ''' Passes the help topic path and its section path to ruta_tempoayuda.
    ''' </summary>
    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim rutaTempoAyuda As New RutasTempoAyuda

        rutaTempoAyuda.ruta_tempoayuda("gestion-del-personal/empresas-personio/integracion-de-empresa-personio-con-talvivan/", "mantenimientos-talvivan/")
    End Sub
End Class
End Namespace
