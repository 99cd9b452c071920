''' <summary>
''' The kiosk's work: it shows the day, time and date, and records a punch for the employee who
''' types his key (PIN) in txtClave and presses Enter, or who puts a finger on the reader
''' (btnHuella). Employees are looked up in tbEmpleados_Registrados; the punch goes to the punch
''' table RegistrosTalviVan. The database is the program's own ("Servidor\InstanciaTalviVan",
''' SQL login), named by the settings that VariablesDeIniciacion reads.
''' </summary>
Partial Public Class FrmChecador

    Private Const cConsultaEmpleado As String = "SELECT idEmpleadoRegistrado, IdEmpresa, CodigoEmpleadoRegistrado, pin FROM tbEmpleados_Registrados WHERE "

    Private Sub FrmChecador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim vInicializacion As New VariablesDeIniciacion.nsInicializacion.csInicializacion
        vInicializacion.ExtraerVariablesDeConexion()
        vInicializacion.ExtraerVariablesDeIniciacion()
        csVariablesDeIniciacion = VariablesDeIniciacion.modVariables.INICIA

        ' The expiry check stays in force: once the period is over the kiosk closes.
        csFechaCaducada = New VariablesDeIniciacion.csFechaCaducada
        If csFechaCaducada.FechaCaducada(csVariablesDeIniciacion) Then
            MsgBox("El periodo de uso del sistema ha vencido.", MsgBoxStyle.Critical, Me.Text)
            Me.Close()
            Exit Sub
        End If

        LblNombreEmpresa.Text = csVariablesDeIniciacion.LicNombreComercial
        ' Without a licence the kiosk runs as a demo, with the days left when the period has a limit.
        lblDemo.Visible = String.IsNullOrEmpty(csVariablesDeIniciacion.LicNoUsuarios)
        If Not String.IsNullOrEmpty(csVariablesDeIniciacion.DiasRestantes) Then
            LblEtiquetaDiasRestantes.Text = "Días restantes: " & csVariablesDeIniciacion.DiasRestantes
        End If

        MostrarFechaYHora()
        timControlDeHora.Start()
    End Sub

    Private Sub timControlDeHora_Tick(sender As Object, e As EventArgs) Handles timControlDeHora.Tick
        MostrarFechaYHora()
    End Sub

    Private Sub MostrarFechaYHora()
        Dim vAhora As Date = Now
        LblDiaActual.Text = Format(vAhora, "dddd").ToUpper
        LblHoraActual.Text = Format(vAhora, "HH:mm:ss")
        LblFechaActualNumerica.Text = Format(vAhora, "dd/MM/yyyy")
        LblFechaActualAlfabetico.Text = Format(vAhora, "D")
    End Sub

    Private Sub txtClave_KeyDown(sender As Object, e As KeyEventArgs) Handles txtClave.KeyDown
        If e.KeyCode = Keys.Enter AndAlso txtClave.Text.Trim.Length > 0 Then
            e.SuppressKeyPress = True
            RegistrarChecada("pin", txtClave.Text.Trim)
            txtClave.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The finger on the reader is matched against the templates kept with the employees
    ''' (csHuellaDigital answers "ID: " and the idEmpleadoRegistrado of the match, or a message).
    ''' </summary>
    Private Sub btnHuella_Click(sender As Object, e As EventArgs) Handles btnHuella.Click
        Dim vResultado As String
        cyFrmColoqueSuDedo = New FrmColoqueSuDedo
        cyFrmColoqueSuDedo.Show(Me)
        cyFrmColoqueSuDedo.Refresh()
        Try
            dtvHuellaOFoto = New DataView(Consultar("SELECT idEmpleadoRegistrado, TEXTFIR_HAMSTERII FROM tbEmpleados_Registrados WHERE TEXTFIR_HAMSTERII IS NOT NULL", Nothing))
            vResultado = New csHuellaDigital.csHuellaDigital().ProcesoDeVerificacionBinario(dtvHuellaOFoto)
        Catch ex As Exception
            vResultado = ex.Message
        Finally
            cyFrmColoqueSuDedo.Close()
        End Try

        If vResultado.StartsWith("ID: ") Then
            RegistrarChecada("idEmpleadoRegistrado", CInt(Mid(vResultado, 5)))
        Else
            lblMensaje.Text = vResultado
        End If
    End Sub

    ''' <summary>
    ''' Records a punch, now, for the employee whose column pColumna (pin or idEmpleadoRegistrado)
    ''' holds pValor, and shows it. False, with the reason in lblMensaje, when no employee has that
    ''' value or the database cannot be reached.
    ''' </summary>
    Friend Function RegistrarChecada(ByVal pColumna As String, ByVal pValor As Object) As Boolean
        Try
            dtvBuscadorDeEmpleados = New DataView(Consultar(cConsultaEmpleado & pColumna & " = @Valor", pValor))
            If dtvBuscadorDeEmpleados.Count = 0 Then
                lblMensaje.Text = "Empleado no encontrado"
                Return False
            End If

            Dim drEmpleado As DataRowView = dtvBuscadorDeEmpleados(0)
            Dim vAhora As Date = Now
            Using cnn As New SqlClient.SqlConnection(CadenaDeConexion()),
                  cmd As New SqlClient.SqlCommand("INSERT INTO RegistrosTalviVan (IdEmpresaRegistrada, PIN, CodigoEmpleado, Fecha, Hora, FechaHora) " &
                                                  "VALUES (@IdEmpresaRegistrada, @PIN, @CodigoEmpleado, @Fecha, @Hora, @FechaHora)", cnn)
                cmd.Parameters.AddWithValue("@IdEmpresaRegistrada", drEmpleado("IdEmpresa"))
                cmd.Parameters.AddWithValue("@PIN", drEmpleado("pin"))
                cmd.Parameters.AddWithValue("@CodigoEmpleado", drEmpleado("CodigoEmpleadoRegistrado"))
                cmd.Parameters.AddWithValue("@Fecha", vAhora.Date)
                cmd.Parameters.AddWithValue("@Hora", Format(vAhora, "HH:mm:ss"))
                cmd.Parameters.AddWithValue("@FechaHora", vAhora)
                cnn.Open()
                cmd.ExecuteNonQuery()
            End Using

            textNombreLargoEmpleado.Text = Convert.ToString(drEmpleado("CodigoEmpleadoRegistrado"))
            LblHoraRegistrada.Text = Format(vAhora, "HH:mm:ss")
            dgvEventosRegistrados.Rows.Insert(0, Format(vAhora, "dd/MM/yyyy HH:mm:ss"), Convert.ToString(drEmpleado("pin")), textNombreLargoEmpleado.Text)
            lblMensaje.Text = "Registro guardado"
            Return True
        Catch ex As Exception
            lblMensaje.Text = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The rows of pSQL; pValor, when given, is its @Valor parameter.
    ''' </summary>
    Private Function Consultar(ByVal pSQL As String, ByVal pValor As Object) As DataTable
        Dim dtResultado As New DataTable
        Using cnn As New SqlClient.SqlConnection(CadenaDeConexion()),
              ada As New SqlClient.SqlDataAdapter(pSQL, cnn)
            If pValor IsNot Nothing Then ada.SelectCommand.Parameters.AddWithValue("@Valor", pValor)
            ada.Fill(dtResultado)
        End Using
        Return dtResultado
    End Function

    ''' <summary>
    ''' SQL login on "Servidor\InstanciaTalviVan"; the catalog name is upper-cased, as in the other
    ''' programs.
    ''' </summary>
    Private Function CadenaDeConexion() As String
        Dim vConstructor As New SqlClient.SqlConnectionStringBuilder
        With csVariablesDeIniciacion
            vConstructor.DataSource = .Servidor & "\" & .InstanciaTalviVan
            vConstructor.InitialCatalog = .BaseDatosInstanciaTalviVan.ToUpper
            vConstructor.IntegratedSecurity = False
            vConstructor.UserID = .UserNameInstanciaTalviVan
            vConstructor.Password = .PasswordInstanciaTalviVan
        End With
        Return vConstructor.ConnectionString
    End Function

    Private Sub Color_Click(sender As Object, e As EventArgs) Handles BlancoTSMI.Click, SmogTSMI.Click, LavandaTSMI.Click, AzulTSMI.Click
        If sender Is BlancoTSMI Then
            colorDeFondo = Color.White
        ElseIf sender Is SmogTSMI Then
            colorDeFondo = Color.WhiteSmoke
        ElseIf sender Is LavandaTSMI Then
            colorDeFondo = Color.Lavender
        Else
            colorDeFondo = Color.LightSteelBlue
        End If
        tlpChecador.BackColor = colorDeFondo
    End Sub

    Private Sub tsbAcercaDe_Click(sender As Object, e As EventArgs) Handles tsbAcercaDe.Click
        cyFrmAcercaDe = New FrmAcercaDe
        cyFrmAcercaDe.ShowDialog(Me)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
