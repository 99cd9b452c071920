Namespace TalviVan
Partial Public Class FrmVirtualAdmonTerminales

    ''' <summary>
    ''' Asks the cloud for the client token of the series before the form is shown; the library
    ''' answers an empty token when the cloud cannot be reached.
    ''' </summary>
    Public Sub IniciarForma()
        Task.Run(Function() ObtenerTokenCliente()).Wait()
    End Sub

End Class
End Namespace
