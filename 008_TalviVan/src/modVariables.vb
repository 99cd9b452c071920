Namespace TalviVan
''' <summary>
''' The program's globals. ini_Ad takes the start-up values through the VariablesDeIniciacion
''' library (modFunciones.ExtraerVariables_Conexion / _Iniciacion); the library's own copy is
''' VariablesDeIniciacion.modVariables.INICIA, beside iniMANTExt. gl_Ad holds the session and the
''' selected company; Api_Resources the cloud sign-in of the WEB and CHECADOR menus.
''' </summary>
Public Module modVariables

#Region "Constantes"
    ''' <summary>
    ''' Actions (pAccion) and modes (pModo) of FrmInicioSesion.IniciaForma; constCaracterNoValido
    ''' marks "no user".
    ''' </summary>
    Public Const constAccionAsignada As String = "ASIGNADA"
    Public Const constAccionNOAsignada As String = "NOASIGNADA"
    Public Const constAccionCambioPassword As String = "CAMBIOPASSWORD"
    Public Const constCancelarCambio As String = "CANCELARCAMBIO"
    Public Const constPasswordNormal As String = "PASSWORDNORMAL"
    Public Const constCaracterNoValido As String = "*"
#End Region

#Region "Variables de inicializacion"
    Public ini_Ad As New VariablesDeIniciacion.nsVariablesDeIniciacion.csVariablesDeIniciacion
    Public gl_Ad As New VariablesGlobales
    Public csInicializacion As New VariablesDeIniciacion.nsInicializacion.csInicializacion
    Public csFuncionesGenerales As New VariablesDeIniciacion.nsFuncionesGenerales.csFuncionesGenerales
#End Region

    ''' <summary>
    ''' Session and selected-company values; the company fields are reset to 0 / Nothing when no
    ''' company is selected.
    ''' </summary>
    Public Class VariablesGlobales
        Public idUsuario As String
        Public Idioma As String
        Public CadenaConexionSQL As String
        Public IdEmpresaRegistradaSeleccionada As Integer
        Public IdEmpresaSeleccionada As Integer
        Public NombreEmpresaSeleccionada As String
        Public BaseDeDatosSeleccionada As String
        Public Property PerteneceAContpaq As Boolean
        Public PerteneceANorrivo As Integer
        Public IdEmpresaNominaComparar As Integer
        Public IdEmpresaNominaTalviVan As Integer
        Public QueryEmpleados As String
        Public DiasDesfaseDelPeriodoEnInterfaz As Integer
        Public MaxRetardosEnPeriodoParaNoAplicarFalta As Integer
        Public MinsAnterioresHoraTurnoEntrada As Integer
        Public MinsAnterioresHoraTurnoSalida As Integer
        Public MinsPosterioresHoraTurnoSalida As Integer
        Public MinsAnterioresHoraComidaEntrada As Integer
        Public MinsPosterioresHoraComidaEntrada As Integer
        Public MinsPosterioresHoraComidaSalida As Integer
        Public NumeroDeCertificado As String
        Public Pagina_TalviVan As String
        Public Pagina_Novedades As String
    End Class

    ''' <summary>
    ''' The cloud session: the user's JWT, the customer and serial records read at sign-in
    ''' (FrmVirtualLogIn), and the status codes of the cloud records. Active and inactive are the
    ''' generic codes of LibreriaTC.Tools.Constantes (ACTIVO, INACTIVO) after the empty prefix
    ''' status; an enrolled terminal (the only one the terminal lists keep) has Status "EN".
    ''' </summary>
    Public Class Api_Resources
        Public Shared jwtoken As String
        Public Shared model_Cliente_Dto As ClienteDto
        Public Shared model_TCSerie_Dto As TCSerieDto
        Public Shared model_Usuario_Seg As C_UsuarioViewModel

        Public Const status As String = ""
        Public Const statusEnrolar As String = "EN"
        Public Const statusActivo As String = "AC"
        Public Const statusInactivo As String = "IN"
    End Class

End Module
End Namespace
