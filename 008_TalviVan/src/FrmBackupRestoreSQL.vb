' Backs up and restores the application's SQL Server database from a dialog whose title selects
' the mode. A title starting with "RESTAURAR" restores a file named by a generated prefix, a typed
' name and a format label. A title starting with "DESDEHACIA" restores a .bak file chosen from the
' application folder, after a first statement must succeed. IniciarForma must run before the form
' is shown so the controls, default folder and file list are set. tsbEjecutar_Click builds the
' T-SQL and passes it to Ejecutar. Ejecutar runs it on a fresh connection and records whether it
' succeeded in a shared flag.
Imports System.Data.SqlClient
Imports System.IO

Namespace TalviVan
Public Class FrmBackupRestoreSQL
    ''' <summary>
    ''' Holds the last T-SQL statement built, so the exception handlers can report it as context.
    ''' </summary>
    Dim cadena As String
    ''' <summary>
    ''' Set by Ejecutar: False before each run and True only once the statement has executed.
    ''' tsbEjecutar_Click reads it to decide whether the second restore step may run.
    ''' </summary>
    Dim ejecucionCorrecta As Boolean

    ''' <summary>
    ''' Returns False when there is no proposed file name, or when the "DESDEHACIA" folder holds no
    ''' backups. If an exception is reported instead, the function keeps the True assigned at its
    ''' start.
    ''' </summary>
    Public Function IniciarForma() As Boolean
        Try
            IniciarForma = True
            txtUbicacion.Text = ini_Ad.RutaAplicacion
            lblNombreArchivo.Text = ObtenerSiguienteCopiaDeSeguridad()
            If lblNombreArchivo.Text.Length = 0 Then
                IniciarForma = False
            ElseIf Strings.Left(Text.ToUpper, 9) = "RESTAURAR" Then
                lblNombreArchivo.Visible = True
                txtNombreDelArchivo.Visible = True
                lblFormato.Visible = True
                cmbCopiasDeSeguridad.Visible = False
                LblTipoCopiaDeSeguridad.Text = "Destino del archivo de copia de seguridad"
            ElseIf Strings.Left(Text.ToUpper, 10) = "DESDEHACIA" Then
                lblNombreArchivo.Visible = False
                txtNombreDelArchivo.Visible = False
                lblFormato.Visible = False
                cmbCopiasDeSeguridad.Visible = True
                ' Fills the combo before it is checked for items. Index 0 is the last file the
                ' folder listing returned, because the list is added in reverse.
                ObtenerListadoCopiasDeSeguridad()
                If cmbCopiasDeSeguridad.Items.Count = 0 Then
                    MsgBox("No se encuentran copias de seguridad en la carpeta " & ini_Ad.RutaAplicacion, MsgBoxStyle.Information, "Error")
                    IniciarForma = False
                Else
                    cmbCopiasDeSeguridad.SelectedIndex = 0
                End If
                LblTipoCopiaDeSeguridad.Text = "Ruta de donde se obtiene la ubicacion de la copia de seguridad"
            End If

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmBackupRestoreSQL - IniciarForma")
        End Try
    End Function

    Private Sub FrmBackupRestoreSQL_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The two +27 terms shift the form 27 pixels below true vertical centre. For example, a
        ' 1040-pixel working area and a 400-pixel form give (1040+27-400+27)/2 = 347 instead of
        ' 320.
        Top = (Screen.PrimaryScreen.WorkingArea.Height + 27 - Height + 27) / 2
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2
    End Sub


    ''' <summary>
    ''' Also bound to Load: focuses the box the mode starts on. The exit button is hidden in every mode.
    ''' </summary>
    Private Sub EnfocarSegunModo() Handles Me.Load
        tsbSalir.Visible = False
        If Strings.Left(Text.ToUpper, 9) = "RESTAURAR" Then
            txtNombreDelArchivo.Focus()
        ElseIf Strings.Left(Text.ToUpper, 10) = "DESDEHACIA" Then
            If cmbCopiasDeSeguridad.Items.Count > 0 Then cmbCopiasDeSeguridad.Focus()
        End If
    End Sub

    Private Sub tsbEjecutar_Click(sender As Object, e As EventArgs) Handles tsbEjecutar.Click
        Try
            ' The wait cursor, the disabled button and DoEvents let the window repaint before the
            ' blocking SQL call. They also stop a second click from starting another run.
            Cursor = Cursors.WaitCursor
            tsbEjecutar.Enabled = False
            My.Application.DoEvents()
            ' InStr matches the mode word anywhere in the title. IniciarForma and the focus
            ' handlers need it at the start of the title.
            If InStr(Text.ToUpper, "RESTAURAR") > 0 Then
                If lblNombreArchivo.Text.Length <> 0 Then
                    tsslMensajes.Text = "Restaurando copia de seguridad..."
                    My.Application.DoEvents()
                    ' Single quotes in the folder and the typed name are doubled so they stay
                    ' inside the T-SQL string literal. The full path is folder + "\" + prefix
                    ' label + typed name + format label.
                    cadena = "RESTORE DATABASE [" & ini_Ad.BaseDatosInstanciaTalviVan & "] FROM DISK = '" & txtUbicacion.Text.Trim().Replace("'", "''") & "\" & lblNombreArchivo.Text & txtNombreDelArchivo.Text.Replace("'", "''") & lblFormato.Text & "' WITH REPLACE,  NORECOVERY, NOUNLOAD, STATS = 10" & ini_Ad.BaseDatosInstanciaTalviVan & ResourceStringPool.GetDecodedText(442672118, 619183216, 569265803)
                    Ejecutar("Restaurar", cadena)
                End If
            ElseIf InStr(Text.ToUpper, "DESDEHACIA") > 0 Then
                If cmbCopiasDeSeguridad.Items.Count <> 0 Then
                    Dim opcion As MsgBoxResult
                    ' DefaultButton2 makes No the default, so pressing Enter does not start a
                    ' restore by accident.
                    opcion = MsgBox("Restaurar la copia de seguridad" + vbCr, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Es necesaria su confirmaci茅n")
                    If opcion = MsgBoxResult.Yes Then
                        cadena = ResourceStringPool.GetDecodedText(1495458015, 619183522, 569265893) & ini_Ad.BaseDatosInstanciaTalviVan & ResourceStringPool.GetDecodedText(1193112593, 619183544, 569265887) & txtUbicacion.Text.Trim().Replace("'", "''") & ResourceStringPool.GetDecodedText(4144511, 619183674, 569265851) & ini_Ad.BaseDatosInstanciaTalviVan & ResourceStringPool.GetDecodedText(1684449542, 619183748, 569265803)
                        ' The selected file is restored only if this first "Hacia" statement ran
                        ' without error. Ejecutar clears ejecucionCorrecta on entry, so a failure
                        ' here skips the rest of the block.
                        Ejecutar("Hacia", cadena)
                        If ejecucionCorrecta Then
                        tsslMensajes.Text = "Restaurando copia de seguridad..."
                        My.Application.DoEvents()
                        cadena = "RESTORE DATABASE [" & ini_Ad.BaseDatosInstanciaTalviVan & "] FROM DISK = '" & txtUbicacion.Text.Replace("'", "''") & "\" & cmbCopiasDeSeguridad.Text.Replace("'", "''") & "' WITH REPLACE,  NORECOVERY, NOUNLOAD, STATS = 10"

                        ' "Desde" makes Ejecutar run its follow-up statements after the restore.
                        Ejecutar("Desde", cadena)

                        Ejecutar_Afectacion(cadena, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(113355898, 619184052, 569265857), True)


                        ' Restarts the application after the restore and the follow-up call.
                        Application.Restart()
                        End If
                    End If
                End If
            End If
            tsbEjecutar.Enabled = True
            Cursor = Cursors.Default
            ' The form closes in every mode once a run returns without an exception.
            Close()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, cadena)
        End Try
    End Sub

    ''' <summary>
    ''' pAccion selects the extra work: "Restaurar" connects to master and shows a success box.
    ''' "Desde" runs the follow-up statements and exits the application. Any other value, such as
    ''' "Hacia", only runs pBackup. A SqlException goes to the SQL-specific handler and leaves
    ''' ejecucionCorrecta False.
    ''' </summary>
    Public Sub Ejecutar(pAccion As String, pBackup As String)
        Try
            ejecucionCorrecta = False
            Dim SQLConnectionString As New SqlConnectionStringBuilder
            SQLConnectionString.ConnectionString = gl_Ad.CadenaConexionSQL
            If pAccion = "Restaurar" Then
                SQLConnectionString.InitialCatalog = "Master"
            End If
            ' Integrated security is turned off, so the credentials in the connection string are
            ' used.
            SQLConnectionString.IntegratedSecurity = False
            Using SQLConnection = New SqlConnection(SQLConnectionString.ConnectionString)
                Try
                    ' Clearing the pools closes idle pooled connections from this process.
                    ' Otherwise they could keep the target database in use while RESTORE ... WITH
                    ' REPLACE needs it exclusively.
                    SqlConnection.ClearAllPools()
                    SQLConnection.Open()
                    ' Moves the session to master so the connection itself does not hold the
                    ' database being restored. CommandTimeout 0 removes the time limit, because
                    ' long backups and restores would otherwise be cut off.
                    Dim SQLCommand = New SqlCommand("USE MASTER", SQLConnection)
                    SQLCommand.CommandTimeout = 0
                    SQLCommand.ExecuteNonQuery()
                    SQLCommand = New SqlCommand(pBackup, SQLConnection)
                    SQLCommand.CommandTimeout = 0
                    SQLCommand.ExecuteNonQuery()
                    ejecucionCorrecta = True
                    My.Application.DoEvents()
                    ' The same status text is shown after every action, including the "Hacia"
                    ' step.
                    tsslMensajes.Text = "Copia de seguridad restaurada satisfactoriamente."
                    If pAccion = "Restaurar" Then
                        MessageBox.Show("Se ha restaurado la copia de seguridad " & vbCrLf & vbCrLf & lblNombreArchivo.Text & txtNombreDelArchivo.Text & lblFormato.Text & vbCrLf & vbCrLf & ".", "Exito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ElseIf pAccion = "Desde" Then
                        Dim modificaciones As String = String.Empty
                        ' Each follow-up call receives a statement and a label from the resource
                        ' pool together with the system and instance names. They run in sequence
                        ' on this success path only.
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(1066562816, 619175254, 569265961), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(1588345497, 619175258, 569265857), True)
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(905146532, 619175718, 569265289), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(332733239, 619175722, 569265857), True)
                        modificaciones = String.Empty


                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(601165791, 619174390, 569265289), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(60377133, 619174394, 569265857), True)
                        modificaciones = String.Empty

                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(1719217668, 619177054, 569265313), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(1604318996, 619177058, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(1122266241, 619177670, 569265313), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(730907235, 619177674, 569265857), True)
                        modificaciones = String.Empty

                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(441526530, 619176110, 569265313), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(1378178769, 619176114, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(681308421, 619176726, 569265313), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(546166101, 619176730, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(2033619329, 619179414, 569265337), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(1172657630, 619179418, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(368727297, 619178006, 569265337), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(702600941, 619178010, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(1232101696, 619178634, 569265333), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(276472347, 619178638, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(1232609569, 619181438, 569265333), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(811841901, 619181314, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(340210089, 619181962, 569265229), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(918601870, 619181966, 569265857), True)
                        modificaciones = String.Empty
                        Ejecutar_Afectacion(ResourceStringPool.GetDecodedText(1995213012, 619180566, 569265229), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringPool.GetDecodedText(2013512619, 619180570, 569265857), True)


                        MessageBox.Show("Se ha recuperado la copia de seguridad " & vbCrLf & vbCrLf & cmbCopiasDeSeguridad.Text & vbCrLf & vbCrLf & ".", "Exito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Ends the application after the message is dismissed.
                        Application.Exit()
                    End If

                    SQLConnection.Close()
                    SQLConnection.Dispose()
                Catch slx As SqlException
                    LanzarFormaDeExcepciones_SQL(slx, "FrmBackupRestoreSQL - Ejecutar")
                End Try
            End Using
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, cadena)
        End Try
    End Sub

    Private Sub cmbCopiasDeSeguridad_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbCopiasDeSeguridad.KeyDown
        ' Enter in the combo sends the key sequence held in the resource pool instead of being
        ' handled directly.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(ResourceStringPool.GetDecodedText(1383885317, 619172452, 569265871))
        End If
    End Sub

    Private Sub txtUbicacion_GotFocus(sender As Object, e As EventArgs) Handles txtUbicacion.GotFocus
        If Strings.Left(Text.ToUpper, 9) = "RESTAURAR" Then
            tsslMensajes.Text = "Aqui debe tecler la carpeta de la aplicacion (físico)"
        ElseIf Strings.Left(Text.ToUpper, 10) = "DESDEHACIA" Then
            tsslMensajes.Text = "Aqui debe tecler la carpeta de la aplicacion (físico)."
        End If
    End Sub

    Private Sub txtNombreDelArchivo_GotFocus(sender As Object, e As EventArgs) Handles txtNombreDelArchivo.GotFocus
        If Strings.Left(Text.ToUpper, 9) = "RESTAURAR" Then
            tsslMensajes.Text = "Aqui debe teclear el nombre del archivo de la copia de seguridad, se recomienda agregarle dia-mes-año"
        End If
    End Sub

    Private Sub cmbCopiasDeSeguridad_GotFocus(sender As Object, e As EventArgs) Handles cmbCopiasDeSeguridad.GotFocus
        If Strings.Left(Text.ToUpper, 10) = "DESDEHACIA" Then
            tsslMensajes.Text = "Seleccione la copia de contra-guardia a restaurar"
        End If
    End Sub


    Public Function ObtenerSiguienteCopiaDeSeguridad() As String
        ' Builds instance + "_" + yyyyMMdd + "_" + HHmmss + ".bak" using the 24-hour clock;
        ' 9:05:07 gives the time part "090507". Because ".bak" is always appended, the result is
        ' never empty.
        Return ini_Ad.BaseDatosInstanciaTalviVan & "_" & Date.Now.Year & Format(Date.Now.Month, "00") & Format(Date.Now.Day, "00") & "_" & Format(Date.Now.Hour, "00") & Format(Date.Now.Minute, "00") & Format(Date.Now.Second, "00") & ".bak"
    End Function

    Public Sub ObtenerListadoCopiasDeSeguridad()
        Try
            ' Slot 0 is never filled; file names are stored from index 1 upward, so both loops
            ' start or stop at 1.
            Dim arrArchivos(0) As String
            Dim intI As Integer = 0
            cmbCopiasDeSeguridad.Items.Clear()
            ' Only the top level of the application folder is searched, and only names matching
            ' "TalviVan*.bak".
            For Each archivo As String In My.Computer.FileSystem.GetFiles(ini_Ad.RutaAplicacion, Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "TalviVan*.bak")
                intI += 1
                ReDim Preserve arrArchivos(intI)
                ' The +2 skips the folder and the following backslash, since Mid is 1-based. With
                ' folder "C:\App" (length 6), "C:\App\TalviVan_1.bak" gives Mid(..., 8) =
                ' "TalviVan_1.bak".
                arrArchivos(intI) = Mid(archivo, ini_Ad.RutaAplicacion.Length + 2)
            Next
            ' Adds the names in reverse order. With no files, GetLength(0)-1 is 0, so the loop
            ' from 0 down to 1 runs zero times and the combo stays empty.
            For intI = arrArchivos.GetLength(0) - 1 To 1 Step -1
                cmbCopiasDeSeguridad.Items.Add(arrArchivos(intI))
            Next
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "FrmRespaldarossistema - ObtenerListadoCopiasDeSeguridad")
        End Try
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        ' Opens the help page that matches the mode in the title.
        If InStr(Text.ToUpper, "RESTAURAR") > 0 Then
            Dim Carpeta As New RutasTempoAyuda
            Carpeta.ruta_tempoayuda("Restaurar", "Copias y respaldos.htm")
        ElseIf InStr(Text.ToUpper, "DESDEHACIA") > 0 Then
            Dim Carpeta As New RutasTempoAyuda
            Carpeta.ruta_tempoayuda("DesdeHacia", "Contra-guardias.htm")
        End If
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Close()
    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Swaps the exit button's image while the pointer is over it and restores it when the
        ' pointer leaves.
        tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub


    Private Sub LblTipoCopiaDeSeguridad_Click(sender As Object, e As EventArgs) Handles LblTipoCopiaDeSeguridad.Click

    End Sub
End Class
End Namespace
