Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Namespace TalviVan
Partial Public Class FrmZKExtraccionDeRegistrosDesdeTerminales

#Region "Carga cofiguracion y opciones del Biometrico"
    Public Async Function IniciarForma_Nube() As Task(Of Integer)
        ' The token is fetched first because CargarTerminales_Nube sends vgstrTokenCliente.
        Dim TokenCliente = Await obtenerTokenCliente()
        Dim Cantidad_Emplados = Await CargarTerminales_Nube()
        LlenarElGridDeTerminales()

        ' This always returns 1 whatever was loaded, so the caller reads
        ' intCantidadEmpleadosRegistrados instead.
        Return 1

    End Function

#End Region


    Private Async Function CargarTerminales_Nube() As Task(Of Integer)
        Dim objAuto As New LibreriaTC.Models.LibTC.PetTerminalesCliente
        Dim objCliente As New LibreriaTC.LibTC.Clientes
        Dim ListTerminales As IEnumerable(Of LibreriaTC.Models.TCCloud.TCTerminales)
        Dim ListTerminalesCliente As List(Of LibreriaTC.Models.TCCloud.TCTerminales) = New List(Of LibreriaTC.Models.TCCloud.TCTerminales)

        'PETICION TERMINALES CLIENTE
        objAuto.Token = vgstrTokenCliente


        'PETICION DE LA LIBRERIA
        ListTerminales =
            Await objCliente.GetTerminalesCliente(objAuto)

        ListTerminalesCliente = ListTerminales.ToList()

        dtTerminales_Cliente.Clear()

        dtTerminales_Cliente = toDatatable(ListTerminalesCliente).Copy

        TDSResultado.Tables.Add(dtTerminales_Cliente.Copy)

        ComparacionTerminales_NubeTalviVan()
        Return 1
    End Function

    Private Async Function obtenerTokenCliente() As Task(Of Integer)
        ' The marker is preset so that, if the library returns this same value, Agente_Nube is set
        ' False.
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
