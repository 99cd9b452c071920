' Windows form that registers selected local employees for mobile access through a remote API,
' limited by the client's licence count. On load it merges a local employee query with two
' employee tables fetched from the API, shows the local rows and hides those already in the active
' remote table, then reads licence totals and fills the terminal combo. Saving runs each selected
' row through a chain of steps that stops at the first failure and logs a reason. Per-employee
' values live in class fields shared by those steps, and IniciarForma must run before Load because
' Load uses what it stores.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Namespace TalviVan
Public Class FrmMovilIntegracionMasiva
    Private fGen As New TCC_FuncionesGenerales
    Private funcEmp As New Funciones_Empleados
    Private funcUsu As New Funciones_Usuarios
    ''' <summary>
    ''' Filled by IniciarForma; PoblarTerminales adds one combo item per entry in list order, and
    ''' ObtenerSerieTerminal_Seleccionada maps the combo position back to an entry through its index
    ''' field.
    ''' </summary>
    Private listaTerminales_Movil As List(Of Funciones_Terminales.ListaTerminales)
    ''' <summary>
    ''' One slot per selected grid row, sized at the start of AltaMovil_Empleado and indexed by
    ''' cont_Registr_Actual, so slots for rows that fail or skip email stay Nothing.
    ''' </summary>
    Private enviosDeCorreo() As NetMail_SMTP_MailSender
    Private mailFuncion As New MailTC_FuncionesGenerales

#Region "--- Variables A Nivel Clase ---"
    Private tokenCliente As String
    Private serieCliente_TC As String
    Private jwtToken As String
    Private idCliente As Integer
    Private idSerie As Integer
    Private enviarCorreoAlEmpleado As Boolean

    Private cantidad_totalaccesos As Integer
    Private cantidad_accessoDisponible As Integer
    Private indexComboTerminales As Integer
    Private serieTerminal As String

    ''' <summary>
    ''' Values from pin down to idAUsuarioTC describe the employee currently being processed;
    ''' AltaMovil_Empleado overwrites them for each row and the validation, registration and email
    ''' helpers read them instead of taking parameters.
    ''' </summary>
    Private pin As String
    Private nombre As String
    Private apellidoP As String
    Private apellidoM As String
    Private correoMovil As String
    Private nombreCompleto As String
    Private nombreAUsuario_Cap As String
    Private idEmpleado_TC As Integer
    Private numeroSerie_Terminal As String
    Private contrasenaGenerada As String
    ''' <summary>
    ''' Kept across rows so the password loop can reject a repeat of the previous employee's
    ''' password.
    ''' </summary>
    Private ultimaContrsenaGenerada As String
    Private contrasenaEncriptada As String
    Private idTipoUsuario As Integer
    Private idAUsuarioTC As Integer
    Private resp As Integer
    Private idTCTotal As Integer
    Private cont_Registr_Actual As Integer
    Private contEnviados As Integer
    ''' <summary>
    ''' Accumulates one line per failed or partially failed employee; tsbGrabar_Click shows it in
    ''' the log window when it is not empty.
    ''' </summary>
    Private strMsg_Regs_No_Procesador As String
    Private estatusActivoBDDMovil As String
    Private estatusInactivoBDDMovil As String
    Private tipoUsuario As Integer
    Private registros_TCNUBE As DataSet
    ''' <summary>
    ''' Never assigned, so it stays 0 and points at the first table of registros_TCNUBE, the one
    ''' filled by the local query.
    ''' </summary>
    Private bdd_Nube As Integer
    Private bdd_MovilTC As Integer
    Private dataView_empNube As DataView
    Private dtEmployeeTCMovil As DataTable
    Private dtUsuarioEmpleadoMovil As DataTable
    Private Query_Empl_Nube As String
    Private tablaEmpleados_MovilTC As DataTable
    Private tablaUsuariosMovil_TC As DataTable
    ''' <summary>
    ''' Never assigned, so it is 0; CargarEmpleados_Nube fetches with 1 for tablaEmpleados_MovilTC
    ''' and with 0 for tablaUsuariosMovil_TC.
    ''' </summary>
    Private filtroInactivos As Integer
    Private filtroActivos As Integer = 1
    Private model_AccMovil_Dto As AccMovilDto
    ''' <summary>
    ''' Starts as a new instance and is replaced by the API response in RegistrarDetAccMovil; its id
    ''' then feeds the employee activation request.
    ''' </summary>
    Private model_DetAccMovil_Dto As New DetAccMovilDto
    Private dtDetAccMovil As DataTable
    Private fun_AccMovil As New Funciones_AccMovil
    Private fun_DetAccMovil As New Funciones_DetAccMovil


#End Region


    ''' <summary>
    ''' Stores credentials, mail option and terminal list in fields; it does not show the form, and
    ''' the Load handler fails without the terminal list it sets.
    ''' </summary>
    Public Sub IniciarForma(ByVal tokenCliente As String, ByVal numeroSerie_TC As String, ByVal jwtToken As String, ByVal idCliente As Integer, ByVal idSerie As Integer,
                            ByVal enviarCorreo As Boolean, ByVal terminales As List(Of Funciones_Terminales.ListaTerminales))
        Me.tokenCliente = tokenCliente
        Me.serieCliente_TC = numeroSerie_TC
        Me.idCliente = idCliente
        Me.idSerie = idSerie
        Me.jwtToken = jwtToken
        Me.enviarCorreoAlEmpleado = enviarCorreo
        Me.listaTerminales_Movil = terminales
    End Sub


    Private Sub FrmMovilIntegracionMasiva_Load(sender As Object, e As EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor
        ' Order matters: the licence call sets model_AccMovil_Dto, whose id CargarDetAccMovil then
        ' uses, and PoblarTerminales may close the form when no terminals exist.
        RefrescaDataSet()

        Actualizar_AccesosDisponibles_Api()

        CargarDetAccMovil()
        PoblarTerminales()

        'Poner el foco en la grilla
        dgvIntegrarEmpleados.Focus()
        Cursor = Cursors.Default
    End Sub

    Public Sub RefrescaDataSet()
        Try

            Dim rutaConsulta As String = RUTA_SISTEMASWIN
            ' The local query text is built first and kept in Query_Empl_Nube so the exception
            ' handler can show it.
            Query_Empl_Nube = modLMDs.SELECT_Extraccion(RUTA_SISTEMASWIN, rutaConsulta & gl_Ad.QueryEmpleados, "Tabla_Empleados", ini_Ad.NombreDelSistemaChecador)

            ' Keeps only rows whose status is either of the two status constants in the employee
            ' table.
            Query_Empl_Nube &= " Where (" & NombreTablaEmpl_TC & ".Estatus = '" & ESTATUS_ACTIVO & "' OR " & NombreTablaEmpl_TC & ".Estatus = '" & ESTATUS_INACTIVO & "')"


            ' Fetches both remote tables before the DataSet is built; the copies below would fail
            ' if either call left its table Nothing.
            CargarEmpleados_Nube(filtroActivos)
            CargarEmpleados_Nube(filtroInactivos)


            registros_TCNUBE = modLMDs.Obtener_dsDeSQL(Query_Empl_Nube, "TablaEmployees", "TablaEmployees", "TablaEmployees", ini_Ad.NombreDelSistemaChecador,
                                           ini_Ad.BaseDatosInstanciaTalviVan, True)


            ' Copies are added so the DataSet owns its own tables; the active remote table becomes
            ' the last table at this point and its index is kept in bdd_MovilTC for the
            ' comparison.
            registros_TCNUBE.Tables.Add(tablaEmpleados_MovilTC.Copy())
            registros_TCNUBE.Tables(registros_TCNUBE.Tables.Count - 1).TableName = "TablaTCNUBE"
            bdd_MovilTC = registros_TCNUBE.Tables.Count - 1

            registros_TCNUBE.Tables.Add(tablaUsuariosMovil_TC.Copy())
            registros_TCNUBE.Tables(registros_TCNUBE.Tables.Count - 1).TableName = "TablaTCNub"

            ' The grid is bound to a view over table 0, so sorting changes the view without
            ' touching the underlying rows.
            dataView_empNube = New DataView(registros_TCNUBE.Tables(bdd_Nube), "", "", DataViewRowState.CurrentRows)
            dgvIntegrarEmpleados.DataSource = dataView_empNube
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvIntegrarEmpleados, "FrmMovil_CargaMasivaEmpleados")

            ' Runs after binding because it hides rows of the already-populated grid.
            ComparacionEmpleados_TCNUBE()
            dgvIntegrarEmpleados.Refresh()
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Query_Empl_Nube)


        End Try

    End Sub

    ''' <summary>
    ''' For each employee in the active remote table, scans every grid row and hides those whose
    ''' IdTC equals the remote employee id, so only employees missing there remain selectable. Cost
    ''' grows with remote rows times grid rows.
    ''' </summary>
    Public Sub ComparacionEmpleados_TCNUBE()
        Dim idTCMovil As Integer
        Dim idTCNube As Integer

        Dim rowsGrid As New DataGridViewRow

        For Each row As DataRow In registros_TCNUBE.Tables(bdd_MovilTC).Rows
            idTCNube = row(NombreCol_idEmpleado)

            For Each rowsGrid In dgvIntegrarEmpleados.Rows
                idTCMovil = rowsGrid.Cells("IdTC").Value

                'Ocultar los empleados que ya estan en la nube
                If idTCNube = idTCMovil Then
                    ' A DataGridView refuses to hide the row holding the current cell, so the
                    ' current cell is cleared first.
                    dgvIntegrarEmpleados.CurrentCell = Nothing
                    dgvIntegrarEmpleados.Rows(rowsGrid.Index).Visible = False
                End If
            Next
        Next

        ' Leaves no row selected, so a save never includes a row the user did not pick.
        dgvIntegrarEmpleados.ClearSelection()
    End Sub


    ''' <summary>
    ''' Chooses the target table by comparing the argument with the two filter fields, so 1 fills
    ''' tablaEmpleados_MovilTC, 0 fills tablaUsuariosMovil_TC, and any other value loads nothing.
    ''' </summary>
    Public Sub CargarEmpleados_Nube(ByVal filtro As Integer)
        'Cargar los empleados
        If filtro = filtroInactivos Then
            tablaUsuariosMovil_TC = funcEmp.ObtenerEmpleados(jwtToken, idCliente, filtroInactivos)
        ElseIf filtro = filtroActivos Then
            tablaEmpleados_MovilTC = funcEmp.ObtenerEmpleados(jwtToken, idCliente, filtroActivos)
        End If

    End Sub

    Public Sub CargarDetAccMovil()
        'traer todos los detalles del accesomovil que aun se encuentran disponibles
        Dim detAccMovil As IList(Of DetAccMovilDto) =
            fun_DetAccMovil.ObtenerDetAccMovil_TalviVan(Api_Resources.jwtoken, model_AccMovil_Dto.id, 0)
        dtDetAccMovil = fun_DetAccMovil.toDatatable(CType(detAccMovil, List(Of DetAccMovilDto)))

        ' Re-reads the licence totals, so after a save the label reflects the server counts rather
        ' than local increments.
        Actualizar_AccesosDisponibles_Api()

    End Sub


    ''' <summary>
    ''' Counts rows in dtUsuarioEmpleadoMovil as total accesses and rows with a null empleadoId as
    ''' available; for example 5 rows with 2 nulls show 2. With no rows it warns and leaves the
    ''' previous available count.
    ''' </summary>
    Public Sub Actualizar_AccesosDisponibles()

        cantidad_totalaccesos = dtUsuarioEmpleadoMovil.Rows.Count
        If cantidad_totalaccesos > 0 Then
            cantidad_accessoDisponible = dtUsuarioEmpleadoMovil.Select("empleadoId is null").Count
        Else
            MsgBox("El cliente no cuenta con licencia suficiente para activar el registro", MsgBoxStyle.Information, "Proceso cancelado...")
        End If
        LblCantidadEmpleadosLicencia.Text = cantidad_accessoDisponible.ToString
    End Sub

    Public Sub Actualizar_AccesosDisponibles_Api()
        model_AccMovil_Dto = fun_AccMovil.ObtenerAccMovil_TalviVan(Api_Resources.jwtoken, Api_Resources.model_Cliente_Dto.id, Api_Resources.model_TCSerie_Dto.id)
        If Not IsNothing(model_AccMovil_Dto) Then
            ' Available is total minus assigned, e.g. total 10 and 7 assigned gives 3;
            ' tsbGrabar_Click caps the selection at this number.
            cantidad_accessoDisponible = model_AccMovil_Dto.total - model_AccMovil_Dto.asignados
            cantidad_totalaccesos = model_AccMovil_Dto.total
        Else
            ' When no licence record comes back the counts keep their previous values and the
            ' label repeats them.
            MsgBox("El cliente no cuenta con licencia suficiente para activar el registro.", MsgBoxStyle.Information, "Proceso cancelado...")
        End If
        LblCantidadEmpleadosLicencia.Text = cantidad_accessoDisponible.ToString

    End Sub

    Public Sub PoblarTerminales()

        ' With an empty list the form closes during Load, so it never appears.
        If listaTerminales_Movil.Count > 0 Then
            For Each item As Funciones_Terminales.ListaTerminales In listaTerminales_Movil
                ComboBox_TerminalesMovil.Items.Add(item.descripcionTerminal)
            Next

        Else


            Me.Close()
        End If


    End Sub

    Public Function ObtenerSerieTerminal_Seleccionada() As String
        indexComboTerminales = 0
        serieTerminal = String.Empty
        'obtener la posicion en el combo
        indexComboTerminales = ComboBox_TerminalesMovil.SelectedIndex

        ' Relies on each terminal's index field equalling its position in the combo, which holds
        ' when indexes follow list order.
        serieTerminal = listaTerminales_Movil.Find(Function(p) p.index = indexComboTerminales).serieTerminal.ToString
        'regresar la serie de la terminal seleccionada
        Return Trim(serieTerminal)
    End Function

    Public Sub AltaMovil_Empleado()
        ' Array length equals the number of selected rows, e.g. 4 rows give slots 0 to 3, matching
        ' the counter incremented once per row.
        enviosDeCorreo = New NetMail_SMTP_MailSender(dgvIntegrarEmpleados.SelectedRows.Count - 1) {}
        cont_Registr_Actual = 0
        contEnviados = 0
        strMsg_Regs_No_Procesador = String.Empty
        Dim contrasenaAceptada As Boolean
        Dim contrasenaValida As Boolean

        For Each filaEmpleado As DataGridViewRow In dgvIntegrarEmpleados.SelectedRows
            contrasenaAceptada = False
            pin = filaEmpleado.Cells("IdTC").Value
            nombre = filaEmpleado.Cells("Nombre").Value
            apellidoP = filaEmpleado.Cells("ApellidoPaterno").Value
            apellidoM = filaEmpleado.Cells("ApellidoMaterno").Value
            correoMovil = filaEmpleado.Cells("CorreoMovil").Value
            numeroSerie_Terminal = ObtenerSerieTerminal_Seleccionada()

            ' Loops until a password passes ValidarContrasena (result 0) and differs from the
            ' previous employee's password.
            While Not contrasenaAceptada
                contrasenaGenerada = fGen.GenerateRandomPassword
                contrasenaValida = fGen.ValidarContrasena(contrasenaGenerada) = 0
                If contrasenaGenerada = ultimaContrsenaGenerada Then
                    contrasenaAceptada = False
                Else
                    If contrasenaValida Then
                        contrasenaAceptada = True
                    End If
                End If
            End While

            ultimaContrsenaGenerada = contrasenaGenerada
            ' The encrypted form goes into the employee record, while the plain generated password
            ' is used for the user account and the email.
            contrasenaEncriptada = fGen.ObtenerContrasenaEncriptada(contrasenaGenerada)

            ' Each step runs only if the previous one succeeded; ValidarDatos writes its own
            ' failure message, the later steps get theirs here.
            If ValidarDatos() Then
                'Se procedera al registro del empleado si existe un detalleacceso disponible
                If ValidarRegistroEmpleado() Then
                    If ValidarProcesosUsuarioEmpleado() Then
                        'si se pudo dar el registro se actualiza el detalleAcceso.
                        If RegistrarDetAccMovil() Then
                            'Si se da de alta el empleado en BK se actualiza el registro en Web
                            If ActivarInactivar_Modificar_Empleado_AccMovil(ACCION_ACTIVAR_EMPLEADO) Then
                                EnviarCorreo_Empleado()
                                mailFuncion.ActualizarCorreoMovil_TC(True, pin, correoMovil, correoMovil, String.Empty)
                                'Actualiza el contador de accesos asignados.
                                ActualizarAccMovil()
                                contEnviados += 1
                            Else
                                strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " NO SE PUDO ACTIVAR EN TC MOVIL <<"
                            End If
                        Else
                            strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " NO SE PUDO REGISTRAR EL DETACCESO <<"
                        End If
                    Else
                        strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " Proceso para Usuario de Empleado Cancelado. AMID: " & correoMovil.ToUpper & " <<"
                    End If
                Else
                    strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " ERROR AL REGISTRAR AL EMPLEADO en TC MOVIL <<"
                End If
            End If
            'contador de registros procesados
            cont_Registr_Actual += 1
        Next
        CargarDetAccMovil()
    End Sub

    Public Function ValidarDatos() As Boolean
        Dim estado As Boolean = False
        ' Name is built as paternal surname, maternal surname, given name, e.g. "Lopez Diaz Ana".
        nombreCompleto = Trim(apellidoP) & " " & Trim(apellidoM) & " " & Trim(nombre)
        nombreAUsuario_Cap = nombreCompleto

        ' Names of 24 characters or more are cut to the first 24 for the user name, and a message
        ' box appears once per such employee during the batch.
        If nombreCompleto.Length >= 24 Then
            nombreAUsuario_Cap = nombreCompleto.Substring(0, 24)
            MsgBox("El campo del NOMBRE DEL EMPLEADO debe ser mayor a 24 caracteres.", MsgBoxStyle.Information, "El nombre se recortará a 24 caracteres.")
        End If

        'Validar el correo electronico del empleado
        If correoMovil.Length = 0 Then
            'Registro no procesado
            strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " NO TIENE UN CORREO ELECTRÓNICO ASIGNADO <<"
            estado = False

        ElseIf correoMovil.Length > 50 Then
            'Registro no procesado
            strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & "EL CORREO ELECTRÓNICO ASIGNADO TIENE MÁS DE 50 CARACTERES QUE EL MÁXIMO PERMITIDO PARA TC MÓVIL (50) <<"
            estado = False

        ElseIf Not fGen.ValidarEmail(correoMovil) Then
            'Registro no procesado
            strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " EL CORREO ELECTRÓNICO ASIGNADO TIENE UN FORMATO INVÁLIDO <<"
            estado = False

        Else
            estado = True


        End If

        Return estado

    End Function

    Public Function ValidarRegistroEmpleado() As Boolean
        Dim estado As Boolean = False
        'Verificar si el empleado esta regisrado con exito, si no está registrado en la web, procede a registrarlo.
        Dim selectMovilTC = tablaUsuariosMovil_TC.Select(NombreCol_idEmpleado & "=" & pin).FirstOrDefault()

        Dim cont As Integer

        If selectMovilTC IsNot Nothing Then
            cont = selectMovilTC(NombreCol_idEmpleado)
        Else
            ' Nothing on an Integer is 0, so a missing row falls to the registration branch below.
            cont = Nothing
        End If

        If cont > 0 Then
            'Asignar cuando EXISTA el valor que se tenga en la base de datos.
            idEmpleado_TC = selectMovilTC(NombreCol_Id)

            'Obtener el estado del empleado si esta activo

            If selectMovilTC(NombreCol_Estatus) Then
                'el empleado está activo, no se hace nada y continua el flujo.
                estado = True
            Else
                'empleado con estatus inactivo se debe activar
                estado = ActivarInactivar_Modificar_Empleado_AccMovil(ACCION_ACTIVAR_EMPLEADO)
            End If
        Else
            'registrar al usuario sí no existe en el sistema
            If estado = False Then
                'solo valor capturado
                idEmpleado_TC = RegistrarEmpleado()
                ' A returned id of 0 means registration failed.
                If Not idEmpleado_TC = 0 Then
                    estado = True
                End If
            End If

            estado = estado
        End If

        Return estado

    End Function

    ''' <summary>
    ''' Fills the shared employee model from the current-row fields and returns the new employee id
    ''' from the API; CInt throws if the pin is not numeric.
    ''' </summary>
    Public Function RegistrarEmpleado() As Integer

        funcEmp.modeloEmpleados.clienteId = idCliente
        funcEmp.modeloEmpleados.serieId = idSerie
        funcEmp.modeloEmpleados.pin = CInt(pin)
        funcEmp.modeloEmpleados.nsterminal = numeroSerie_Terminal
        funcEmp.modeloEmpleados.nombre = Trim(nombreAUsuario_Cap)
        funcEmp.modeloEmpleados.amusuario = Trim(correoMovil)
        funcEmp.modeloEmpleados.ampassword = contrasenaEncriptada

        'Aqui si es que se registrara al empleado 
        Return funcEmp.RegistroEmpleado(Api_Resources.jwtoken)
    End Function

    ''' <summary>
    ''' Looks up a user by email. If found and inactive, it reactivates it, and when linked to
    ''' another employee id also resets the password; if active but linked differently it fails. Any
    ''' other found combination, including an active user already linked to this employee, leaves
    ''' the result False. If no user is found it registers one.
    ''' </summary>
    Public Function ValidarProcesosUsuarioEmpleado() As Boolean
        Dim estado As Boolean
        If funcUsu.GetUsuarios(jwtToken, Nothing, correoMovil, Nothing) Then 'buscar al usuario para validar si existe o no
            If funcUsu.model_Usuario.email.ToUpper = correoMovil.ToUpper And funcUsu.model_Usuario.estatus = estatusInactivoBDDMovil And funcUsu.model_Usuario.idTipoUsuario = idEmpleado_TC And funcUsu.model_Usuario.tipoUsuario = tipoUsuario Then
                'activar
                If funcUsu.InAcUsuario(jwtToken, funcUsu.model_Usuario.id) Then
                    estado = ModificarUsuarioEmpleado(ACCION_ACTIVARUSUARIO)
                Else
                    estado = False
                End If

            ElseIf funcUsu.model_Usuario.email.ToUpper = correoMovil.ToUpper And funcUsu.model_Usuario.estatus = estatusInactivoBDDMovil And Not funcUsu.model_Usuario.idTipoUsuario = idEmpleado_TC Then
                'modificar, debido a que hay cambios en su contraseña
                If funcUsu.InAcUsuario(jwtToken, funcUsu.model_Usuario.id) Then
                    estado = ModificarUsuarioEmpleado(ACCION_MODIFICARPASSWORD)
                Else
                    estado = False
                End If

            ElseIf funcUsu.model_Usuario.email.ToUpper = correoMovil.ToUpper And funcUsu.model_Usuario.estatus = estatusActivoBDDMovil And
                   (Not funcUsu.model_Usuario.idTipoUsuario = idEmpleado_TC And funcUsu.model_Usuario.tipoUsuario = tipoUsuario Or
                    funcUsu.model_Usuario.idTipoUsuario = idEmpleado_TC And Not funcUsu.model_Usuario.tipoUsuario = tipoUsuario) Then
                estado = False

            End If
        Else
            'no se encontro usuario en la tabla, se puede registrar
            estado = RegistrarUsuario()
        End If
        Return estado
    End Function

    ''' <summary>
    ''' Registers the user with the plain generated password and the employee id; only a result of 1
    ''' counts as success, every other code fails.
    ''' </summary>
    Public Function RegistrarUsuario() As Boolean
        Dim estado1 As Boolean

        resp = idTCTotal
        'se registra
        resp = funcUsu.RegistroUsuarioEmpleado_ACCMovil(jwtToken, correoMovil, contrasenaGenerada, nombre, Trim(apellidoP & " " & apellidoM), idEmpleado_TC)

        Select Case resp
            Case 1
                estado1 = True 'Se registraron correctamente el nuevo empleado y el usuario
            Case 2
                estado1 = False
            Case 3
                estado1 = False
            Case 4
                estado1 = False
            Case Else
                estado1 = False
        End Select

        Return estado1
    End Function

    ''' <summary>
    ''' Edits the user model that GetUsuarios loaded in ValidarProcesosUsuarioEmpleado and sends it
    ''' back whole, so it must follow that lookup.
    ''' </summary>
    Public Function ModificarUsuarioEmpleado(modo As String) As Boolean
        Select Case modo
            Case ACCION_MODIFICARPASSWORD
                funcUsu.model_Usuario.password = contrasenaGenerada
            Case ACCION_DESACTIVARUSUARIO
                funcUsu.model_Usuario.email = correoMovil
                funcUsu.model_Usuario.password = contrasenaGenerada
            Case ACCION_ACTIVARUSUARIO
                funcUsu.model_Usuario.estatus = estatusActivoBDDMovil
                funcUsu.model_Usuario.idTipoUsuario = idEmpleado_TC
            Case ACCION_MODIFICAR_USER
                funcUsu.model_Usuario.password = correoMovil
                funcUsu.model_Usuario.idTipoUsuario = idEmpleado_TC
                funcUsu.model_Usuario.tipoUsuario = tipoUsuario
                funcUsu.model_Usuario.nombres = nombre
                funcUsu.model_Usuario.apellidos = Trim(apellidoP & " " & apellidoM)
        End Select

        Return funcUsu.PutUsuario(jwtToken)

    End Function

    ''' <summary>
    ''' Activation fills the shared employee model with access enabled and the current detail id;
    ''' the revert action clears the access flag and detail id. Both send the full record, with the
    ''' name ordered given name first.
    ''' </summary>
    Public Function ActivarInactivar_Modificar_Empleado_AccMovil(Accion As String) As Boolean
        If Accion = ACCION_ACTIVAR_EMPLEADO Then
            funcEmp.modeloEmpleados.id = idEmpleado_TC
            funcEmp.modeloEmpleados.clienteId = idCliente
            funcEmp.modeloEmpleados.serieId = idSerie
            funcEmp.modeloEmpleados.pin = CInt(pin)
            funcEmp.modeloEmpleados.nsterminal = numeroSerie_Terminal
            funcEmp.modeloEmpleados.nombre = Trim(nombre & " " & Trim(apellidoP) & " " & Trim(apellidoM))
            funcEmp.modeloEmpleados.amusuario = correoMovil
            funcEmp.modeloEmpleados.ampassword = contrasenaEncriptada
            funcEmp.modeloEmpleados.accesoMovil = True
            funcEmp.modeloEmpleados.idAccMovil = model_DetAccMovil_Dto.id
        ElseIf Accion = ACCION_INACTIVAR_EMPLEADO Then

        ElseIf Accion = ACCION_REVERTIR_ESTATUS Then
            funcEmp.modeloEmpleados.id = idEmpleado_TC
            funcEmp.modeloEmpleados.clienteId = idCliente
            funcEmp.modeloEmpleados.serieId = idSerie
            funcEmp.modeloEmpleados.pin = CInt(pin)
            funcEmp.modeloEmpleados.nsterminal = numeroSerie_Terminal
            funcEmp.modeloEmpleados.nombre = Trim(nombre & " " & Trim(apellidoP) & " " & Trim(apellidoM))
            funcEmp.modeloEmpleados.amusuario = correoMovil
            funcEmp.modeloEmpleados.ampassword = contrasenaEncriptada
            funcEmp.modeloEmpleados.accesoMovil = False
            funcEmp.modeloEmpleados.idAccMovil = 0

        End If
        Return funcEmp.ModificarEmpleado(Api_Resources.jwtoken)

    End Function

    Public Function RegistrarDetAccMovil() As Boolean
        ' 999 ms plus 9999 ticks of 100 ns gives 23:59:59.9999999, the last tick of 31 Dec 2099,
        ' used as an open end date.
        Dim fechaTermino As DateTime = New Date(2099, 12, 31, 23, 59, 59, 999)
        ' The API may have returned Nothing on a previous call, leaving this field empty, so it is
        ' recreated before filling.
        If model_DetAccMovil_Dto Is Nothing Then model_DetAccMovil_Dto = New DetAccMovilDto
        ' Id 0 marks a new detail record for the API.
        model_DetAccMovil_Dto.id = 0
        model_DetAccMovil_Dto.accMovilId = model_AccMovil_Dto.id
        model_DetAccMovil_Dto.empleadoId = idEmpleado_TC
        model_DetAccMovil_Dto.estatus = estatusActivoBDDMovil
        model_DetAccMovil_Dto.fechaInicio = DateTime.Now()
        model_DetAccMovil_Dto.fechaTermino = fechaTermino.AddTicks(9999)
        model_DetAccMovil_Dto.fechaAsignacion = DateTime.Now()

        'registramos el detalleAccMovil en la base de datos de la nube
        model_DetAccMovil_Dto = fun_DetAccMovil.RegistrarDetAccMovil(Api_Resources.jwtoken, model_DetAccMovil_Dto)

        ' The response replaces the model, so a Nothing response both fails this row and clears
        ' the field until the next call recreates it.
        If Not model_DetAccMovil_Dto Is Nothing Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub EnviarCorreo_Empleado()
        If enviarCorreoAlEmpleado Then
            ' Uses the slot for the current row so each employee's sender stays separate within
            ' the batch.
            enviosDeCorreo(cont_Registr_Actual) = New NetMail_SMTP_MailSender

            enviosDeCorreo(cont_Registr_Actual).smtp_Class = Mod_LoadSMTPClient.Get_SMTPClient()
            enviosDeCorreo(cont_Registr_Actual).Send_CorreoContrasena(pin, correoMovil.Trim, contrasenaGenerada, True)

            ' Errors are logged only when the sender reports completion; a successful send or a
            ' not-registered status adds nothing.
            If enviosDeCorreo(cont_Registr_Actual).flag_EnvioTerminado = True Then
                Select Case enviosDeCorreo(cont_Registr_Actual).estado_Envio
                    Case CorreoMovilEstatus.Enviado, CorreoMovilEstatus.NO_Registrado
                    Case CorreoMovilEstatus.ErrorEnviar
                        strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " ERROR AL ENVIAR CORREO ELECTRÓNICO ELECTRÓNICO << "
                    Case CorreoMovilEstatus.ErrorCapturaCorreo
                        strMsg_Regs_No_Procesador += vbCrLf & vbTab & "Empleado: " & pin & vbTab & nombreCompleto & vbTab & " ERROR AL CAPTURAR CORREO ELECTRÓNICO - NO EXISTE << "
                End Select

            End If
        End If
    End Sub

    Private Function ActualizarAccMovil() As Boolean
        'AUMENTAR CONTADOR DE ASIGNADOS
        model_AccMovil_Dto.asignados += 1
        Return fun_AccMovil.ActualizarAccMovil(Api_Resources.jwtoken, model_AccMovil_Dto)
    End Function

    Private Sub tsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub dgvIntegrarEmpleados_Sorted(sender As Object, e As EventArgs) Handles dgvIntegrarEmpleados.Sorted
        ' Hiding is a grid-row setting, not part of the data, so it is applied again after every
        ' sort.
        ComparacionEmpleados_TCNUBE()
    End Sub

    Private Sub tsbGrabar_Click(sender As Object, e As EventArgs) Handles tsbGrabar.Click

        'Validar que solo se pude seleccionar n empleados dependiendo la licencia
        If (dgvIntegrarEmpleados.SelectedRows.Count > cantidad_accessoDisponible) Then
            MsgBox("No hay suficientes accesos disponibles en al licencia, puede seleccionar hasta un máximo de " + cantidad_accessoDisponible.ToString + " empleados para integrar.", MsgBoxStyle.Information, "Adevertencia - TC Móvil")
            Exit Sub
        ElseIf (ComboBox_TerminalesMovil.SelectedIndex = -1) Then
            MsgBox("No se seleccionado alguna terminal movil, para continuar seleccion alguna de las opciones disponibles en el combo.", MsgBoxStyle.Information, "Adevertencia - TC Móvil")
            Exit Sub
        ElseIf dgvIntegrarEmpleados.SelectedRows.Count <= 0 Then
            MsgBox("No se seleccionado empleados del grid, para continuar selecciona alguno de los empleados que desea registrara en TC Móvil.", MsgBoxStyle.Information, "Adevertencia - TC Móvil")
            Exit Sub
        Else
            Cursor = Cursors.WaitCursor
            'funcion para el envio de los correos
            HabilitarShowWindow("Registrando empleados...", Color.White, Color.Blue, False, "TC Movil")
            AltaMovil_Empleado()
            ' Rebuilds the grid after saving so newly integrated employees are hidden.
            RefrescaDataSet()
            InhabilitarShowWindow()
            Cursor = Cursors.Default

            ' Shows successes against all processed rows, e.g. "3 of 5"; nothing shows when none
            ' succeeded.
            If contEnviados > 0 Then
                MsgBox("Se aplicó el proceso " & contEnviados & " de " & cont_Registr_Actual & " Registros", MsgBoxStyle.Information, "Enviados")
            End If

            If (strMsg_Regs_No_Procesador.Length > 0) Then
                Dim encabezadoBitacora As String = strConfigND_TCMOVIL
                Dim mensajeBitacora As String = "Empleados no integrados con exito: "
                LanzarBitacora(Me, encabezadoBitacora & mensajeBitacora & strMsg_Regs_No_Procesador, "Bitacora_ErrorInt")
            End If
        End If
    End Sub
    Private Sub tsbSeleccionarTodos_Click(sender As Object, e As EventArgs) Handles tsbSeleccionarTodos.Click
        ' Gives the grid focus before selecting all rows; hidden rows are not included in
        ' SelectedRows.
        dgvIntegrarEmpleados.[Select]()
        dgvIntegrarEmpleados.SelectAll()
    End Sub

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim AyudaTC As New RutasTempoAyuda
        AyudaTC.ruta_tempoayuda("Integracion_Empleados_movil", "Integran a los empleados que todavia no estan registrados en la Nube")
    End Sub
End Class
End Namespace
