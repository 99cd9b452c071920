' Sends the cloud requests behind attendance extraction: it fetches the client token, lists the
' client's terminals, reads attendance for _fromDate to _toDate, deletes a terminal's records and
' posts evidence. ConsultaTokenNube stores the token in _clientToken. Every other request except
' PostAsistenciasEvidencias reads that field, so the token fetch must complete first. The
' attendance queries and the evidence post return their responses to the caller.
' GetTerminales_Cliente instead stores the terminal list in _terminals, and DeleteAsistenciasNube
' returns nothing.
Imports LibreriaTC.Models.TCCloud
Imports LibreriaTC.Models.LibTC
Imports LibreriaTC.ViewModels.Asistencias
Namespace TalviVan
Partial Public Class FrmMovilExtraccionAsistencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The other requests here send _clientToken as their token, so this must finish before them; until
    ''' then they send whatever _clientToken held before.
    ''' </summary>
    Private Async Function ConsultaTokenNube() As Task
        _clientToken = Await _clientsApi.GetTokenCliente(_licenseSerial)
    End Function

    ''' <summary>
    ''' Deletes clock-in records of terminal numeroserie between fecha_inicio and fecha_final, using
    ''' the token in _clientToken.
    ''' </summary>
    Private Async Function DeleteAsistenciasNube(fecha_inicio As Date, fecha_final As Date, numeroserie As String) As Task
        Dim oTerminales As New LibreriaTC.LibTC.Terminales
        Dim respuesta As New TCRespuesta

        ' The request carries the token, the terminal serial and both ends of the date range.
        Dim peticion As New LibreriaTC.Models.TCCloud.TCTerminales
        peticion.Token = _clientToken
        peticion.NS_Terminal = numeroserie
        peticion.Fecha_Inicio = fecha_inicio
        peticion.Fecha_Final = fecha_final

        respuesta = Await oTerminales.DeleteAsistencias(peticion)
    End Function

    ''' <summary>
    ''' Replaces _terminals with what the clients API returns for _clientToken and _terminalMode, so
    ''' _clientToken must be set beforehand.
    ''' </summary>
    Private Async Function GetTerminales_Cliente() As Task
        Dim oPeticion As New LibreriaTC.Models.LibTC.PetTerminalesCliente

        oPeticion.Token = _clientToken
        oPeticion.TipoTerminal = _terminalMode

        ' ToList materializes the returned sequence. ConvertAll then casts each item to
        ' CTCTerminales and throws InvalidCastException at the first item that cannot be
        ' converted.
        _terminals = (Await _clientsApi.GetTerminalesCliente(oPeticion)).ToList.ConvertAll(Function(t) CType(t, CTCTerminales))
    End Function

    Private Async Function GetAsistenciasNube() As Task(Of ResAsistencias)
        Dim resAsistencias As ResAsistencias
        Dim peticion As New LibreriaTC.Models.TCCloud.TCTerminales

        peticion.Token = _clientToken
        peticion.NS_Terminal = ""
        peticion.Fecha_Inicio = _fromDate
        peticion.Fecha_Final = _toDate

        resAsistencias = Await _attendanceApi.GetAsistencias(peticion)
        Return resAsistencias
    End Function

    ''' <summary>
    ''' Unlike GetAsistenciasNube, this sends the request through a new LibreriaTC.LibTC.Terminales
    ''' instance rather than _attendanceApi.
    ''' </summary>
    Private Async Function GetAsistenciasTerminal(fila As Object) As Task(Of ResAsistencias)
        Dim oTerminales As New LibreriaTC.LibTC.Terminales
        Dim resAsistencias As ResAsistencias
        Dim peticion As New LibreriaTC.Models.TCCloud.TCTerminales

        peticion.Token = _clientToken
        ' The row index is read from fila by late binding, so fila must expose that member at
        ' runtime or CallByName throws. The cell's value is converted to the serial with CStr.
        peticion.NS_Terminal = CStr(dgvTerminales("", CInt(CallByName(fila, "", CallType.Get))).Value)
        peticion.Fecha_Inicio = _fromDate
        peticion.Fecha_Final = _toDate

        resAsistencias = Await oTerminales.GetAsistencias(peticion)
        Return resAsistencias
    End Function

    ''' <summary>
    ''' Builds exactly the same request as GetAsistenciasNube and sends it through the same
    ''' _attendanceApi call.
    ''' </summary>
    Private Async Function GetAsistenciasReporte() As Task(Of ResAsistencias)
        Dim resAsistencias As ResAsistencias
        Dim peticion As New LibreriaTC.Models.TCCloud.TCTerminales

        peticion.Token = _clientToken
        peticion.NS_Terminal = ""
        peticion.Fecha_Inicio = _fromDate
        peticion.Fecha_Final = _toDate

        resAsistencias = Await _attendanceApi.GetAsistencias(peticion)
        Return resAsistencias
    End Function

    Private Async Function PostAsistenciasEvidencias(terminal As String) As Task(Of TCRespuesta)
        Dim oAsistencias As New LibreriaTC.LibTC.Asistencias
        Dim respuesta As TCRespuesta
        Dim modelo As New AsistenciasEvidenciasViewModel

        modelo.Terminal = terminal
        ' Evidence covers _fromDate to _toDate, the same range the attendance queries send.
        modelo.FechaInicial = _fromDate
        modelo.FechaFinal = _toDate

        ' This call authenticates with jwtToken, not with _clientToken.
        respuesta = Await oAsistencias.PostAsistenciasEvidencias(jwtToken, modelo)
        Return respuesta
    End Function

End Class

End Namespace
