Namespace TalviVan
''' <summary>
''' Connection settings: the servers and TCP ports the program reaches (My.Settings S1-S4 with
''' SPort1-4, or S1D-S4D with SDPort1-4 in development mode), as start-up probes them. It opens
''' when a probe fails or the offline limit has passed, and from Sistema › Configurar sistema.
''' Probar tries each server again. The values are application settings of the program's
''' .config file and are changed there.
''' </summary>
Public Class FrmSetting

    Private Sub FrmSetting_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblModo.Text = If(My.Settings.Desarrollo, "Modo desarrollo: servidores S1D a S4D", "Modo producción: servidores S1 a S4")
        dgvServidores.Rows.Clear()
        For i As Integer = 1 To 4
            If My.Settings.Desarrollo Then
                dgvServidores.Rows.Add(My.Settings("S" & i & "D"), My.Settings("SDPort" & i), String.Empty)
            Else
                dgvServidores.Rows.Add(My.Settings("S" & i), My.Settings("SPort" & i), String.Empty)
            End If
        Next
    End Sub

    Private Sub tsbProbar_Click(sender As Object, e As EventArgs) Handles tsbProbar.Click
        Cursor = Cursors.WaitCursor
        For Each fila As DataGridViewRow In dgvServidores.Rows
            Dim servidor As String = CStr(fila.Cells(colServidor.Index).Value & "")
            If servidor.Trim.Length = 0 Then Continue For
            Dim disponible As Boolean = PuertoDisponible(servidor, CStr(fila.Cells(colPuerto.Index).Value & ""))
            fila.Cells(colEstado.Index).Value = If(disponible, "Disponible", "NO disponible")
            fila.Cells(colEstado.Index).Style.ForeColor = If(disponible, Color.Green, Color.Red)
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' True when a TCP connection to the server opens within three seconds. pServidor is a URL
    ''' ("https://host/...") or a bare host; pPuerto is the port as the settings keep it (":8080"
    ''' or "8080"). Without a port, the URL's own port is used (80 for a bare host).
    ''' </summary>
    Friend Shared Function PuertoDisponible(ByVal pServidor As String, ByVal pPuerto As String) As Boolean
        Dim host As String = pServidor.Trim
        Dim puerto As Integer = 80
        Dim direccion As Uri = Nothing
        If Uri.TryCreate(host, UriKind.Absolute, direccion) AndAlso direccion.Host.Length > 0 Then
            host = direccion.Host
            If direccion.Port > 0 Then puerto = direccion.Port
        End If
        Dim textoPuerto As String = pPuerto.Replace(":", "").Trim
        If IsNumeric(textoPuerto) AndAlso CInt(textoPuerto) > 0 Then puerto = CInt(textoPuerto)

        Try
            Using cliente As New Net.Sockets.TcpClient
                Return cliente.ConnectAsync(host, puerto).Wait(3000) AndAlso cliente.Connected
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
End Namespace
