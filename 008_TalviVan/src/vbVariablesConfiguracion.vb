' Declares plain data classes that only hold values, with auto-implemented properties and no
' logic: an authenticated user with a JWT token, login credentials, an HTTP error body, a generic
' success, result, message and error response, an employee id holder and a license record.
Namespace TalviVan

    Public Class C_AuthUsuario

        Public Property TipoUsuario As Integer
        Public Property IdTipoUsuario As Integer
        Public Property UserName As String
        Public Property Name As String
        Public Property Estatus As String
        Public Property JwtToken As String
    End Class


    Public Class C_AppLogin

        Public Property email As String

        Public Property [password] As String
    End Class

    ''' <summary>
    ''' C_HttpErrorViewModel'  -   Esta clase se usa para Manejo de Erores en API
    ''' </summary>
    Public Class C_HttpErrorViewModel
        Public Property type As String

        Public Property title As String

        Public Property status As Integer

        Public Property traceId As String
    End Class


    Public Class C_Respuesta
        Public Property IsSuccess As Boolean
        ''' <summary>
        ''' Typed as Object, so readers must cast or convert Result to the expected type themselves.
        ''' </summary>
        Public Property Result As Object
        Public Property DisplayMessage As String
        ''' <summary>
        ''' The brackets escape the reserved word Error, and the list stays Nothing until something
        ''' assigns it.
        ''' </summary>
        Public Property [Error] As List(Of String)

    End Class

    'Class para leer el Id de Empleado 
    Public Class C_idEmpleado
        Public Property Id As Integer
    End Class

    Public Class C_LicenciaDto

        Public Property id As Integer
        Public Property clienteId As Integer
        Public Property periodo As Integer
        Public Property consecutivo As Integer
        Public Property versionTC As String
        Public Property numeroEmpleados As Integer
        Public Property claveActivacion As String
        Public Property facturaOriginalId As Integer
        Public Property tipoId As Integer
        Public Property status As String
        ''' <summary>
        ''' These Date values default to Date.MinValue when never set, rather than being empty.
        ''' </summary>
        Public Property fechaRegistro As Date
        Public Property fechaInicio As Date
        Public Property fechaVencimiento As Date
    End Class

End Namespace
