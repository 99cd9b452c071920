Namespace TalviVan
''' <summary>
''' The routes TCC_FuncionesGenerales sends through LibreriaTC's TCC_Conexion: the cloud address
''' (LibreriaTC.Tools.Constantes), the bearer token when the call takes one, and the body of the
''' calls that take no body of their own.
''' </summary>
Public Class TCC_Rutas

    ''' <summary>
    ''' Client token the terminal list is asked with.
    ''' </summary>
    Public TokenCliente As String = String.Empty

    ''' <summary>
    ''' One route object for the terminal calls; the caller fills Nombre and Modo before sending.
    ''' </summary>
    Public GetTerminal As New LibreriaTC.Comunicaciones.TCC_RutaTerminal With {.Url = LibreriaTC.Tools.Constantes.API_TERMINAL_NS}

    ''' <summary>
    ''' The client token is asked with the licence serial number.
    ''' </summary>
    Public Function GetTokenCliente() As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = LibreriaTC.Tools.Constantes.API_CLIENTES_NS & ini_Ad.LicNS_TalviVan, .Contenido = ini_Ad.LicNS_TalviVan}
    End Function

    Public Function GetTerminalesCliente() As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = LibreriaTC.Tools.Constantes.API_TERMINALES_CLIENTE, .Contenido = New LibreriaTC.Models.LibTC.PetTerminalesCliente With {.Token = TokenCliente}}
    End Function

    Public Function GetClientes() As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = LibreriaTC.Tools.Constantes.API_CLIENTES}
    End Function

    ''' <summary>
    ''' Sign-in: the user's credentials go as the body.
    ''' </summary>
    Public Function GetLogin(ByVal pUsuario As Object) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = LibreriaTC.Tools.Constantes.API_POST_USUARIO_LOGIN, .Contenido = pUsuario}
    End Function

    Public Function TCC_RegistrarUsuario(ByVal pNumEmpresa As Integer) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = LibreriaTC.Tools.Constantes.API_POST_USUARIO_REGISTRO & "?numEmpresa=" & pNumEmpresa}
    End Function

    Public Function TCC_AcInUsuario(ByVal pNumEmpresa As Integer) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = LibreriaTC.Tools.Constantes.API_POST_USUARIO_ACTIVAR_INACTIVAR & "?" & LibreriaTC.Tools.Constantes.QUERY_AC_IN_USUARIO & pNumEmpresa}
    End Function

    Public Function GetUsuarios(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_USUARIOS, pToken)
    End Function

    Public Function PutUsuario(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_PUT_USUARIOS_EMAIL_PASSWORD, pToken)
    End Function

    Public Function GetAccMovil(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_ACCMOVILES, pToken)
    End Function

    Public Function PutAccMovil(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_ACCMOVILES, pToken)
    End Function

    Public Function GetEmpleados(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_EMPLEADOS, pToken)
    End Function

    Public Function PostEmpleado(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_EMPLEADOS, pToken)
    End Function

    Public Function PutEmpleado(ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return ConToken(LibreriaTC.Tools.Constantes.API_EMPLEADOS, pToken)
    End Function

    Private Shared Function ConToken(ByVal pUrl As String, ByVal pToken As String) As LibreriaTC.Comunicaciones.TCC_Ruta
        Return New LibreriaTC.Comunicaciones.TCC_Ruta With {.Url = pUrl, .Token = pToken}
    End Function

End Class
End Namespace
