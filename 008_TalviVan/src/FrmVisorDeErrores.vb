' Shows an error report and lets the user save it to a text file, copy it to the clipboard with a
' support footer, or send it through modWebMail together with a description, a comment and an
' optional address. IniciarForma must run before the form is used, because it fills the title and
' the error text box and stores the SQL text in mSQL_. The F12 shortcut and the send button later
' reuse that SQL text. Focus handlers on the two input boxes show hints in the status strip and
' swap placeholder text.
Imports System.Net.Mail

Namespace TalviVan
Public Class FrmVisorDeErrores
    Dim mailMsg As New MailMessage
    Dim MailSAC As New SmtpClient
    ''' <summary>
    ''' Holds the SQL passed to IniciarForma; it starts empty, so the shortcut and send paths pass
    ''' an empty string when no SQL was given.
    ''' </summary>
    Dim mSQL_ As String = String.Empty

    ''' <summary>
    ''' p_strSQL is optional and defaults to an empty string; focus goes to the error text so it is
    ''' the active control.
    ''' </summary>
    Public Sub IniciarForma(ByVal pTitulo As String, ByVal pMensajeDeError As String, Optional ByVal p_strSQL As String = "")
        Me.Text = pTitulo
        rtbExcepciones.Text = pMensajeDeError
        mSQL_ = p_strSQL
        rtbExcepciones.Focus()
    End Sub

    Private Sub FrmVisorDeErrores_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Ctrl+Shift+F12 passes the stored SQL to modFunciones with an empty first argument.
        If e.Control = True And e.Shift = True And e.KeyCode = Keys.F12 Then modFunciones.LanzarFormaDeExcepciones_SCRIPT("", mSQL_)

        ' Ctrl+Shift+F11 shows the error text box and sets the form height to 410 pixels while
        ' keeping the current width.
        If (e.Control = True) And (e.Shift = True) And (e.KeyCode = Keys.F11) Then
            rtbExcepciones.Visible = True
            Me.Size = New System.Drawing.Size(Me.Size.Width, 410)
        End If
    End Sub

    Private Sub FrmVisorDeErrores_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub
    
#Region " TOOL STRIP "

    Private Sub tsbEnviarHaciaArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEnviarHaciaArchivo.ButtonClick
        ' The user's Documents folder plus the "\" added later puts the file inside that folder.
        EnviarHaciaArchivo(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
    End Sub

    Private Sub IndicarCarpetaTSMI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndicarCarpetaTSMI.Click
        Dim FolderDialog As New FolderBrowserDialog
        Dim pth As String

        FolderDialog.Description = "INDIQUE LA CARPETA DONDE SE DEBE GUARDAR EL ARCHIVO DE ERROR"
        FolderDialog.ShowNewFolderButton = False
        FolderDialog.RootFolder = Environment.SpecialFolder.MyComputer
        ' Browsing starts at C: under My Computer, and with the new-folder button off the user can
        ' only pick an existing folder.
        FolderDialog.SelectedPath = "C:"
        If FolderDialog.ShowDialog = DialogResult.OK Then
            pth = FolderDialog.SelectedPath
            ' A drive root such as "C:\" ends in a backslash; trimming it gives "C:", so
            ' EnviarHaciaArchivo's added "\" does not double it.
            If Microsoft.VisualBasic.Right(pth, 1) = "\" Then
                pth = Mid(FolderDialog.SelectedPath, 1, FolderDialog.SelectedPath.Length - 1)
            End If
            EnviarHaciaArchivo(pth)
        End If
    End Sub

    ''' <summary>
    ''' pPath must not end in "\" because one is appended; the toolbar passes the Documents path and
    ''' the folder picker passes a trimmed path.
    ''' </summary>
    Public Sub EnviarHaciaArchivo(ByVal pPath As String)
        Dim _ARC_ERR As String

        ' The name is path, "\", machine name, the date as four-digit year with two-digit month
        ' and day, "-", and two-digit hour, minute and second, then ".txt". Two saves within the
        ' same second therefore use the same name.
        _ARC_ERR = pPath & "\" & My.Computer.Name & "" & Format(Now.Year, "0000") & Format(Now.Month, "00") & Format(Now.Day, "00") & "-" & Format(Now.Hour, "00") & Format(Now.Minute, "00") & Format(Now.Second, "00") & ".txt"
        ' The True argument appends, so a second save in the same second adds the text to the end
        ' of the existing file.
        My.Computer.FileSystem.WriteAllText(_ARC_ERR, Me.rtbExcepciones.Text, True)
        MsgBox("La excepción ha sido escrita en el archivo " & _ARC_ERR, MsgBoxStyle.Information, modMsgBox.cTTActualizacion)
    End Sub

    Private Sub tsbCopiarPortapapeles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopiarPortapapeles.Click
        My.Computer.Clipboard.Clear()
        ' The clipboard gets the error text plus the footer, while the saved file gets only the
        ' error text.
        My.Computer.Clipboard.SetText(Me.rtbExcepciones.Text & PieDeExcepcion())
        MsgBox("El mensaje de error ha sido copiado al portapapeles de windows.", MsgBoxStyle.Information, modMsgBox.cTTActualizacion)
    End Sub

    ''' <summary>
    ''' Builds the footer from the licence fields in ini_Ad, the machine name labelled as the user,
    ''' and the current time, with one CRLF-separated line per item and a blank line before the
    ''' date.
    ''' </summary>
    Function PieDeExcepcion() As String
        Dim _Excepcion As String = String.Empty

        _Excepcion = " Reporta este error <EXCEPCIÓN> anexando este mensaje al siguiente correo: soporte@correo.example " &
                vbCrLf & " Empresa: " & ini_Ad.LicNS_TalviVan &
                vbCrLf & " Nombre Fiscal: " & ini_Ad.LicNombreFiscal &
                vbCrLf & " Nombre Comercial: " & ini_Ad.LicNombreComercial &
                vbCrLf & " RFC: " & ini_Ad.LicRFC &
                vbCrLf & " Teléfono: " & ini_Ad.LicTelefono1 &
                vbCrLf & " Correo Electrónico: " & ini_Ad.LicCorreoElectronico &
                vbCrLf & " Usuario: " & My.Computer.Name &
                vbCrLf &
                vbCrLf & " Fecha del Sistema: " & DateAndTime.Now.ToString &
                vbCrLf

        Return _Excepcion
    End Function

    Private Sub tsbAyuda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbAyuda.Click
        Dim _swAyuda As New RutasTempoAyuda

        ' Opens help for this form by passing the current user and the lFORMA_VISOR_ERRORES value.
        _swAyuda.ruta_tempoayuda(cUsu_actual, lFORMA_VISOR_ERRORES)
    End Sub
    
    Private Sub tsbSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub tsbSalir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove
        ' Hovering shows the open-door icon, and MouseLeave restores the closed one.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub
    
#End Region

    Private Sub tsbEnviarProgramador_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbEnviarProgramador.Click
        ' The address prompt appears only when txtCorreo is empty and either the licence email or
        ' the activation value is empty. For example, with a licence email set, an empty
        ' activation value and an empty txtCorreo, the prompt is shown and nothing is sent.
        If ((ini_Ad.LicCorreoElectronico.Length = 0) Or (ini_Ad.LicNS_Activacion.Length = 0)) And (txtCorreo.Text.Length = 0) Then
            MsgBox("Es muy importante que indique el correo electrónico del Comité" & vbCrLf & "para el Desarrollo de Tempo pues el programador te necesita contactar y aplicar la corrección.", MsgBoxStyle.Information, modMsgBox.cTTActualizacion)
            Me.Label4.Visible = True
            Me.txtCorreo.Visible = True
            Me.txtCorreo.Focus()
        Else
            ' After "SAC", thirteen empty positional arguments come before the description,
            ' comment, error text, SQL and typed address. The form closes right after the call.
            modWebMail.EnviarSolicitud("SAC",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       "",
                                       txtDescripcion.Text,
                                       txtComentario.Text,
                                       rtbExcepciones.Text,
                                       mSQL_,
                                       txtCorreo.Text)

            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' The nested Replace calls run innermost first, so each one works on the previous result. Each
    ''' five-character group matches only as that exact consecutive sequence, not as separate
    ''' characters.
    ''' </summary>
    Public Function CambiaVocales(ByVal pCambia As String) As String
        Return Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(pCambia, Chr(225) & Chr(233) & Chr(237) & Chr(243) & Chr(250), "á"), Chr(193) & Chr(201) & Chr(205) & Chr(211) & Chr(218), "Á"), Chr(224) & Chr(232) & Chr(236) & Chr(242) & Chr(249), "à"), Chr(192) & Chr(200) & Chr(204) & Chr(210) & Chr(217), "À"), Chr(228) & Chr(235) & Chr(239) & Chr(246) & Chr(252), "ä"), Chr(196) & Chr(203) & Chr(207) & Chr(214) & Chr(220), "Ä"), Chr(226) & Chr(234) & Chr(238) & Chr(244) & Chr(251), "â"), Chr(194) & Chr(202) & Chr(206) & Chr(212) & Chr(219), "Â"), Chr(241), "ñ"), Chr(209), "Ñ"), Chr(231), "ç"), Chr(199), "Ç"), "", "")
    End Function
    
#Region " Formas Validaciones "


    Private Sub txDescripcion_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescripcion.GotFocus
        tsslMensaje.Text = "Indica el procesamiento que estabas haciendo en el sistema."
        ' Only the exact placeholder text is cleared, so anything the user has typed is kept.
        If txtDescripcion.Text = "Digite el detalle de lo que NO estaba funcionando en pantalla o qué intentaba hacer." Then
            txtDescripcion.Text = ""
        End If
    End Sub

    Private Sub txDescripcion_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescripcion.LostFocus
        tsslMensaje.Text = ""
        ' The placeholder comes back only when the text equals this other fixed phrase, so a box
        ' the user empties stays empty.
        If txtDescripcion.Text = "Descripción completa de lo que estaba haciendo y que arrojó un mensaje de error: " Then
            txtDescripcion.Text = "Digite el detalle de lo que NO estaba funcionando en pantalla o qué intentaba hacer."
        End If
    End Sub

    Private Sub txComentario_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComentario.GotFocus
        tsslMensaje.Text = "Tu propuesta de cómo debe trabajar la herramienta."
    End Sub

    Private Sub txComentario_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComentario.LostFocus
        ' Leaving the comment box sets the status to "...." rather than clearing it, unlike
        ' leaving the description box.
        tsslMensaje.Text = "...."
    End Sub

#End Region

    Private Sub FrmVisorDeErrores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
