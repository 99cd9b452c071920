''' <summary>
''' Tests FrmChecador against the SQL Server provided by the ServidorSql fixture, which xUnit
''' creates once for the class and passes to the constructor. The first test only opens the form and
''' checks what Load set from this machine's settings. The second test seeds tbEmpleados_Registrados
''' in its own database through ServidorSql.Base, points the form at that catalog, and then checks
''' both the form's labels and grid and the rows written to RegistrosTalviVan. It deletes all
''' punches and employees first, so its counts do not depend on earlier runs.
''' </summary>
Public Class TempoChecadorTests
    Implements IClassFixture(Of ServidorSql)

    Private ReadOnly _servidor As ServidorSql

    Public Sub New(ByVal pServidor As ServidorSql)
        _servidor = pServidor
    End Sub

    ''' <summary>
    ''' Opening the kiosk takes this machine's settings, passes the expiry check (no dates are set),
    ''' shows the clock and, with no licence, the demo mark.
    ''' </summary>
    <Fact>
    Public Sub AlAbrirMuestraElRelojYElModoDemoSinLicencia()
        ' Show raises Load, which reads the settings, runs the expiry check, fills the clock
        ' labels and starts timControlDeHora. DoEvents then processes the pending window messages.
        Using frm As New FrmChecador
            frm.Show()
            Application.DoEvents()

            Assert.Equal("127.0.0.1", frm.csVariablesDeIniciacion.Servidor)
            Assert.True(frm.lblDemo.Visible)
            Assert.Matches("^\d\d:\d\d:\d\d$", frm.LblHoraActual.Text)
            Assert.Equal(Format(Now, "dd/MM/yyyy"), frm.LblFechaActualNumerica.Text)
            Assert.True(frm.timControlDeHora.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' A known key records a punch for its employee in RegistrosTalviVan and lists it; an unknown
    ''' key records nothing.
    ''' </summary>
    <Fact>
    Public Sub UnaClaveRegistraLaChecadaDeSuEmpleado()
        Dim sCadena As String = _servidor.Base("ChecadorPruebas")
        Using cnn As New SqlClient.SqlConnection(sCadena)
            cnn.Open()
            Dim cmd As New SqlClient.SqlCommand("DELETE FROM RegistrosTalviVan; DELETE FROM tbEmpleados_Registrados; " &
                                                "INSERT INTO tbEmpleados_Registrados (IdEmpresa, CodigoEmpleadoRegistrado, pin) VALUES (3, 'E-015', '1234')", cnn)
            cmd.ExecuteNonQuery()
        End Using

        Using frm As New FrmChecador
            frm.Show()
            ' The catalog can be changed after Load because CadenaDeConexion rebuilds the
            ' connection string from csVariablesDeIniciacion on every query. It upper-cases the
            ' name, as Base does.
            frm.csVariablesDeIniciacion.BaseDatosInstanciaTalviVan = "ChecadorPruebas"

            Assert.True(frm.RegistrarChecada("pin", "1234"))
            Assert.Equal("E-015", frm.textNombreLargoEmpleado.Text)
            Assert.False(frm.RegistrarChecada("pin", "9999"))
            Assert.Equal("Empleado no encontrado", frm.lblMensaje.Text)
            ' Only the successful punch adds a grid row. The failed lookup returns before anything
            ' is inserted.
            Assert.Equal(1, frm.dgvEventosRegistrados.Rows.Count)
        End Using

        Dim dtRegistros As New DataTable
        Using ada As New SqlClient.SqlDataAdapter("SELECT IdEmpresaRegistrada, PIN, CodigoEmpleado, FechaHora FROM RegistrosTalviVan", sCadena)
            ada.Fill(dtRegistros)
        End Using
        Assert.Equal(1, dtRegistros.Rows.Count)
        Assert.Equal(3, CInt(dtRegistros.Rows(0)("IdEmpresaRegistrada")))
        Assert.Equal("1234", dtRegistros.Rows(0)("PIN"))
        Assert.Equal("E-015", dtRegistros.Rows(0)("CodigoEmpleado"))
        ' Only the date part of FechaHora is compared, because the time is taken inside
        ' RegistrarChecada.
        Assert.Equal(Today, CDate(dtRegistros.Rows(0)("FechaHora")).Date)
    End Sub

End Class
