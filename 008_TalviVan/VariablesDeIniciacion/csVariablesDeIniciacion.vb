Namespace nsVariablesDeIniciacion
    ''' <summary>
    ''' The start-up values of a program: SQL access (from conexion.ini and ini.xml), licence and
    ''' trial data, system names and mail settings (from sistema.ini). TalviVan keeps one copy in
    ''' ini_Ad, this library another in modVariables.INICIA. Every field is a String, counts and
    ''' dates included (dates as yyyyMMdd), and is Nothing until the values are loaded.
    ''' </summary>
    Public Class csVariablesDeIniciacion

#Region "Licencia"
        Public LicTipoLicencia As String
        Public LicNoUsuarios As String
        Public LicNombreFiscal As String
        Public LicRFC As String
        Public LicHomoClave As String
        Public LicNombreComercial As String
        Public LicDireccion As String
        Public LicColonia As String
        Public LicCodigoPostal As String
        Public LicCiudad As String
        Public LicEstado As String
        Public LicTelefono1 As String
        Public LicTelefono2 As String
        Public LicRepresentante As String
        Public LicCorreoElectronico As String
        Public LicPaginaWeb As String
        Public LicNS_EnLaCaja As String
        Public LicNS_GUID As String
        Public LicNS_TalviVan As String
        Public LicNS_Sitio As String
        Public LicNS_Activacion As String
        Public LicNS_Revocacion As String
        Public LicNS_RevocacionDos As String
        Public LicNS_RevocacionTres As String
        Public LicNS_LectorBiometrico As String
        Public LicNS_DiscoDuro As String
        Public DiasDePermiso As String
        Public DiasRestantes As String
        Public PrimeraFechaDeOperacionANSI As String
        Public UltimaFechaANSI As String
        Public FechaMaximaSinLicenciaANSI As String
        Public UltimaHora As String
        Public UltimoMinuto As String
        Public UltimoSegundo As String
#End Region

#Region "Acceso a SQL"
        Public EsServidor As String
        Public Servidor As String
        Public InstanciaTalviVan As String
        Public UserNameInstanciaTalviVan As String
        Public PasswordInstanciaTalviVan As String
        Public BaseDatosInstanciaTalviVan As String
        Public InstanciaNominas As String
        Public UserNameInstanciaNominas As String
        Public PasswordInstanciaNominas As String
        Public Servidor_Sql As String
        Public Usuario_SQL As String
        Public BaseDeDatosContpaq As String
        Public BaseDeDatosDeVariables As String
#End Region

#Region "Otros datos del EXE"
        Public NombreDelSistemaChecador As String
        Public NombreDelSistemaDeNominas As String
        Public SistemaChecador As String
        Public VersionDelEnsamblado As String
        Public VersionDeLaBD As String
        Public RutaAplicacion As String
        Public RutaReportes As String
        Public RutaProcesosExe As String
#End Region

#Region "Correo (servidor SMTP)"
        ''' <summary>
        ''' 001 password, 002 address, 003 sender name, 004 SMTP server, 005 port.
        ''' </summary>
        Public mailConf_001 As String
        Public mailConf_002 As String
        Public mailConf_003 As String
        Public mailConf_004 As String
        Public mailConf_005 As String
#End Region

    End Class
End Namespace
