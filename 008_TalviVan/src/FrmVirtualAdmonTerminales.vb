' Asks the library's Clientes service for the client token matching strNumeroSerie and stores it
' in strTokenCliente.
Imports LibreriaTC.LibTC
Namespace TalviVan
Partial Public Class FrmVirtualAdmonTerminales

    Private Async Function ObtenerTokenCliente() As Task
        Dim objClientes As New LibreriaTC.LibTC.Clientes
        strTokenCliente = Await objClientes.GetTokenCliente(strNumeroSerie)
    End Function

End Class
End Namespace
