Namespace TalviVan
Partial Public Class FrmZKSincronizaEmpleadosTerminales

    ' Pieces of the batch RefrescaDataSet builds around its extractions. The employee condition
    ' depends on the kind of terminal; the statements are separated so each comes back as its own
    ' table (0 terminals, 2 biometric data, 3 employees).
    Private Const CondicionTerminalBiometrica As String = " AND TERMINAL.TipoTerminal = 'BIOMETRICA' "
    Private Const CondicionTerminalNoBiometrica As String = " AND TERMINAL.TipoTerminal <> 'BIOMETRICA' "
    Private Const SelectEmpleadoDgv_NoRegistrado As String = ";" & vbCrLf
    Private Const SelectBioDataBase_NoRegistrado As String = " AND BioData.pin_contempo IS NOT NULL "
    Private Const SelectBioDataBaseZK As String = " AND BioData.terminal_contempo IS NOT NULL "
    Private Const FinalSelectEmpleadoDgv As String = ";" & vbCrLf & "SELECT * FROM EmpleadoDgv ORDER BY Pin;"

    ' Columns of the two grids (the maps IniciarForma keeps in their AccessibleDescription).
    Private Const COL_TERMINAL As Integer = 1
    Private Const COL_IP As Integer = 4
    Private Const COL_PUERTO As Integer = 5
    Private Const COL_DESCRIPCION As Integer = 2
    Private Const COL_PIN As Integer = 5
    ' The terminals are reached as device 1.
    Private Const NUMERO_DE_DISPOSITIVO As Integer = 1

    ''' <summary>
    ''' Id of the user function labelled pEtiqueta (Funciones: idFuncion, Etiqueta), as text for
    ''' the privilege query; "-1", which no privilege has, when there is no such function.
    ''' </summary>
    Private Function EtiquetasDeFunciones(ByVal pEtiqueta As String) As String
        Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
            Using cmd As New SqlClient.SqlCommand("SELECT idFuncion FROM Funciones WHERE Etiqueta = @Etiqueta", con)
                cmd.Parameters.AddWithValue("@Etiqueta", pEtiqueta)
                con.Open()
                Dim valor As Object = cmd.ExecuteScalar()
                If valor Is Nothing OrElse IsDBNull(valor) Then Return "-1"
                Return CInt(valor).ToString
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Registers every selected employee (PIN and name) in every selected terminal, with the
    ''' fingerprints (biofinger1 to biofinger9, the tenth in biofinger0) kept for its PIN in
    ''' pBioData. Returns the log: one line per terminal and employee.
    ''' </summary>
    Private Function TransferirHaciaTerminalesDestino(ByVal pForm As Form, ByVal pTerminales As DataGridViewSelectedRowCollection,
                                                      ByVal pEmpleados As DataGridViewSelectedRowCollection, ByVal pBioData As DataView) As String
        Dim bitacora As New System.Text.StringBuilder
        pForm.Cursor = Cursors.WaitCursor
        For Each terminal As DataGridViewRow In pTerminales
            Dim zk As Object = Nothing
            Dim nombreTerminal As String = CStr(terminal.Cells(COL_TERMINAL).Value)
            If Not ConectarTerminal(terminal, zk, bitacora) Then Continue For
            For Each empleado As DataGridViewRow In pEmpleados
                Dim pin As String = CStr(empleado.Cells(COL_PIN).Value).Trim
                Dim nombre As String = CStr(empleado.Cells(COL_DESCRIPCION).Value).Trim
                If Not CBool(zk.SSR_SetUserInfo(NUMERO_DE_DISPOSITIVO, pin, nombre, String.Empty, 0, True)) Then
                    bitacora.AppendLine("Terminal [" & nombreTerminal & "] no aceptó al empleado " & pin & ".")
                    Continue For
                End If
                Dim huellas As Integer = 0
                If pBioData IsNot Nothing Then
                    For Each bio As DataRowView In pBioData
                        If CStr(bio("pin_contempo")).Trim <> pin Then Continue For
                        For dedo As Integer = 1 To 10
                            Dim columna As String = "biofinger" & (dedo Mod 10)
                            If Not bio.Row.Table.Columns.Contains(columna) OrElse IsDBNull(bio(columna)) Then Continue For
                            Dim plantilla As String = CStr(bio(columna))
                            If plantilla.Length > 0 AndAlso CBool(zk.SetUserTmpExStr(NUMERO_DE_DISPOSITIVO, pin, dedo - 1, 1, plantilla)) Then huellas += 1
                        Next
                        Exit For
                    Next
                End If
                bitacora.AppendLine("Terminal [" & nombreTerminal & "] empleado " & pin & " registrado con " & huellas & " huella(s).")
            Next
        Next
        pForm.Cursor = Cursors.Default
        Return bitacora.ToString
    End Function

    ''' <summary>
    ''' Deletes every selected employee from every selected terminal: the whole user
    ''' (Delete_User) or only its fingerprints (Delete_BioData). Returns the log: one line per
    ''' terminal and employee.
    ''' </summary>
    Private Function BorrarUsuarioEnTerminales(ByVal pForm As Form, ByVal pTerminales As DataGridViewSelectedRowCollection,
                                               ByVal pEmpleados As DataGridViewSelectedRowCollection, ByVal pAccion As enumAccionesUsuario) As String
        ' ZK backup numbers: 12 removes the user with all its data, 11 all its fingerprints.
        Dim respaldo As Integer = If(pAccion = enumAccionesUsuario.Delete_User, 12, 11)
        Dim bitacora As New System.Text.StringBuilder
        pForm.Cursor = Cursors.WaitCursor
        For Each terminal As DataGridViewRow In pTerminales
            Dim zk As Object = Nothing
            Dim nombreTerminal As String = CStr(terminal.Cells(COL_TERMINAL).Value)
            If Not ConectarTerminal(terminal, zk, bitacora) Then Continue For
            For Each empleado As DataGridViewRow In pEmpleados
                Dim pin As String = CStr(empleado.Cells(COL_PIN).Value).Trim
                Dim borrado As Boolean = CBool(zk.SSR_DeleteEnrollData(NUMERO_DE_DISPOSITIVO, pin, respaldo))
                bitacora.AppendLine("Terminal [" & nombreTerminal & "] empleado " & pin & If(borrado, If(respaldo = 12, " eliminado.", " sin huellas."), " no se pudo borrar."))
            Next
        Next
        pForm.Cursor = Cursors.Default
        Return bitacora.ToString
    End Function

    ' Connects to the terminal of the grid row through the ZK wrapper; a failure goes to the log.
    Private Function ConectarTerminal(ByVal pTerminal As DataGridViewRow, ByRef pZK As Object, ByVal pBitacora As System.Text.StringBuilder) As Boolean
        Dim nombreTerminal As String = CStr(pTerminal.Cells(COL_TERMINAL).Value)
        Try
            pZK = ZK_BYN
            pZK.ConectarDispositivo("TCP", ObtenerIP(CStr(pTerminal.Cells(COL_IP).Value)), CStr(pTerminal.Cells(COL_PUERTO).Value), NUMERO_DE_DISPOSITIVO)
            Return True
        Catch ex As Exception
            pBitacora.AppendLine("Terminal [" & nombreTerminal & "] no se pudo conectar. " & ex.Message)
            Return False
        End Try
    End Function

End Class
End Namespace
