Namespace TalviVan
Partial Public Class FrmNubeAdmonTerminales

    Private _numeroSerie As String     ' Serial number of the client's cloud series.
    Private _tokenCliente As String    ' Client token the cloud returns for that serial.
    Private _terminales As New List(Of LibreriaTC.Models.TCCloud.TCTerminales)  ' The client's terminals.
    Private _tipoTerminal As String    ' Terminal type the list is asked for.

    ''' <summary>
    ''' Takes the terminal type pTipoTerminal (terminals or canteen terminals), asks the cloud for
    ''' the client token of the series read at the cloud sign-in and then for the client's
    ''' terminals of that type, which the grid shows. The library answers empty when the cloud
    ''' cannot be reached.
    ''' </summary>
    Public Sub IniciarForma(ByVal pTipoTerminal As String)
        _tipoTerminal = pTipoTerminal
        _numeroSerie = If(Api_Resources.model_TCSerie_Dto Is Nothing, String.Empty, Api_Resources.model_TCSerie_Dto.NumeroSerie)
        Task.Run(Async Function()
                     Await ConsultaTokenCliente()
                     Await GetTerminales_Cliente()
                 End Function).Wait()
        dgvTerminales.DataSource = _terminales
    End Sub

End Class
End Namespace
