' Handles session start and company selection for the main form, plus two actions that need a
' company. InicioSesion runs a fixed series of setup statements through
' modLMDs.Ejecutar_Afectacion, then shows the login dialog and fills the status bar on success.
' AbrirEmpresas clears the shared company state in gl_Ad, lets the user pick a company and copies
' the choice back into gl_Ad. TransferirEmpresa and the employees menu handler stop with a message
' while gl_Ad.IdEmpresaRegistradaSeleccionada is 0, so they need a company to have been selected
' first.
Namespace TalviVan
Partial Public Class FrmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Status bar label set to "server\instance" from the ini settings once a login succeeds.
    ''' </summary>
    Friend WithEvents tsslServidor As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Menu item hidden every time AbrirEmpresas completes without an exception.
    ''' </summary>
    Friend WithEvents ppalTimbradoTSMI As System.Windows.Forms.ToolStripMenuItem

    Public Function ObtenerSegmento(ByVal pDato As String, _
                                    ByVal pSegmento As Integer) As Integer

        'Selecciona un segmento de una cadena.
        'pDato es el string
        'pSegmento el numero de segmento extraido que se va a devolver
        'Los segmentos van separados entre si por _

        Dim c, p As String
        ' segmento counts underscores seen so far; a segment is only returned when the underscore
        ' that ends it is reached.
        Dim indice, segmento As Integer
        ' p collects the characters of the current segment and is emptied after each underscore.
        p = String.Empty
        c = String.Empty
        segmento = 0

        ' The loop walks the string one character at a time with 1-based Mid. For example,
        ' "12_34_56_" with pSegmento 2 returns 34, because the second underscore closes the
        ' segment "34". With "12_34_56" and pSegmento 3 no third underscore exists, so the
        ' function ends without assigning a result and returns the Integer default 0. A pSegmento
        ' of 0 or less also gives 0.
        For indice = 1 To pDato.Length
            c = Mid(pDato, indice, 1)
            If c = "_" Then
                segmento = segmento + 1
                If segmento = pSegmento Then
                    ' CInt throws if the segment is empty or not numeric, for example "a_b_" or
                    ' "__".
                    ObtenerSegmento = CInt(p)
                    Exit For
                End If
                p = String.Empty
            Else
                p = p & c
            End If
        Next

    End Function

    Public Function InicioSesion(Optional ByVal pModo As String = "", _
                                 Optional ByVal pAccion As String = "") As Boolean
        'Funcion que despliega la forma FrmInicioSesion

        Try
            ' Stays False on cancel, on an exception, or when the dialog closes with the initial
            ' user id still set.
            InicioSesion = False

            My.Application.DoEvents()

            Dim lError As String
            lError = String.Empty

            'DE INICIO CARGAR PRIVS. ESTO NO NECESITA HACER EL SPLASH
            modLMDs.Ejecutar_Afectacion("exec spTcCentroDeControlCargaGruposPermisosDeSistema", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, "TALVIVAN_CENTRAL", True)

            lError = String.Empty

            My.Application.DoEvents()

            ' Ejecutar_Afectacion returning -1 is treated as failure here. The statement is
            ' guarded by "if not exists", so running it on every start adds at most one
            ' configuration row with a NULL SistemaChecador.
            If modLMDs.Ejecutar_Afectacion("if not exists (select * from MMSQLTalviVan.dbo.TcCentroDeControlPermisosDeSistemaCFG where SistemaChecador IS NULL) insert into MMSQLTalviVan.dbo.TcCentroDeControlPermisosDeSistemaCFG (SistemaChecador) values (NULL)", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, "TALVIVAN_CENTRAL", True) = -1 Then
                MsgBox("Error. Avise a DALVIZO.", MsgBoxStyle.Exclamation, "FrmPrincipal.InicioSesion")
            End If

            My.Application.DoEvents()

            'Al iniciar el sistema se ejecutan estos updates por defecto
            If modLMDs.Ejecutar_Afectacion(My.Resources.FC_Todos_Ajustes, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, "TALVIVAN_CENTRAL", True) = -1 Then
                ' The adjustment script comes from the project resources. As with the statement
                ' above, a -1 result only shows a warning and the startup continues.
                MsgBox("Error en ajustes generales del sistema. Avise a DALVIZO.", MsgBoxStyle.Exclamation, "FrmPrincipal.InicioSesion")
            End If

            modLMDs.Ejecutar_Afectacion("exec spTcCentroDeControlEjecutarAsilamientosDeInicioDeSistema", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, "TALVIVAN_CENTRAL", True)

            lError = String.Empty

            ' The statements and target names from here on come from
            ' ToolTipTextReader2.DecodeToolTipText. Their results are not checked, so one failing
            ' does not stop the later ones or the login.
            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(1899952321, 655897287, 166393592), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(290370797, 655897275, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(246167659, 655896671, 166393552), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(1584619550, 655896659, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(172752094, 655898615, 166393552), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(1286093729, 655898603, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(3814415, 655897999, 166393552), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(1528100828, 655897987, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(1559731072, 655887143, 166393552), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(1136313426, 655887131, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(75004593, 655888039, 166393544), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(740132265, 655888027, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(1151371284, 655887399, 166393544), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(374223406, 655887387, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(1592647516, 655885227, 166393540), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(1538686284, 655885231, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(1066691157, 655884607, 166393540), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(198149536, 655884595, 166393008), True)

            lError = String.Empty

            modLMDs.Ejecutar_Afectacion(ToolTipTextReader2.DecodeToolTipText(1573860969, 655885483, 166393404), modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(843006238, 655885487, 166393008), True)

            lError = String.Empty

            ' The same statement is run twice, each time against a different decoded target.
            Dim lSentencia As String = ToolTipTextReader2.DecodeToolTipText(1353193938, 655890983, 166393404)
            modLMDs.Ejecutar_Afectacion(lSentencia, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(1564584339, 655890971, 166393008), True)
            modLMDs.Ejecutar_Afectacion(lSentencia, modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, ToolTipTextReader2.DecodeToolTipText(2124365871, 655890975, 166393008), True)

            lError = String.Empty

            Dim frm As FrmInicioSesion
            ' A new instance is created on every call, so the Nothing/IsDisposed check below takes
            ' its Else branch and only calls BringToFront.
            frm = New FrmInicioSesion()
            If frm Is Nothing OrElse frm.IsDisposed Then
                frm = New FrmInicioSesion()
            Else
                frm.BringToFront()
            End If

            ' IniciaForma decides whether the dialog is shown at all. A False result skips the
            ' dialog and shows the cancellation message.
            If frm.IniciaForma(pModo, pAccion) Then

                'Decisiones de desbloqueo segun sea el modo de inicio de sesion
                If pAccion = "TODOSAC" Then
                    'Si inicia sesion el dueño/administrador del sistema, se desbloquea todo.
                    frm.btnTempoMantenimiento.Enabled = True
                    frm.btnTempoMantenimiento.Visible = True
                ElseIf pAccion = "VISTABASIC" Then
                    'Si inicia sesion un usuario de versiones anteriores el boton de Mantenimiento se oculta y se bloquea
                    frm.btnTempoMantenimiento.Enabled = False
                    frm.btnTempoMantenimiento.Visible = False
                End If

                ' Modal call: the code below runs only after the login dialog closes, and it reads
                ' the result from the dialog's controls.
                frm.ShowDialog(Me)

                ' "USR_INI" is the id left in the label when no user logged in. Any other value
                ' counts as a successful login.
                If frm.LblIdUsuario.Text <> "USR_INI" Then
                    InicioSesion = True
                    ' Shows the server and instance the session is using, for example
                    ' "SERVER\INSTANCE".
                    tsslServidor.Text = modVariables.ini_Ad.Servidor & "\" & modVariables.ini_Ad.InstanciaTalviVan

                    'Desarrollo especial para un cliente
                    If frm.LblIdUsuario.Text = "USR_RVN" Then
                        ' Two specific user ids get a fixed display name; every other user is
                        ' shown with the name typed in the login form.
                        tsslNombreUsuario.Text = "Tomás Lira"
                    ElseIf frm.LblIdUsuario.Text = "USR_ELC" Then
                        tsslNombreUsuario.Text = "Hugo P."
                    Else
                        tsslNombreUsuario.Text = (frm.txtNombreUsuario.Text)
                    End If
                End If

            Else
                MsgBox("Proceso cancelado.", MsgBoxStyle.Information, "TalviVan.FrmInicioSesion")
            End If

            ' Only reached when no exception occurs; the Catch path does not reset the cursor.
            Cursor = Cursors.Default

        Catch ex As Exception
            ' Errors are reported through LanzarFormaDeExcepciones and not rethrown, so callers
            ' only see a False result.
            LanzarFormaDeExcepciones(ex, "TalviVan.FrmPrincipal: error al intentar iniciar la sesión.")

        End Try

    End Function

    Public Function AbrirEmpresas() As Boolean
        'Funcion que despliega la forma FrmEmpresas con información

        Try
            ' The result becomes True once the company dialog has closed, whether or not a company
            ' was chosen.
            AbrirEmpresas = False

            ' All selected-company state is cleared before the dialog opens. If the user cancels,
            ' no settings from the previous company remain.
            gl_Ad.IdEmpresaRegistradaSeleccionada = 0
            gl_Ad.IdEmpresaSeleccionada = 0
            gl_Ad.NombreEmpresaSeleccionada = Nothing
            gl_Ad.BaseDeDatosSeleccionada = Nothing
            gl_Ad.PerteneceAContpaq = False
            gl_Ad.MaxRetardosEnPeriodoParaNoAplicarFalta = Nothing
            gl_Ad.MinsAnterioresHoraTurnoEntrada = Nothing
            gl_Ad.MinsAnterioresHoraTurnoSalida = Nothing
            gl_Ad.MinsPosterioresHoraTurnoSalida = Nothing
            gl_Ad.MinsAnterioresHoraComidaEntrada = Nothing
            gl_Ad.MinsPosterioresHoraComidaEntrada = Nothing
            gl_Ad.MinsPosterioresHoraComidaSalida = Nothing
            gl_Ad.IdEmpresaNominaComparar = 0
            gl_Ad.IdEmpresaNominaTalviVan = 0
            gl_Ad.PerteneceANorrivo = 0

            Cursor = Cursors.WaitCursor
            My.Application.DoEvents()

            'Se despliegan las empresas configuradas en el sistema
            Dim frm As New FrmEmpresas
            ' IniciaForma loads the company list before the modal dialog is shown.
            frm.IniciaForma()
            ClearMemory()
            frm.ShowDialog(Me)

            ' Element 1 of arDatosEmpresaSeleccionada holds the dialog's outcome;
            ' SeleccionRealizada tells a real choice apart from closing the dialog.
            If frm.arDatosEmpresaSeleccionada(1).SeleccionRealizada = True Then

                'Se cambio la empresa
                If gl_Ad.IdEmpresaRegistradaSeleccionada <> frm.arDatosEmpresaSeleccionada(1).idEmpresaRegistradaSeleccionada Then
                    ' The id was reset to 0 above, so this branch runs for any choice whose
                    ' registered id is not 0.
                    gl_Ad.IdEmpresaRegistradaSeleccionada = frm.arDatosEmpresaSeleccionada(1).idEmpresaRegistradaSeleccionada
                    gl_Ad.IdEmpresaSeleccionada = frm.arDatosEmpresaSeleccionada(1).IdEmpresaSeleccionada
                    gl_Ad.NombreEmpresaSeleccionada = frm.arDatosEmpresaSeleccionada(1).NombreEmpresaSeleccionada
                    gl_Ad.BaseDeDatosSeleccionada = frm.arDatosEmpresaSeleccionada(1).BaseDeDatosSeleccionada
                    gl_Ad.PerteneceAContpaq = frm.arDatosEmpresaSeleccionada(1).PerteneceAContpaq
                    ' The dialog reports this flag as text; "1" maps to 1 and any other value maps
                    ' to 0.
                    gl_Ad.PerteneceANorrivo = If(frm.arDatosEmpresaSeleccionada(1).PerteneceANorrivo = "1", 1, 0)

                    ' The window title becomes "system version - company name".
                    Text = modVariables.ini_Ad.NombreDelSistemaChecador & " " _
                                & modVariables.ini_Ad.VersionDelEnsamblado & " - " & gl_Ad.NombreEmpresaSeleccionada

                    ' Runs only after gl_Ad holds the new company, so it sees the new selection.
                    ObtenerConfiguracionesGenerales()

                End If
            Else
                ' PerteneceANorrivo is not repeated here; it is already 0 from the reset above.
                gl_Ad.IdEmpresaRegistradaSeleccionada = 0
                ' Repeats the reset above and also drops the company name from the window title.
                gl_Ad.IdEmpresaSeleccionada = 0
                gl_Ad.NombreEmpresaSeleccionada = Nothing
                gl_Ad.BaseDeDatosSeleccionada = Nothing
                gl_Ad.PerteneceAContpaq = False
                gl_Ad.MaxRetardosEnPeriodoParaNoAplicarFalta = Nothing
                gl_Ad.MinsAnterioresHoraTurnoEntrada = Nothing
                gl_Ad.MinsAnterioresHoraTurnoSalida = Nothing
                gl_Ad.MinsPosterioresHoraTurnoSalida = Nothing
                gl_Ad.MinsAnterioresHoraComidaEntrada = Nothing
                gl_Ad.MinsPosterioresHoraComidaEntrada = Nothing
                gl_Ad.MinsPosterioresHoraComidaSalida = Nothing
                gl_Ad.IdEmpresaNominaComparar = 0
                gl_Ad.IdEmpresaNominaTalviVan = 0

                Text = modVariables.ini_Ad.NombreDelSistemaChecador & " " _
                                & modVariables.ini_Ad.VersionDelEnsamblado
            End If

            AbrirEmpresas = True

            'Cambio a TC12-01
            ppalTimbradoTSMI.Visible = False

            frm.WindowState = FormWindowState.Normal
            Call ClearMemory()

            ' IdEmpresaNominaComparar was reset to 0 at the start, so this block only runs if a
            ' call made after the reset, such as ObtenerConfiguracionesGenerales, set it again.
            If gl_Ad.IdEmpresaNominaComparar <> 0 Then

                ' First case: the comparison company differs from the selected one. For example,
                ' selected 5, comparison 3 and IdEmpresaNominaTalviVan 7 gives this prompt.
                If gl_Ad.IdEmpresaNominaComparar <> gl_Ad.IdEmpresaSeleccionada And gl_Ad.IdEmpresaNominaTalviVan > 0 Then
                    If MsgBox("Desea cargar la empresa que ha sido configurada para la comparacion de datos con Nomina?.", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "TalviVan.AbrirEmpresas") = MsgBoxResult.Yes Then

                        Cursor = Cursors.WaitCursor

                        My.Application.DoEvents()

                        Dim frmEmpresaSeleccionada As New FrmEmpresaSeleccionada
                        frmEmpresaSeleccionada.IniciarForma()
                        ' Shown modally without an owner and disposed right after it closes.
                        frmEmpresaSeleccionada.ShowDialog()
                        frmEmpresaSeleccionada.Dispose()

                        Cursor = Cursors.Default

                    End If
                ElseIf gl_Ad.IdEmpresaNominaTalviVan <> gl_Ad.IdEmpresaNominaComparar And gl_Ad.IdEmpresaNominaTalviVan > 0 Then
                    If MsgBox("Desea cargar la empresa para comparacion de datos con Nomina?.", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "TalviVan.AbrirEmpresas") = MsgBoxResult.Yes Then

                        Cursor = Cursors.WaitCursor

                        My.Application.DoEvents()

                        Dim frmEmpresaSeleccionada As New FrmEmpresaSeleccionada
                        frmEmpresaSeleccionada.IniciarForma()
                        frmEmpresaSeleccionada.ShowDialog()
                        frmEmpresaSeleccionada.Dispose()

                        Cursor = Cursors.Default

                    End If

                End If

            End If

            Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "TalviVan.FrmPrincipal.AbrirEmpresas")

        End Try

    End Function

    Public Sub RefrescaDataSet()
    End Sub

    Public Sub TransferirEmpresa()

        'Manda llamar a FrmTransferirEmpresa la cual se encarga de copiar las tablas principales de una empresa a otro instancia

        Try
            ' A registered company id of 0 means no company is selected, which is the state
            ' AbrirEmpresas leaves after a cancel.
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Debe seleccionarse una empresa, favor de hacerlo primero.", MsgBoxStyle.Information, "TalviVanFrmPrincipal.TransferirEmpresa")
            Else
                Cursor = Cursors.WaitCursor

                My.Application.DoEvents()

                Dim frmTransferir As New TalviVan.FrmTransferirEmpresa
                frmTransferir.IniciarForma()
                ' IniciarForma fills the record count label, and the dialog is only shown when
                ' that count is above 0. A non-numeric label makes CInt throw, and the Catch below
                ' handles it.
                If CInt(frmTransferir.tsslNumeroDeRegistros.Text) > 0 Then
                    frmTransferir.ShowDialog(Me)

                Else
                    MsgBox("Error. Avise a DALVIZO.", MsgBoxStyle.Information, "TalviVan.FrmPrincipal.TransferirEmpresa")
                End If
            End If

            ' Reached on both the no-company path and the transfer path, but not after an
            ' exception.
            Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "TalviVan.FrmPrincipal.TransferirEmpresa")

        End Try

    End Sub

    ''' <summary>
    ''' Opens the employee list in one of two ways, depending on gl_Ad.PerteneceAContpaq for the
    ''' selected company.
    ''' </summary>
    Private Sub OpenEmployeesMenu(sender As Object, e As System.EventArgs) Handles EmpleadosTSMI.Click

        Try
            If gl_Ad.IdEmpresaRegistradaSeleccionada = 0 Then
                MsgBox("Debe seleccionarse una empresa, favor de hacerlo primero.", MsgBoxStyle.Information, "TalviVan.FrmPrincipal.EmpleadosTSMI.Click")
            Else
                My.Application.DoEvents()

                Cursor = Cursors.WaitCursor

                ' This branch keeps a single viewer instance in _visorConsultas and reuses it
                ' while it is open. The viewer's query settings are set again on each click before
                ' IniciaForma reloads it.
                If gl_Ad.PerteneceAContpaq = True Then
                    If _visorConsultas Is Nothing OrElse _visorConsultas.IsDisposed Then
                        _visorConsultas = New FrmVisorDeConsultas()
                    Else
                        _visorConsultas.BringToFront()
                    End If
                    _visorConsultas.strNombreDeLaConsulta = "Empleados"
                    _visorConsultas.strTipoExtraccionSELECT = "NORMAL"
                    _visorConsultas.strFiltroSELECT = String.Empty


                    _visorConsultas.strSortSELECT = String.Empty
                    _visorConsultas.strColumnaImagen = "IdEmpleado"

                    ' The viewer is queried with the payroll system name and the selected
                    ' company's database. Its row count then decides whether it is shown.
                    _visorConsultas.IniciaForma(ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, False, "TodosACTIVO")

                    ' With no rows the viewer is not shown but stays in _visorConsultas, so the
                    ' next click reuses it.
                    If _visorConsultas.dgvConsulta.Rows.Count = 0 Then
                        MsgBox("No hay Empleados que mostrar.", MsgBoxStyle.Information, "TalviVan.FrmPrincipal.EmpleadosTSMI.Click")
                    Else
                        Cursor = Cursors.Default

                        ' Show is not modal, so the handler returns while the viewer stays open.
                        _visorConsultas.Show()
                    End If

                Else
                    'Aqui no hace la validacion de si ya esta creada
                    Dim frmCatalogo As New FrmIntegracionEmpleados

                    ' The flag is set to True before IniciaForma, and the dialog only opens if it
                    ' is still True afterwards.
                    frmCatalogo.blnInicioCorrectoDeLaForma = True

                    frmCatalogo.IniciaForma()

                    If frmCatalogo.blnInicioCorrectoDeLaForma = True Then
                        ' Shown modally and disposed after it closes. When the flag is False the
                        ' new form is left undisposed.
                        frmCatalogo.ShowDialog()
                        frmCatalogo.Dispose()
                    End If

                End If
            End If

            ' Resets the cursor on every normal path, including the no-company message and an
            ' empty viewer.
            Cursor = Cursors.Default

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "TalviVan.FrmPrincipal.EmpleadosTSMI.Click")

        End Try

    End Sub

End Class
End Namespace
