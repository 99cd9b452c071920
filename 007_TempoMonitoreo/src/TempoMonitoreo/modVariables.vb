' Holds state shared across the application's modules. It creates helper instances from the
' VariablesDeIniciacion library, a zkemkeeper CZKEM object for the attendance device, and the
' IniSettings structure of configuration values. Settings is a public module field, so all code
' reads and writes the same copy through modVariables.Settings, as CadenaDeConexion does.
' IniSettings is a structure, so assigning Settings to a local variable copies it. Changes made to
' such a copy do not reach the shared field.
Imports VariablesDeIniciacion

Namespace TempoMonitoreo
Public Module modVariables

#Region "Ultima Actualizacion: "

    ''' <summary>
    ''' Module fields are created once, on first use of the module, and are then shared by every
    ''' caller.
    ''' </summary>
    Public csInicializacion As New VariablesDeIniciacion.nsInicializacion.csInicializacion
    Public csFuncionesGenerales As New VariablesDeIniciacion.nsFuncionesGenerales.csFuncionesGenerales

    ''' <summary>
    ''' This is the single shared device object, so all code that talks to the attendance device
    ''' uses this instance and its connection state.
    ''' </summary>
    Public AttendanceDevice As New zkemkeeper.CZKEM
#End Region

#Region "Varaibles de Inicializacion"
    ''' <summary>
    ''' Not assigned here, so each string member stays Nothing until some code fills it.
    ''' </summary>
    Public Settings As IniSettings
#End Region

#Region "Estructuras de Informacion INI"
    ''' <summary>
    ''' Every member is a String, even counts and times such as DiasRestantes or UltimaHora, so
    ''' callers convert values themselves.
    ''' </summary>
    Public Structure IniSettings
#Region "Licencia TalviVan (Remover)"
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
        ''' <summary>
        ''' Servidor, InstanciaTalviVan and its user name and password feed CadenaDeConexion.
        ''' </summary>
        Public EsServidor As String
        Public Servidor As String
        Public InstanciaTalviVan As String
        Public UserNameInstanciaTalviVan As String
        Public PasswordInstanciaTalviVan As String
        ''' <summary>
        ''' CadenaDeConexion does not read this field and takes the database name from its caller
        ''' instead.
        ''' </summary>
        Public BaseDatosInstanciaTalviVan As String
        ''' <summary>
        ''' The Nominas instance has its own credentials, which CadenaDeConexion ignores.
        ''' </summary>
        Public InstanciaNominas As String
        Public UserNameInstanciaNominas As String
        Public PasswordInstanciaNominas As String
        Public RutaAplicacion As String
#End Region

#Region "Otros Datos del EXE"
        Public NombreDelSistemaChecador As String
        Public VersionDelEnsamblado As String
        Public VersionDeLaBD As String
        Public NombreDelSistemaDeNominas As String
        Public PwAdmr As String
        Public PwPmdr As String
#End Region
    End Structure

#End Region

End Module
End Namespace
