Namespace Iniciacion_Clases
    ''' <summary>
    ''' What csInicializacion.ExtraerVariablesDeConexion returns: the [conexion] values of
    ''' conexion.ini (ini.xml values take precedence), the system name and expiry date kept in
    ''' sistema.ini, and the program's assembly version. Archivo is the path of conexion.ini, or
    ''' Nothing when the file is missing; callers then use their own defaults.
    ''' </summary>
    Public Class csConexion
        Public Archivo As String
        Public EsServidor As String
        Public Servidor As String
        Public InstanciaTalviVan As String
        Public UserInstanciaTalviVan As String
        Public PasswordInstanciaTalviVan As String
        Public BaseDatosInstanciaTalviVan As String
        Public NombreDelSistemaChecador As String
        Public Version As String
        Public FechaDeCaducidad As String
    End Class

    ''' <summary>
    ''' What csInicializacion.ExtraerVariablesDeIniciacion returns: every key of the [sistema]
    ''' section of sistema.ini, one field per key of the same name. Archivo is the path of
    ''' sistema.ini, or Nothing when the file is missing.
    ''' </summary>
    Public Class csSistema
        Public Archivo As String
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
        ''' <summary>
        ''' The payroll system's name (NombreDelSistemaDeNominas in csVariablesDeIniciacion).
        ''' </summary>
        Public NombreDelSistema As String
        Public NombreDelSistemaChecador As String
        Public VersionDeLaBD As String
        Public mailConf_001 As String
        Public mailConf_002 As String
        Public mailConf_003 As String
        Public mailConf_004 As String
        Public mailConf_005 As String
    End Class

    ''' <summary>
    ''' Sign-in and address values of the external payroll API. TalviVan loads them from the
    ''' ConfiguracionesSistema_TempoAPI table (Funciones_Norrivo.CargarDesdeBD); tokenAut is set
    ''' after sign-in.
    ''' </summary>
    Public Class csMANTExt
        Public Client_ID As String
        Public Key_Secret As String
        Public Scopes As String
        Public Authority As String
        Public Callback As String
        Public Signin_Policy As String
        Public Primary_key As String
        Public Secondary_key As String
        Public Base_address As String
        Public Usuario_Norrivo As String
        Public Clave_Norrivo As String
        Public tokenAut As String
        Public InstanceID As String
    End Class
End Namespace
