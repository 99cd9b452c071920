Namespace TalviVan
Partial Public Class FrmZKSincronizaHoraFechaTerminales

    ' The terminals are reached as device 1.
    Private Const NUMERO_DE_DISPOSITIVO As Integer = 1

    ' Message labels of the terminal query (RefrescaDataSet). That call hands them to
    ' Obtener_dsDeSQL as its extraction and sort, where any text would replace the statement just
    ' built; their own captions are hidden text, so they are the plainest value, empty.
    Private Const msgEtiquetaError As String = ""
    Private Const msgEtiquetaAdvertencia As String = ""

    ''' <summary>
    ''' Reads the date and time of one terminal (pIdTerminal, at pIP:pPuerto) into the pickers.
    ''' A terminal that cannot be reached, or answers no date, is reported and the pickers keep
    ''' their values.
    ''' </summary>
    Private Sub Extraer_FechaHora(ByVal pForm As Form, ByVal pIdTerminal As String, ByVal pCampoId As String, ByVal pLector As Object,
                                  ByVal pIP As Object, ByVal pPuerto As Object, ByVal pClave As Object,
                                  ByVal pFecha As DateTimePicker, ByVal pFormato As ComboBox, ByVal pHora As DateTimePicker)
        pForm.Cursor = Cursors.WaitCursor
        Try
            Dim zk As Object = ZK_BYN
            zk.ConectarDispositivo("TCP", ObtenerIP(CStr(pIP)), CStr(pPuerto), NUMERO_DE_DISPOSITIVO)
            Dim respuesta As String = CStr(zk.ObtenerFechayHora(NUMERO_DE_DISPOSITIVO))
            If IsDate(respuesta) Then
                Dim fechaHora As Date = CDate(respuesta)
                pFecha.Value = fechaHora.Date
                pHora.Value = fechaHora
            Else
                MsgBox("La terminal " & pCampoId & " " & pIdTerminal & " no devolvió su fecha y hora.", MsgBoxStyle.Information, msgEtiquetaInformacionGeneral.Titulo)
            End If
        Catch ex As Exception
            MsgBox("No se pudo conectar con la terminal " & pCampoId & " " & pIdTerminal & "." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, msgEtiquetaInformacionGeneral.Titulo)
        Finally
            pForm.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets the date of pFecha with the time of pHora, and the date format chosen in pFormato
    ''' (its position), in every selected terminal of pTerminales (the current one when none is
    ''' selected), through the ZK SDK (SetDeviceTime2, SetDeviceInfo 34). The results go to the
    ''' log window.
    ''' </summary>
    Private Sub Establecer_Hora_Fecha_Formato(ByVal pForm As Form, ByVal pOrigen As String, ByVal pFecha As DateTimePicker,
                                              ByVal pFormato As ComboBox, ByVal pHora As DateTimePicker, ByVal pTerminales As DataGridView)
        Dim momento As New Date(pFecha.Value.Year, pFecha.Value.Month, pFecha.Value.Day, pHora.Value.Hour, pHora.Value.Minute, pHora.Value.Second)
        Dim filas As New List(Of DataGridViewRow)
        For Each fila As DataGridViewRow In pTerminales.SelectedRows
            filas.Add(fila)
        Next
        If filas.Count = 0 AndAlso pTerminales.CurrentRow IsNot Nothing Then filas.Add(pTerminales.CurrentRow)

        Dim bitacora As New System.Text.StringBuilder
        pForm.Cursor = Cursors.WaitCursor
        For Each fila As DataGridViewRow In filas
            Dim id As String = CStr(fila.Cells("ID").Value)
            Try
                Dim zk As Object = ZK_BYN
                zk.ConectarDispositivo("TCP", ObtenerIP(CStr(fila.Cells("IP").Value)), CStr(fila.Cells("Puerto").Value), NUMERO_DE_DISPOSITIVO)
                Dim fecha As Boolean = CBool(zk.SetDeviceTime2(NUMERO_DE_DISPOSITIVO, momento.Year, momento.Month, momento.Day, momento.Hour, momento.Minute, momento.Second))
                Dim formato As Boolean = pFormato.SelectedIndex < 0 OrElse CBool(zk.SetDeviceInfo(NUMERO_DE_DISPOSITIVO, 34, pFormato.SelectedIndex))
                bitacora.AppendLine(pOrigen & " " & id & ": " & If(fecha, "fecha y hora " & Format(momento, "dd/MM/yyyy HH:mm:ss") & " establecidas", "no aceptó la fecha y hora") &
                                    If(formato, "", "; no aceptó el formato de fecha") & ".")
            Catch ex As Exception
                bitacora.AppendLine(pOrigen & " " & id & ": no se pudo conectar. " & ex.Message)
            End Try
        Next
        pForm.Cursor = Cursors.Default
        LanzarBitacora(pForm, bitacora.ToString, "FECHA Y HORA DE TERMINALES")
    End Sub

    ''' <summary>
    ''' Puts the database server's current date and time in the pickers.
    ''' </summary>
    Private Sub ObtenerFechaDesdeServidor(ByVal pForm As Form, ByVal pFecha As DateTimePicker, ByVal pHora As DateTimePicker)
        Try
            Using con As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
                Using cmd As New SqlClient.SqlCommand("SELECT GETDATE()", con)
                    con.Open()
                    Dim ahora As Date = CDate(cmd.ExecuteScalar())
                    pFecha.Value = ahora.Date
                    pHora.Value = ahora
                End Using
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, pForm.Name & ": ObtenerFechaDesdeServidor")
        End Try
    End Sub

End Class
End Namespace
