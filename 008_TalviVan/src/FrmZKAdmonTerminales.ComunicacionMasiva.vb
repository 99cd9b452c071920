' Connects to every terminal listed in the grid, one row after another, and collects one log line
' per terminal in a single text that is shown when the loop ends. RequisitosConexionMasiva checks
' each row first, and only rows for which it returns exactly "OK" reach the ZK_BYN connection
' calls. Each connection result is judged by comparing the text ZK_BYN returns against fixed
' literals, so those strings must match exactly. The wait cursor is set before the loop and put
' back after it.
Namespace TalviVan
Partial Public Class FrmZKAdmonTerminales
    Inherits System.Windows.Forms.Form

#Region "Configuración Generalizada"

    Private Sub ConnectAllTerminals(sender As Object, e As EventArgs) Handles Button_ComunicacionMasiva.Click
        Me.Cursor = Cursors.WaitCursor
        Dim bitFinal As String = String.Empty

        ' Each log line starts with the terminal number padded to three digits: "00" + "7" gives
        ' "007", and "00" + "12" gives "0012", which Right cuts to "012".
        For Each terminalRow As DataGridViewRow In dgvTerminales.Rows
            If terminalRow IsNot Nothing Then
                Dim cadenaComunicacion As String = String.Empty
                Dim miReadingOk As Boolean = False
                Dim bitacoraRenglon As String = String.Empty

                ' Any text other than "OK" is the validation message, and it is logged as the
                ' reason this row was skipped.
                bitacoraRenglon = RequisitosConexionMasiva(terminalRow)

                If bitacoraRenglon <> "OK" Then
                    bitFinal += "La terminal [" + Microsoft.VisualBasic.Right("00" + terminalRow.Cells(columnNumber).Value.ToString, 3) +
                                "] " + terminalRow.Cells(columnDeviceName).Value.ToString.ToUpper + vbTab + bitacoraRenglon + vbNewLine
                Else
                    Try
                        ' The number cell is passed through CInt. This only runs after
                        ' RequisitosConexionMasiva has confirmed that the cell is numeric.
                        cadenaComunicacion = ZK_BYN.ConectarDispositivo("puerto", ObtenerIP(terminalRow.Cells(columnIP).Value.ToString), terminalRow.Cells(columnPort).Value.ToString, CInt(terminalRow.Cells(columnNumber).Value.ToString))
                    Catch ex As Exception
                        ' Only exceptions whose message contains "Dispositivos", in any letter
                        ' case, are logged and jump to the next row. Any other exception leaves
                        ' cadenaComunicacion empty, so the row ends in the generic
                        ' could-not-connect line.
                        If InStr(ex.Message, "Dispositivos", CompareMethod.Text) > 0 Then
                            bitFinal += "La terminal [" + Microsoft.VisualBasic.Right("00" + terminalRow.Cells(columnNumber).Value.ToString, 3) +
                                        "] " + terminalRow.Cells(columnDeviceName).Value.ToString.ToUpper + vbTab + " No esta integrada a Cotrol de Prueba de la Libreria de Admon (ZKKeeper.dll)" + vbNewLine
                            Continue For
                        End If
                    End Try

                    ' Only "OK DE DATOS" and "OK DE PASS" count as a successful connection. "Se
                    ' cambio de IP" sets the form-level _connectionStatus and is then logged like
                    ' any other failure, because miReadingOk stays False.
                    If cadenaComunicacion = "OK DE DATOS" Then
                        miReadingOk = True
                    ElseIf cadenaComunicacion = "OK DE PASS" Then
                        miReadingOk = True
                    ElseIf cadenaComunicacion = "Se cambio de IP" Then
                        _connectionStatus = "No se pudo conectar con la Terminal debido a un cambio en la IP de conexion."
                    ElseIf cadenaComunicacion = "No Existe el Dispositivo" Then
                        miReadingOk = False
                    End If
                    If miReadingOk = True Then
                        ' The device-number check answers with text, and each of its three
                        ' outcomes adds its own log line.
                        Dim numDispositivo As String = ZK_BYN.EsCorrectoNumeroDispositivo(CInt(terminalRow.Cells(columnNumber).Value.ToString))
                        If numDispositivo = "Es el numero de Dispositivo Incorrecto" Then
                            bitFinal += "La terminal [" + Microsoft.VisualBasic.Right("00" + terminalRow.Cells(columnNumber).Value.ToString, 3) +
                                        "] " + terminalRow.Cells(columnDeviceName).Value.ToString.ToUpper + vbTab + " No esta integrada a Cotrol de Pruebas de la Libreria (ZKKeeper.dll)." + vbNewLine

                        ElseIf numDispositivo = "Esta comunicacion ya se ha establecido" Then
                            bitFinal += "La terminal [" + Microsoft.VisualBasic.Right("00" + terminalRow.Cells(columnNumber).Value.ToString, 3) +
                                        "] " + terminalRow.Cells(columnDeviceName).Value.ToString.ToUpper + vbTab +
                                        " Es la terminal de Control la misma PC conectada directamente al WEB [Excepcion]" + vbNewLine

                        Else
                            ' When the number passes the check, the model is queried and a note
                            ' asking for the correct model is logged. After that, the connection
                            ' is opened again with the IP cell text as it stands.
                            ZK_BYN.ModeloDispositivo(CInt(terminalRow.Cells(columnNumber).Value.ToString))
                            bitFinal += "La terminal [" + Microsoft.VisualBasic.Right("00" + terminalRow.Cells(columnNumber).Value.ToString, 3) +
                                        "] " + terminalRow.Cells(columnDeviceName).Value.ToString.ToUpper + vbTab +
                                        " Especificar el numero correcto de MODELO para Configurar la Terminal." + vbNewLine
                            cadenaComunicacion = ZK_BYN.ConectarDispositivo("puerto", terminalRow.Cells(columnIP).Value.ToString, terminalRow.Cells(columnPort).Value.ToString, CInt(terminalRow.Cells(columnNumber).Value.ToString))
                        End If
                    Else
                        bitFinal += "La terminal [" + Microsoft.VisualBasic.Right("00" + terminalRow.Cells(columnNumber).Value.ToString, 3) + "] " +
                                    terminalRow.Cells(columnDeviceName).Value.ToString.ToUpper + vbTab + " No se pudo conectar, revisar que estén correctos los parámetros de configuración del dispositivo, incluido la Contraseña deConexión." + vbNewLine

                    End If
                End If
            End If

        Next

        ' The cursor is restored before the log window is opened, so it does not stay busy while
        ' the log is shown.
        Me.Cursor = Cursors.Default
        InhabilitarShowWindow()
        ' The whole collected text is handed over under the "COMUNICACION_TERMINALES" key.
        LanzarBitacora(Me, bitFinal, "COMUNICACION_TERMINALES")
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and the first one that fails is returned. For example,
    ''' number "5", IP empty and port "4370" returns the missing-IP message without checking the
    ''' port.
    ''' </summary>
    Public Function RequisitosConexionMasiva(ByVal terminalRow As DataGridViewRow) As String
        If terminalRow.Cells(columnNumber).Value.ToString.Length = 0 Then
            Return "No se ha especificado el Numero de la terminal!"
        ElseIf Not IsNumeric(terminalRow.Cells(columnNumber).Value) Then
            Return "El Numero de la terminal debe ser un Número Entero"
        ElseIf terminalRow.Cells(columnIP).Value.ToString.Length = 0 Then
            Return "No se ha especificado la IP de la terminal!"
        ElseIf terminalRow.Cells(columnPort).Value.ToString.Length = 0 Then
            Return "No se ha especificado el Puerto de comunicación con la terminal!"
        ElseIf Not IsNumeric(terminalRow.Cells(columnPort).Value) Then
            Return "El Puerto comunicación con la terminal debe ser un Número Entero"
        Else
            Return "OK"
        End If
    End Function

#End Region

End Class
End Namespace
