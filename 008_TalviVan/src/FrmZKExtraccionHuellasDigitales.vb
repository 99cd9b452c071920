Namespace TalviVan
''' <summary>
''' Extracts the fingerprints of the company's employees from the ZK time clocks into the
''' database: for every selected terminal and employee (by PIN) the ten finger templates the clock
''' holds are read and kept in BioData (pin_contempo, terminal_contempo, biofinger1 to biofinger9
''' and biofinger0), the table FrmZKSincronizaEmpleadosTerminales shows and sends the fingerprints
''' from. Only terminals whose enabling code is valid are read.
''' </summary>
Public Class FrmZKExtraccionHuellasDigitales

    Private Const cTerminalHabilitada As String = "TERMINAL HABILITADA"
    Private Const cTerminalNoHabilitada As String = "TERMINAL NO HABILITADA"
    Private Const cDedos As Integer = 10

    Private Const cConsulta As String =
        "SELECT Id, Terminal, Modelo, NumeroSerie, IP_Local, Puerto, Numero_Dispositivo, Codigo_de_Habilitacion" &
        " FROM ZK_TerminalesAdmon ORDER BY Terminal;" &
        " SELECT ER.idEmpleadoRegistrado, ER.CodigoEmpleadoRegistrado, EMP.NombreLargo, ER.pin" &
        " FROM tbEmpleados_Registrados ER" &
        " LEFT JOIN Empleados EMP ON EMP.IdEmpleado = ER.idEmpleadoRegistrado" &
        " WHERE ER.IdEmpresa = @IdEmpresa AND ISNULL(ER.pin, '') <> ''" &
        " ORDER BY ER.pin;"

    Private _tipoTerminal As String = String.Empty

    ''' <summary>
    ''' Loads the terminals and the employees with a PIN; tsslNumeroDeEmpleados holds how many.
    ''' </summary>
    Public Sub IniciarForma(ByVal pTipoTerminal As String)
        _tipoTerminal = ("" & pTipoTerminal).Trim
        RefrescaDataSet()
    End Sub

    Public Sub RefrescaDataSet()
        Me.Cursor = Cursors.WaitCursor
        Dim lParametros As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@IdEmpresa", gl_Ad.IdEmpresaRegistradaSeleccionada)}
        Dim dsExtraccion As DataSet = EjecutaConsulta(cConsulta, lParametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

        If dsExtraccion.Tables.Count > 1 Then
            Dim dtTerminales As DataTable = dsExtraccion.Tables(0)
            dtTerminales.Columns.Add("Estado", GetType(String))
            For Each drTerminal As DataRow In dtTerminales.Rows
                drTerminal("Estado") = If(TerminalHabilitada(drTerminal), cTerminalHabilitada, cTerminalNoHabilitada)
            Next
            dgvTerminales.DataSource = dtTerminales
            dgvEmpleados.DataSource = dsExtraccion.Tables(1)
        End If

        ' Zero-padded like the other terminal screens; the main form reads it back with CInt.
        tsslNumeroDeTerminales.Text = Format(dgvTerminales.Rows.Count, "00000")
        tsslNumeroDeEmpleados.Text = Format(dgvEmpleados.Rows.Count, "00000")
        tsbExtraer.Enabled = dgvTerminales.Rows.Count > 0 AndAlso dgvEmpleados.Rows.Count > 0
        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The enabling code of the terminal must match its serial, as in the other terminal screens;
    ''' DEMO and CONVIVENCIA licences are not checked, as in FrmZKSincronizaEmpleadosTerminales.
    ''' </summary>
    Private Shared Function TerminalHabilitada(ByVal pTerminal As DataRow) As Boolean
        Dim sTipoLicencia As String = ("" & ini_Ad.LicTipoLicencia).Trim
        If sTipoLicencia = "DEMO" OrElse sTipoLicencia = "CONVIVENCIA" Then Return True
        Return VerificarCodigoHabilitacion(False, True, pTerminal("Modelo").ToString.Trim, pTerminal("NumeroSerie").ToString.Trim, pTerminal("Codigo_de_Habilitacion").ToString.Trim)
    End Function

    ''' <summary>
    ''' The BioData column of ZK finger index pDedo (0 to 9): the fingers are kept as biofinger1 to
    ''' biofinger9 and the tenth as biofinger0.
    ''' </summary>
    Friend Shared Function ColumnaDeHuella(ByVal pDedo As Integer) As String
        If pDedo < 0 OrElse pDedo >= cDedos Then Throw New ArgumentOutOfRangeException(NameOf(pDedo))
        Return "biofinger" & CStr((pDedo + 1) Mod cDedos)
    End Function

    ''' <summary>
    ''' The terminal object of the model, as the terminal administration picks it; ZK_BYN for any
    ''' other model.
    ''' </summary>
    Friend Shared Function ObjetoZK(ByVal pModelo As String) As Object
        Select Case ("" & pModelo).Trim
            Case "ZK - F702/F20"
                Return ZK_TFT
            Case "ZK - iFace702"
                Return ZK_IFA
            Case Else
                Return ZK_BYN
        End Select
    End Function

    Private Sub tsbExtraer_Click(sender As Object, e As EventArgs) Handles tsbExtraer.Click
        If dgvTerminales.SelectedRows.Count = 0 OrElse dgvEmpleados.SelectedRows.Count = 0 Then
            MsgBox("Seleccione las terminales y los empleados de los que se extraerán las huellas.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        LanzarBitacora(Me, ExtraerHuellas(), "EXTRACCIÓN DE HUELLAS DIGITALES")
    End Sub

    ''' <summary>
    ''' Reads the fingers of every selected employee from every selected, enabled terminal and keeps
    ''' the ones found. Returns the log: one line per terminal and employee.
    ''' </summary>
    Private Function ExtraerHuellas() As String
        Dim sbBitacora As New System.Text.StringBuilder
        Me.Cursor = Cursors.WaitCursor

        For Each dgvTerminal As DataGridViewRow In dgvTerminales.SelectedRows
            Dim drTerminal As DataRow = CType(dgvTerminal.DataBoundItem, DataRowView).Row
            Dim sTerminal As String = drTerminal("Terminal").ToString.Trim
            If drTerminal("Estado").ToString <> cTerminalHabilitada Then
                sbBitacora.AppendLine("Terminal [" & sTerminal & "] no habilitada; no se extraen sus huellas.")
                Continue For
            End If

            Dim oZK As Object = ObjetoZK(drTerminal("Modelo").ToString)
            Dim iNumero As Integer = CInt(Val(drTerminal("Numero_Dispositivo").ToString))
            Try
                oZK.ConectarDispositivo("TCP", ObtenerIP(drTerminal("IP_Local").ToString), drTerminal("Puerto").ToString.Trim, iNumero)
            Catch ex As Exception
                sbBitacora.AppendLine("Terminal [" & sTerminal & "] no se pudo conectar. " & ex.Message)
                Continue For
            End Try

            For Each dgvEmpleado As DataGridViewRow In dgvEmpleados.SelectedRows
                Dim sPin As String = CType(dgvEmpleado.DataBoundItem, DataRowView).Row("pin").ToString.Trim
                Dim arPlantillas(cDedos - 1) As String
                Dim iHuellas As Integer = 0
                Try
                    For iDedo As Integer = 0 To cDedos - 1
                        Dim iBandera As Integer = 0
                        Dim sPlantilla As String = String.Empty
                        Dim iLongitud As Integer = 0
                        If CBool(oZK.GetUserTmpExStr(iNumero, sPin, iDedo, iBandera, sPlantilla, iLongitud)) AndAlso Not String.IsNullOrEmpty(sPlantilla) Then
                            arPlantillas(iDedo) = sPlantilla
                            iHuellas += 1
                        End If
                    Next
                    If iHuellas > 0 Then GuardarHuellas(sTerminal, sPin, arPlantillas)
                    sbBitacora.AppendLine("Terminal [" & sTerminal & "] empleado " & sPin & ": " & CStr(iHuellas) & " huella(s) extraída(s).")
                Catch ex As Exception
                    sbBitacora.AppendLine("Terminal [" & sTerminal & "] empleado " & sPin & ": no se extrajeron las huellas. " & ex.Message)
                End Try
            Next
        Next

        Me.Cursor = Cursors.Default
        Return sbBitacora.ToString
    End Function

    ''' <summary>
    ''' Keeps the templates found (the empty slots are left as they are) in the BioData row of the
    ''' PIN and terminal, creating it when there is none.
    ''' </summary>
    Private Sub GuardarHuellas(ByVal pTerminal As String, ByVal pPin As String, ByVal pPlantillas() As String)
        Using cnn As New SqlClient.SqlConnection(CadenaDeConexion(ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan))
            cnn.Open()
            Using tran As SqlClient.SqlTransaction = cnn.BeginTransaction()
                For iDedo As Integer = 0 To cDedos - 1
                    If String.IsNullOrEmpty(pPlantillas(iDedo)) Then Continue For
                    Dim sColumna As String = ColumnaDeHuella(iDedo)
                    Using cmd As New SqlClient.SqlCommand("UPDATE BioData SET " & sColumna & " = @Plantilla WHERE pin_contempo = @Pin AND terminal_contempo = @Terminal;" &
                                                          " IF @@ROWCOUNT = 0 INSERT INTO BioData (pin_contempo, terminal_contempo, " & sColumna & ") VALUES (@Pin, @Terminal, @Plantilla);", cnn, tran)
                        cmd.Parameters.AddWithValue("@Plantilla", pPlantillas(iDedo))
                        cmd.Parameters.AddWithValue("@Pin", pPin)
                        cmd.Parameters.AddWithValue("@Terminal", pTerminal)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                tran.Commit()
            End Using
        End Using
    End Sub

    Private Sub tsbSeleccionarTodas_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodas.Click
        dgvTerminales.Select()
        dgvTerminales.SelectAll()
    End Sub

    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click
        dgvEmpleados.Select()
        dgvEmpleados.SelectAll()
    End Sub

    Private Sub FrmZKExtraccionHuellasDigitales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If _tipoTerminal.Length > 0 Then Me.Text = "Extracción de huellas digitales - " & _tipoTerminal
    End Sub

    Private Sub dgvTerminales_Sorted(sender As Object, e As EventArgs) Handles dgvTerminales.Sorted
        ColorearGRILLA(dgvTerminales, Color.White, Color.Lavender)
    End Sub

    Private Sub dgvEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleados.Sorted
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
