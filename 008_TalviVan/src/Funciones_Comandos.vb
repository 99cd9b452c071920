' Turns asynchronous command API calls on a TCC_FuncionesGenerales_V1 instance into blocking
' methods. Each method runs its call on a thread-pool task with Task.Run, waits on that task, then
' returns what the awaited call produced. RegistrarComando, ActualizarListaEmpleados and
' AsistenciasTerminales all post a CTCPostComando through the same PostComandos_TalviVan call.
Namespace TalviVan
Public Class Funciones_Comandos
    Private funcionesGenerales As New TCC_FuncionesGenerales_V1
    Private comandosTerminal As IList(Of CTCTerminalesCMD)


    ''' <summary>
    ''' Returns the string from the bio-data posting call. clienteId is 0 when omitted. If the task
    ''' faults, Wait throws an AggregateException instead of returning.
    ''' </summary>
    Function RegistrarComandos_BioDataPuntoAPunto(jwtoken As String, nsOrigen As String, nsDestino As String, bioTipo As Integer, Ids As List(Of Integer), Optional clienteId As Integer = 0) As String
        Dim resultado As String = String.Empty

        ' Wait blocks until the async lambda finishes, so resultado is set before it is returned.
        Task.Run(Async Function()
                     resultado = Await funcionesGenerales.PostComandos_Api_BioDataPuntoAPunto(jwtoken, nsOrigen, nsDestino, bioTipo, Ids, clienteId)
                 End Function).Wait()

        Return resultado
    End Function

    Function RegistrarComando(jwtoken As String, postComando As CTCPostComando) As Boolean
        Dim resultado As Boolean

        Task.Run(Async Function()
                     resultado = Await funcionesGenerales.PostComandos_TalviVan(jwtoken, postComando)
                 End Function).Wait()

        Return resultado

    End Function

    Function ObtenerComandos(jwtoken As String, clienteID As Integer, terminalID As Integer, tipoGet As String) As IList(Of CTCTerminalesCMD)
        ' Clears the field that each call shares, so the result comes only from this fetch.
        comandosTerminal = Nothing

        Task.Run(Async Function()
                     comandosTerminal = Await funcionesGenerales.GetComandos_Api(jwtoken, clienteID, terminalID, tipoGet)
                 End Function).Wait()

        Return comandosTerminal
    End Function

    ''' <summary>
    ''' Same post call as RegistrarComando, with the body passed through unchanged.
    ''' </summary>
    Function ActualizarListaEmpleados(jwtoken As String, body As CTCPostComando) As Boolean
        Dim resultado As Boolean

        Task.Run(Async Function()
                     resultado = Await funcionesGenerales.PostComandos_TalviVan(jwtoken, body)
                 End Function).Wait()

        Return resultado
    End Function


    ''' <summary>
    ''' Returns the success flag from the delete call for the given command id.
    ''' </summary>
    Function EliminarComandos(jwtoken As String, idComando As Integer) As Boolean
        Dim resultado As Boolean

        Task.Run(Async Function()
                     resultado = Await funcionesGenerales.DeleteComando_Api(jwtoken, idComando)
                 End Function).Wait()

        Return resultado
    End Function


    ''' <summary>
    ''' Returns the flag from the refresh call for the given terminal id.
    ''' </summary>
    Function RefrescarComandos(jwtoken As String, idTerminal As Integer) As Boolean
        Dim resultado As Boolean

        Task.Run(Async Function()
                     resultado = Await funcionesGenerales.RefreshComando_Api(jwtoken, idTerminal)
                 End Function).Wait()

        Return resultado
    End Function

    ''' <summary>
    ''' Posts the body through the same call as RegistrarComando.
    ''' </summary>
    Function AsistenciasTerminales(jwtoken As String, body As CTCPostComando) As Boolean
        Dim resultado As Boolean

        Task.Run(Async Function()
                     resultado = Await funcionesGenerales.PostComandos_TalviVan(jwtoken, body)
                 End Function).Wait()

        Return resultado
    End Function
End Class
End Namespace
