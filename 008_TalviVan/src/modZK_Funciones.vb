Namespace TalviVan
''' <summary>
''' Functions shared by the time clock (ZK terminal) screens. The terminal wrappers ZK_BYN, ZK_TFT
''' and ZK_IFA are declared in the other piece of this module.
''' </summary>
Partial Module modZK_Funciones

    ''' <summary>
    ''' Shows a log text in the log window, modal to pForm, with pTitulo as caption. An empty log
    ''' closes the window as soon as it appears.
    ''' </summary>
    Public Sub LanzarBitacora(ByVal pForm As Form, ByVal pBitacora As String, ByVal pTitulo As String)
        Using lBitacora As New FrmZKBitacoraEjecucionTerminales
            lBitacora.Text = pTitulo
            lBitacora.rtbBitacoraEjecucionTerminales.Text = pBitacora
            lBitacora.ShowDialog(pForm)
        End Using
    End Sub

    ''' <summary>
    ''' Date and time in the unseparated ANSI form "yyyyMMdd HH:mm:ss" that the record filters and
    ''' the SQL statements compare against.
    ''' </summary>
    Public Function FechaHaciaANSI(ByVal pFecha As Date) As String
        Return Format(pFecha, "yyyyMMdd HH:mm:ss")
    End Function

    ''' <summary>
    ''' The address a terminal is reached at: a dotted IPv4 address loses its leading zeros
    ''' ("192.168.001.010" gives "192.168.1.10"), a host name is resolved to its first IPv4
    ''' address, and anything else is returned trimmed.
    ''' </summary>
    Public Function ObtenerIP(ByVal pDireccion As String) As String
        Dim lDireccion As String = If(pDireccion, String.Empty).Trim
        Dim lPartes() As String = lDireccion.Split("."c)
        If lPartes.Length = 4 AndAlso lPartes.All(Function(p) p.Length > 0 AndAlso p.All(AddressOf Char.IsDigit)) Then
            Return String.Join(".", lPartes.Select(Function(p) CInt(p).ToString))
        End If
        If lDireccion.Length > 0 Then
            Try
                Dim lIP = Net.Dns.GetHostAddresses(lDireccion).FirstOrDefault(Function(a) a.AddressFamily = Net.Sockets.AddressFamily.InterNetwork)
                If lIP IsNot Nothing Then Return lIP.ToString
            Catch ex As Exception
            End Try
        End If
        Return lDireccion
    End Function

    ''' <summary>
    ''' The users stored in a terminal: access id (the PIN), name, privilege and whether the user
    ''' is enabled. Read through the terminal object's user list (ReadAllUserID and
    ''' SSR_GetAllUserInfo of the ZK SDK); a terminal that cannot be read gives an empty table.
    ''' </summary>
    Public Function Extraer_Empleados(ByVal pNumeroDispositivo As Integer, ByVal pZK As Object) As DataTable
        Dim dtEmpleados As New DataTable("Empleados")
        dtEmpleados.Columns.Add("IdAcceso", GetType(String))
        dtEmpleados.Columns.Add("Empleado_Nombre", GetType(String))
        dtEmpleados.Columns.Add("Empleado_Apellido_Paterno", GetType(String))
        dtEmpleados.Columns.Add("Privilegio", GetType(Integer))
        dtEmpleados.Columns.Add("Habilitado", GetType(Boolean))

        Try
            If CBool(pZK.ReadAllUserID(pNumeroDispositivo)) Then
                Dim sIdAcceso As String = String.Empty
                Dim sNombre As String = String.Empty
                Dim sPassword As String = String.Empty
                Dim iPrivilegio As Integer = 0
                Dim bHabilitado As Boolean = False
                While CBool(pZK.SSR_GetAllUserInfo(pNumeroDispositivo, sIdAcceso, sNombre, sPassword, iPrivilegio, bHabilitado))
                    dtEmpleados.Rows.Add(sIdAcceso, sNombre, String.Empty, iPrivilegio, bHabilitado)
                End While
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "modZK_Funciones: Función 'Extraer_Empleados'")
        End Try

        Return dtEmpleados
    End Function

    ''' <summary>
    ''' Registers the employee (pAlta True) or removes it (False) in the administered terminals:
    ''' all of them when pIdTerminal is 0, else the one with that Id. The employee goes by the PIN
    ''' of tbEmpleados_Registrados. Returns one line per terminal with the result.
    ''' </summary>
    Public Function TransferirEmpleadoHaciaDispositivoBiometrico(ByVal pIdTerminal As Integer, ByVal pIdEmpleadoRegistrado As Integer, ByVal pAlta As Boolean) As String
        Dim sResultado As String = String.Empty
        Try
            Dim sPin As String = ObtenerPinDelEmpleado(pIdEmpleadoRegistrado)
            If sPin.Length = 0 Then Return "El empleado " & pIdEmpleadoRegistrado & " no tiene PIN registrado."

            Dim dsTerminales As DataSet = Obtener_dsDeSQL("SELECT * FROM ZK_TerminalesAdmon", "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
            If dsTerminales.Tables.Count = 0 Then Return "No hay terminales registradas."

            Dim lZK As Object = ZK_BYN
            For Each drTerminal As DataRow In dsTerminales.Tables(0).Rows
                If pIdTerminal <> 0 AndAlso CInt(drTerminal("Id")) <> pIdTerminal Then Continue For

                Dim iNumero As Integer = CInt(drTerminal("Numero_Dispositivo"))
                Dim sConexion As String = String.Empty
                Try
                    sConexion = CStr(lZK.ConectarDispositivo("TCP", ObtenerIP(drTerminal("IP_Local").ToString), drTerminal("Puerto").ToString, iNumero))
                Catch ex As Exception
                    sConexion = ex.Message
                End Try

                sResultado &= "Terminal [" & drTerminal("Terminal").ToString & "] "
                If Not sConexion.StartsWith("OK") Then
                    sResultado &= "no se pudo conectar. " & sConexion & vbNewLine
                ElseIf pAlta Then
                    sResultado &= If(CBool(lZK.SSR_SetUserInfo(iNumero, sPin, String.Empty, String.Empty, 0, True)), "empleado " & sPin & " registrado.", "no aceptó al empleado " & sPin & ".") & vbNewLine
                Else
                    sResultado &= If(CBool(lZK.SSR_DeleteEnrollData(iNumero, sPin, 12)), "empleado " & sPin & " eliminado.", "no eliminó al empleado " & sPin & ".") & vbNewLine
                End If
            Next
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "modZK_Funciones: Función 'TransferirEmpleadoHaciaDispositivoBiometrico'")
        End Try
        Return sResultado
    End Function

    Private Function ObtenerPinDelEmpleado(ByVal pIdEmpleadoRegistrado As Integer) As String
        Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
            Using cmd As New SqlClient.SqlCommand("SELECT pin FROM tbEmpleados_Registrados WHERE idEmpleadoRegistrado = @IdEmpleadoRegistrado", cnn)
                cmd.Parameters.AddWithValue("@IdEmpleadoRegistrado", pIdEmpleadoRegistrado)
                cnn.Open()
                Return Convert.ToString(cmd.ExecuteScalar()).Trim
            End Using
        End Using
    End Function

End Module
End Namespace
