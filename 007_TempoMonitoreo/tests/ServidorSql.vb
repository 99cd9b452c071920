''' <summary>
''' The SQL Server stand-in as 127.0.0.1\SQLEXPRESS: the one already listening, or one started
''' with stubs/SqlServer/iniciar.sh on an empty data folder and stopped afterwards. Base makes
''' (through TempoMantenimiento, as the programs do) a database of the program's schema for a test.
''' </summary>
Public NotInheritable Class ServidorSql
    Implements IDisposable

    Private ReadOnly _pid As Integer
    Private ReadOnly _datos As String

    Public Sub New()
        Try
            Using New Net.Sockets.TcpClient("127.0.0.1", CInt(If(Environment.GetEnvironmentVariable("SQLSRV_PORT"), "14330")))
            End Using
            Exit Sub
        Catch ex As Net.Sockets.SocketException
        End Try
        Dim sScript As String = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ServidorSql).Assembly.Location), "../../../../../stubs/SqlServer/iniciar.sh"))
        _datos = IO.Path.Combine(IO.Path.GetTempPath(), "sqlsrv-pruebas-" & Guid.NewGuid().ToString("N"))
        Using p As Process = Process.Start(New ProcessStartInfo("bash", """" & sScript & """ """ & _datos & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim sSalida As String = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New InvalidOperationException("iniciar.sh did not start the SQL Server stand-in")
            _pid = CInt(sSalida)
        End Using
    End Sub

    ''' <summary>
    ''' Creates pBase with the program's schema when missing and returns a connection string to it.
    ''' </summary>
    Public Function Base(ByVal pBase As String) As String
        TempoMantenimiento.modVariablesConexion.Carpeta = IO.Path.GetTempPath()
        TempoMantenimiento.modAdmon_dbTalviVan.IniciarProceso_Admon_dbTalviVan("TalviVan", "127.0.0.1", "SQLEXPRESS", "sa", "TalviVan", pBase)
        Return "Data Source=127.0.0.1\SQLEXPRESS;Initial Catalog=" & pBase.ToUpper & ";User ID=sa;Password=TalviVan"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _pid = 0 Then Exit Sub
        Try
            Using p As Process = Process.GetProcessById(_pid)
                p.Kill()
                p.WaitForExit(5000)
            End Using
        Catch ex As ArgumentException
        End Try
        Try
            IO.Directory.Delete(_datos, True)
        Catch ex As IO.IOException
        End Try
    End Sub
End Class
