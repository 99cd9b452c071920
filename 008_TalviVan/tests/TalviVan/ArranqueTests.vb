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

    ''' <summary>
    ''' The canteen reports menu lists each report of its folder (Ruta_Reportes_Comedor), its name's
    ''' "_" read as spaces.
    ''' </summary>
    <Xunit.Fact>
    Public Sub ElMenuDeReportesDelComedorListaLosReportesDeSuCarpeta()
        Dim sXml As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(VariablesDeIniciacion.nsInicializacion.csInicializacion).Assembly.Location), "ini.xml")
        Dim sOriginal As String = IO.File.ReadAllText(sXml)
        Dim sRuta As String = TalviVan.modVariables.ini_Ad.RutaReportes
        Dim sCarpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "tvcomedor-" & Guid.NewGuid.ToString("N")) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(sCarpeta)
        IO.File.WriteAllText(sCarpeta & "Consumos_Por_Empleado.frx", "")
        Try
            TalviVan.modVariables.csInicializacion.EstablecerVariableDeConexion("Ruta_Reportes_Comedor", sCarpeta)
            Using principal As New TalviVan.FrmPrincipal
                principal.ActualizaMenuReportes()
                Dim reporte As System.Windows.Forms.ToolStripItem = principal.tlsComedor_Reportes.DropDownItems.Cast(Of System.Windows.Forms.ToolStripItem).Single
                Xunit.Assert.Equal("Consumos Por Empleado", reporte.Text)
                Xunit.Assert.Equal(sCarpeta & "Consumos_Por_Empleado.frx", reporte.Tag)
            End Using
        Finally
            IO.File.WriteAllText(sXml, sOriginal)
            TalviVan.modVariables.ini_Ad.RutaReportes = sRuta
            IO.Directory.Delete(sCarpeta, True)
        End Try
    End Sub

End Class
