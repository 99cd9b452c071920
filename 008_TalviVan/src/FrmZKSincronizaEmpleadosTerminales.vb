' Lists employees next to destination time-clock terminals, summarizes the biometric data stored
' for the selected employee on the selected terminal, and sends employees, biometric data or
' deletions to the selected terminals. IniciarForma must run first: it loads one DataSet and the
' code reads its table 0 as terminals, table 2 as biometric rows, table 3 as employees and table 4
' for a total count. It also marks terminals whose enabling code fails verification. The Activated
' handler enables menus from the terminal count and the current terminal's CodigoHabilitacion.
' Cell changes in either grid refresh the biometric summary, while sync, capture and delete pass
' the grids' selected rows to helpers and log the returned message.
Imports TempoMantenimiento

Namespace TalviVan
Public Class FrmZKSincronizaEmpleadosTerminales

    ''' <summary>
    ''' Capture dialog, created anew on each capture click and shown modally.
    ''' </summary>
    Dim mVistaRegistro As FrmZKRegistrarInformacionBiometrica

    Dim mDs As DataSet
    ''' <summary>
    ''' View over table 2. DesplegarHuellasEmpleado filters it only while it reads one employee and
    ''' terminal, then clears the filter, so Sincronizar and the capture dialog receive it
    ''' unfiltered.
    ''' </summary>
    Dim vw_BioData As DataView
    ''' <summary>
    ''' Rebuilt over table 4 on each summary refresh, only to count its rows.
    ''' </summary>
    Dim vw_BioData_Vacio As DataView

    ''' <summary>
    ''' Slots 0 to 9 hold fingerprints, 10 the photo, 11 the QR and 12 other data.
    ''' DesplegarHuellasEmpleado fills all thirteen on every call.
    ''' </summary>
    Public arBiometria() As Object

    ''' <summary>
    ''' Set and reset to zero within each summary refresh; it carries nothing between calls.
    ''' </summary>
    Dim n_BioDataRegistrosDestino As Integer
    Dim n_BioDataRegistros As Integer
    ''' <summary>
    ''' Running count of biometric items for the current summary: fingerprints plus one for photo or
    ''' QR. It is reset to zero after being shown.
    ''' </summary>
    Dim n_Chrtc As Integer


    Public Sub IniciarForma(ByVal pTipoTerminal As String)

        ' AccessibleDescription holds a name=index column list instead of accessibility text. The
        ' CellEnter handlers refresh only while it is set and differs from "JUST ROWS HISTORIC".
        dgvEmpleados.AccessibleDescription = "SELECCION=0," &
                                             "NUMERO_DE_EMPLEADO=1," &
                                             "DESCRIPCION=2," &
                                             "DEPARTAMENTO=3," &
                                             "PUESTO=4," &
                                             "PIN=5," &
                                             "IMAGEN_CREDENCIAL=6"

        dgvTerminalesDestino.AccessibleDescription = "SELLECT=0," &
                                                     "TERMINAL=1," &
                                                     "TERMINAL_NOMBRE_ORIGEN_ZK=2," &
                                                     "NUMERO_DE_SERIE=3," &
                                                     "IP=4," &
                                                     "PUERTO=5," &
                                                     "VERIFICADO=6"

        ' Order matters. Verification edits table 0 before the terminal grid binds to it, and
        ' filling that grid writes the count label that Activated and HabilitarBotones parse.
        RefrescaDataSet(pTipoTerminal)

        VerificarTerminalesHabilitadas()

        LlenarElGridDeTerminales()

        LlenarElGridDeEmpleados()

    End Sub

    Private Sub FrmZKSincronizaEmpleadosTerminales_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Gives (H - h)/2 + 28. For example, a 1000-pixel working area and a 600-pixel form give
        ' (1028 - 600 + 28) / 2 = 228, which is 28 pixels below centre.
        Top = ((Screen.PrimaryScreen.WorkingArea.Height + 28) - Height + 28) / 2
        Left = (Screen.PrimaryScreen.WorkingArea.Width - Width) / 2

    End Sub

    Private Sub FrmZKSincronizaEmpleadosTerminales_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        tsbSalir.Visible = False

        ' Restores the column lists on every activation, so the CellEnter checks pass again.
        dgvEmpleados.AccessibleDescription = "SELECCION=0," &
                                                 "NUMERO_DE_EMPLEADO=1," &
                                                 "DESCRIPCION=2," &
                                                 "DEPARTAMENTO=3," &
                                                 "PUESTO=4," &
                                                 "PIN=5," &
                                                 "IMAGEN_CREDENCIAL=6"

        dgvTerminalesDestino.AccessibleDescription = "SELLECT=0," &
                                                         "TERMINAL=1," &
                                                         "TERMINAL_NOMBRE_ORIGEN_ZK=2," &
                                                         "NUMERO_DE_SERIE=3," &
                                                         "IP=4," &
                                                         "PUERTO=5," &
                                                         "VERIFICADO=6"

        modFunciones.ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
        modFunciones.ColorearGRILLA(dgvTerminalesDestino, Color.White, Color.Lavender)

        HabilitarBotones()

        ' Parses the zero-padded count written by LlenarElGridDeTerminales, e.g. "00000" becomes
        ' 0. It stops before focusing and displaying, which need a current terminal row.
        If CInt(tsslNumeroDeTerminales.Text) = 0 Then
            MsgBox("Existen Configuraciones Incorrectas en la Terminales. Favor de Validar la Terminales Marcadas", MsgBoxStyle.Information, Application.ProductName)
            Exit Sub
        End If

        dgvEmpleados.Focus()

        ' Activated also fires when the modal capture dialog closes, so the summary is refreshed
        ' after a capture.
        DesplegarHuellasEmpleado()

        MenuPrincipalBioData()

    End Sub

    Private Sub FrmZKSincronizaEmpleadosTerminales_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        Dim pEmpleadoEnfocado As Integer

        ' Each function key works only while its matching button is enabled and visible. A search
        ' result of -999 leaves the current row unchanged.
        If e.KeyCode = Keys.F3 AndAlso (btnBusquedaNumeroF3Empleados.Enabled And btnBusquedaNumeroF3Empleados.Visible) Then
            pEmpleadoEnfocado = ConsultaF3F4F5(Me, "Grid de Empleados", True, enumFormaTipoBusqueda.Empleado)

            If pEmpleadoEnfocado <> -999 Then EnfocarEmpleadoEnGrid(pEmpleadoEnfocado)
        End If

        If e.KeyCode = Keys.F4 AndAlso (btnBusquedaDescripcionF4Empleados.Enabled And btnBusquedaDescripcionF4Empleados.Visible) Then
            pEmpleadoEnfocado = ConsultaF3F4F5(Me, "Grid de Empleados", True, enumFormaTipoBusqueda.Descripcion)

            If pEmpleadoEnfocado <> -999 Then EnfocarEmpleadoEnGrid(pEmpleadoEnfocado)
        End If

        If e.KeyCode = Keys.F5 AndAlso (btnBusquedaPinF5.Enabled And btnBusquedaPinF5.Visible) Then
            pEmpleadoEnfocado = ConsultaF3F4F5(Me, "Grid de Empleados", True, enumFormaTipoBusqueda.Pin)

            If pEmpleadoEnfocado <> -999 Then EnfocarEmpleadoEnGrid(pEmpleadoEnfocado)
        End If

    End Sub
    Public Sub RefrescaDataSet(pTipoTerminal As String)
        ' Starts with the employee join. The biometric or non-biometric terminal clause is
        ' appended depending on pTipoTerminal, which is compared to "BIOMETRICA" exactly.
        Dim pCondicionSincronizado As String = "             PERSONAL_TERMINALES_SINCRONIZADO.IdEmpleado = EMPLEADO.IdEmpleado "
        Dim pSelectBioData As String

        Cursor = Cursors.WaitCursor
        pSelectBioData = SelectBioDataBaseZK

        If pTipoTerminal = "BIOMETRICA" Then
            pCondicionSincronizado += CondicionTerminalBiometrica
        Else
            pCondicionSincronizado += CondicionTerminalNoBiometrica
        End If

        Dim pSelect As String = String.Empty

        ' Builds one SQL batch from several extraction fragments. The joins match employees to
        ' terminals by Pin and by the terminal's ZK system name.
        pSelect += modLMDs.SELECT_Extraccion("PERSONAL_TERMINALES_SINCRONIZADO",
                                        pCondicionSincronizado,
                                        "             AND PERSONAL_TERMINALES_SINCRONIZADO.TerminalAasignar = TERMINAL.TERMINALNOMBRE_SISTEMAZK ",
                                        ini_Ad.NombreDelSistemaChecador)


        pSelect += SelectEmpleadoDgv_NoRegistrado


        pSelect += modLMDs.SELECT_Extraccion("#PersonalZK_Destino",
                                             "#PersonalZK_Destino.Pin  = EmpleadoDgv.Pin",
                                             "AND #PersonalZK_Destino.NombreTerminal = BaseDatosTerminalesDestino_TerminalesDestino.TERMINALNOMBRE_SISTEMAZK",
                                             ini_Ad.NombreDelSistemaChecador)

        pSelect += ""

        pSelect += modLMDs.SELECT_Extraccion("",
                                             "",
                                             "",
                                             ini_Ad.NombreDelSistemaChecador)

        pSelect += ""

        pSelect += modLMDs.SELECT_Extraccion("BioData",
                                             "             BioData.pin_contempo = EmpleadoDgv.Pin ",
                                             "             AND BioData.terminal_contempo = BaseDatosTerminalesDestino_TerminalesDestino.TERMINALNOMBRE_SISTEMAZK",
                                             ini_Ad.NombreDelSistemaChecador)
        pSelect += SelectBioDataBase_NoRegistrado
        pSelect += pSelectBioData
        pSelect += FinalSelectEmpleadoDgv

        ' Runs the whole batch at once. Later code depends on the positions of the result tables,
        ' not on their names.
        mDs = modLMDs.Obtener_dsDeSQL(pSelect, "tablaFuenteBdTerminalesLocalesEmpleados", "tabla2", "tabla3", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        ' No filter yet; DesplegarHuellasEmpleado applies one per refresh.
        vw_BioData = New DataView(mDs.Tables(2), "", "", DataViewRowState.CurrentRows)

        Cursor = Cursors.Default
    End Sub

    Public Sub VerificarTerminalesHabilitadas()
        Dim drTerminalesDestinoYaimportadas As Object
        ' VERIFICANDO LAS TERMINALES DESTINO SI TIENEN VIGENCIA
        If ini_Ad.LicTipoLicencia.Equals("DEMO") Or
                ini_Ad.LicTipoLicencia.Equals("CONVIVENCIA") Then
            Exit Sub
        End If

        For Each drTerminalesDestinoYaimportadas In mDs.Tables(0).Rows

            ' Checks each terminal's enabling code against its ZK name and serial number.
            If Not VerificarCodigoHabilitacion(
                    False,
                    True,
                    drTerminalesDestinoYaimportadas("CodigoHabilitacion"),
                    drTerminalesDestinoYaimportadas("TERMINALNOMBRE_SISTEMAZK"),
                    drTerminalesDestinoYaimportadas("NUMERO_DE_SERIE_VERIFICACION")) Then

                ' Overwrites the code in the in-memory table with one of the texts that
                ' DesplegarHuellasEmpleado and MenuPrincipalBioData switch on.
                drTerminalesDestinoYaimportadas("CodigoHabilitacion") = "TERMINAL NO HABILITADA"
            End If

        Next

    End Sub
    Public Sub LlenarElGridDeTerminales()

        dgvTerminalesDestino.DataSource = New DataView(mDs.Tables(0), "", "", DataViewRowState.CurrentRows)

        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTerminalesDestino, "BaseDatosTerminalesDestino_TerminalesDestino")

        ' Five-digit zero padding, e.g. 3 rows give "00003".
        tsslNumeroDeTerminales.Text = Format(dgvTerminalesDestino.Rows.Count, "00000")

    End Sub

    Public Sub LlenarElGridDeEmpleados()

        dgvEmpleados.DataSource = New DataView(mDs.Tables(3), "", "", DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, "ZK_ConfEmpleadosDgv")
        ' Users with the simple-view function lose the PIN column, and the description column
        ' fills the freed width.
        If PerfilUsuario_EmpleadosVistaSimple() Then
            dgvEmpleados.Columns("PIN").Visible = False
            dgvEmpleados.Columns("DESCRIPCION").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End If
        tsslNumeroDeEmpleados.Text = Format(dgvEmpleados.Rows.Count, "00000")
    End Sub

    ''' <summary>
    ''' Returns True when the current user's profile has at least one Perfil_Usuarios_Funciones row
    ''' for the 'EMPLEADOS VISTA SIMPLE' function. The function id and user id are concatenated into
    ''' the query text.
    ''' </summary>
    Public Function PerfilUsuario_EmpleadosVistaSimple()

        Dim pEmp_Vista_simple As String = EtiquetasDeFunciones("EMPLEADOS VISTA SIMPLE")
        Dim psSQL_Function = "SELECT Perfil_Usuarios_Funciones.idFuncion " & vbNewLine &
                             "FROM Perfil_Usuarios_Funciones " & vbNewLine &
                             "WHERE  " & vbNewLine &
                             "        Perfil_Usuarios_Funciones.idFuncion = " & pEmp_Vista_simple & vbNewLine &
                             "        AND Perfil_Usuarios_Funciones.IdUsuario = " & gl_Ad.idUsuario
        Dim vw_EmpleadosPerfil = New DataView(Obtener_dsDeSQL(psSQL_Function, "Funciones", "Funciones1", "Funciones2", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), "", "", DataViewRowState.CurrentRows)
        If vw_EmpleadosPerfil.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Re-applies the white/lavender row coloring after sorting reorders rows.
    ''' </summary>
    Private Sub dgvEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvEmpleados.Sorted

        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)

    End Sub

    Private Sub dgvTerminalesDestino_Sorted(sender As Object, e As EventArgs) Handles dgvTerminalesDestino.Sorted

        ColorearGRILLA(dgvTerminalesDestino, Color.White, Color.Lavender)

    End Sub

    Private Sub dgvEmpleados_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEmpleados.CellEnter

        ' VB And evaluates all three parts. Terminal rows are required because
        ' DesplegarHuellasEmpleado reads the terminal grid's current row.
        If dgvEmpleados.AccessibleDescription <> Nothing And
           dgvEmpleados.AccessibleDescription <> "JUST ROWS HISTORIC" And
            dgvTerminalesDestino.RowCount > 0 Then

            DesplegarHuellasEmpleado()

        End If

    End Sub

    Private Sub dgvTerminalesDestino_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTerminalesDestino.CellEnter


        If dgvTerminalesDestino.AccessibleDescription <> Nothing And
           dgvTerminalesDestino.AccessibleDescription <> "JUST ROWS HISTORIC" And
            dgvTerminalesDestino.RowCount > 0 Then

            DesplegarHuellasEmpleado()

        End If

    End Sub

    ''' <summary>
    ''' Needs a current row in the terminal grid and a CodigoHabilitacion column in it. Returns
    ''' without changes when the employee grid has no current row.
    ''' Callers check that the terminal grid has rows before calling.
    ''' </summary>
    Public Sub DesplegarHuellasEmpleado()

        If dgvEmpleados.CurrentRow Is Nothing Then Exit Sub

        ' The filter depends on the terminal's status. An enabled terminal adds one more terminal
        ' column to the filter than a disabled or not-found one.
        If dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value = "TERMINAL NO HABILITADA" Or dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value = "TERMINAL ZK NO ENCONTRADA" Then
            vw_BioData.RowFilter = "" & dgvEmpleados.Item("", dgvEmpleados.CurrentRow.Index).Value & "" & dgvTerminalesDestino.Item("", dgvTerminalesDestino.CurrentRow.Index).Value & ""
        ElseIf dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value = "TERMINAL HABILITADA" Then
            vw_BioData.RowFilter = "" & dgvEmpleados.Item("", dgvEmpleados.CurrentRow.Index).Value & "" & dgvTerminalesDestino.Item("", dgvTerminalesDestino.CurrentRow.Index).Value & "" & dgvTerminalesDestino.Item("", dgvTerminalesDestino.CurrentRow.Index).Value & ""
        End If

        Dim pNumeroDeHuellas As Integer = 0


        ' Only the first matching row is read.
        If vw_BioData.Count > 0 Then
            Dim drv As DataRowView = vw_BioData.Item(0)
            arBiometria(0) = drv.Item("biofinger1")
            arBiometria(1) = drv.Item("biofinger2")
            arBiometria(2) = drv.Item("biofinger3")
            arBiometria(3) = drv.Item("biofinger4")
            arBiometria(4) = drv.Item("biofinger5")
            arBiometria(5) = drv.Item("biofinger6")
            arBiometria(6) = drv.Item("biofinger7")
            arBiometria(7) = drv.Item("biofinger8")
            arBiometria(8) = drv.Item("biofinger9")
            ' Column biofinger0 goes to slot 9, after biofinger1..9 in slots 0 to 8.
            arBiometria(9) = drv.Item("biofinger0")
            arBiometria(10) = drv.Item("biophoto")
            arBiometria(11) = drv.Item("bioqr")
            arBiometria(12) = drv.Item("bioothers")

            drv = Nothing
            Dim indice As Integer = 0

            ' Counts only the ten fingerprint slots. DBNull.ToString gives an empty string, so
            ' null columns count as missing. For example, two filled fingers give pNumeroDeHuellas
            ' = 2.
            Do
                If arBiometria(indice).ToString.Length > 0 Then
                    pNumeroDeHuellas += 1
                    n_Chrtc += 1
                End If

                indice += 1
            Loop While indice < 10

        Else
            ' No match: all thirteen slots become empty strings, so every later Length check sees
            ' zero.
            Dim indice As Integer = 0
            Do
                arBiometria(indice) = String.Empty
                indice += 1
            Loop While indice < 13
        End If

        ' Photo or QR adds exactly one more item. For example, two fingers and a photo give
        ' n_Chrtc = 3.
        If arBiometria(10).ToString.Length > 0 Or arBiometria(11).ToString.Length > 0 Then
            n_Chrtc += 1
        End If

        ' Disabled or not-found terminals report fingerprints only. A CodigoHabilitacion outside
        ' the three known texts leaves the label and button unchanged.
        If dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value = "TERMINAL NO HABILITADA" Or dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value = "TERMINAL ZK NO ENCONTRADA" Then
            If pNumeroDeHuellas = 0 Then
                lblHuellas.ForeColor = Color.Red
                lblHuellas.Text = "Sin Huella Registrada"
                btnHuellas.BackgroundImage = My.Resources.HuellaRoja
            ElseIf pNumeroDeHuellas = 1 Then
                lblHuellas.ForeColor = Color.Green
                lblHuellas.Text = Format(pNumeroDeHuellas, "00") & " Huella Registrada"
                btnHuellas.BackgroundImage = My.Resources.HuellaVerde
            ElseIf pNumeroDeHuellas > 1 Then
                lblHuellas.ForeColor = Color.Green
                lblHuellas.Text = Format(pNumeroDeHuellas, "00") & " Huellas Registradas"
                btnHuellas.BackgroundImage = My.Resources.HuellaVerde
            End If
        Else

            If dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value = "TERMINAL HABILITADA" Then

                ' Four branches cover face present or absent, crossed with QR-or-fingerprint
                ' present or absent. For example, a photo with no QR and no fingers shows "Facial
                ' Registrada".
                If arBiometria(10).ToString.Length > 0 And (arBiometria(11).ToString.Length = 0 And pNumeroDeHuellas = 0) Then
                    lblHuellas.ForeColor = Color.Green
                    lblHuellas.Text = "Facial Registrada"
                    btnHuellas.BackgroundImage = My.Resources.CaraVerdeHuellaRoja

                ElseIf arBiometria(10).ToString.Length > 0 And (arBiometria(11).ToString.Length > 0 Or pNumeroDeHuellas > 0) Then
                    lblHuellas.ForeColor = Color.Green
                    lblHuellas.Text = "Facial, QR/Huellas Registradas"
                    btnHuellas.BackgroundImage = My.Resources.CaraVerdeHuellaVerde

                ElseIf arBiometria(10).ToString.Length = 0 And (arBiometria(11).ToString.Length > 0 Or pNumeroDeHuellas > 0) Then
                    lblHuellas.ForeColor = Color.Green
                    lblHuellas.Text = "Sin Facial, Con QR/Huellas Registradas"
                    btnHuellas.BackgroundImage = My.Resources.CaraRojaHuellaVerde

                ElseIf arBiometria(10).ToString.Length = 0 And (arBiometria(11).ToString.Length = 0 And pNumeroDeHuellas = 0) Then
                    lblHuellas.ForeColor = Color.Red
                    lblHuellas.Text = "Sin Registros Registrados"
                    btnHuellas.BackgroundImage = My.Resources.CaraRojaHuellaRoja

                End If

            End If

        End If

        vw_BioData_Vacio = New DataView(mDs.Tables(4), "", "", DataViewRowState.CurrentRows)
        n_BioDataRegistrosDestino = vw_BioData_Vacio.Count
        ' Shows the row count of table 4, which is the same for every employee and terminal.
        totalbiometria.Text = n_BioDataRegistrosDestino
        RecordCountLabel.Text = n_Chrtc
        ' Counters are cleared so the next refresh starts from zero.
        n_Chrtc = 0
        n_BioDataRegistrosDestino = 0

        vw_BioData.RowFilter = ""

    End Sub


    Private Sub tsbSincronizar_Click(sender As Object, e As EventArgs) Handles tsbSincronizar.Click

        Sincronizar()

    End Sub

    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click

        ' FullRowSelect makes SelectAll put every row into SelectedRows, which sync and delete
        ' read.
        dgvEmpleados.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvEmpleados.Select()
        dgvEmpleados.SelectAll()

    End Sub

    Private Sub tsbSeleccionarTodas_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodas.Click

        dgvTerminalesDestino.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvTerminalesDestino.Select()
        dgvTerminalesDestino.SelectAll()

    End Sub
    Public Sub Sincronizar()

        Dim vIsSincronizado As String
        ' Sends the selected terminals and employees, with the unfiltered biometric view, then
        ' logs the returned message under "SINCRONIZACION".
        vIsSincronizado = TransferirHaciaTerminalesDestino(Me, dgvTerminalesDestino.SelectedRows, dgvEmpleados.SelectedRows, vw_BioData)
        LanzarBitacora(Me, vIsSincronizado, "SINCRONIZACION")

    End Sub

    Private Sub btnBusquedaNumeroF3Empleados_Click(sender As Object, e As EventArgs) Handles btnBusquedaNumeroF3Empleados.Click
        Dim pEmpleadoEnfocado As Integer

        pEmpleadoEnfocado = ConsultaF3F4F5(Me, "Grid de Empleados", True, enumFormaTipoBusqueda.Empleado)

        If pEmpleadoEnfocado <> -999 Then EnfocarEmpleadoEnGrid(pEmpleadoEnfocado)

    End Sub

    Private Sub btnBusquedaDescripcionF4Empleados_Click(sender As Object, e As EventArgs) Handles btnBusquedaDescripcionF4Empleados.Click
        Dim pEmpleadoEnfocado As Integer

        pEmpleadoEnfocado = ConsultaF3F4F5(Me, "Grid de Empleados", True, enumFormaTipoBusqueda.Descripcion)

        If pEmpleadoEnfocado <> -999 Then EnfocarEmpleadoEnGrid(pEmpleadoEnfocado)

    End Sub

    Private Sub btnBusquedaPinF5_Click(sender As Object, e As EventArgs) Handles btnBusquedaPinF5.Click

        Dim pEmpleadoEnfocado As Integer
        pEmpleadoEnfocado = ConsultaF3F4F5(Me, "Grid de Empleados", True, enumFormaTipoBusqueda.Pin)
        If pEmpleadoEnfocado <> -999 Then EnfocarEmpleadoEnGrid(pEmpleadoEnfocado)

    End Sub

    ''' <summary>
    ''' Moves the current cell to the employee whose column-0 value equals the argument. 99999
    ''' selects the row with the largest column-0 value, and a missing id falls back to the first
    ''' cell.
    ''' </summary>
    Public Sub EnfocarEmpleadoEnGrid(pIdEmpleadoRegistrado As Integer)
        Dim pEmpleadoHabilitado As Boolean
        Dim pIdEmpleado As Integer
        Dim pindiceUltimoEmpleado As Integer

        pindiceUltimoEmpleado = -1


        If dgvEmpleados.RowCount > 0 Then

            pEmpleadoHabilitado = False

            pIdEmpleado = -1

            For Linea As Integer = 0 To dgvEmpleados.RowCount - 1

                ' For example, with column-0 values 5, 12 and 7, 99999 selects row index 1.
                If pIdEmpleadoRegistrado = 99999 Then
                    If dgvEmpleados.Item(0, Linea).Value > pIdEmpleado Then
                        pIdEmpleado = dgvEmpleados.Item(0, Linea).Value
                        pindiceUltimoEmpleado = Linea
                    End If

                    Continue For

                End If

                If dgvEmpleados.Item(0, Linea).Value = pIdEmpleadoRegistrado Then

                    pEmpleadoHabilitado = True

                    ' Column 1 is used so the current row changes visibly; matching stops at the
                    ' first hit.
                    dgvEmpleados.CurrentCell = dgvEmpleados.Item(1, Linea)

                    Exit For

                End If

            Next

            If pIdEmpleadoRegistrado = 99999 Then
                dgvEmpleados.CurrentCell = dgvEmpleados.Item(1, pindiceUltimoEmpleado)
            Else
                If Not pEmpleadoHabilitado Then
                    dgvEmpleados.CurrentCell = dgvEmpleados.Item(0, 0)
                End If
            End If

            dgvEmpleados.Focus()

        End If


    End Sub

    Public Sub HabilitarBotones()
        ' Parses the five-digit terminal count label; any terminal enables the toolbar and
        ' employee menus.
        If CInt(tsslNumeroDeTerminales.Text) > 0 Then

            tsbSincronizar.Enabled = True

            tsbSeleccionarTodos.Enabled = True
            tsbSeleccionarTodas.Enabled = True

            EliminarEmpleadoTSMI.Enabled = True
            EliminarTSMI.Enabled = True
            RegistrosBiométricosTSMI.Enabled = True
            tslEmpleado.Enabled = True
        Else

            tsbSincronizar.Enabled = False

            tsbSeleccionarTodos.Enabled = False
            tsbSeleccionarTodas.Enabled = False

            EliminarEmpleadoTSMI.Enabled = False
            EliminarTSMI.Enabled = False
            RegistrosBiométricosTSMI.Enabled = False
            tslEmpleado.Enabled = False

        End If

    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim oAyuda As New RutasTempoAyuda
        ' Opens help for this form, identified by its name.
        oAyuda.ruta_tempoayuda(2, "FrmZKSincronizaEmpleadosTerminales")
    End Sub

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click

        Me.Close()

    End Sub

    Private Sub tsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove

        ' Swaps between open and closed door icons while hovering.
        tsbSalir.Image = My.Resources.door_open

    End Sub

    Private Sub tsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door

    End Sub


    ''' <summary>
    ''' Sets the employee menu items from the current terminal's trimmed CodigoHabilitacion. Does
    ''' nothing when the terminal grid has no current row.
    ''' </summary>
    Private Sub MenuPrincipalBioData()

        If dgvTerminalesDestino.CurrentRow IsNot Nothing Then

            Select Case dgvTerminalesDestino.CurrentRow.Cells.Item("CodigoHabilitacion").Value.ToString.Trim

                Case "TERMINAL NO HABILITADA"

                    tslEmpleado.Enabled = True
                    RegistrosBiométricosTSMI.Enabled = True
                    CapturarTSMI.Enabled = True
                    EliminarTSMI.Enabled = True
                    EliminarEmpleadoTSMI.Enabled = True

                Case "TERMINAL HABILITADA"

                    tslEmpleado.Enabled = True
                    RegistrosBiométricosTSMI.Enabled = True


                    Select Case dgvTerminalesDestino.CurrentRow.Cells.Item("TERMINAL_NOMBRE_ORIGEN_ZK").Value.ToString.Trim
                        ' Only these terminal models enable biometric capture on an enabled
                        ' terminal.
                        Case "BM02", "BM03", "MA220", "MB200"
                            CapturarTSMI.Enabled = True
                        Case Else
                            CapturarTSMI.Enabled = False
                    End Select

                    EliminarTSMI.Enabled = True
                    EliminarEmpleadoTSMI.Enabled = True


                ' Any other code, including "TERMINAL ZK NO ENCONTRADA", disables every item.
                Case Else

                    tslEmpleado.Enabled = False
                    RegistrosBiométricosTSMI.Enabled = False
                    CapturarTSMI.Enabled = False
                    EliminarTSMI.Enabled = False
                    EliminarEmpleadoTSMI.Enabled = False


            End Select

        End If

    End Sub
    Private Sub dgvTerminalesDestino_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTerminalesDestino.SelectionChanged

        ' Reacts only when the grid's AccessibleDescription is exactly "JUST ROWS AND INFO".
        If dgvTerminalesDestino.AccessibleDescription = "JUST ROWS AND INFO" Then

            MenuPrincipalBioData()

        End If

    End Sub

    Private Sub CapturarTSMI_Click(sender As Object, e As EventArgs) Handles CapturarTSMI.Click

        mVistaRegistro = New FrmZKRegistrarInformacionBiometrica

        ' Capture runs only with exactly one selected terminal row.
        If dgvTerminalesDestino.SelectedRows.Count = 1 Then
            mVistaRegistro.IniciarParametros(dgvEmpleados, dgvTerminalesDestino, vw_BioData)
            mVistaRegistro.ShowDialog()
        Else
            MsgBox("Favor de Seleccionar al Menos un Registro a la Vez", MsgBoxStyle.Information, Application.ProductName)
        End If

    End Sub

    Private Sub EliminarTSMI_Click(sender As Object, e As EventArgs) Handles EliminarTSMI.Click

        Dim vIsBorrado As String
        ' Deletes only biometric data for the selected employees on the selected terminals, then
        ' logs the result.
        vIsBorrado = BorrarUsuarioEnTerminales(Me, dgvTerminalesDestino.SelectedRows, dgvEmpleados.SelectedRows, enumAccionesUsuario.Delete_BioData)
        LanzarBitacora(Me, vIsBorrado, "BORRAR HUELLAS DE EMPLEADO")

    End Sub

    Private Sub EliminarEmpleadoTSMI_Click(sender As Object, e As EventArgs) Handles EliminarEmpleadoTSMI.Click

        Dim pMensaje As String
        ' Deletes the selected employees themselves from the selected terminals, then logs the
        ' result.
        pMensaje = BorrarUsuarioEnTerminales(Me, dgvTerminalesDestino.SelectedRows, dgvEmpleados.SelectedRows, enumAccionesUsuario.Delete_User)
        LanzarBitacora(Me, pMensaje, "BORRAR EMPLEADO")

    End Sub

End Class
End Namespace
