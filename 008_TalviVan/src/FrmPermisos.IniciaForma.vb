' Loads the employee list for a permit-capture form, limited by the current user's authorization
' levels. IniciaForma drives startup in order: HabilitarPermisos_Anteriores_y_Posteriores sets the
' two permit flags, RefrescaDataSet runs one batched query into dsCatalogo, and
' LlenarGrid_Empleados copies dsCatalogo.Tables(0) into the employee grid. The flags, dsCatalogo
' and _fechaUltimoCorte are shared state that RestablecerControles reads later, so the flags must
' be set and the data set refreshed before the controls are reset. The remaining handlers route
' F3/F4/F5 keys and button clicks to ConsultaF3F4F5, focus the employee it returns, and set
' status-bar hints as controls gain focus.
Namespace TalviVan
Partial Public Class FrmPermisos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the multi-table result of the last RefrescaDataSet call and is Nothing before that.
    ''' Code here reads Tables(0) for employees and row 0 of Tables(4) for FechaUltimoCorte.
    ''' </summary>
    Private dsCatalogo As DataSet

    ''' <summary>
    ''' Returns the number of employees loaded into the grid, or -1 when the user holds neither
    ''' permit level or no employee rows come back. In both of those cases the grid and _fechaUltimoCorte
    ''' are left untouched.
    ''' </summary>
    Public Function IniciaForma() As Integer
        ' Assigning the function name sets the return value up front, so every path that skips the
        ' inner block returns -1.
        IniciaForma = -1 'Se devuelve la cantidad de empleados visualizados en la grilla
        ' The wait cursor covers the queries below and is reset to the default at the end of the
        ' function.
        Me.Cursor = Cursors.WaitCursor
        ' Must run first, because it resets and then sets both flags that the condition below and
        ' RefrescaDataSet's filter choice depend on.
        HabilitarPermisos_Anteriores_y_Posteriores()
        ' This is true when at least one of the two flags is set. With neither set, nothing is
        ' queried and dsCatalogo stays as it was.
        If Not (blnPermisosPosteriores = False And blnPermisosAnteriores = False) Then
            LimpiarCaptura()
            CrearEstructura_Permisos()
            ' Fills dsCatalogo, which the row count check below reads.
            RefrescaDataSet()

            If dsCatalogo.Tables(0).Rows.Count > 0 Then
                IniciaForma = dsCatalogo.Tables(0).Rows.Count
                ' ENCABEZADO_CHECADAS_CEDULAS is the Select filter on Tables(0), so the grid can
                ' show fewer rows than the count returned. For example, 50 rows with 40 matching
                ' returns 50 and shows 40.
                LlenarGrid_Empleados(ENCABEZADO_CHECADAS_CEDULAS)
                ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvEmpleados, CONFIGURACION_NUEVA_GRILLA_NUMEMP)
                ' Needs at least five tables and a non-null FechaUltimoCorte in the first row of
                ' the fifth table; CDate throws on DBNull.
                _fechaUltimoCorte = CDate(dsCatalogo.Tables(4).Rows(0)("FechaUltimoCorte"))
            End If
        End If

        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' The expression reduces to (WorkingHeight - Height + 54) / 2. For example, a height of 1040
    ''' and a form of 600 gives Top 247, and a width of 1920 with a form of 800 gives Left 560. The
    ''' Double result is converted to Integer on assignment.
    ''' </summary>
    Private Sub CentrarFormulario(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Top = (((Screen.PrimaryScreen.WorkingArea.Height + 27) - Me.Height) + 27) / 2
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2
    End Sub

    ''' <summary>
    ''' Returns the capture inputs to their defaults. Setting SelectedIndex to 0 needs each combo to
    ''' hold at least one item, or it throws.
    ''' </summary>
    Private Sub RestablecerControles(ByVal sender As Object, ByVal e As System.EventArgs)
        tsbSalir.Visible = False

        cmbEvento.SelectedIndex = 0
        cmbAplicar.SelectedIndex = 0
        ' Now includes the time of day, not only the date.
        dtpFecha.Value = Now
        dtpInicia.Value = Now
        dtpTermina.Value = Now
        txtObservaciones.Text = String.Empty
        txtObservacionLarga.Text = String.Empty
        lblOtorgante.Text = String.Empty
        ' With exactly one flag set, the matching message is shown. With neither set, the label
        ' keeps its previous text. Each branch reads dsCatalogo.Tables(4), so RefrescaDataSet must
        ' have run first.
        If blnPermisosPosteriores And blnPermisosAnteriores Then
            lblPermisosAnterioresPosteriores.Text = MENSAJE_USUARIO_REGISTRAR_PERMISOS_POSTERIORES_Y_ANTERIORES_INICIO & Format(dsCatalogo.Tables(4).Rows(0)("FechaUltimoCorte"), "d")
        ElseIf blnPermisosPosteriores And blnPermisosAnteriores = False Then
            lblPermisosAnterioresPosteriores.Text = MENSAJE_USUARIO_REGISTRAR_PERMISOS_POSTERIORES_INICIO & Format(dsCatalogo.Tables(4).Rows(0)("FechaUltimoCorte"), "d")
        ElseIf blnPermisosPosteriores = False And blnPermisosAnteriores Then
            lblPermisosAnterioresPosteriores.Text = MENSAJE_USUARIO_REGISTRAR_PERMISOS_ANTERIORES_INICIO & Format(dsCatalogo.Tables(4).Rows(0)("FechaUltimoCorte"), "d")
        End If

        dgvPermisosPorEmpleado.AccessibleDescription = String.Empty

        HabilitarMenuPermisos("FechaUltimoCorte")

        ' AcceptChanges marks every pending row in _dataTable as unchanged, so later RowState
        ' checks see no edits from before the reset.
        _dataTable.AcceptChanges()

        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)
        ' Focusing the grid raises GotFocus, which runs ValidarSeleccionEmpleados: an empty grid
        ' queues GENERAL_ENTER and a filled one clears the status text.
        dgvEmpleados.Focus()
    End Sub

    ''' <summary>
    ''' Turns Enter into Tab so Enter moves to the next control. F3, F4 and F5 act only while the
    ''' matching search button is both enabled and visible, and do the same thing as the click
    ''' handlers further down.
    ''' </summary>
    Private Sub ProcesarTeclasFuncion(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim intDevuelveIDEmpl As Integer
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyCode = Keys.F3 Then
            If btnBusquedaCodigoF3.Enabled And btnBusquedaCodigoF3.Visible Then
                intDevuelveIDEmpl = ConsultaF3F4F5(Me, STR_F3_BUSQUEDA_POR_CODIGO, True, ENCABEZADO_CHECADAS_BD.EMP.ToString)
                ' -999 is the value this code treats as no employee chosen, so focus stays where
                ' it was.
                If intDevuelveIDEmpl <> -999 Then
                    EnfocarEmpleadoEnGrid(dgvEmpleados, intDevuelveIDEmpl)
                End If
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            If btnBusquedaNombreF4.Enabled And btnBusquedaNombreF4.Visible Then
                intDevuelveIDEmpl = ConsultaF3F4F5(Me, STR_F4_BUSQUEDA_POR_NOMBRE, True, ENCABEZADO_CHECADAS_CEDULAS)
                If intDevuelveIDEmpl <> -999 Then
                    EnfocarEmpleadoEnGrid(dgvEmpleados, intDevuelveIDEmpl)
                End If
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            If btnBusquedaPinF5.Enabled And btnBusquedaPinF5.Visible Then
                intDevuelveIDEmpl = ConsultaF3F4F5(Me, STR_F5_BUSQUEDA_POR_PIN, True, ENCABEZADO_CHECADAS_BD.PIN.ToString)
                If intDevuelveIDEmpl <> -999 Then
                    EnfocarEmpleadoEnGrid(dgvEmpleados, intDevuelveIDEmpl)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Marking the carriage return as handled keeps the control from processing Enter as a typed
    ''' character, while the KeyDown handler above moves focus with Tab.
    ''' </summary>
    Private Sub BloquearEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Recomputes both flags from the authorization rows for gl_Ad.idUsuario. With no rows, both
    ''' flags stay False. Duplicate rows change nothing, and a user with rows for both levels gets
    ''' both flags.
    ''' </summary>
    Public Sub HabilitarPermisos_Anteriores_y_Posteriores()
        Dim strOBTENERDATOSCONTPAQ As String
        Dim dv_ObtenerVigenciaPermisos As DataView
        Dim strPermisosCortados As String
        ' Reset before the query so a repeat call reflects only the current rows and keeps no
        ' grant from an earlier call.
        blnPermisosPosteriores = False
        blnPermisosAnteriores = False
        strOBTENERDATOSCONTPAQ = SELECT_Extraccion(
                    CAMPOS_Permisos_SeleccionarVigenciaPermisos,
                    GENERAL_FROM & GENERAL_CORCHETE_IZQ & TABLA_PermisosGerentes & GENERAL_CORCHETE_DER & GENERAL_SIGNO_MAYOR_QUE & TABLA_Permisos_Autorizacion & GENERAL_CORCHETE_IZQ & gl_Ad.idUsuario,
                    GENERAL_CORCHETE_IZQ & CAMPO_Permisos_Autorizacion_nivel & GENERAL_CORCHETE_DER,
                    ini_Ad.NombreDelSistemaChecador)

        ' Wraps table 0 of the result in a view over current rows. GENERAL_SELECT is passed as
        ' both the row filter and the sort.
        dv_ObtenerVigenciaPermisos = New DataView(Obtener_dsDeSQL(strOBTENERDATOSCONTPAQ, CAMPO_Permisos_Autorizacion_nivel, CAMPO_Permisos_Autorizacion_nivel, CAMPO_Permisos_Autorizacion_nivel, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True).Tables(0), GENERAL_SELECT, GENERAL_SELECT, DataViewRowState.CurrentRows)
        If dv_ObtenerVigenciaPermisos.Count > 0 Then
            For int As Integer = 0 To dv_ObtenerVigenciaPermisos.Count - 1
                ' Trim and ToUpper keep padding or letter case in the stored level from blocking a
                ' match against the level constants.
                strPermisosCortados = dv_ObtenerVigenciaPermisos(int)(CAMPO_Permisos_Autorizacion_nivel).ToString.Trim.ToUpper
                ' Values that match neither constant are ignored.
                Select Case strPermisosCortados
                    Case PERMISO_NIVEL_1
                        blnPermisosPosteriores = True
                    Case PERMISO_NIVEL_0
                        blnPermisosAnteriores = True
                End Select
            Next
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds _dataView from one of two systems, extends _filtroEmpleados according to the flags,
    ''' joins several SELECT pieces into one batch, runs it into dsCatalogo and caches the cutoff
    ''' date.
    ''' </summary>
    Public Sub RefrescaDataSet()

        Dim StrQueryCatalogoNuevo As String
        ' PerteneceAContpaq chooses the source: the payroll system, or the checker system limited
        ' to the company code in IdEmpresaRegistradaSeleccionada.
        If gl_Ad.PerteneceAContpaq Then
            _dataView = New DataView(Obtener_dsDeSQL(CAMPOS_Checadas_SELECT_ConsultaGridEmpleados, GENERAL_FROM & GENERAL_CORCHETE_IZQ & TABLA_Colaboradores & GENERAL_CORCHETE_DER, CAMPO_EMP_Completo, CAMPO_EMP_Completo, ini_Ad.NombreDelSistemaDeNominas, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), GENERAL_SELECT, GENERAL_SELECT, DataViewRowState.CurrentRows)
        Else
            _dataView = New DataView(Obtener_dsDeSQL(CAMPOS_CHECADAS_COMPLETA_SELECT, GENERAL_FROM & GENERAL_CORCHETE_IZQ & TABLA_Colaboradores & GENERAL_CORCHETE_DER, CAMPO_EMP_Completo & GENERAL_WHERE & GENERAL_CORCHETE_IZQ & CAMPO_EMP_CodigoEmpresa & GENERAL_CORCHETE_DER & GENERAL_IGUAL & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoderFive.Decode(1009892783, 101283026, 939171292), CAMPO_EMP_Completo, ini_Ad.NombreDelSistemaChecador, gl_Ad.BaseDeDatosSeleccionada, True).Tables(0), GENERAL_SELECT, GENERAL_SELECT, DataViewRowState.CurrentRows)
        End If

        ' Only the one-flag cases append a restriction; with both flags set, the filter is left as
        ' is. _filtroEmpleados is appended to, not reassigned, so its text grows with each call.
        If blnPermisosPosteriores And blnPermisosAnteriores = False Then
            _filtroEmpleados &= SQL_Permisos_HabilitarSoloPermisosAnteriores
        ElseIf blnPermisosPosteriores = False And blnPermisosAnteriores Then
            _filtroEmpleados &= SQL_Permisos_HabilitarSoloPermisosPosteriores
        End If

        StrQueryCatalogoNuevo = String.Empty

        ' The batch starts with SQL_Permisos_SeleccionarRegistradoRFC, and the later pieces are
        ' joined to it with GENERAL_UNION.
        StrQueryCatalogoNuevo = SQL_Permisos_SeleccionarRegistradoRFC

        'OBTIENE EMPLEADOS ->
        StrQueryCatalogoNuevo &= GENERAL_UNION
        ' Employees of the selected company, with gl_Ad.QueryEmpleados spliced directly into the
        ' WHERE text.
        StrQueryCatalogoNuevo &= SELECT_Extraccion(
                                                        CAMPOS_CATALOGO_NUEVO,
                                                        GENERAL_FROM & GENERAL_CORCHETE_IZQ & TABLA_Colaboradores & GENERAL_CORCHETE_DER & GENERAL_WHERE & GENERAL_CORCHETE_IZQ & CAMPO_EMP_CodigoEmpresa & GENERAL_CORCHETE_DER & GENERAL_IGUAL & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringDecoderFive.Decode(1112498482, 101280434, 939171314) & gl_Ad.QueryEmpleados & ResourceStringDecoderFive.Decode(1238300601, 101280492, 939171254),
                                                        CAMPO_EMP_Completo_Ordenado,
                                                        ini_Ad.NombreDelSistemaChecador)


        'OBTIENE EMPLEADOS <-
        StrQueryCatalogoNuevo &= GENERAL_UNION

        ' _filtroEmpleados is passed as the FROM/WHERE argument, so the flag-based restriction
        ' from above takes effect in this piece.
        StrQueryCatalogoNuevo &= SELECT_Extraccion(
                                                CAMPOS_PermisosGerentes_Directorios,
                                                _filtroEmpleados,
                                                ResourceStringDecoderFive.Decode(2057030404, 101280626, 939171232),
                                                ini_Ad.NombreDelSistemaChecador
                                                    )

        ' The trailing pieces complete the batch. Code in this class then reads Tables(0) and
        ' Tables(4) from the result by position.
        StrQueryCatalogoNuevo &= ResourceStringDecoderFive.Decode(1594003501, 101280620, 939171318)
        StrQueryCatalogoNuevo &= SELECT_Extraccion(ResourceStringDecoderFive.Decode(272819559, 101280700, 939171264), ResourceStringDecoderFive.Decode(1276165660, 101280700, 939171312), ResourceStringDecoderFive.Decode(1173010061, 101280700, 939171312), ini_Ad.NombreDelSistemaChecador)
        StrQueryCatalogoNuevo &= ResourceStringDecoderFive.Decode(1191146872, 101280694, 939171318)
        StrQueryCatalogoNuevo &= SELECT_Extraccion(ResourceStringDecoderFive.Decode(1953678730, 101280766, 939171272), ResourceStringDecoderFive.Decode(1908186531, 101279792, 939171262), ResourceStringDecoderFive.Decode(1853843057, 101279792, 939171312), ini_Ad.NombreDelSistemaChecador)
        StrQueryCatalogoNuevo &= ResourceStringDecoderFive.Decode(216438887, 101279788, 939171316)
        StrQueryCatalogoNuevo &= ResourceStringDecoderFive.Decode(405790890, 101279852, 939171248)


        ' Cleared before refilling, so if Obtener_dsDeSQL throws, dsCatalogo is left as Nothing rather
        ' than holding the previous data.
        dsCatalogo = Nothing
        dsCatalogo = Obtener_dsDeSQL(StrQueryCatalogoNuevo, TABLA_Checadas, TABLA_Checadas, TABLA_Checadas, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Set here as well as in IniciaForma, so a caller that runs only RefrescaDataSet still
        ' gets the cutoff date. It needs a non-null value in row 0 of Tables(4).
        _fechaUltimoCorte = CDate(dsCatalogo.Tables(4).Rows(0)("FechaUltimoCorte"))
    End Sub

    ''' <summary>
    ''' pFiltro is a DataTable.Select filter expression applied to dsCatalogo.Tables(0). Only the five
    ''' listed columns are copied into a fresh table, and each call replaces the grid's data source.
    ''' </summary>
    Public Sub LlenarGrid_Empleados(ByVal pFiltro As String)
        Dim objRow, objnwrow As DataRow
        Dim dt_Aux As DataTable
        Dim objBindigSRc As BindingSource

        dt_Aux = New DataTable
        dt_Aux.Columns.Clear()
        dt_Aux.Columns.Add(New DataColumn(CAMPO_EMP_CodigoEmpleado, GetType(String)))
        dt_Aux.Columns.Add(New DataColumn(CAMPO_EMP_Nombre, GetType(String)))
        dt_Aux.Columns.Add(New DataColumn(CAMPO_EMP_ApPaterno, GetType(String)))
        ' Status is typed Integer, so each source value must convert to an integer or the row
        ' assignment throws.
        dt_Aux.Columns.Add(New DataColumn(CAMPO_EMP_Status, GetType(Integer)))
        dt_Aux.Columns.Add(New DataColumn(CAMPO_EMP_Completo, GetType(String)))

        dt_Aux.Rows.Clear()

        ' Select returns the rows matching pFiltro in table order, and only the five columns
        ' declared above are copied.
        For Each objRow In dsCatalogo.Tables(0).Select(pFiltro)
            objnwrow = dt_Aux.NewRow
            objnwrow(CAMPO_EMP_CodigoEmpleado) = objRow(CAMPO_EMP_CodigoEmpleado)
            objnwrow(CAMPO_EMP_Nombre) = objRow(CAMPO_EMP_Nombre)
            objnwrow(CAMPO_EMP_ApPaterno) = objRow(CAMPO_EMP_ApPaterno)
            objnwrow(CAMPO_EMP_Status) = objRow(CAMPO_EMP_Status)
            objnwrow(CAMPO_EMP_Completo) = objRow(CAMPO_EMP_Completo)
            dt_Aux.Rows.Add(objnwrow)
        Next

        ' A new BindingSource is made on each call, so the grid never keeps bindings from an
        ' earlier fill.
        objBindigSRc = New BindingSource
        objBindigSRc.DataSource = dt_Aux
        dgvEmpleados.DataSource = objBindigSRc
        ' The placeholder text stays only when the grid has no rows; otherwise it is replaced by
        ' the count, for example 40.
        tsslNumEmpleadosRegs.Text = STR_NO_EMPLEADOS_CON_CHECADAS
        If dgvEmpleados.RowCount > 0 Then
            tsslNumEmpleadosRegs.Text = dgvEmpleados.RowCount
        End If
        ColorearGRILLA(dgvEmpleados, Color.White, Color.Lavender)

    End Sub

    ''' <summary>
    ''' With no rows, GENERAL_ENTER is queued instead of clearing the status text.
    ''' </summary>
    Private Sub ValidarSeleccionEmpleados(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEmpleados.GotFocus
        If dgvEmpleados.RowCount = 0 Then
            System.Windows.Forms.SendKeys.Send(GENERAL_ENTER)
        Else
            tsslMensaje.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' With rows present, the status bar prompts for a permit to update; an empty grid queues
    ''' GENERAL_ENTER instead.
    ''' </summary>
    Private Sub ValidarPermisosPorEmpleado(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPermisosPorEmpleado.GotFocus
        If dgvPermisosPorEmpleado.RowCount = 0 Then
            System.Windows.Forms.SendKeys.Send(GENERAL_ENTER)
        Else
            tsslMensaje.Text = MENSAJE_USUARIO_TSSL_SELECCIONA_PERMISOS_PARA_ACTUALIZAR
        End If
    End Sub

    ''' <summary>
    ''' Any of these text boxes hands focus straight to cmbEvento, so keyboard navigation never
    ''' stops on them.
    ''' </summary>
    Private Sub EnfocarEvento(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt3.GotFocus, _
    txt1.GotFocus, _
    txt2.GotFocus, _
    txt0.GotFocus, _
    txt4.GotFocus, _
    txt5.GotFocus
        cmbEvento.Focus()
    End Sub

    ''' <summary>
    ''' Each of these GotFocus handlers only swaps the status-bar hint. None clears it on leave, so
    ''' the text stays until another handler writes tsslMensaje.
    ''' </summary>
    Private Sub dtpInicia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInicia.GotFocus
        tsslMensaje.Text = MENSAJE_USUARIO_FINAL_LOS_PERMISOS_SE_REFLEJAN_EN_PERMISOS
    End Sub

    Private Sub dtpTermina_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpTermina.GotFocus
        tsslMensaje.Text = MENSAJE_USUARIO_ESTE_PERMISO_SE_APLICA_EN_DIAS_DE_DESCANSO
    End Sub

    Private Sub cmbAplicar_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAplicar.GotFocus
        tsslMensaje.Text = MENSAJE_USUARIO_CMB_DIAS_DE_DESCANSO
    End Sub

    Private Sub btnBusquedaCodigoF3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusquedaCodigoF3.GotFocus
        tsslMensaje.Text = MENSAJE_USUARIO_BOTON_BUSQUEDA
    End Sub

    Private Sub btnBusquedaNombreF4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusquedaNombreF4.GotFocus
        tsslMensaje.Text = MENSAJE_USUARIO_BOTON_BUSQUEDA
    End Sub

    Private Sub cmbEvento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEvento.GotFocus
        tsslMensaje.Text = MENSAJE_USUARIO_CMB_TIPO_PERMISO
    End Sub

    Private Sub EnviarTeclaAvance(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtObservacionLarga.GotFocus
        ' Queues four GENERAL_SHIFT_UP keystrokes each time the long-observation box gains focus.
        SendKeys.Send(GENERAL_SHIFT_UP & GENERAL_SHIFT_UP & GENERAL_SHIFT_UP & GENERAL_SHIFT_UP)
    End Sub

    ''' <summary>
    ''' Same search as F3, without the Enabled and Visible check, because a click can only reach an
    ''' enabled button.
    ''' </summary>
    Private Sub BuscarEmpleadoPorCodigo(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusquedaCodigoF3.Click
        Dim intDevuelveIDEmpl As Integer

        intDevuelveIDEmpl = ConsultaF3F4F5(Me, STR_F3_BUSQUEDA_POR_CODIGO, True, ENCABEZADO_CHECADAS_BD.EMP.ToString)
        If intDevuelveIDEmpl <> -999 Then
            EnfocarEmpleadoEnGrid(dgvEmpleados, intDevuelveIDEmpl)
        End If
    End Sub

    Private Sub BuscarEmpleadoPorNombre(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusquedaNombreF4.Click
        Dim intDevuelveIDEmpl As Integer

        intDevuelveIDEmpl = ConsultaF3F4F5(Me, STR_F4_BUSQUEDA_POR_NOMBRE, True, ENCABEZADO_CHECADAS_CEDULAS)
        If intDevuelveIDEmpl <> -999 Then
            EnfocarEmpleadoEnGrid(dgvEmpleados, intDevuelveIDEmpl)
        End If
    End Sub

    Private Sub BuscarEmpleadoPorPin(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBusquedaPinF5.Click
        Dim intDevuelveIDEmpl As Integer

        intDevuelveIDEmpl = ConsultaF3F4F5(Me, STR_F5_BUSQUEDA_POR_PIN, True, ENCABEZADO_CHECADAS_BD.PIN.ToString)
        If intDevuelveIDEmpl <> -999 Then
            EnfocarEmpleadoEnGrid(dgvEmpleados, intDevuelveIDEmpl)
        End If
    End Sub

End Class
End Namespace
