''' <summary>
''' The terminal administration screen (FrmZKAdmonTerminales) over the SQL Server stand-in and a
''' clock of the ZK stand-in.
''' </summary>
<Xunit.Collection("BaseDeDatos")>
Public Class ZKAdmonTerminalesTests

    Private ReadOnly _bd As BaseDeDatosDePrueba

    Public Sub New(ByVal pBd As BaseDeDatosDePrueba)
        _bd = pBd
    End Sub

    ''' <summary>
    ''' A new terminal is saved with what its clock answers once the enabling code rule lets it:
    ''' without a code on a licence that needs one nothing is saved. "Extraer desde terminal" then
    ''' lists the users of the saved terminal's clock.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnaTerminalNuevaSeGuardaConLoQueRespondeSuReloj()
        Dim reloj As New ZKTerminales.Terminal With {.IP = "127.0.0.1", .Puerto = 4370, .Numero = 7, .Modelo = "TP50", .NumeroSerie = "6543210", .RespuestaConexion = "BT_SN_T4000"}
        ZKTerminales.Terminales.Archivo = Nothing
        reloj.Usuarios.Add(New ZKTerminales.Usuario With {.Id = "15", .Nombre = "ANA PEREZ"})
        ZKTerminales.Terminales.Lista.Add(reloj)
        Dim sLicencia As String = TalviVan.modVariables.ini_Ad.LicTipoLicencia
        Dim leer = Function() _bd.Consultar("SELECT * FROM ZK_TerminalesAdmon WHERE Numero_Dispositivo = 7").Rows.Cast(Of DataRow)

        Try
            Using respuestas As New Mensajes, frmTerminales As New TalviVan.FrmZKAdmonTerminales
                frmTerminales.Show()
                frmTerminales.IniciarForma()
                frmTerminales.tsbNuevo.PerformClick()
                frmTerminales.txtDescripcion.Text = "Caseta norte"
                frmTerminales.txtIP.Text = "127.0.0.1"
                frmTerminales.txtNumeroDispositivo.Text = "7"

                TalviVan.modVariables.ini_Ad.LicTipoLicencia = String.Empty
                frmTerminales.tsbGrabar.PerformClick()
                Xunit.Assert.Empty(leer())

                TalviVan.modVariables.ini_Ad.LicTipoLicencia = "DESARROLLO"
                frmTerminales.tsbGrabar.PerformClick()
                Xunit.Assert.Equal({"El Código de Habilitación está vacío"}, respuestas.Textos.ToArray)
                Xunit.Assert.Equal("1", frmTerminales.tsslNumeroDeTerminales.Text)
                Xunit.Assert.Equal("Caseta norte", frmTerminales.txtDescripcion.Text)
                Xunit.Assert.False(frmTerminales.tsbGrabar.Enabled)

                ' The extraction's log window is closed as it opens.
                frmTerminales.tcTerminalesAdmon.SelectedTab = frmTerminales.tpEmpleados
                Using cierre As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                    AddHandler cierre.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of TalviVan.FrmZKBitacoraEjecucionTerminales).ToList.ForEach(Sub(f) f.Close())
                    frmTerminales.btnExtraerDesdeTerminal.PerformClick()
                End Using
                Xunit.Assert.Equal({"ANA PEREZ"}, frmTerminales.dgvEmpleados.Rows.Cast(Of System.Windows.Forms.DataGridViewRow).Select(Function(r) r.Cells("Empleado_Nombre").Value).ToArray)
            End Using

            Dim fila As DataRow = leer().Single
            Xunit.Assert.Equal("Caseta norte", fila("Terminal_Desc"))
            Xunit.Assert.Equal("127.0.0.1", fila("IP_Local"))
            Xunit.Assert.Equal("TP50", fila("Modelo"))
            Xunit.Assert.Equal("0000006543210", fila("NumeroSerie"))
            Xunit.Assert.Equal("7", fila("Algoritmo_Facial"))
        Finally
            ZKTerminales.Terminales.Lista.Remove(reloj)
            TalviVan.modVariables.ini_Ad.LicTipoLicencia = sLicencia
        End Try
    End Sub

    ''' <summary>
    ''' The dining-room terminals screen's connection test keeps facial algorithm 7 for a reader of
    ''' the MB20-VL family.
    ''' </summary>
    <Xunit.Fact>
    Public Sub UnLectorFacialDelComedorConservaSuAlgoritmoFacial()
        Dim reloj As New ZKTerminales.Terminal With {.IP = "127.0.0.1", .Puerto = 4370, .Numero = 8, .Modelo = "MB20-VL", .NumeroSerie = "12345"}
        ZKTerminales.Terminales.Archivo = Nothing
        ZKTerminales.Terminales.Lista.Add(reloj)
        Try
            Using respuestas As New Mensajes, frmComedor As New TalviVan.FrmZKAdmonTerminalesComedor
                frmComedor.txtIP.Text = "127.0.0.1"
                frmComedor.txtPuerto.Text = "4370"
                frmComedor.txtNumeroDispositivo.Text = "8"
                Xunit.Assert.True(frmComedor.ProbarConexion("NoEscribeBitacora"))
                Xunit.Assert.Equal("7", frmComedor.txtAlgoritmoFacial.Text)
            End Using
        Finally
            ZKTerminales.Terminales.Lista.Remove(reloj)
        End Try
    End Sub

End Class
