' Wraps employee listing, creation and update calls to a general-functions API client, blocking
' the caller until each asynchronous call finishes. Callers fill the public modeloEmpleados before
' calling RegistroEmpleado or ModificarEmpleado. Each of those methods then overwrites privilege,
' card, photo and group fields with fixed defaults, sets expiry one year ahead, cuts the name to
' 24 characters and sends the model.
Namespace TalviVan
Public Class Funciones_Empleados
    ''' <summary>
    ''' Created in the constructor and shared by all three methods for their API calls.
    ''' </summary>
    Dim funcionesGenerales As TCC_FuncionesGenerales_V1

    Public Sub New()
        funcionesGenerales = New TCC_FuncionesGenerales_V1
    End Sub

    ''' <summary>
    ''' Shared state: callers set fields such as nombre here first, and the defaults written by the
    ''' methods stay on the object afterwards.
    ''' </summary>
    Public modeloEmpleados As New C_TCEmpleados
    Public Function ObtenerEmpleados(jwtokenSent As String, idCliente As Integer, accMovil As Integer) As DataTable

        Dim dt As New DataTable
        Dim jsonEmp As String = String.Empty

        ' Runs the async call on a pool thread and blocks on Wait, so the method returns
        ' synchronously; a failed call surfaces as an AggregateException from Wait.
        Task.Run(Async Function()

                     dt = Await funcionesGenerales.GetEmpleados_Api(jwtokenSent, idCliente, accMovil)

                 End Function).Wait()

        Return dt
    End Function

    Public Function RegistroEmpleado(jwtoken As String) As Integer
        Dim response As Integer = 0

        ' id is zeroed here, unlike in ModificarEmpleado, which sends the caller's id.
        modeloEmpleados.id = 0
        modeloEmpleados.codigoPrivilegios = 0
        modeloEmpleados.password = String.Empty
        modeloEmpleados.faceGroupId = 0
        modeloEmpleados.accGroupId = 0
        modeloEmpleados.deptId = 0
        modeloEmpleados.isGroupTz = 0
        modeloEmpleados.verifyType = 0
        modeloEmpleados.mainCard = String.Empty
        modeloEmpleados.viceCard = String.Empty
        modeloEmpleados.fechaExpiracion = Date.Now.AddYears(1)
        modeloEmpleados.tz = String.Empty
        modeloEmpleados.nombreFoto = String.Empty
        modeloEmpleados.tamanoFoto = 0
        modeloEmpleados.contenidoFoto = String.Empty
        modeloEmpleados.accesoMovil = False
        modeloEmpleados.idAccMovil = 0

        Dim nName As String = String.Empty
        nName = modeloEmpleados.nombre
        ' nombre must not be Nothing here. A 30-character name becomes its first 24 characters,
        ' while a 24-character name is unchanged.
        If nName.Length >= 24 Then
            modeloEmpleados.nombre = nName.Substring(0, 24)
        End If

        Task.Run(Async Function()

                     response = Await funcionesGenerales.PostEmpleados_Api(jwtoken, modeloEmpleados)

                 End Function).Wait()

        Return response
    End Function

    Public Function ModificarEmpleado(jwtoken As String) As Boolean

        Dim response As Boolean = False

        ' Same defaults as in RegistroEmpleado except id, accesoMovil and idAccMovil, which keep
        ' the caller's values.
        modeloEmpleados.codigoPrivilegios = 0
        modeloEmpleados.password = String.Empty
        modeloEmpleados.faceGroupId = 0
        modeloEmpleados.accGroupId = 0
        modeloEmpleados.deptId = 0
        modeloEmpleados.isGroupTz = 0
        modeloEmpleados.verifyType = 0
        modeloEmpleados.mainCard = String.Empty
        modeloEmpleados.viceCard = String.Empty
        modeloEmpleados.fechaExpiracion = Date.Now.AddYears(1)
        modeloEmpleados.tz = String.Empty
        modeloEmpleados.nombreFoto = String.Empty
        modeloEmpleados.tamanoFoto = 0
        modeloEmpleados.contenidoFoto = String.Empty

        Dim nName As String = String.Empty
        nName = modeloEmpleados.nombre
        If nName.Length >= 24 Then
            modeloEmpleados.nombre = nName.Substring(0, 24)
        End If

        Task.Run(Async Function()

                     response = Await funcionesGenerales.PutEmpleados(jwtoken, modeloEmpleados)

                 End Function).Wait()

        Return response
    End Function

End Class
End Namespace
