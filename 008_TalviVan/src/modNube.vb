Imports System.Net.Sockets
Imports System.Net.Http
Imports System.Text

Namespace TalviVan
Module modNube

    ''' <summary>
    ''' Issues a blocking GET to the version-check endpoint chosen by the Desarrollo setting. It
    ''' returns True for any reply, including error status codes, because GetAsync does not throw on
    ''' them. Failures raised through .Result come wrapped in AggregateException and land in the
    ''' general handler.
    ''' </summary>
    Function Prueba_ComunicacionInternet() As Boolean

        Dim varFlag As Boolean = False

        Try
            Dim _sURL As String
            If My.Settings.Desarrollo Then
                _sURL = "https://dev.licencias.example/MS_Tempos_V8/api/Users/VerificarVersion"
            Else
                _sURL = "https://www.licencias.example/MS_Tempos_V8/api/Users/VerificarVersion"
            End If

            Using client = New HttpClient()
                Using varRespuesta = client.GetAsync(_sURL).Result
                    varFlag = True
                End Using
            End Using

        Catch ex As HttpRequestException
            varFlag = False
        Catch ex As Exception
            varFlag = False
        End Try

        Return varFlag

    End Function

    Function Prueba_PuertosComunicacion(ByVal hostIP As String,
                                           ByVal tcpPort As Integer) As Boolean
        Dim _sURL As String = String.Empty

        If hostIP.Contains("https://") Then
            _sURL = hostIP.Replace("https://", "")
            ' A port of zero means none was configured (see PuertoSeleccion) and falls back to 80.
            If tcpPort = 0 Then tcpPort = 80
        End If
        If hostIP.Contains("ftp://") Then
            _sURL = hostIP.Replace("ftp://", "")
            If tcpPort = 0 Then tcpPort = 80
        End If

        Dim _host As String = _sURL
        Dim _tcpPort As Integer = tcpPort

        Try
            ' The constructor connects right away, and a refused or unreachable port throws into
            ' the outer catch.
            Using clnt As New TcpClient(_host, _tcpPort)
                If clnt.Connected Then
                    Dim msg As String = "?Esta escuchando TalviVan?"
                    Dim byteInfo = System.Text.Encoding.ASCII.GetBytes(msg)
                    Dim stream As NetworkStream = clnt.GetStream
                    ' The probe waits at most 5 seconds for a reply. The reply is decoded but
                    ' never checked, so any connection that opens counts as success.
                    stream.ReadTimeout = 5000
                    stream.Write(byteInfo, 0, byteInfo.Length)
                    byteInfo = New Byte(255) {}
                    Dim responseData As String = String.Empty
                    Dim bytes As Int32 = 0
                    Try
                        bytes = stream.Read(byteInfo, 0, byteInfo.Length)
                    Catch ex As IO.IOException
                        ' No answer within the timeout: the port took the connection all the same.
                    End Try
                    responseData = System.Text.Encoding.ASCII.GetString(byteInfo, 0, bytes)
                    clnt.Close()
                    Return True
                Else
                    ' Both failure paths tell the user and open the settings dialog for an admin
                    ' user or when the configuration menu is visible. They return False either
                    ' way.
                    MsgBox("Puerto NO disponible o NO configurado en el FIREWALL: " & tcpPort.ToString, MsgBoxStyle.Critical, "Insistir con Puerto TCP")
                    If FrmPrincipal.tsslNombreUsuario.Text = "Admin" Or
                        FrmPrincipal.ConfigurarSistemaToolStripMenuItem.Visible = True Then
                        Dim dlgSetting As New FrmSetting
                        dlgSetting.ShowDialog()
                        Return False
                    Else
                        Return False
                    End If
                End If
            End Using
        Catch ex As Exception
            MsgBox("Puerto NO disponible: " & tcpPort.ToString, MsgBoxStyle.Critical, "Definir Port Numero")
            If FrmPrincipal.tsslNombreUsuario.Text = "Admin" Or
                        FrmPrincipal.ConfigurarSistemaToolStripMenuItem.Visible = True Then
                Dim dlgSetting As New FrmSetting
                dlgSetting.ShowDialog()
                Return False
            Else
                Return False
            End If
        End Try
    End Function

    ''' <summary>
    ''' Picks dPort in development mode and Port otherwise, stripping colons so ":8080" becomes
    ''' 8080. An empty string gives 0. Non-numeric text makes Convert.ToInt32 throw FormatException.
    ''' The ByRef arguments are never modified.
    ''' </summary>
    Function PuertoSeleccion(ByRef desarrollo As Boolean, ByRef dPort As String, ByRef Port As String) As Integer
        Dim decPort As Integer
        If desarrollo = True Then
            If dPort.Length > 0 Then
                decPort = Convert.ToInt32(dPort.Replace(":", ""))
            Else
                decPort = 0
            End If
        Else
            If Port.Length > 0 Then
                decPort = Convert.ToInt32(Port.Replace(":", ""))
            Else
                decPort = 0
            End If
        End If
        Return decPort
    End Function

End Module
End Namespace
