''' <summary>
''' 008's own cloud calls through the routes urlPaths takes from its settings and from LibreriaTC,
''' against the cloud stand-in (stubs/Hosts, Hosts.Nube) on the port of 008's S1 setting.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class NubeYFiltroTests

    Private ReadOnly _bd As BaseDeDatosDePrueba

    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    <Xunit.Fact>
    Public Sub LasTerminalesSeListanDesdeLaNube()
        Using nube As New Hosts.Nube("{""terminales"": [{""Id"": 10, ""SerieTerminal"": ""T10"", ""ClienteId"": 1}, {""Id"": 20, ""SerieTerminal"": ""T20"", ""ClienteId"": 2}]}"),
              respuestas As New Mensajes
            nube.Iniciar(New Uri(New TalviVan.urlPaths().SetUrl_Bases()).Port)
            Dim api As New TalviVan.TCC_FuncionesGenerales_V2
            Xunit.Assert.True(api.ObtenerTerminales("token").Result)
            Xunit.Assert.Equal({"T10", "T20"}, api.l_Terminales.Select(Function(t) t.SerieTerminal).ToArray)
            Xunit.Assert.Empty(respuestas.Textos)
        End Using
    End Sub

End Class
