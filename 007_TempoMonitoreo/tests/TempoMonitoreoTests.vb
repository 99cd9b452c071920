Public Class TempoMonitoreoTests
    Implements IClassFixture(Of ServidorSql)

    Private ReadOnly _servidor As ServidorSql

    Public Sub New(ByVal pServidor As ServidorSql)
        _servidor = pServidor
    End Sub

    ''' <summary>
    ''' Sub New's start: the connection comes from this machine's settings and no licence is found,
    ''' so the no-licence branch (FrmMantenimiento is offered) is the one taken.
    ''' </summary>
    <Fact>
    Public Sub ElArranqueLeeLaConexionDeEstaMaquinaYNoHallaLicencia()
        ExtraerVariables_Conexion()
        ExtraerVariables_Iniciacion()

        Assert.Equal("127.0.0.1", Settings.Servidor)
        Assert.Equal("SQLEXPRESS", Settings.InstanciaTalviVan)
        Assert.Equal("sa", Settings.UserNameInstanciaTalviVan)
        Assert.Equal("TalviVan", Settings.BaseDatosInstanciaTalviVan)
        Assert.True(Settings.LicNoUsuarios = Nothing)
    End Sub

    ''' <summary>
    ''' A punch from the clock becomes a row with the name assigned to its enroll number; an
    ''' enroll number nobody has comes out as "Desconocido".
    ''' </summary>
    <Fact>
    Public Sub PasaLogAgregaLaChecadaConElNombreDelUsuario()
        Dim frm As FrmTempoMonitoreo = FormaConNombres()
        Dim mPasaLog As MethodInfo = GetType(FrmTempoMonitoreo).GetMethod("PasaLog", BindingFlags.NonPublic Or BindingFlags.Instance)

        mPasaLog.Invoke(frm, New Object() {"15", 0, 0, 1, 2026, 12, 14, 8, 5, 9, 0})
        mPasaLog.Invoke(frm, New Object() {"99", 0, 0, 1, 2026, 12, 14, 9, 0, 0, 0})

        Assert.Equal("2", frm.tslRegistrosConteo.Text)
        ' Sorted on the time text, latest first.
        Assert.Equal("Desconocido", frm.dgvMonitoreo.Rows(0).Cells("Usuario").Value)
        Assert.Equal("ANA PEREZ", frm.dgvMonitoreo.Rows(1).Cells("Usuario").Value)
        Assert.Equal("08:05:09", frm.dgvMonitoreo.Rows(1).Cells("Código").Value)
    End Sub

    ''' <summary>
    ''' Load lists the terminals with an active, online assignment and shows their key, description
    ''' and check number only; with terminals listed, "Conectar" stays enabled.
    ''' </summary>
    <Fact>
    Public Sub LaCargaListaLasTerminalesEnLinea()
        Dim sCadena As String = _servidor.Base("MonitoreoPruebas")
        Using cnn As New SqlClient.SqlConnection(sCadena)
            cnn.Open()
            Dim cmd As New SqlClient.SqlCommand("DELETE FROM Terminales; DELETE FROM AsigChecador", cnn)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO Terminales (TerminalDesc, Checador, Velocidad, SerialPort, Tipo) VALUES ('ENTRADA', 1, 9600, 'COM1', 'TFT'), ('BAJA', -1, 9600, 'COM2', 'TFT')"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "INSERT INTO AsigChecador (Nombre, Checador, UsuarioTempo, UsuarioOnline, Activo) SELECT 'ANA PEREZ', ID, 1, 1, 1 FROM Terminales"
            cmd.ExecuteNonQuery()
        End Using
        ExtraerVariables_Conexion()
        Settings.BaseDatosInstanciaTalviVan = "MonitoreoPruebas"
        Dim frm As FrmTempoMonitoreo = FormaSinConstructor()
        frm.dgvTerminales = New DataGridView With {.AllowUserToAddRows = False, .BindingContext = New BindingContext}
        frm.tsbConectar = New ToolStripButton

        GetType(FrmTempoMonitoreo).GetMethod("FrmTempoMonitoreo_Load", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {frm, EventArgs.Empty})

        Assert.Equal(1, frm.dgvTerminales.Rows.Count)
        Assert.Equal("ENTRADA", frm.dgvTerminales.Rows(0).Cells("Descripción").Value)
        Assert.Equal({"Clave", "Descripción", "Chequeo"}, frm.dgvTerminales.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.Name).ToArray())
        Assert.True(frm.tsbConectar.Enabled)
    End Sub

    ''' <summary>
    ''' "Conectar" links the monitor to the selected terminal through the ZK clock stand-in; a punch
    ''' made on that clock then shows up as a row, and the status bar names the terminal. With no
    ''' terminal selected it does nothing.
    ''' </summary>
    <Fact>
    Public Sub ConectarMuestraLasChecadasDeLaTerminal()
        Dim reloj As New ZKTerminales.Terminal With {.Numero = 3, .PuertoSerie = 2, .Velocidad = 9600}
        ZKTerminales.Terminales.Archivo = Nothing
        ZKTerminales.Terminales.Lista.Add(reloj)
        Dim dtTerminales As New DataTable
        For Each sColumna As String In {"Clave", "Descripción", "Chequeo", "Velocidad", "Puerto", "Tipo"}
            dtTerminales.Columns.Add(sColumna)
        Next
        dtTerminales.Rows.Add(1, "ENTRADA", 3, 9600, "COM2", "TFT")
        Dim frm As FrmTempoMonitoreo = FormaConNombres()
        GetType(FrmTempoMonitoreo).GetField("dvTerminales", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, dtTerminales.DefaultView)
        frm.dgvTerminales = New DataGridView With {.AllowUserToAddRows = False, .BindingContext = New BindingContext, .DataSource = dtTerminales.DefaultView}
        frm.tsbConectar = New ToolStripButton
        frm.tslEstadoCD = New ToolStripLabel
        frm.tslTerminal = New ToolStripLabel
        frm.tssTerminal = New ToolStripSeparator
        frm.tslTerminalLeyenda = New ToolStripLabel
        Try
            dtTerminales.DefaultView.RowFilter = "Clave = 0"
            frm.tsbConectar.PerformClick()
            Assert.NotEqual("Conectado", frm.tslEstadoCD.Text)
            dtTerminales.DefaultView.RowFilter = String.Empty

            frm.tsbConectar.PerformClick()
            reloj.Checar("15", New DateTime(2026, 12, 14, 8, 5, 9), 1)

            Assert.Equal("Conectado", frm.tslEstadoCD.Text)
            Assert.Equal("03", frm.tslTerminal.Text)
            Assert.Equal(1, frm.dgvMonitoreo.Rows.Count)
            Assert.Equal("ANA PEREZ", frm.dgvMonitoreo.Rows(0).Cells("Usuario").Value)
            Assert.Equal("08:05:09", frm.dgvMonitoreo.Rows(0).Cells("Código").Value)
        Finally
            AttendanceDevice.Disconnect()
            ZKTerminales.Terminales.Lista.Remove(reloj)
        End Try
    End Sub

    ''' <summary>
    ''' The form's InitializeComponent reads toolbar bitmaps through the hidden resource reader and
    ''' throws, so the form is made without its constructor and gets the controls that PasaLog and
    ''' its grid handlers use.
    ''' </summary>
    Private Shared Function FormaSinConstructor() As FrmTempoMonitoreo
        Dim frm As FrmTempoMonitoreo = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(FrmTempoMonitoreo)), FrmTempoMonitoreo)
        GC.SuppressFinalize(frm)
        frm.tslRegistrosConteo = New ToolStripLabel
        frm.dgvMonitoreo = New DataGridView With {.AllowUserToAddRows = False}
        Return frm
    End Function

    ''' <summary>
    ''' The form as Load leaves it for PasaLog: the monitor's columns and the names by enroll
    ''' number, where 15 is ANA PEREZ.
    ''' </summary>
    Private Shared Function FormaConNombres() As FrmTempoMonitoreo
        Dim frm As FrmTempoMonitoreo = FormaSinConstructor()
        For Each sColumna As String In {"Usuario", "Fecha", "Hora", "Código"}
            frm.dgvMonitoreo.Columns.Add(sColumna, sColumna)
        Next
        Dim dtNombres As New DataTable
        dtNombres.Columns.Add("Nombre")
        dtNombres.Columns.Add("Checador")
        dtNombres.Rows.Add("ANA PEREZ", "15")
        GetType(FrmTempoMonitoreo).GetField("dvCheckadas", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, New DataView(dtNombres, "", "Checador", DataViewRowState.CurrentRows))
        Return frm
    End Function

End Class
