Imports TempoMantenimiento
Imports VariablesDeIniciacion

Namespace TalviVan

    ''' <summary>
    ''' Checks the cloud license against the activation key and keeps the loaded license so
    ''' DiasRestantesLicenciaNube can report on it.
    ''' </summary>
    Public Class Funciones_Licencia

        Private Api As New TCC_FuncionesGenerales_V2

        ''' <summary>
        ''' Replaced on each call to LicenciaTC_Nube, so DiasRestantesLicenciaNube reflects the
        ''' license that was last loaded.
        ''' </summary>
        Private Licencia As New C_LicenciaDto

        ' Variables requeridas para la licencia
        Public claveActivacion As String

        ''' <summary>
        ''' Función que verifica si tiene una licencia activa y válida en la nube
        ''' </summary>
        ''' <returns>  True: Todo Ok  False: Licencia caducada o hubo algún error</returns>
        Public Function LicenciaTC_Nube() As Boolean
            ' Verificamos la conexión a internet
            If Me.Verifica_ConexionInternet Then

                ' Determinamos si existe al menos una licencia creada
                Dim Total_Licencias As Integer = Me.ObtenerTotal_Licencias()

                ' Sí no hay ninguna configuración, se debe crear
                If Total_Licencias = 0 Then
                    ' This check runs before the key lookup, so an empty license store gets this
                    ' message instead of "key not found".
                    MsgBox("No hay ninguna términos de licenciamiento registrada." & vbCrLf & "Acude con el administrador del sistema.", MsgBoxStyle.Critical, "Registro Inexistente")
                    Return False
                End If

                'Obtener los datos de la licencia
                Licencia = Api.ObtenerLicenciaPorClaveActicacion(claveActivacion)

                ' Sí no se encontró la licencia
                If IsNothing(Licencia) Then
                    MsgBox("La clave de activación de licencia ingresada en la configuración NO existe." & vbCrLf & "Valide su configuración y vuelva a intentarlo o contacte a su proveedor.", MsgBoxStyle.Critical, "Licencia Inexistente")
                    Return False
                End If

                ' Verificamos que la clave de activación sea la misma a la cual se creó el registro
                If claveActivacion <> Licencia.ClaveActivacion Then
                    ' A key that differs from the stored one fails with no message box, unlike the
                    ' other checks.
                    Return False
                End If

                'Validar si la licencia esta activa
                If Licencia.Status <> "Activa" Then
                    MsgBox("El status de la licencia no es activa, es necesario tenerla actival" & vbCrLf & "Valide su configuración y vuelva a intentarlo o contacte a su proveedor.", MsgBoxStyle.Exclamation, "Licencia Inactiva")
                    Return False
                End If

                ' Validar que la fecha a partir de la cual inicio la licencia sea menor o igual a la de hoy
                If Licencia.FechaInicio.Date > Date.Now.Date Then
                    ' Both date checks compare dates only, without time of day. A license that
                    ' starts today is valid all day, and one that expires today stays valid until
                    ' midnight.
                    MsgBox("El término de licenciamiento es válido a partír del " & vbCrLf & "Valide su configuración y vuelva a intentarlo o contacte a su proveedor.", MsgBoxStyle.Exclamation, "Licencia no vigente")
                    Return False
                End If

                ' Validar que la fecha de vencimiento de la licencia no hay sido superada
                If Licencia.FechaVencimiento.Date < Date.Now.Date Then
                    MsgBox("El término de vencimiento es hasta el " & vbCrLf & "Valide su configuración, realice un pago y vuelva a intentarlo o contacte a su proveedor.", MsgBoxStyle.Exclamation, "Licencia Vencida")
                    Return False
                End If

                ' Si llega hasta este punto en el procedimiento todo salió ok
                Return True

            Else
                ' Any False from the service lookup arrives here, so a missing key also shows as a
                ' failed connection.
                MsgBox("No hay conexión a internet." & vbCrLf & "Valide su conexión y vuelva a intentarlo.", MsgBoxStyle.Critical, "Conexión Fallida")
                Return False
            End If

        End Function

        ''' <summary>
        ''' Función que verifica la conexión con el servicio de licencias
        ''' </summary>
        ''' <returns>  True: Si hay  False: No hay</returns>
        Private Function Verifica_ConexionInternet() As Boolean
            ' Consultamos la licencia por su clave de activación en el servicio
            System.Threading.Tasks.Task.Run(Async Function()
                                                ' The current token is copied into the API object
                                                ' inside the task, just before the request that uses
                                                ' it.
                                                Api.jwtoken = modVariables.Api_Resources.jwtoken
                                                ' This assigns the function's own return variable.
                                                ' Wait blocks the calling thread until the service
                                                ' answers, and a failure inside the task surfaces as
                                                ' an AggregateException, not as False.
                                                Verifica_ConexionInternet = Await Api.ObtenerLicencias_ClaveActivacion(claveActivacion)
                                            End Function).Wait()

            Return Verifica_ConexionInternet
        End Function


        Private Function ObtenerTotal_Licencias() As Integer
            ' Obtenemos el total de licencias registradas
            Dim Licencias As Integer = Api.ObtenerTotal_Licencias()

            Return Licencias
        End Function

        ''' <summary>
        ''' Days from today to expiry, using dates only. Expiry in 10 days gives 10, today gives 0,
        ''' and yesterday gives -1.
        ''' </summary>
        Public Function DiasRestantesLicenciaNube() As Integer
            Return CInt(DateDiff(DateInterval.Day, Date.Now.Date, Licencia.FechaVencimiento.Date))
        End Function
    End Class

End Namespace
