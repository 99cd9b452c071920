Imports System.Management

Namespace TalviVan
Public Class FrmInicioSesion

    ''' <summary>
    ''' Filled by IniciaForma and read by Ejecutar as the list of users to match against. When
    ''' IniciaForma runs with pModo equal to constCancelarCambio, it is not reloaded and keeps
    ''' whatever it held before.
    ''' </summary>
    Public dsUsuarios As DataSet
    Private DsTemporal As DataSet

    ''' <summary>
    ''' IniciaForma must run before the form is used so that dsUsuarios is loaded. It returns False
    ''' only when the loaded users include an administrator. It returns True otherwise, and also in
    ''' cancel mode, where no query is made.
    ''' </summary>
    Public Function IniciaForma(Optional ByVal pModo As String = "", Optional ByVal pAccion As String = "") As Boolean

        'Solventando la memoria del equipo.
        ClearMemory()

        'Valor de regreso de la funcion.
        Dim pValorDeRegreso As Boolean = False

        ' pAccion only picks the caption and the texts of the toolbar buttons. A value matching
        ' none of the three constants leaves them as they are.
        If pAccion = modVariables.constAccionAsignada Then
            Me.Text = "SISTEMA CHECADOR"
            Me.tsbEjecutar.Text = "Entrar"
            Me.tsbEjecutar.Image = My.Resources.door_in
            Me.tsbEjecutar.ToolTipText = "Iniciar secion para accesar al sistema (ALT+e)"
            Me.tsbSalir.ToolTipText = "Salir de la secion del Sistema (ALT+s)"
        ElseIf pAccion = modVariables.constAccionNOAsignada Then
            Me.Text = "SISTEMA CHECADOR"
            Me.tsbEjecutar.Text = "Cerrar secion"
            Me.tsbEjecutar.Image = My.Resources.door_out
            Me.tsbEjecutar.ToolTipText = "Terminar secion del Sistema  (ALT+t)"
            Me.tsbSalir.ToolTipText = "Salir del Sistema (ALT+s)"
        ElseIf pAccion = constAccionCambioPassword Then
            Me.Text = "Cambio de password"
            Me.tsbEjecutar.Text = "Cancelar cambios"
            Me.tsbEjecutar.Image = My.Resources.door_in
            Me.tsbEjecutar.ToolTipText = "Iniciar secion para accesar al sistema (ALT+e)"
            tsbSalir.ToolTipText = "Salir de la secion del Sistema (ALT+s)"
        End If

        'Preguntamos si necesitamos una lista de usuarios  (Ya que no sera necesario buscar en una lista de usuarios en el caso de que se canceleun proceso de cambio de password)
        If pModo <> constCancelarCambio Then
            ' The query returns only users with status 'alta' that are linked to the checker
            ' system name and the TalviVan base from ini_Ad. The values are passed as the named
            ' parameters @NombreSistema and @SiglasBase.
            dsUsuarios = Obtener_dsDeSQL("", _
                    "select usuarios.idusuario, usuarios.pass from usuarios " _
                    & "inner join UsuarioSistema on (usuarios.idusuario=usuarioSistema.idusuario) " _
                    & "where (usuarioSistema.NombreSistema=@NombreSistema and usuarioSistema.SiglasBase=@SiglasBase and usuarios.status='alta')", _
                    "@NombreSistema", _
                    "@SiglasBase", _
                    ini_Ad.NombreDelSistemaChecador, _
                    ini_Ad.BaseDatosInstanciaTalviVan, _
                    True)

            'Checamos si existe el usuario administrador
            Dim ElUsuarioEsAdministrador As Boolean = False
            ' The match is case-sensitive and looks for exactly "admin" or "ADMIN". A user such as
            ' "Admin" does not count as administrator, and the loop stops at the first match.
            For Each DrFila As DataRow In dsUsuarios.Tables(0).Rows
                If DrFila("idusuario") = "admin" Then
                    ElUsuarioEsAdministrador = True
                    Exit For
                End If
                If DrFila("idusuario") = "ADMIN" Then
                    ElUsuarioEsAdministrador = True
                    Exit For
                End If
            Next

            'Entramos que a este nivel, o ya le di el acceso o no me sirve, muestrame el mensaje
            'ya estamos seguros que no tiene los privilegios 
            If ElUsuarioEsAdministrador = False Then
                ' "Reasignacion" is set only when no administrator exists and the mode is
                ' constPasswordNormal. Ejecutar passes LblModo.Text to UsuarioEncontrado, so this
                ' changes how the login is checked.
                If pModo = constPasswordNormal Then
                    Me.LblModo.Text = "Reasignacion"
                End If
            Else
                ' When an administrator exists the function returns False, and LblModo stays
                ' untouched.
                Return pValorDeRegreso
            End If

        End If

        pValorDeRegreso = True
        Return pValorDeRegreso

    End Function

    Private Sub FrmInicioSesion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Shown runs after the form is visible, so the prefill and focus take effect each time the
    ''' form appears. The last user who logged in is suggested, or "ADMIN" when none is saved.
    ''' </summary>
    Private Sub FrmInicioSesion_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        With Me
            If My.Settings.UltimoUsuario.Trim.Length > 0 Then
                Me.txtNombreUsuario.Text = My.Settings.UltimoUsuario
            Else
                Me.txtNombreUsuario.Text = "ADMIN"
            End If

            Me.LblVersion.Text = "V." & modVariables.ini_Ad.VersionDelEnsamblado
            Me.txtPasswordUsuario.Text = String.Empty
            ' LblIdUsuario holds the login result. It starts as constCaracterNoValido and only
            ' Ejecutar replaces it with a found id, while Escape and Salir reset it before
            ' closing.
            Me.LblIdUsuario.Text = constCaracterNoValido
            Me.txtNombreUsuario.SelectAll()
            Me.txtNombreUsuario.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter in the password box submits the login; Handled stops the key from being processed
    ''' further.
    ''' </summary>
    Private Sub txtPasswordUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPasswordUsuario.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Ejecutar()
        End If
    End Sub

    Private Sub FrmInicioSesion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.LblIdUsuario.Text = constCaracterNoValido
                Me.Close()
            End If

            If e.KeyCode = Keys.F7 Then
                Call LanzarTempoMantenimiento()
            End If

            ' Shift+F12 fills the user name with "SOPORTE" but leaves the password box as it is.
            If e.Shift And e.KeyCode = Keys.F12 Then
                Me.txtNombreUsuario.Text = "SOPORTE"
            End If

            ' Shift+F5 shows the last allowed date of operation without a licence, read from
            ' ini_Ad.
            If e.Shift And e.KeyCode = Keys.F5 Then
                MsgBox("La fecha Maxima de operacion sin licencia es: " + ini_Ad.FechaMaximaSinLicenciaANSI, MsgBoxStyle.Information, "Control de vigencia")
            End If

        Catch exErrorManejado As Exception
            LanzarFormaDeExcepciones(exErrorManejado, "")
        End Try
    End Sub

    Private Sub tsbEjecutar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbEjecutar.Click
        Ejecutar()
    End Sub

    Public Sub Ejecutar()
        Me.Cursor = Cursors.WaitCursor
        ' The wait cursor covers the lookup. The lookup's result goes straight into LblIdUsuario,
        ' which the following test reads.
        Me.LblIdUsuario.Text = UsuarioEncontrado(dsUsuarios, Me.txtNombreUsuario.Text, Me.txtPasswordUsuario.Text, Me.LblModo.Text)
        Me.Cursor = Cursors.Default

        'Comprobamos si podemos pasar a la siguiente forma
        If Me.LblIdUsuario.Text <> modVariables.constCaracterNoValido Then
            'Asignamos el id del usuario encontrado a la variable global de id de usuario
            gl_Ad.idUsuario = Me.LblIdUsuario.Text
            'Memorizamos el ultimo usuario que logro identificarse
            My.Settings.UltimoUsuario = Me.txtNombreUsuario.Text
            ' The form closes only after a user is found, and only after the global id and the
            ' remembered user name are stored. On failure the form stays open with the typed
            ' values unchanged so the user can retry.
            Me.Close()
        Else
            'Si el usuario es diferente dejamos todo tal y como estaba
        End If
    End Sub

    Private Sub txtNombreUsuario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombreUsuario.GotFocus
        tsslMensaje.Text = "Escriba o seleccione su nombre de usuario"
    End Sub

    ''' <summary>
    ''' Enter in the name box moves on to the next control through a simulated Tab. It reaches the
    ''' password box only if the tab order puts that box next.
    ''' </summary>
    Private Sub txtNombreUsuario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombreUsuario.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub txtPasswordUsuario_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPasswordUsuario.GotFocus
        tsslMensaje.Text = "Escriba o seleccione su password"
    End Sub

    Private Sub btnTempoMantenimiento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTempoMantenimiento.GotFocus
        tsslMensaje.Text = "Pulse este boton para realizar tareas de mantenimiento del sistema " & modVariables.ini_Ad.NombreDelSistemaChecador & ". (F7)"
    End Sub

    Private Sub btnTempoMantenimiento_Click(sender As Object, e As EventArgs) Handles btnTempoMantenimiento.Click
        LanzarTempoMantenimiento()
    End Sub

    ''' <summary>
    ''' The maintenance form is shown modally and disposed once it closes. Focus then returns to the
    ''' user name box.
    ''' </summary>
    Public Sub LanzarTempoMantenimiento()
        Dim pFormaMantenimiento As New TempoMantenimiento.FrmMantenimiento
        pFormaMantenimiento.ShowDialog(Me)
        pFormaMantenimiento.Dispose()
        Me.txtNombreUsuario.Focus()
    End Sub

    Private Sub btnTempoMantenimiento_MouseMove(sender As Object, e As MouseEventArgs) Handles btnTempoMantenimiento.MouseMove
        tsslMensaje.Text = "Pulse este boton para realizar tareas de mantenimiento del sistema " & modVariables.ini_Ad.NombreDelSistemaChecador & ". (F7)"
    End Sub

    ''' <summary>
    ''' Leaving the button with the mouse pulls focus back to the user name box and restores its
    ''' hint, undoing the text set by MouseMove.
    ''' </summary>
    Private Sub btnTempoMantenimiento_MouseLeave(sender As Object, e As EventArgs) Handles btnTempoMantenimiento.MouseLeave
        Me.txtNombreUsuario.Focus()
        tsslMensaje.Text = "Escriba o seleccione su nombre de usuario"
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim pRutaAyuda As New RutasTempoAyuda
        pRutaAyuda.ruta_tempoayuda("Tempo_Loguin", "")
    End Sub

    ''' <summary>
    ''' Salir first resets the id to the invalid marker, so closing this way never counts as a
    ''' login.
    ''' </summary>
    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.LblIdUsuario.Text = modVariables.constCaracterNoValido
        Me.Close()
    End Sub

End Class
End Namespace
