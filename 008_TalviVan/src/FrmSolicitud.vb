Namespace TalviVan
''' <summary>
''' Request of the enabling code of a time clock. The terminal administration forms pass the data
''' of the connected terminal (DatosTerminal) and the kind of request (IniciarForma); the user adds
''' the contact data and the request goes by mail to support through the program's SMTP account
''' (modWebMail.EnviarSolicitud). The form only asks: the code comes back from support, is typed
''' in the terminal form and is checked there by VerificarCodigoHabilitacion.
''' </summary>
Public Class FrmSolicitud

    Private _tipoSolicitud As String = String.Empty

    ''' <summary>
    ''' The terminal the code is asked for, as the administration form shows it.
    ''' </summary>
    Public Sub DatosTerminal(ByVal pNumeroSerie As String, ByVal pIP As String, ByVal pModelo As String, ByVal pNumeroDispositivo As String)
        txtNumeroSerie.Text = ("" & pNumeroSerie).Trim
        txtIP.Text = ("" & pIP).Trim
        txtModelo.Text = ("" & pModelo).Trim
        txtNumeroDispositivo.Text = ("" & pNumeroDispositivo).Trim
    End Sub

    ''' <summary>
    ''' pTipoSolicitud goes as the subject of the request. The contact fields the user has not
    ''' typed yet start with the licence's contact data.
    ''' </summary>
    Public Sub IniciarForma(ByVal pTipoSolicitud As String)
        _tipoSolicitud = ("" & pTipoSolicitud).Trim

        If txtContacto.TextLength = 0 Then txtContacto.Text = ("" & ini_Ad.LicRepresentante).Trim
        If txtCorreo.TextLength = 0 Then txtCorreo.Text = ("" & ini_Ad.LicCorreoElectronico).Trim
        If txtTelefono.TextLength = 0 Then txtTelefono.Text = ("" & ini_Ad.LicTelefono1).Trim

        tsslMensaje.Text = "Indique sus datos de contacto y envíe la solicitud."
    End Sub

    ''' <summary>
    ''' The data lines of the request: the terminal, the licence holder and serial the code is
    ''' made for, and the contact.
    ''' </summary>
    Friend Function DatosDeLaSolicitud() As String()
        Return {"Número de serie de la terminal: " & txtNumeroSerie.Text,
                "IP: " & txtIP.Text,
                "Modelo: " & txtModelo.Text,
                "Número de dispositivo: " & txtNumeroDispositivo.Text,
                "Empresa: " & ("" & ini_Ad.LicNombreFiscal).Trim,
                "RFC: " & ("" & ini_Ad.LicRFC).Trim,
                "Número de serie del sistema: " & ("" & ini_Ad.LicNS_TalviVan).Trim,
                "Contacto: " & txtContacto.Text.Trim,
                "Teléfono: " & txtTelefono.Text.Trim}
    End Function

    Private Sub tsbEnviar_Click(sender As Object, e As EventArgs) Handles tsbEnviar.Click
        ' Support answers to this address, so the request does not go without it.
        If txtCorreo.Text.Trim.Length = 0 Then
            MsgBox("Indique el correo electrónico al que se enviará el código de habilitación.", MsgBoxStyle.Information, Me.Text)
            txtCorreo.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Dim arDatos() As String = DatosDeLaSolicitud()
        modWebMail.EnviarSolicitud(_tipoSolicitud,
                                   arDatos(0), arDatos(1), arDatos(2), arDatos(3), arDatos(4), arDatos(5),
                                   arDatos(6), arDatos(7), arDatos(8), "", "", "", "",
                                   "Solicitud del código de habilitación de la terminal " & txtNumeroSerie.Text,
                                   txtComentario.Text.Trim,
                                   "",
                                   "",
                                   txtCorreo.Text.Trim)
        Me.Cursor = Cursors.Default

        Me.Close()
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
