' Prepares the extraction form for cloud terminals: it looks up the client token, records the
' client series, loads the cloud terminals and fills the terminal grid, in that order.
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales

#Region "Carga cofiguracion y opciones del Biometrico"
    Public Async Function IniciarForma_Nube() As Task(Of Integer)
        Dim TokenCliente = Await obtenerTokenCliente()
        ' The client series is stored before the terminals are loaded; CargarTerminales_Nube sends it.
        _clientSeries = Api_Resources.model_TCSerie_Dto.tokenCliente
        Dim Cantidad_Emplados = CargarTerminales_Nube()
        LlenarElGridDeTerminales()

        Return 1

    End Function

#End Region


    Private Async Function obtenerTokenCliente() As Task(Of Integer)
        ' Preset to a known value so that Agente_Nube becomes True only when GetTokenCliente
        ' returns a different token for vgstrTokenTerminal.
        vgstrTokenCliente = "torneZo"
        Dim objClientes As New LibreriaTC.LibTC.Clientes
        vgstrTokenCliente = Await objClientes.GetTokenCliente(vgstrTokenTerminal)

        If vgstrTokenCliente <> "torneZo" Then
            Agente_Nube = True

        Else
            Agente_Nube = False

        End If

        Return 1
    End Function
End Class
End Namespace
