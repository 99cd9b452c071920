Namespace TalviVan
''' <summary>
''' The start-up splash screen (My.Application SplashScreen): it shows while FrmPrincipal is built
''' and closes by itself once the main window is shown. Title, version and copyright come from the
''' assembly's own information.
''' </summary>
Public NotInheritable Class FrmSplashScreen

    Private Sub FrmSplashScreen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Version.Text = String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright
    End Sub

End Class
End Namespace
