Namespace TalviVan
''' <summary>
''' Viewer of the commands queued for the cloud terminals of the client (biometric data, employee
''' lists, attendance requests). The terminals and their commands come from the cloud service
''' through Funciones_Terminales and Funciones_Comandos. A command is pending while the terminal
''' has not answered it (cmdReturn empty), the same rule FrmOpcionesAvanzadas applies before it
''' queues a new one.
''' </summary>
Public Class FrmVisorComandos

    Private Const cEstadoPendiente As String = "Pendiente"
    Private Const cEstadoEjecutado As String = "Ejecutado"

    Private _terminales As IList(Of CTCTerminales)

    Private Sub FrmVisorComandos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CargarTerminales()
    End Sub

    ''' <summary>
    ''' The enrolled terminals of the client's serial, as FrmOpcionesAvanzadas lists them.
    ''' </summary>
    Private Sub CargarTerminales()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim objTerminales As New Funciones_Terminales
            _terminales = objTerminales.ObtenerTerminales_TalviVan_Series_TokenCliente(Api_Resources.jwtoken, Api_Resources.model_TCSerie_Dto.tokenCliente, 1)

            tscbTerminales.Items.Clear()
            If _terminales Is Nothing OrElse _terminales.Count = 0 Then
                Me.Cursor = Cursors.Default
                MsgBox("No se encontraron terminales de la nube para este cliente.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            For Each oTerminal As CTCTerminales In _terminales
                tscbTerminales.Items.Add(oTerminal.SerieTerminal & " - " & If(String.IsNullOrWhiteSpace(oTerminal.AliasName), oTerminal.DeviceName, oTerminal.AliasName))
            Next
            ' Selecting the first terminal lists its commands.
            tscbTerminales.SelectedIndex = 0
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmVisorComandos: Procedimiento 'CargarTerminales'")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MostrarComandos()
        If _terminales Is Nothing OrElse tscbTerminales.SelectedIndex < 0 Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim oTerminal As CTCTerminales = _terminales(tscbTerminales.SelectedIndex)
            Dim objComandos As New Funciones_Comandos
            Dim dtComandos As DataTable = TablaDeComandos(objComandos.ObtenerComandos(Api_Resources.jwtoken, Api_Resources.model_Cliente_Dto.id, oTerminal.Id, "comando"))

            dgvComandos.DataSource = dtComandos
            tsslNumeroDeComandos.Text = Format(dtComandos.Rows.Count, "#,##0")
            tsslNumeroDePendientes.Text = Format(dtComandos.Select("Estado = '" & cEstadoPendiente & "'").Length, "#,##0")
            ColorearGRILLA(dgvComandos, Color.White, Color.Lavender)
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmVisorComandos: Procedimiento 'MostrarComandos'")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One row per command of the service answer (none when the answer is Nothing), with its
    ''' state: pending while the terminal has not returned a result.
    ''' </summary>
    Friend Shared Function TablaDeComandos(ByVal pComandos As IList(Of CTCTerminalesCMD)) As DataTable
        Dim dtComandos As New DataTable("Comandos")
        dtComandos.Columns.Add("Id", GetType(Integer))
        dtComandos.Columns.Add("Comando", GetType(String))
        dtComandos.Columns.Add("Subcomando", GetType(String))
        dtComandos.Columns.Add("Tabla", GetType(String))
        dtComandos.Columns.Add("Contenido", GetType(String))
        dtComandos.Columns.Add("Registrado", GetType(Date))
        dtComandos.Columns.Add("Transmitido", GetType(Date))
        dtComandos.Columns.Add("Vencimiento", GetType(Date))
        dtComandos.Columns.Add("Resultado", GetType(Integer))
        dtComandos.Columns.Add("Estado", GetType(String))

        If pComandos Is Nothing Then Return dtComandos

        For Each oComando As CTCTerminalesCMD In pComandos
            dtComandos.Rows.Add(oComando.id,
                                oComando.comando,
                                oComando.subcomando,
                                oComando.tipoTabla,
                                oComando.cmdContenido,
                                If(oComando.cmdCommitTimes.HasValue, CObj(oComando.cmdCommitTimes.Value), DBNull.Value),
                                If(oComando.cmdTransTimes.HasValue, CObj(oComando.cmdTransTimes.Value), DBNull.Value),
                                If(oComando.cmdOverTime.HasValue, CObj(oComando.cmdOverTime.Value), DBNull.Value),
                                If(oComando.cmdReturn.HasValue, CObj(oComando.cmdReturn.Value), DBNull.Value),
                                If(oComando.cmdReturn.HasValue, cEstadoEjecutado, cEstadoPendiente))
        Next
        Return dtComandos
    End Function

    Private Sub tscbTerminales_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscbTerminales.SelectedIndexChanged
        MostrarComandos()
    End Sub

    Private Sub tsbActualizar_Click(sender As Object, e As EventArgs) Handles tsbActualizar.Click
        MostrarComandos()
    End Sub

    Private Sub dgvComandos_Sorted(sender As Object, e As EventArgs) Handles dgvComandos.Sorted
        ColorearGRILLA(dgvComandos, Color.White, Color.Lavender)
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
