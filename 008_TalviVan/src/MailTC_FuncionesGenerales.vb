Namespace TalviVan
''' <summary>
''' Checks of the SMTP account and the record of the mobile access e-mail. Both members are
''' Shared, as the screens call them through fields they never fill.
''' </summary>
Public Class MailTC_FuncionesGenerales

    ''' <summary>
    ''' True when the account can be used to send: a server, a port from 1 to 65535, a valid sender
    ''' address and a password.
    ''' </summary>
    Public Shared Function ValidarConfiguracionCorreo(ByVal pSmtp As ClassSMTPClient) As Boolean
        If pSmtp Is Nothing Then Return False
        If String.IsNullOrWhiteSpace(pSmtp.SMTP_Server) OrElse String.IsNullOrEmpty(pSmtp.Contrasena) Then Return False

        Dim iPuerto As Integer
        If Not Integer.TryParse(If(pSmtp.SMTP_Port, String.Empty).Trim, iPuerto) OrElse iPuerto < 1 OrElse iPuerto > 65535 Then Return False

        Try
            Return New Net.Mail.MailAddress(If(pSmtp.Correo, String.Empty).Trim).Address.Length > 0
        Catch ex As FormatException
            Return False
        Catch ex As ArgumentException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores pCorreoNuevo as the mobile access e-mail of the employee with PIN pPin in the
    ''' selected company.
    ''' </summary>
    Public Shared Sub ActualizarCorreoMovil_TC(ByVal pEnviado As Boolean, ByVal pPin As Integer, ByVal pCorreoAnterior As String, ByVal pCorreoNuevo As String, ByVal pObservaciones As String)
        Try
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using cmd As New SqlClient.SqlCommand("UPDATE tbEmpleados_Registrados SET CorreoMovil = @CorreoMovil WHERE pin = @Pin AND IdEmpresa = @IdEmpresa", cnn)
                    cmd.Parameters.AddWithValue("@CorreoMovil", If(pCorreoNuevo, String.Empty).Trim)
                    cmd.Parameters.AddWithValue("@Pin", pPin)
                    cmd.Parameters.AddWithValue("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)
                    cnn.Open()
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "MailTC_FuncionesGenerales: Procedimiento 'ActualizarCorreoMovil_TC'")
        End Try
    End Sub

End Class
End Namespace
