Namespace TalviVan
Public Class FrmHuellasCaptura
    '************************************************************************************************************
    '****ESTRUCTURA DE LOS DEDOS CON QUE SE TRABAJARA
    '****  RIGHT HAND: 
    '****      0 = PULGAR; 1 = INDICE; 2 = MEDIO; 3 = ANULAR; 4 = MEÑIQUE
    '****  LEFT HAND
    '****      5 = PULGAR; 6 = INDICE; 7 = MEDIO; 8 = ANULAR; 9 = MEÑIQUE
    '************************************************************************************************************
    Public intIdEmpleadoRegistrado As Integer
    Public strNombreLargo As String
    Public strAcceso As String
    Public intPrivilegio As Integer

    Private dvDatosEmpleado As DataView 'Contendra los datos del empleado que se selecciono

    Public blnExitoEnEnroll As Boolean 'Si se obtuvo el FIR de Reconocimiento en el HAMSTERII
    Public strTextFIR_HAMSTERII As String
    Public blnTieneHuellas_HII As Boolean 'Si el empleado ya Tiene Reconocimientos Registrados en el HAMSTERII

    ''' <summary>
    ''' Returns False when VaciarLasHuellasEn_HamsterII returns False, and then intPrivilegio is
    ''' left unchanged.
    ''' </summary>
    Public Function IniciarForma(pIdEmpleadoRegistrado As Integer, pNombreLargo As String, pAcceso As String, pTieneHuellas_HII As Boolean, pPrivilegio As Integer) As Boolean
        Dim blnRetorno As Boolean = True
        intIdEmpleadoRegistrado = pIdEmpleadoRegistrado
        strNombreLargo = pNombreLargo
        ' pNombreLargo must not be Nothing, since ToUpper is called on it. The id is shown before
        ' the name only when it is positive.
        If pIdEmpleadoRegistrado > 0 Then
            Me.lblNombreLargo.Text = pIdEmpleadoRegistrado & " " & pNombreLargo.ToUpper
        Else
            Me.lblNombreLargo.Text = pNombreLargo.ToUpper
        End If

        strAcceso = pAcceso
        blnTieneHuellas_HII = pTieneHuellas_HII
        Dim strSqlComand As String = modLMDs.SELECT_Extraccion("*", "Where id = " & intIdEmpleadoRegistrado, "tblEmpleados", ini_Ad.NombreDelSistemaChecador)
        dvDatosEmpleado = New DataView(modLMDs.Obtener_dsDeSQL(strSqlComand, "Nombre", , , ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)

        If modHamsterII.VaciarLasHuellasEn_HamsterII(dvDatosEmpleado) = False Then
            blnRetorno = False 'Se detecto un problema al ver las huellas
        Else
            intPrivilegio = pPrivilegio
        End If
        Return blnRetorno
    End Function
    Private Sub OnLoad(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Centres vertically, then shifts 28 px down. A working area of 1040 and a form of 300
        ' give (1040+28-300+28)/2 = 398 instead of 370.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height + 28 - Me.Height + 28) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub
    Private Sub OnClosing(sender As System.Object, e As System.EventArgs)
        Me.tsbSalir.Visible = False
    End Sub
    Public Function DetectaHAMSTERII() As Boolean
        Dim respuesta As Boolean = False
        Try
            ' Both reader generations count as present. Any other answer, or an exception, means
            ' no reader.
            Select Case modHamsterII.AutoDetecta_HamsterII()
                Case "HamsterII_New"
                    respuesta = True
                Case "HamsterII_Old"
                    respuesta = True
                Case "HamsterII_No"
                    respuesta = False
            End Select
        Catch ex As Exception
            respuesta = False
        End Try
        Return respuesta
    End Function
    ''' <summary>
    ''' btnHuellaPredeterminada starts disabled, so captures start from this toolbar button.
    ''' </summary>
    Private Sub tsbCapturarHuellas_Click(sender As System.Object, e As System.EventArgs) Handles tsbCapturarHuellas.Click
        ' Reset first so an earlier capture's result never survives a failed attempt.
        blnExitoEnEnroll = False
        strTextFIR_HAMSTERII = String.Empty
        If DetectaHAMSTERII() = True Then 'Determina si esta conectado el HamsterII
            ' Retries only on the exact result "TimeOut", with no limit. Any other result,
            ' including an error, ends the loop.
            Do
                strTextFIR_HAMSTERII = modHamsterII.RegistraEmpleado_HamsterII
                If strTextFIR_HAMSTERII = "TimeOut" Then
                    MsgBox("El tiempo de espera ha vencido." & vbCrLf & "Intente realizar la captura nuevamente", vbInformation, "Tiempo de espera en captura")
                    My.Application.DoEvents()
                Else
                    Exit Do
                End If
            Loop
            ' Only text starting with "<XmlData>" counts as a capture. Every "0000" in it is
            ' removed, wherever it appears, before it is kept for the calling screen.
            If Mid(strTextFIR_HAMSTERII, 1, 9) = "<XmlData>" Then 'Se regreso un FIR Binario demasiado grande de captura. Un indicativo es el tag inicial del xml
                blnExitoEnEnroll = True
                strTextFIR_HAMSTERII = Replace(strTextFIR_HAMSTERII, "0000", "") 'Removemos los "0000" porque sino impide hacer la comparacion
            ElseIf Mid(strTextFIR_HAMSTERII, 1, 12) = "HamsterError" And strTextFIR_HAMSTERII <> "TimeOut" Then
                'Problema al generar el FIR de la captura de la huella por usuario
                MsgBox("No se pudo capturar el Reconocimiento Biométrico debido al siguiente error: " & strTextFIR_HAMSTERII, vbInformation, "Problema Desconocido")
            End If
        Else
            'No se conecto el lector correctamente
            MsgBox("Favor de verificar que el dispositivo HAMSTERII este conectado para poder realizar el enrolamiento.", vbCritical, "No hay dispositivo conectado")
        End If
        ' The window closes after every outcome. The caller reads blnExitoEnEnroll and
        ' strTextFIR_HAMSTERII afterwards.
        Me.Close()
    End Sub

    Private Sub FrmHuellasCaptura_Load(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub tsbAyuda_Click(sender As System.Object, e As System.EventArgs) Handles tsbAyuda.Click
    End Sub

    Private Sub tsbSalir_Click(sender As System.Object, e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As System.Object, e As System.EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub
End Class
End Namespace
