' A Windows Forms dialog that lets the operator pick a time-clock terminal and queue commands for
' it through a web service: reload its employee list, push selected employees, request attendance
' logs for a date range, or refresh its commands. Each button handler first calls
' CargarNumeroTerminal_Serie_ID_Terminal, which shows a terminal picker and leaves the chosen
' serial and resolved id in the form fields numeroSerieTerminal and IdTerminalSeleccionado. Later
' steps read those fields. Before queuing, Verificar_Existe_Comando_Pendiente fetches the
' terminal's commands and blocks the action while one of the same kind has no reply. Commands are
' CTCPostComando objects stamped with the current UTC time and sent with the shared JWT from
' Api_Resources.
Imports Newtonsoft.Json
Imports TalviVan.modVariables

Namespace TalviVan
Public Class FrmOpcionesAvanzadas



    ''' <summary>
    ''' Serial of the terminal from the last picker call. Each call to
    ''' CargarNumeroTerminal_Serie_ID_Terminal overwrites it.
    ''' </summary>
    Dim numeroSerieTerminal As String
    ''' <summary>
    ''' Id matched to numeroSerieTerminal. It is reset to zero on every lookup and stays zero when
    ''' no listed terminal matches, and handlers treat zero as "no terminal".
    ''' </summary>
    Dim IdTerminalSeleccionado As Integer
    Dim query As String = String.Empty
    Dim dsEmpleados As DataSet
    ''' <summary>
    ''' Default range runs from fifteen days before today to today, normalized through Fix_Fecha.
    ''' ObtengaRangoDeFechas replaces it only when its dialog returns OK.
    ''' </summary>
    Dim FechaInicio As Date = CDate(Fix_Fecha(Today.AddDays(-15)))
    Dim FechaFinal As Date = CDate(Fix_Fecha(Today))
    ''' <summary>
    ''' Command list from the most recent Verificar_Existe_Comando_Pendiente call, replaced on every
    ''' check.
    ''' </summary>
    Dim lstData As IList(Of CTCTerminalesCMD)

    Private Sub btnActualizarEmpleados_Click(sender As Object, e As EventArgs) Handles btnActualizarEmpleados.Click
        ' Processes pending window messages before the picker and message boxes open.
        My.Application.DoEvents()

        Dim frm As New FrmNubeSeleccionTerminales
        MessageBox.Show("Actualizar Terminales", "Información", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The return value is discarded. The checks below read the fields the call sets.
        Call CargarNumeroTerminal_Serie_ID_Terminal()
        If IdTerminalSeleccionado <= 0 Then Exit Sub
        ' True means the service lists no unanswered UserInfo command for this terminal.
        If Verificar_Existe_Comando_Pendiente(IdTerminalSeleccionado, "ActualizarListaEmpleados") = True Then
            If ActualizarListaEmpleados_AllEmpleadosTerminal(numeroSerieTerminal, IdTerminalSeleccionado) Then
                MessageBox.Show("Empleados Guardados Correctamente", "Envío Exitoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error al guardar ejecute de nuevo, si persiste llame a soporte.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Ya existe un comando ejecutándose, vuelve a intentarlo más tarde.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Builds one ActualizarListaEmpleados/AllEmpleados command for the given terminal. The result
    ''' is whatever Funciones_Comandos.ActualizarListaEmpleados reports.
    ''' </summary>
    Private Function ActualizarListaEmpleados_AllEmpleadosTerminal(SerieTerminal As String, idTerminal As Integer) As Boolean
        Dim Comando As New CTCPostComando With {
            .idCliente = modvariables.Api_Resources.model_Cliente_Dto.id,
            .idTerminal = idTerminal,
            .nsTerminal = SerieTerminal,
            .comando = "ActualizarListaEmpleados",
            .subComando = "AllEmpleados",
            .tipoTabla = "UserInfo",
            .cmdContenido = "Empleados General",
            .cmdCommitTimes = Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")
        }

        Dim obj_Funciones_Comandos=new Funciones_Comandos()
        Return obj_Funciones_Comandos.ActualizarListaEmpleados(modVariables.Api_Resources.jwtoken,Comando)
    End Function

    ''' <summary>
    ''' Shows the employee selector modally, then queues one SetUserInfo command per selected row,
    ''' addressed with the form's terminal fields. It returns True as soon as a table came back,
    ''' including one with no rows.
    ''' </summary>
    Private Function EnviarEmpleados_AllEmpleadosTerminal() As Boolean
        Dim obj_Funciones_Comandos As New Funciones_Comandos
        Dim Empleados As New FrmNubeSeleccionEmpleadosTC
        Empleados.ShowDialog
        Empleados.Close

        ' The selection table is taken from the dialog before the dialog is disposed.
        Dim dt As DataTable = Empleados.dsSeleccionado
        Empleados.Dispose()
        ' ObtenerEmpleados_TC only queries when its argument is the string "False", so with this
        ' argument it does nothing.
        ObtenerEmpleados_TC("ActualizarListaEmpleados")
        If dt IsNot Nothing
            For Each row As DataRow In dt.Rows
                Dim comando As New CTCPostComando With {
                    .idCliente = Api_Resources.model_Cliente_Dto.id,
                    .idTerminal = IdTerminalSeleccionado,
                    .nsTerminal = numeroSerieTerminal,
                    .comando = "SetUserInfo",
                    .subComando = "Empleados",
                    .tipoTabla = "UserInfo",
                    .cmdCommitTimes = Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")
                }

                ' Convertimos a JSON el objeto UpdUserInfo

                Dim updateUserJson As String = ToJsonUpdUser(row)

                ' Content is the literal "Personal," followed by the serialized user object.
                comando.cmdContenido = $"Personal,{updateUserJson}"

                ' Each row becomes a separate command. The result of RegistrarComando is not
                ' checked, so one failed registration does not stop the loop or change the return
                ' value.
                obj_Funciones_Comandos.RegistrarComando(api_Resources.jwtoken, comando)
            Next
            Return True
        Else
            MessageBox.Show("No hay empleados seleccionados.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Maps the "ID" and "Nombre Completo" columns into a CTCUpdUserInfo with fixed Pri 0, Grp 1,
    ''' empty Password, Card and TZ, and Nothing for Verify and ViceCard, then serializes it with
    ''' Json.NET.
    ''' </summary>
    Private Function ToJsonUpdUser(row As DataRow) As String
        Dim NombreCompleto As String = limpiarCaracteres(row("Nombre Completo").ToString)
            ' Truncation happens after cleaning. Each replacement swaps one character for one, so
            ' the length is unchanged. A 30-character name keeps its first 24 characters.
            If NombreCompleto.Length > 24
               NombreCompleto = NombreCompleto.Substring(0, 24)
            End If
        Dim empleado As New CTCUpdUserInfo() With {
        .PIN = row("ID"),
        .Name =NombreCompleto,
        .Pri = 0,
        .Password = "",
        .Card = "",
        .Grp = 1,
        .TZ = "",
        .Verify = Nothing,
        .ViceCard = Nothing
    }

        Return JsonConvert.SerializeObject(empleado)
    End Function

    ''' <summary>
    ''' Only Ñ, ñ, Á and á are replaced, so "Peña Ávila" becomes "Pena Avila". Other accented
    ''' letters such as é pass through unchanged.
    ''' </summary>
    Private Function limpiarCaracteres(ByVal input As String) As String
        Return input _
             .Replace("Ñ", "N") _
             .Replace("ñ", "n") _
             .Replace("Á", "A") _
             .Replace("á", "a")
    End Function

    ''' <summary>
    ''' Runs only when tipo equals the string "False". It appends a SELECT against the Empleados
    ''' table to the query field, loads the result into dsEmpleados and renames its first table
    ''' "Empleados". Any exception goes to LanzarFormaDeExcepciones together with the query text.
    ''' </summary>
    Private Sub ObtenerEmpleados_TC(tipo As String)
        Try
            If tipo = "False"
                query &= SELECT_Extraccion("SELECT", "dbCollection" & ".dbo.Empleados" & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador)
                query &= ";"
                dsEmpleados = Obtener_dsDeSQL(query, "<SQL_SERVER>", "<SQL_USER>", "<SQL_PASSWORD>", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
                dsEmpleados.Tables(0).TableName = "Empleados"
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, query)
        End Try
    End Sub
    Private Sub Button_EnviarEmpleadosTC_A_Terminal_Click(sender As Object, e As EventArgs) Handles Button_EnviarEmpleadosTC_A_Terminal.Click

        Dim frm As New FrmNubeSeleccionTerminales

        Call CargarNumeroTerminal_Serie_ID_Terminal()
        ' Stops when the dialog returned no serial, or one the service does not list, before any
        ' command is checked or sent.
        If numeroSerieTerminal Is Nothing OrElse IdTerminalSeleccionado <= 0 Then Exit Sub
        ' The commands queued below use tipoTabla "UserInfo". Until the terminal answers them,
        ' this same check blocks further employee sends.
        If Verificar_Existe_Comando_Pendiente(IdTerminalSeleccionado, "ActualizarListaEmpleados") = True Then
            If EnviarEmpleados_AllEmpleadosTerminal() = True Then
                MessageBox.Show("Empleados Enviados Correctamente al terminal", "Envío Exitoso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error al enviar empleados, ejecute de nuevo si persiste llame a soporte.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show("Ya existe un comando ejecutándose, vuelve a intentarlo más tarde.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Shows the terminal picker, then looks up the picked serial in the service's terminal list
    ''' for this client to set IdTerminalSeleccionado. It returns the serial, or "0" when the
    ''' service returns no list.
    ''' </summary>
    Private Function CargarNumeroTerminal_Serie_ID_Terminal() As String
        Dim frm As New FrmNubeSeleccionTerminales
        frm.IniciarForma(modVariables.Api_Resources.model_Cliente_Dto.tokenCliente, modVariables.Api_Resources.model_TCSerie_Dto.NumeroSerie, 1)
        frm.ShowDialog
        frm.Close

        ' The serial from the dialog is matched against the terminals the service lists for this
        ' client. If nothing matches, IdTerminalSeleccionado is left at zero.
        numeroSerieTerminal = frm.numeroSerie_Terminal
        frm.Dispose()
        ' Reset before the lookup so an id from an earlier selection cannot carry over to a new
        ' serial.
        IdTerminalSeleccionado = 0
        Dim obj_Funciones_Terminales=new Funciones_Terminales()
        Dim lstTerminales =
                obj_Funciones_Terminales.ObtenerTerminales_TalviVan_Series_TokenCliente (
                modvariables.Api_Resources.jwtoken,
                Api_Resources.model_TCSerie_Dto.tokenCliente,
                1
                )

        ' A Nothing list leaves the id at zero, so every caller stops after this message.
        If lstTerminales IsNot Nothing Then
            For Each terminal In lstTerminales
                ' The first terminal whose serial equals the picked one wins. Exit For stops the
                ' search there.
                If terminal.SerieTerminal = numeroSerieTerminal Then
                    IdTerminalSeleccionado = terminal.id
                    numeroSerieTerminal = terminal.SerieTerminal
                    Exit For
                End If
            Next
        Else
            MessageBox.Show("No se encontraron terminales, llama a soporte por favor.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "0"
        End If
        Return numeroSerieTerminal
    End Function

    ''' <summary>
    ''' Asks the service to refresh the commands of the selected terminal. No pending-command check
    ''' is made first.
    ''' </summary>
    Private Sub Btn_ComandoPendiente_Click(sender As Object, e As EventArgs) Handles btnReenvioComando.Click
        Call CargarNumeroTerminal_Serie_ID_Terminal()
        ' Zero means no terminal id was resolved for the selected serial, so no refresh is requested.
        If IdTerminalSeleccionado > 0 Then
            Dim obj_Funciones_Comandos=new Funciones_Comandos()
            If obj_Funciones_Comandos.RefrescarComandos(modvariables.Api_Resources.jwtoken, IdTerminalSeleccionado) Then
                MessageBox.Show("Comandos Refrescados Correctamente", "Refrescado", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Error al refrescar comandos, llame a soporte.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("No se encontró terminal, llama a soporte.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' The order is terminal, then date range, then pending-command check, then sending. Cancelling
    ''' the date dialog stops the action before the service is queried.
    ''' </summary>
    Private Sub btnEnvioAsistencias_Click(sender As Object, e As EventArgs) Handles btnEnvioAsistencias.Click
        Call CargarNumeroTerminal_Serie_ID_Terminal()

        If IdTerminalSeleccionado > 0 Then
            'Se pide al usuario que indique el rango de fechas.
            If ObtengaRangoDeFechas() Then
                If Verificar_Existe_Comando_Pendiente(IdTerminalSeleccionado, "GetAttLog") Then
                    If EnviarAsistenciasFechasTerminal(IdTerminalSeleccionado, numeroSerieTerminal) Then
                        MessageBox.Show("Comando de asistencias correctamente programado", "Enviado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("Error al enviar Asistencias", "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    MessageBox.Show("Ya existe un comando ejecutándose, por favor vuelve a intentarlo más tarde.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                MessageBox.Show("No se definieron las fechas", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            MessageBox.Show("No se encontró terminal, llama a soporte.", "Advertencia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Both pickers start at Now. On OK, the picker values are copied into FechaInicio and
    ''' FechaFinal. Any other result keeps the previous range and returns False.
    ''' </summary>
    Private Function ObtengaRangoDeFechas() As Boolean
        Dim Rango As New FrmRangoDeFechas
        Rango.IniciarForma(Now, Now)
        Rango.ShowDialog()
        If Rango.DialogResult = DialogResult.OK Then
            FechaInicio = Rango.dtpDesde.Value
            FechaFinal = Rango.dtpHasta.Value
            Rango.Dispose()
            Return True
        Else
            Rango.Dispose()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Queues a GetAttLog/Asistencias command whose content is "FechaDesde=…,FechaHasta=…," with a
    ''' trailing comma. In the .NET format, "/" is the current culture's date separator, so the
    ''' exact text depends on regional settings.
    ''' </summary>
    Private Function EnviarAsistenciasFechasTerminal(idTerminal As Integer, nsTerminal As String) As Boolean
        Dim Comando As New CTCPostComando With {
              .idCliente = modvariables.Api_Resources.model_Cliente_Dto.id,
              .idTerminal = idTerminal,
              .nsTerminal = nsTerminal,
              .comando = "GetAttLog",
              .subComando = "Asistencias",
              .tipoTabla = "AttLogFechas",
              .cmdContenido = "FechaDesde=" & FechaInicio.ToString("dd/MM/yyyy") & ",FechaHasta=" & FechaFinal.ToString("dd/MM/yyyy") & ",",
              .cmdCommitTimes = Date.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")
          }

        Dim obj_Funciones_Comandos=new Funciones_Comandos()
        Return obj_Funciones_Comandos.AsistenciasTerminales(modVariables.Api_Resources.jwtoken, Comando)
    End Function

    ''' <summary>
    ''' Returns False when the terminal has a command of the requested kind with no cmdReturn yet,
    ''' and True otherwise. Each kind is recognized by its tipoTabla, plus the subcomando for
    ''' GetUserList and GetAttLog. The first unanswered match ends the scan.
    ''' </summary>
    Private Function Verificar_Existe_Comando_Pendiente(idTerminal As Integer, tipoComando As String) As Boolean
        Dim obj_Funciones_Comandos=new Funciones_Comandos()
        lstData = obj_Funciones_Comandos.ObtenerComandos(modVariables.Api_Resources.jwtoken, modVariables.Api_Resources.model_Cliente_Dto.id, idTerminal, "comando")

        If lstData IsNot Nothing Then
            For Each terminal In lstData
                Select Case tipoComando
                    Case "ActualizarListaEmpleados"
                        If terminal.tipoTabla = "UserInfo" And terminal.cmdReturn Is Nothing Then
                            Return False
                        End If
                    Case "GetUserList"
                        If terminal.tipoTabla = "Tabla" And terminal.subcomando = "UserList" And terminal.cmdReturn Is Nothing Then
                            Return False
                        End If
                    Case "GetAttLog"
                        If terminal.tipoTabla = "AttLogFechas" And terminal.subcomando = "Asistencias" And terminal.cmdReturn Is Nothing Then
                            Return False
                        End If
                End Select
            Next
            Return True
        Else

            ' A Nothing command list is treated the same as an empty one: nothing is pending.
            Return True
        End If
    End Function


End Class
End Namespace
