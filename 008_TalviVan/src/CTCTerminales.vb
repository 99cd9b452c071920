' Mutable record of auto-properties with no logic. Its Integer? fields let Nothing mark a missing
' count or setting, apart from a real 0. ClienteId, GMTimeZone and HorarioVerano are non-nullable,
' so unset values read as 0 or False.
Namespace TalviVan
Public Class CTCTerminales


    Public Property Id As Integer
    Public Property SerieTerminal As String
    Public Property DeviceName As String
    Public Property AliasName As String
    Public Property DeptId As Integer?
    Public Property State As String
    ''' <summary>
    ''' Kept as String, not Date, so no parsing happens here; the same holds for the stamp fields
    ''' below.
    ''' </summary>
    Public Property LastActivity As String
    Public Property TransTimes As String
    Public Property TransInterval As Integer?
    Public Property LogStamp As String
    Public Property OpLogStamp As String
    Public Property PhotoStamp As String
    Public Property FwVersion As String
    ''' <summary>
    ''' Nothing means the count is unknown, while 0 means none.
    ''' </summary>
    Public Property UserCount As Integer?
    Public Property FpCount As Integer?
    Public Property TransCount As Integer?
    'Para http
    Public Property FP_ALG_VER As String
    Public Property PushVersion As String
    Public Property Iplocal As String
    Public Property DevLanguage As String
    Public Property PushCommKey As String
    Public Property FaceCount As Integer?
    Public Property FACE_ALG_VER As String
    Public Property REG_FACE_COUNT As Integer?
    Public Property DevFuns As String
    Public Property TransFlag As String
    Public Property ErrorDelay As Integer?
    Public Property Delay As Integer?
    Public Property RealTime As Integer?
    Public Property Encrypt As Integer?
    Public Property Modelo As String
    Public Property NumeroTerminal As Integer?
    ''' <summary>
    ''' Non-nullable, so a terminal without an assigned client still reads as 0.
    ''' </summary>
    Public Property ClienteId As Integer
    Public Property TokenCliente As String
    Public Property Status As String

    'Camapos nuevos
    Public Property Timestamp As String
    Public Property Fechainactivacion As String
    Public Property Fechareactivacion As String
    Public Property IdUsuarioUltimo As Integer?
    ''' <summary>
    ''' This is the only Date-typed field here. It is nullable, unlike the string timestamps above.
    ''' </summary>
    Public Property FechaUltimaModificacion As Date?
    Public Property TipoTerminal As Integer?
    Public Property GMTimeZone As Integer
    ''' <summary>
    ''' Defaults to False when never set.
    ''' </summary>
    Public Property HorarioVerano As Boolean




End Class
End Namespace
