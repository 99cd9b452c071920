' Holds the fields of a terminal record as plain auto-implemented properties with no validation or
' logic, so callers set and read any value freely.
Namespace TalviVan
Public Class CActualizarTerminalViewModel
    Property id As Integer
    Property serieTerminal As String
    Property deviceName As String
    Property aliasName As String
    Property deptId As Integer
    Property iplocal As String
    Property modelo As String
    Property numeroTerminal As Integer
    Property clienteId As Integer
    Property tokenCliente As String
    Property status As String
    ''' <summary>
    ''' The inactivation and reactivation dates are Strings, so their format is whatever the caller
    ''' supplies; only fechaUltimaModificacion is a Date.
    ''' </summary>
    Property fechainactivacion As String
    Property fechareactivacion As String
    Property idUsuarioUltimo As Integer
    Property fechaUltimaModificacion As Date
    Property tipoTerminal As Integer
    Property gmTimeZone As Integer
    Property horarioVerano As Boolean
End Class
End Namespace
