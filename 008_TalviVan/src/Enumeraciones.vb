Namespace TalviVan

''' <summary>
''' Kinds of master schedule, as the schedule queries write them ("NORMAL", "POR HORAS",
''' "ROTATIVO"; "ABIERTO" for the open schedule).
''' </summary>
Public Class HorariosMaestrosTipoDeHorarioMaestro
    Public Const Normal As String = "NORMAL"
    Public Const PorHoras As String = "POR HORAS"
    Public Const Rotativo As String = "ROTATIVO"
    Public Const Abierto As String = "ABIERTO"
End Class

''' <summary>
''' Search column of the employee query viewer (F3 number, F4 name, F5 PIN).
''' </summary>
Public Enum enumFormaTipoBusqueda
    Empleado = 0
    Descripcion = 1
    Pin = 2
End Enum

''' <summary>
''' Header of the punch query whose name is sent to the query viewer (EMP number, PIN).
''' </summary>
Public Enum ENCABEZADO_CHECADAS_BD
    EMP
    PIN
End Enum

''' <summary>
''' Kind of employee import: the program's own layout or the Aspel NOI one.
''' </summary>
Public Enum OperationType
    EmpleadoTempo = 0
    EmpleadoNOI = 1
End Enum

''' <summary>
''' States of a mobile access mail, numbered as NetMail_SMTP_MailSender.estado_Envio: 1 sent, 2
''' cancelled (the address could not be taken), 3 interrupted by an exception.
''' </summary>
Public Enum CorreoMovilEstatus
    NO_Registrado = 0
    Enviado = 1
    ErrorCapturaCorreo = 2
    ErrorEnviar = 3
End Enum

''' <summary>
''' Payroll system of the company (gl_Ad.PerteneceANorrivo is 1 for Norrivo).
''' </summary>
Public Enum TipoDeSistema
    Norrivo = 1
End Enum

''' <summary>
''' Yes as the 1 of the integer flags (gl_Ad.PerteneceANorrivo).
''' </summary>
Public Enum EnumSiNo
    Si = 1
End Enum

''' <summary>
''' Kind of person the interface is shown to; an assistant is the Norrivo company user (1).
''' </summary>
Public Enum TipoPersona
    Asistente = 1
End Enum

''' <summary>
''' How a report is shown, kept in the Tag of its menu item.
''' </summary>
Public Enum enuTipoEjecucion
    Embebido = 0
    Ventana = 1
End Enum

''' <summary>
''' Source of an attendance extraction.
''' </summary>
Public Enum enuTipoExtraccion
    NubeTerminales = 1
End Enum

''' <summary>
''' Licence schemes with unlimited shifts, as ini_Ad.LicTipoLicencia holds them (11 and 12 are
''' the types the terminal extraction exempts from the per-terminal check).
''' </summary>
Public Enum EsquemasDeLicenciamiento
    Turnos_ilimitados_Versión_Pro = 11
    Turnos_Ilimitados_Versión_Standar = 12
End Enum

''' <summary>
''' What is removed from the terminals for the selected employees.
''' </summary>
Public Enum enumAccionesUsuario
    Delete_User = 0
    Delete_BioData = 1
End Enum

''' <summary>
''' Verification state of a manual attendance; its name is compared with the Estatus column.
''' </summary>
Public Enum EstadoVerificacion
    a
End Enum

''' <summary>
''' Kinds of terminal and device the sync screens filter by.
''' </summary>
Public Class Sistemas
    Public Enum TipoTerminalControlAsistencia
        TerminalZKTime = 0
    End Enum

    Public Enum TipoDispositivo
        Terminal_ZK = 0
        Huellas = 1
    End Enum
End Class

''' <summary>
''' Fingerprint access of a terminal.
''' </summary>
Public Class HuellaDigital
    Public Enum TipoAcceso
        Inhabilitado = 0
    End Enum
End Class

''' <summary>
''' Status of a punch in the manual attendance screen: the default one and the one of a manual
''' event, as the StatusAsistenciasDeterminadasPorEmpleado column holds them.
''' </summary>
Public Class StatusAsistenciasDeterminadasPorEmpleado
    Public Const [DEFAULT] As String = "0"
    Public Const EVENTO_MANUAL As String = "1"
End Class

''' <summary>
''' Catalogue values of the manual attendance screen.
''' </summary>
Public Class Catalogos
    ''' <summary>
    ''' Name of the row that stands for every employee.
    ''' </summary>
    Public Const TODOS_LOS_EMPLEADOS As String = "TODOS LOS EMPLEADOS"
    Public Const EVENTO_MANUAL As String = StatusAsistenciasDeterminadasPorEmpleado.EVENTO_MANUAL
End Class

End Namespace
