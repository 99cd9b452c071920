' Downloads a new program version from a link into a folder and shows its progress. IniciarForma
' fills the link and release notes, and picks the folder or lets the user choose one.
' ValidaBotonDescargar enables the download button only while a folder is set. tsbDescargar_Click
' creates a downloader and starts it. The downloader's events fill the progress bar and label, and
' the completion event closes the form. The size event must come first, since the progress label
' reads the bar's Maximum as the total.
Imports TalviVan.modDescargaVersion


Namespace TalviVan
Public Class FrmDescargaVersion
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to whatever instance is assigned
    ''' here; a new one is assigned on each download click.
    ''' </summary>
    Private WithEvents _Downloader As modDescargaVersion
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' For an "http" link the destination is fixed to the application's own folder and cannot be
    ''' changed; any other link leaves the folder for the user to pick.
    ''' </summary>
    Public Sub IniciarForma(ByVal pDireccion As String, ByVal pNovedades As String)
        tbLinkDescarga.Text = pDireccion
        tbNovedades.Text = pNovedades
        HabilitarBotones(True)
        If pDireccion.Contains("http") Then
            tbDireccionCarpeta.Text = My.Application.Info.DirectoryPath
            btnGuardarEn.Enabled = False
        End If
        ValidaBotonDescargar()
    End Sub
    ''' <summary>
    ''' The download button is left out; ValidaBotonDescargar and the click handler set it on their
    ''' own.
    ''' </summary>
    Public Sub HabilitarBotones(ByVal pHabilita As Boolean)
        tsbCancelar.Enabled = pHabilita
        btnGuardarEn.Enabled = pHabilita
        tbDireccionCarpeta.Enabled = pHabilita
    End Sub
    Private Sub btnGuardarEn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarEn.Click
        Try
            With fbdCarpeta
                .Reset()
                .Description = "Seleccione la carpeta en la que se guardará la nueva versión:"
                .SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                .ShowNewFolderButton = True
                ' Only OK replaces the path, so cancelling keeps the folder shown before.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    tbDireccionCarpeta.Text = .SelectedPath
                End If
                .Dispose()
            End With
            ValidaBotonDescargar()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "btnGuardarEn_Click")
        End Try
    End Sub
    ''' <summary>
    ''' A path of only spaces counts as empty and disables the download.
    ''' </summary>
    Public Sub ValidaBotonDescargar()
        If tbDireccionCarpeta.Text.Trim.Length > 0 Then
            tsbDescargar.Enabled = True
        ElseIf tbDireccionCarpeta.Text.Trim.Length = 0 Then
            tsbDescargar.Enabled = False
        End If
    End Sub
    Private Shadows Function GetURLFileName(ByVal URL As String) As String
        If URL.IndexOf("/"c) = -1 Then
            Return String.Empty
        Else
            Return "\" & URL.Substring(URL.LastIndexOf("/"c) + 1)
        End If
    End Function 'GetURLFileName
    Private Sub _Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) Handles _Downloader.FileDownloadSizeObtained
        pbDescarga.Value = 0
        ' This Maximum later serves as the total in the progress label.
        pbDescarga.Maximum = CInt(iFileSize)
    End Sub
    Private Sub _Downloader_FileDownloadComplete() Handles _Downloader.FileDownloadComplete
        pbDescarga.Value = pbDescarga.Maximum
        Cursor = Cursors.Default
        Dim recordatorio = String.Empty
        ' Non-http links get an extra reminder about the server.
        If Not tbLinkDescarga.Text.Contains("http") Then
            recordatorio = vbNewLine + vbNewLine + "Recuerda colocar el archivo descargado en el servidor para que todos los equipos puedan actualizarse."
        End If
        MsgBox("Se ha descargado correctamente la versión." & recordatorio, MsgBoxStyle.Information, "Éxito")
        Me.Close()
    End Sub
    Private Sub _Downloader_FileDownloadFailed(ByVal ex As Exception) Handles _Downloader.FileDownloadFailed
        LanzarFormaDeExcepciones(ex, "_Downloader_FileDownloadFailed")
    End Sub
    Private Sub _Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) Handles _Downloader.AmountDownloadedChanged
        pbDescarga.Value = CInt(iNewProgress)
        lblProgress.Text = FormatFileSize(iNewProgress) & " de " & FormatFileSize(pbDescarga.Maximum) & " descargados"
        ' DoEvents lets the form repaint while the download runs.
        Application.DoEvents()
    End Sub
    Private Sub tsbDescargar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbDescargar.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            HabilitarBotones(False)
            tsbDescargar.Enabled = False
            _Downloader = New modDescargaVersion
            ' "C:\Descargas\" loses its trailing backslash before "\setup.zip" is added, giving
            ' "C:\Descargas\setup.zip" without a doubled separator.
            _Downloader.DownloadFileWithProgress(tbLinkDescarga.Text, _
                                    tbDireccionCarpeta.Text.TrimEnd(CChar("\")) & _
                                    GetURLFileName(tbLinkDescarga.Text))
            ' If the download throws, the catch enables the buttons again.
            HabilitarBotones(True)
            tsbDescargar.Enabled = True
        Catch ex As Exception
            HabilitarBotones(True)
            tsbDescargar.Enabled = True
            LanzarFormaDeExcepciones(ex, "tsbDescargar_Click")
        End Try
    End Sub

    Private Sub tsbCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCancelar.Click
        Me.Close()
    End Sub

End Class
End Namespace
