''' <summary>
''' The settings library as the programs join it: the shipped settings files, the connection
''' values set at run time, the settings saved back, and the expiry check.
''' </summary>
Public Class VariablesDeIniciacionTests
    Implements IDisposable

    Private ReadOnly _carpeta As String = Path.Combine(Path.GetTempPath(), "vdi-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_carpeta)
        For Each vArchivo As String In {csInicializacion.ArchivoConexion, csInicializacion.ArchivoSistema}
            File.Copy(Path.Combine(Path.GetDirectoryName(GetType(csInicializacion).Assembly.Location), vArchivo), Path.Combine(_carpeta, vArchivo))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_carpeta, True)
    End Sub

    ''' <summary>
    ''' Read late-bound, the way TempoMonitoreo's ExtraerVariables_Conexion / _Iniciacion read them:
    ''' every server is this machine, and no licence ships.
    ''' </summary>
    <Fact>
    Public Sub LosArchivosEntregadosApuntanAEstaMaquinaYNoTraenLicencia()
        Dim vInicializacion As Object = New csInicializacion()
        Dim vConexion As Object = vInicializacion.ExtraerVariablesDeConexion()
        Dim vSistema As Object = vInicializacion.ExtraerVariablesDeIniciacion()

        Assert.NotNull(vConexion.Archivo)
        Assert.Equal("127.0.0.1", CStr(vConexion.Servidor))
        Assert.NotEqual("", CStr(vConexion.InstanciaTalviVan))
        Assert.NotEqual("", CStr(vConexion.UserInstanciaTalviVan))
        Assert.Equal("TalviVan", CStr(vConexion.BaseDatosInstanciaTalviVan))
        Assert.Equal("TalviVan", CStr(vConexion.NombreDelSistemaChecador))

        Assert.NotNull(vSistema.Archivo)
        For Each vClave As String In {"LicTipoLicencia", "LicNoUsuarios", "LicNS_TalviVan", "LicNS_Sitio", "LicNS_Activacion", "LicRFC"}
            Assert.Equal("", CStr(CallByName(vSistema, vClave, CallType.Get)))
        Next

        Assert.Equal("127.0.0.1", modVariables.INICIA.Servidor)
        Assert.Equal("", modVariables.INICIA.LicNoUsuarios)
    End Sub

    ''' <summary>
    ''' EstablecerVariableDeConexion writes ini.xml; the value then wins over conexion.ini, which
    ''' stays as it was.
    ''' </summary>
    <Fact>
    Public Sub UnaVariableEstablecidaSeLeeDeVueltaYPrevaleceSobreConexionIni()
        Dim vInicializacion As New csInicializacion(_carpeta)
        Dim vConexionIni As String = File.ReadAllText(Path.Combine(_carpeta, csInicializacion.ArchivoConexion))

        vInicializacion.EstablecerVariableDeConexion("Servidor", "127.0.0.2")
        vInicializacion.EstablecerVariableDeConexion("Ruta_Reportes", "Reportes")

        Assert.Equal("127.0.0.2", vInicializacion.ObtenerVariableDeConexion("Servidor"))
        Assert.Equal("Reportes", New csInicializacion(_carpeta).ObtenerVariableDeConexion("Ruta_Reportes"))
        Assert.Equal("127.0.0.2", New csInicializacion(_carpeta).ExtraerVariablesDeConexion().Servidor)
        Assert.Equal(vConexionIni, File.ReadAllText(Path.Combine(_carpeta, csInicializacion.ArchivoConexion)))
    End Sub

    ''' <summary>
    ''' What ActualizarConfiguracionesSistema saves is what the next ExtraerVariablesDeIniciacion
    ''' reads (the mail dialog saves and reloads this way); the comments of sistema.ini stay.
    ''' </summary>
    <Fact>
    Public Sub LaConfiguracionGuardadaEsLaQueSeVuelveALeer()
        Dim vInicializacion As New csInicializacion(_carpeta)
        Dim vVariables As New csVariablesDeIniciacion
        vVariables.mailConf_004 = "127.0.0.3"
        vVariables.mailConf_005 = "2526"
        vVariables.NombreDelSistemaDeNominas = "Nominas2"

        vInicializacion.ActualizarConfiguracionesSistema("mailConf-", vVariables)
        Dim vSistema = New csInicializacion(_carpeta).ExtraerVariablesDeIniciacion()

        Assert.Equal("127.0.0.3", vSistema.mailConf_004)
        Assert.Equal("2526", vSistema.mailConf_005)
        Assert.Equal("Nominas2", vSistema.NombreDelSistema)
        Assert.Equal("", vSistema.LicNoUsuarios)
        Assert.StartsWith(";", File.ReadAllLines(Path.Combine(_carpeta, csInicializacion.ArchivoSistema))(0))
    End Sub

    ''' <summary>
    ''' FechaCaducada refuses a past limit date, a clock set back behind the last use and a date
    ''' it cannot read, and accepts a limit still ahead.
    ''' </summary>
    <Theory>
    <InlineData("FechaMaximaSinLicenciaANSI", -1, True)>
    <InlineData("FechaMaximaSinLicenciaANSI", 30, False)>
    <InlineData("UltimaFechaANSI", 1, True)>
    <InlineData("FechaMaximaSinLicenciaANSI", Nothing, True)>
    Public Sub LaFechaCaducadaSeRechaza(ByVal pCampo As String, ByVal pDias As Integer?, ByVal pCaducada As Boolean)
        Dim vVariables As New csVariablesDeIniciacion
        Dim vFecha As String = If(pDias.HasValue, Today.AddDays(pDias.Value).ToString("yyyyMMdd", CultureInfo.InvariantCulture), "31/12/2099")
        GetType(csVariablesDeIniciacion).GetField(pCampo).SetValue(vVariables, vFecha)

        Assert.Equal(pCaducada, New csFechaCaducada().FechaCaducada(vVariables))
    End Sub
End Class
