' Shows an advertising form that displays a web page when the internet is reachable and a fallback
' image otherwise. Connectivity is probed once, when the form is first shown. The user's
' don't-show-again choice is written to settings on close.
Imports System.Net

Namespace TalviVan
Public Class FrmPublicidad

    Dim isConected As Boolean
    Dim WebsiteLink As Uri
    Private Shared urlWeb As String = "https://www.google.com.mx/"

    ''' <summary>
    ''' The check succeeds only if a stream to the fixed URL opens. Nothing is read from it, and any
    ''' exception yields False.
    ''' </summary>
    Public Shared Function probarConexionInternet() As Boolean

        Dim Resultado As Boolean = False

        Try
            Using client = New WebClient()
                Using stream = client.OpenRead(FrmPublicidad.urlWeb)
                    Resultado = True

                End Using
            End Using

        Catch
            Resultado = False

        End Try

        Return Resultado

    End Function

    Private Sub WebsitesLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblPagWeb.LinkClicked

    End Sub

    Private Sub FrmPublicidad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This runs on every close, including the Escape path, so the checkbox choice is saved
        ' however the form is dismissed.
        My.Settings.Publicidad = chkNoMostrarDeNuevo.Checked
        My.Settings.Save()

    End Sub

    Private Sub FrmPublicidad_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        'Si se presiona ESC se cierra el formulario
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub pbPublicidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPublicidad.Click
    End Sub

    Private Sub FrmPublicidad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.isConected = probarConexionInternet()

        If (Me.isConected = False) Then
            Me.pbPublicidad.Visible = True
            Me.WebBrowser_Publicidad.Visible = False

            ' Returning early means the browser's Url is never set while offline.
            Return
        End If

        Me.WebBrowser_Publicidad.Url = Me.WebsiteLink

    End Sub

End Class
End Namespace
