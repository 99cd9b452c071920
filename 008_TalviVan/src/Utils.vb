' Builds the addresses the program uses to reach its services, and defines two record shapes plus
' a helper that reads web responses. The urlPaths constructor picks each host from My.Settings
' through the four SetUrl functions, using the Desarrollo flag to choose between the local and the
' server setting. It then fills the route properties with path-only strings, so callers must
' prefix a host themselves. The values are worked out once, at construction, and later changes to
' the settings don't reach an existing instance. GetResponseWithoutException hands back the
' server's reply even when the request fails with a WebException.
Imports System.Net
Imports Rutas = LibreriaTC.Tools.Constantes

Namespace TalviVan
''' <summary>
''' Holds one serial record field by field, with no logic or validation; the names and their mixed
''' casing are kept exactly as they are declared.
''' </summary>
Public Class TCSerieDto
    Public Property id As Integer
    Public Property clienteId As Integer
    Public Property NumeroSerie As String
    Public Property tokenCliente As String
    Public Property numeroVerificador As String
    Public Property claveActivacion As String
    Public Property numeroSitio As String
End Class
Public Class UbicaGPSDto
    Public Property Id As Integer
    Public Property IdDetAccMovil As Integer
    Public Property idTCSerie As Integer
    Public Property Nombre As String
    Public Property DescripcionLarga As String
    Public Property Longitud As Single
    Public Property Latitud As Single
    Public Property Radio As Integer
    Public Property Status As String
End Class
Public Class urlPaths
    Public Property urlBase As String
    Public Property url_SadCli As String
    Public Property url_SadLic As String
    Public Property url_Comandos As String

    ''' <summary>
    ''' These hold only a path, and for two of them a query, with no scheme or host, so each must be
    ''' joined to one of the four base properties above before use.
    ''' </summary>
    Public Property V1_Usuarios As String
    Public Property V1_Usuarios_LogIn As String
    Public Property V1_Usuarios_RegistroUsuario As String
    Public Property v1_Usuarios_EliminarUsuario As String
    Public Property v1_Usuarios_AcIn As String
    Public Property V1_AccMoviles As String
    Public Property V1_Empleados As String
    Public Property V1_Evidencias As String
    Public Property V2_Clientes As String
    Public Property V2_TCCFacturas As String
    Public Property V2_TCSeries As String
    Public Property V2_Licencias As String
    Public Property V2_TCLEventos As String
    Public Property V2_Terminales As String
    Public Property V2_AccMovil As String
    Public Property V2_DetAccMovil As String
    Public Property V2_Asistencias As String
    Public Property V2_UbicaGPS As String
    Public Property V1_Comando As String

    ''' <summary>
    ''' The hosts from My.Settings (the SetUrl functions below); each route is the path of the
    ''' address that LibreriaTC (006) names for the same resource of the cloud API, and the two
    ''' calls that append an id right after their route take the query key 006 names for it.
    ''' No file names the routes of V1_Comando, V2_DetAccMovil and V2_UbicaGPS: they take paths beside
    ''' V2_AccMovil's. V2_TCCFacturas, V2_TCSeries, V2_Licencias and V2_TCLEventos stay empty.
    ''' </summary>
    Public Sub New()
        urlBase = SetUrl_Bases()
        url_SadCli = SetUrl_SadCli()
        url_SadLic = SetUrl_SadLic()
        url_Comandos = SetUrl_Comandos()
        V1_Usuarios = Ruta(Rutas.API_USUARIOS)
        V1_Usuarios_LogIn = Ruta(Rutas.API_POST_USUARIO_LOGIN)
        V1_Usuarios_RegistroUsuario = Ruta(Rutas.API_POST_USUARIO_REGISTRO)
        v1_Usuarios_EliminarUsuario = Ruta(Rutas.API_POST_USUARIO_ELIMINAR)
        ' Appends a fixed query with no trailing "=", so this value is used as a complete path and
        ' query.
        v1_Usuarios_AcIn = Ruta(Rutas.API_POST_USUARIO_ACTIVAR_INACTIVAR) & "?" & Rutas.QUERY_AC_IN_USUARIO
        ' Ends in "=", so the caller appends the value for that query key straight after it, for
        ' example an id of 7 gives the route, "?", the key, "=7".
        V1_AccMoviles = Ruta(Rutas.API_ACCMOVILES) & "?" & Rutas.QUERY_ACC_MOVIL & "="
        V1_Empleados = Ruta(Rutas.API_EMPLEADOS)
        V1_Evidencias = Ruta(Rutas.API_EVIDENCIAS)
        V2_Clientes = Ruta(Rutas.API_CLIENTES)
        V2_Terminales = Ruta(Rutas.API_TERMINALES_TIPO)
        V2_AccMovil = Ruta(Rutas.API_ACCMOVILES)
        V2_Asistencias = Ruta(Rutas.API_ASISTENCIAS)
        V2_DetAccMovil = "/api/Recursos/v100/DetAccMoviles"
        V2_UbicaGPS = "/api/Recursos/v100/UbicaGPS"
        V1_Comando = "/api/Recursos/v100/Comandos"
    End Sub

    ''' <summary>
    ''' Parses the full address and keeps only its path, dropping the scheme, host, port and any
    ''' query. The Uri constructor throws if the constant is not an absolute address, and that would
    ''' stop the whole urlPaths constructor.
    ''' </summary>
    Private Shared Function Ruta(ByVal pDireccion As String) As String
        Return New Uri(pDireccion).AbsolutePath
    End Function

    ''' <summary>
    ''' Devuelve solo el url base de las peticiones
    ''' </summary>
    ''' <returns></returns>
    Public Function SetUrl_Bases() As String
        ' Joins host and port settings exactly as stored, adding no separator, so any colon or
        ' slash must already be part of one of them.
        Dim s1Local As String = My.Settings.S1D + My.Settings.SDPort1
        Dim s1Serv As String = My.Settings.S1 + My.Settings.SPort1
        Dim urlElegida As String

        ' When Desarrollo is true the local pair is used, otherwise the server pair, and both
        ' pairs are read either way.
        If My.Settings.Desarrollo Then
            urlElegida = s1Local
        Else
            urlElegida = s1Serv
        End If

        Return urlElegida

    End Function

    ''' <summary>
    ''' Devuelve el url de SadCli
    ''' </summary>
    ''' <returns></returns>
    Public Function SetUrl_SadCli() As String
        ' Works like SetUrl_Bases, but with the second pair of host and port settings.
        Dim s2Local As String = My.Settings.S2D + My.Settings.SDPort2
        Dim s2Serv As String = My.Settings.S2 + My.Settings.SPort2
        Dim urlElegida As String

        If My.Settings.Desarrollo Then
            urlElegida = s2Local
        Else
            urlElegida = s2Serv
        End If

        Return urlElegida
    End Function

    ''' <summary>
    ''' Devuelve el url de SadLic
    ''' </summary>
    ''' <returns></returns>
    Public Function SetUrl_SadLic() As String
        ' Works like SetUrl_Bases, but with the third pair of host and port settings.
        Dim s3Local As String = My.Settings.S3D + My.Settings.SDPort3
        Dim s3Serv As String = My.Settings.S3 + My.Settings.SPort3
        Dim urlElegida As String

        If My.Settings.Desarrollo Then
            urlElegida = s3Local
        Else
            urlElegida = s3Serv
        End If

        Return urlElegida

    End Function

    ''' <summary>
    ''' Devuelve url de Comandos
    ''' </summary>
    ''' <returns></returns>
    Public Function SetUrl_Comandos() As String
        ' Works like SetUrl_Bases, but with the fourth pair of host and port settings.
        Dim s4Local As String = My.Settings.S4D + My.Settings.SDPort4
        Dim s4Serv As String = My.Settings.S4 + My.Settings.SPort4
        Dim urlElegida

        If My.Settings.Desarrollo Then
            urlElegida = s4Local
        Else
            urlElegida = s4Serv
        End If

        Return urlElegida
    End Function
End Class


Module WebRequestExtensions

    ''' <summary>
    ''' This carries no Extension attribute, so it is called as an ordinary function with the
    ''' request passed in. A null request throws before any network call is made.
    ''' </summary>
    Public Function GetResponseWithoutException(request As WebRequest) As WebResponse
        If request Is Nothing Then
            Throw New ArgumentNullException(NameOf(request))
        End If

        Try
            Return request.GetResponse()
        Catch e As WebException
            ' For HTTP error statuses this returns the server's response so the caller can read
            ' its status and body. When no response arrived at all, as on a failed connection,
            ' WebException.Response is Nothing, and that is what gets returned.
            Return e.Response
        End Try
    End Function
End Module
End Namespace
