''' <summary>
''' The dialogs of the start chain and the main window, through the jobs their callers give them:
''' the employee filter, the date ranges, the company picker, the licence registration, the
''' connection test and the payroll API settings. None of them needs the database here.
''' </summary>
Public Class FormulariosInicioTests

    ''' <summary>
    ''' Two rows share the position O'BRIEN, whose apostrophe the filter must escape. The O'BRIEN
    ''' row in QUINCENAL is the only inactive one.
    ''' </summary>
    Private Shared Function Empleados() As DataTable
        Dim tabla As New DataTable
        For Each columna As String In {"TipoPeriodo", "Area", "CentroCosto", "Departamento", "Puesto", "TipoEmpleado", "TipoHorario", "Horario", "Estado"}
            tabla.Columns.Add(columna)
        Next
        tabla.Rows.Add("SEMANAL", "NORTE", "CC1", "VENTAS", "GERENTE", "PLANTA", "Normal", "MATUTINO", "Activo")
        tabla.Rows.Add("SEMANAL", "SUR", "CC1", "VENTAS", "O'BRIEN", "PLANTA", "Normal", "MATUTINO", "Activo")
        tabla.Rows.Add("QUINCENAL", "NORTE", "CC2", "VENTAS", "O'BRIEN", "TEMPORAL", "Abierto", "VESPERTINO", "Inactivo")
        tabla.Rows.Add("QUINCENAL", "NORTE", "CC2", "COMPRAS", "AUXILIAR", "TEMPORAL", "Abierto", "VESPERTINO", "Activo")
        Return tabla
    End Function

    <Xunit.Fact>
    Public Sub ElFiltroDeEmpleadosSeArmaConLosValoresElegidos()
        Dim tabla As DataTable = Empleados()
        Using filtro As New TalviVan.FrmFiltraEmpleados
            ' Empty, missing and "INICIO" values restrict nothing: with no restriction the filter keeps every row.
            filtro.strArea = "INICIO"
            filtro.strEstado = ""
            filtro.IniciarForma(tabla)
            filtro.tsbAceptar.PerformClick()
            Xunit.Assert.Equal(TalviVan.FrmFiltraEmpleados.SIN_RESTRICCION, filtro.strFiltro)
            Xunit.Assert.Equal("Todos", filtro.strArea)
            Xunit.Assert.Equal(System.Windows.Forms.DialogResult.OK, filtro.DialogResult)

            ' The department comes from the caller, the position is picked in the list of the focused
            ' field, and the status the caller locked still counts.
            filtro.strDepartamento = "VENTAS"
            filtro.strEstado = "Activo"
            filtro.strCampoDelFoco = "Puesto"
            ' Disabling the status button locks the caller's status, and the form is started again
            ' on the same instance.
            filtro.tsbEstado.Enabled = False
            filtro.IniciarForma(tabla)
            Xunit.Assert.Equal({"Todos", "AUXILIAR", "GERENTE", "O'BRIEN"}, filtro.lstValores.Items.Cast(Of String).ToArray)
            filtro.lstValores.SelectedItem = "O'BRIEN"
            filtro.tsbAceptar.PerformClick()
            Xunit.Assert.Equal("O'BRIEN", filtro.strPuesto)
            ' The clauses come in the order department, position, status. The apostrophe is
            ' doubled, as DataView filter strings require.
            Xunit.Assert.Equal("(Departamento = 'VENTAS') AND (Puesto = 'O''BRIEN') AND (Estado = 'Activo')", filtro.strFiltro)
            ' As a RowFilter it keeps the one active salesman of that position.
            Dim vista As New DataView(tabla, filtro.strFiltro, "", DataViewRowState.CurrentRows)
            Xunit.Assert.Equal(1, vista.Count)
            ' The inactive O'BRIEN is excluded, which leaves the SUR salesman.
            Xunit.Assert.Equal("SUR", vista(0)("Area"))

            ' "Sin filtro" clears every field but the locked one.
            filtro.tsbSinFiltro.PerformClick()
            filtro.tsbAceptar.PerformClick()
            ' "Sin filtro" cleared department and position; the locked status remains.
            Xunit.Assert.Equal("(Estado = 'Activo')", filtro.strFiltro)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub ElRangoDeFechasDevuelveLoElegido()
        Using rango As New TalviVan.FrmRangoDeFechas
            rango.IniciarForma(New Date(2024, 3, 1), New Date(2024, 3, 15))
            rango.tsbAceptar.PerformClick()
            Xunit.Assert.Equal(System.Windows.Forms.DialogResult.OK, rango.DialogResult)
            Xunit.Assert.Equal(New Date(2024, 3, 1), rango.dtpDesde.Value)
            Xunit.Assert.Equal(New Date(2024, 3, 15), rango.dtpHasta.Value)

            ' Before the first choice the caller's range is Nothing: the pickers open on today.
            rango.IniciarForma(Nothing, Nothing)
            ' Only the date parts are compared, because the pickers keep the current time.
            Xunit.Assert.Equal(Today, rango.dtpDesde.Value.Date)
            Xunit.Assert.Equal(Today, rango.dtpHasta.Value.Date)
        End Using

        Using rangoHoras As New TalviVan.FrmRangoDeFechasHoras
            rangoHoras.IniciarForma()
            rangoHoras.dtpDesde.Value = New Date(2024, 3, 5, 18, 0, 0)
            ' The end at 08:00 comes before the 18:00 start on the same day.
            rangoHoras.dtpHasta.Value = New Date(2024, 3, 5, 8, 0, 0)
            rangoHoras.tsbAceptar.PerformClick()
            ' A range that ends before it starts is not set.
            Xunit.Assert.False(rangoHoras.blnEstablecer)
            ' One second past the start is enough for the range to be accepted.
            rangoHoras.dtpHasta.Value = New Date(2024, 3, 5, 18, 0, 1)
            rangoHoras.tsbAceptar.PerformClick()
            Xunit.Assert.True(rangoHoras.blnEstablecer)
            Xunit.Assert.Equal(System.Windows.Forms.DialogResult.OK, rangoHoras.DialogResult)
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub LaEmpresaElegidaSeEntregaComoLaLeeElInicio()
        Dim tabla As New DataTable
        For Each columna As String In {"IdEmpresaRegistrada", "IdEmpresa", "NombreDeLaEmpresa", "BaseDeDatos", "PerteneceAContpaq", "PerteneceNorrivo"}
            ' Columns starting with Id are Integer, those starting with Pertenece are Boolean, and
            ' the rest are String.
            tabla.Columns.Add(columna, If(columna.StartsWith("Id"), GetType(Integer), If(columna.StartsWith("Pertenece"), GetType(Boolean), GetType(String))))
        Next
        ' The name's trailing space and the null PerteneceNorrivo test how selection reads values.
        tabla.Rows.Add(3, 12, "ACME ", "ctACME", True, DBNull.Value)
        tabla.Rows.Add(4, DBNull.Value, "NORRIVO SA", DBNull.Value, DBNull.Value, True)

        Using empresas As New TalviVan.FrmEmpresas
            empresas.MostrarEmpresas(tabla)
            ' Nothing chosen yet.
            Xunit.Assert.False(empresas.arDatosEmpresaSeleccionada(1).SeleccionRealizada)

            empresas.SeleccionarEmpresa(tabla.Rows(0))
            With empresas.arDatosEmpresaSeleccionada(1)
                Xunit.Assert.True(.SeleccionRealizada)
                Xunit.Assert.Equal(3, .idEmpresaRegistradaSeleccionada)
                Xunit.Assert.Equal(12, .IdEmpresaSeleccionada)
                ' The name comes back trimmed.
                Xunit.Assert.Equal("ACME", .NombreEmpresaSeleccionada)
                Xunit.Assert.Equal("ctACME", .BaseDeDatosSeleccionada)
                Xunit.Assert.True(.PerteneceAContpaq)
                ' A null PerteneceNorrivo reads as "0"; True reads as "1".
                Xunit.Assert.Equal("0", .PerteneceANorrivo)
            End With

            empresas.SeleccionarEmpresa(tabla.Rows(1))
            With empresas.arDatosEmpresaSeleccionada(1)
                ' Null IdEmpresa, BaseDeDatos and PerteneceAContpaq become 0, "" and False.
                Xunit.Assert.Equal(0, .IdEmpresaSeleccionada)
                Xunit.Assert.Equal("", .BaseDeDatosSeleccionada)
                Xunit.Assert.False(.PerteneceAContpaq)
                Xunit.Assert.Equal("1", .PerteneceANorrivo)
            End With
        End Using
    End Sub

    <Xunit.Fact>
    Public Sub ElRegistroGuardaLosDatosDeContactoYNoLaLicencia()
        ' ini_Ad is shared by all tests, so the two licence fields are saved here and restored in
        ' Finally.
        Dim variables = TalviVan.modVariables.ini_Ad
        Dim nombreFiscal As String = variables.LicNombreFiscal
        Dim activacion As String = variables.LicNS_Activacion
        Try
            variables.LicNombreFiscal = "ANTERIOR"
            variables.LicNS_Activacion = "CLAVE-GUARDADA"
            Using licencia As New TalviVan.FrmLicencia
                licencia.IniciarForma("REGISTRO")
                Dim filas = licencia.dgvDatos.Rows.Cast(Of System.Windows.Forms.DataGridViewRow)()
                Dim filaNombre = filas.First(Function(f) CStr(f.Cells(0).Value) = "Nombre fiscal")
                Dim filaClave = filas.First(Function(f) CStr(f.Cells(0).Value) = "Clave de activación")
                Xunit.Assert.Equal("ANTERIOR", filaNombre.Cells(1).Value)
                Xunit.Assert.Equal("CLAVE-GUARDADA", filaClave.Cells(1).Value)
                ' In "REGISTRO" mode the activation key row cannot be edited.
                Xunit.Assert.True(filaClave.ReadOnly)

                filaNombre.Cells(1).Value = " EMPRESA SA "
                filaClave.Cells(1).Value = "OTRA-CLAVE"
                ' Copies the grid back into ini_Ad. The name is trimmed, and the edited key is not
                ' taken.
                licencia.PasarDatosAVariables()
            End Using
            Xunit.Assert.Equal("EMPRESA SA", variables.LicNombreFiscal)
            Xunit.Assert.Equal("CLAVE-GUARDADA", variables.LicNS_Activacion)
        Finally
            variables.LicNombreFiscal = nombreFiscal
            variables.LicNS_Activacion = activacion
        End Try
    End Sub

    <Xunit.Fact>
    Public Sub LaPruebaDeConexionAbreElPuertoConfigurado()
        Dim escucha As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0)
        escucha.Start()
        Dim puerto As Integer = CType(escucha.LocalEndpoint, System.Net.IPEndPoint).Port
        Try
            ' The port as the settings keep it (":port") or bare, the server as a URL or a host.
            Xunit.Assert.True(TalviVan.FrmSetting.PuertoDisponible("http://127.0.0.1", ":" & puerto))
            Xunit.Assert.True(TalviVan.FrmSetting.PuertoDisponible("127.0.0.1", puerto.ToString))
        Finally
            escucha.Stop()
        End Try
        ' The same port now refuses connections, so the result is False. True means something
        ' accepts connections there.
        Xunit.Assert.False(TalviVan.FrmSetting.PuertoDisponible("http://127.0.0.1", ":" & puerto))
    End Sub

    <Xunit.Fact>
    Public Sub LaConfiguracionDeLaApiDeNominaLlenaSusVariables()
        Dim api = VariablesDeIniciacion.modVariables.iniMANTExt
        Dim anterior As String = api.Base_address
        Try
            api.Base_address = "http://127.0.0.1:5080/"
            Using configuracion As New TalviVan.FrmMantenimientoExt
                ' The text boxes are filled from the library's API settings.
                configuracion.IniciaForma(TalviVan.modVariables.ini_Ad)
                Xunit.Assert.Equal("http://127.0.0.1:5080/", configuracion.txtBase_address.Text)
                configuracion.txtBase_address.Text = " http://127.0.0.1:5081/ "
                configuracion.txtScopes.Text = "lectura,escritura"
                configuracion.PasarDatos()
            End Using
            ' PasarDatos trims the address before storing it.
            Xunit.Assert.Equal("http://127.0.0.1:5081/", api.Base_address)
            Xunit.Assert.Equal("lectura,escritura", api.Scopes)
        Finally
            api.Base_address = anterior
        End Try
    End Sub

End Class
