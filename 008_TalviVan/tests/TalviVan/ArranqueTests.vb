''' <summary>
''' The program's start: My.Application makes its main window through My.Forms (OnCreateMainForm).
''' </summary>
Public Class ArranqueTests

    <Xunit.Fact>
    Public Sub LaVentanaPrincipalSeConstruyeConSusMenus()
        ' The constructor answers a failed InitializeComponent with a message box; the forms it
        ' builds beside it (the query viewers) throw out of it.
        Using mensajes As New Mensajes
            Dim principal As TalviVan.FrmPrincipal = Global.My.MyProject.Forms.FrmPrincipal
            Try
                Xunit.Assert.Empty(mensajes.Textos)
                Xunit.Assert.Same(principal.MenuPrincipal, principal.MainMenuStrip)
                Xunit.Assert.NotEmpty(principal.MenuPrincipal.Items)
                Xunit.Assert.NotEmpty(principal.MenuBotones.Items)
            Finally
                Global.My.MyProject.Forms.FrmPrincipal = Nothing
            End Try
        End Using
    End Sub

End Class
