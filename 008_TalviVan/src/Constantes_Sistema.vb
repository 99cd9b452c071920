Namespace TalviVan
''' <summary>
''' Captions, hints and messages of the normal schedule screen. The hint and message texts are
''' not in the project: they stay empty, so the status bar clears and the message boxes show only
''' their caption.
''' </summary>
Public Class Constantes_Sistema
    Public Const Titulo_Mensajes As String = "TalviVan"
    ''' <summary>
    ''' Culture the day-HH:mm picker values are converted in.
    ''' </summary>
    Public Const IdiomaApp As String = "es-MX"
    ''' <summary>
    ''' Prefix of the shift grid's AccessibleName; the schedule id follows.
    ''' </summary>
    Public Const TablaTurnos As String = "TablaTurnos"

    Public Const Mensaje_Ajustes As String = ""
    Public Const MensajeEdicionHorario As String = ""
    Public Const MensajeEdicionRegistro As String = ""
    Public Const MensajeMoverse As String = ""
    Public Const Mensaje_SinHorarioDetalle As String = ""
    Public Const MensajeEdicionSinTurnos As String = ""
    Public Const MensajeCodigoGrupoNatural As String = ""
    Public Const MensajeTipoTurno As String = ""
    Public Const MensajeAplicaTurno As String = ""
    Public Const MensajeEntradaTurno As String = ""
    Public Const MensajeSalidaTurno As String = ""
    Public Const MensajeAplicaComida As String = ""
    Public Const MensajeEntradaComida As String = ""
    Public Const MensajeSalidaComida As String = ""
    Public Const MensajeDobleClicEdicionTurnoRegistrado As String = ""
    Public Const MensajeNumeroRegistrosExcedido As String = ""
    Public Const MensajeCoherenciaSalidaTurno As String = ""
    Public Const MensajeCoherenciaSalidaComida As String = ""
    Public Const Mensaje_IncoherenciaEntradaComida As String = ""
    Public Const Mensaje_IncoherenciaSalidaComida As String = ""
End Class
End Namespace
