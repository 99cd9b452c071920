Namespace TalviVan
Partial Public Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form

#Region "Evento para el componente que filtra a los empleados"

    ''' <summary>
    ''' Opens the query viewer loaded with every employee, reads back the chosen name and id, turns
    ''' the id into a single-employee SQL fragment, and reloads the permits. Because the viewer is
    ''' shown modally, the lines after ShowDialog only run once the user has closed it.
    ''' </summary>
    Private Sub OnSelectEmployeeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSoloAlEmpleado.Click

        Dim cwAreas As New FrmVisorDeConsultas

        cwAreas.strTipoExtraccionSELECT = String.Empty
        cwAreas.TipoFiltro = "T"

        ' LoadAllEmployees ignores both filter fields, so this picker always lists the whole
        ' employee table. It also overwrites _consultaEmpleados as a side effect.
        cwAreas.dtConsulta = LoadAllEmployees()

        cwAreas.IniciaForma(ini_Ad.NombreDelSistemaChecador,
                            ini_Ad.BaseDatosInstanciaTalviVan, True,
                            ResourceStringLoaderFour.DecodeString(1489812702, 443861861, 867678605))

        cwAreas.ShowDialog()

        LblSoloAlEmpleado.Text = IIf(cwAreas.NombreEmpleadoRetorno Is Nothing, "TODOS", cwAreas.NombreEmpleadoRetorno)

        ' The returned id is kept in _idEmpleadoSeleccionado, and only a value above zero counts
        ' as a selection.
        _idEmpleadoSeleccionado = cwAreas.ParametroDeRetorno

        ' For example, id 42 gives "AND C002.ID01C002_EMPL = 42". Zero or a negative id empties
        ' the fragment, so BuildEmployeeQuery falls back to a branch without the single-employee
        ' condition.
        If _idEmpleadoSeleccionado > 0 Then
            _filtroSoloEmpleado = "AND C002.ID01C002_EMPL = " & _idEmpleadoSeleccionado
        Else
            _filtroSoloEmpleado = String.Empty
        End If

        ' Reloading here makes the grid reflect the new single-employee fragment straight away.
        LoadPermisos()

    End Sub

#End Region

#Region "Eventos para Filtra Empleados"

    ''' <summary>
    ''' The toolbar button opens the filter form without asking it to focus any particular field.
    ''' </summary>
    Private Sub tsbFiltroEmpleados_Click(sender As Object, e As EventArgs) Handles tsbFiltroEmpleados.Click

        OpenFilterForm("")

    End Sub

    ''' <summary>
    ''' Builds the employee list from the current filter fragments. The viewer opens only if that
    ''' list has rows; otherwise an information message is shown.
    ''' </summary>
    Private Sub OnViewQueryClick(sender As Object, e As EventArgs) Handles tsbEmpleadosSegunFiltro.Click

        Dim frmConsulta As New FrmVisorDeConsultas

        frmConsulta.strTipoExtraccionSELECT = String.Empty
        frmConsulta.dtConsulta = LoadFilteredEmployees()

        If frmConsulta.dtConsulta.Rows.Count > 0 Then

            frmConsulta.IniciaForma(ini_Ad.NombreDelSistemaChecador,
                                    ini_Ad.BaseDatosInstanciaTalviVan, False,
                                    ResourceStringLoaderFour.DecodeString(2031836281, 443861637, 867678605))

            frmConsulta.ShowDialog()
            ' Returning here keeps the no-results message below from appearing after the viewer
            ' closes.
            Return

        End If

        MsgBox(ResourceStringLoaderFour.DecodeString(2076601180, 443861539, 867678675), MsgBoxStyle.Information,
               ResourceStringLoaderFour.DecodeString(1126548754, 443861523, 867678621))

    End Sub

    ''' <summary>
    ''' Passing "Departamento" asks the filter form to put the focus on its department field when it
    ''' opens.
    ''' </summary>
    Private Sub LblDepartamentoSeleccionado_Click(sender As Object, e As EventArgs) Handles LblDepartamentoSeleccionado.Click

        OpenFilterForm("Departamento")

    End Sub

    ''' <summary>
    ''' All the other filter labels share this handler and open the form with no focus field.
    ''' </summary>
    Private Sub LblFiltroSeleccionado_Click(sender As Object, e As EventArgs) Handles LblCentroCostoSeleccionado.Click,
                                                                          LblAreaSeleccionada.Click,
                                                                          LblTiposDeHorarioSeleccionado.Click,
                                                                          LblPuestoSeleccionado.Click,
                                                                          LblTipoEmpleadoSeleccionado.Click,
                                                                          LblTipoPeriodoSeleccionado.Click,
                                                                          LblHorarioSeleccionado.Click

        OpenFilterForm("")

    End Sub

#End Region

#Region "Detecta cambios en los filtros"

#End Region


#Region "Funciones para Filtrar Empleados"

    ''' <summary>Función que continene la logica para desplegar la forma de selección de empleados</summary>
    ''' <param name="pCampoDelFoco">Campo sobre el que se colocará el foco despue de que se haya cargado el formulario</param>
    Private Sub OpenFilterForm(ByVal pCampoDelFoco As String)

        ' Seeds the filter form with the eight label texts, shows it modally, copies its values
        ' back into the labels, and turns its strFiltro into _filtroEmpleados before reloading the
        ' permits. Any exception is passed to LanzarFormaDeExcepciones.
        Dim frmFiltroEmpleados As FrmFiltraEmpleados

        Try

            Cursor = Cursors.WaitCursor

            ' DoEvents lets the wait cursor appear before the filter form is built.
            My.Application.DoEvents()

            frmFiltroEmpleados = New FrmFiltraEmpleados

            With frmFiltroEmpleados

                ' tsbEstado is disabled, and strEstado gets a fixed value instead of a label text,
                ' so no label on this form carries that setting.
                .tsbEstado.Enabled = False

                .strCampoDelFoco = pCampoDelFoco

                ' The label texts are the only place this form keeps the filter choices, so they
                ' are passed in to make the dialog reopen with the previous selections.
                .strTipoPeriodo = LblTipoPeriodoSeleccionado.Text
                .strArea = LblAreaSeleccionada.Text
                .strCentroCosto = LblCentroCostoSeleccionado.Text
                .strDepartamento = LblDepartamentoSeleccionado.Text
                .strPuesto = LblPuestoSeleccionado.Text
                .strTipoEmpleado = LblTipoEmpleadoSeleccionado.Text
                .strTiposDeHorario = LblTiposDeHorarioSeleccionado.Text
                .strHorario = LblHorarioSeleccionado.Text

                .strEstado = ResourceStringLoaderFour.DecodeString(1772812262, 443862791, 867678593)

                ' IniciarForma is called only after every input property has been set, and before
                ' ShowDialog.
                .IniciarForma()

                My.Application.DoEvents()

                .ShowDialog(Me)

                ' Copying the values back after the dialog closes keeps the labels and the next
                ' OpenFilterForm call in step with what the user picked.
                LblTipoPeriodoSeleccionado.Text = .strTipoPeriodo
                LblAreaSeleccionada.Text = .strArea
                LblCentroCostoSeleccionado.Text = .strCentroCosto
                LblDepartamentoSeleccionado.Text = .strDepartamento
                LblPuestoSeleccionado.Text = .strPuesto
                LblTipoEmpleadoSeleccionado.Text = .strTipoEmpleado
                LblTiposDeHorarioSeleccionado.Text = .strTiposDeHorario
                LblHorarioSeleccionado.Text = .strHorario

                ' "NADA" clears the employee filter. A non-empty value is rewritten by eight
                ' chained Replace calls. An empty strFiltro matches neither test, so
                ' _filtroEmpleados keeps its previous value.
                If .strFiltro = "NADA" Then
                    _filtroEmpleados = String.Empty

                ElseIf .strFiltro.Length > 0 Then

                    _filtroEmpleados = .strFiltro.Replace(ResourceStringLoaderFour.DecodeString(1508489866, 443862875, 867678639), ResourceStringLoaderFour.DecodeString(1613848359, 443862705, 867678635)).
                        Replace(ResourceStringLoaderFour.DecodeString(1137465455, 443862695, 867678619), ResourceStringLoaderFour.DecodeString(381154547, 443862763, 867678649)).
                        Replace(ResourceStringLoaderFour.DecodeString(1139033364, 443862725, 867678631), ResourceStringLoaderFour.DecodeString(336323721, 443862565, 867678637)).
                        Replace(ResourceStringLoaderFour.DecodeString(78302653, 443862531, 867678611), ResourceStringLoaderFour.DecodeString(495314859, 443862649, 867678603)).
                        Replace(ResourceStringLoaderFour.DecodeString(2094892201, 443862639, 867678619), ResourceStringLoaderFour.DecodeString(317068864, 443862629, 867678603)).
                        Replace(ResourceStringLoaderFour.DecodeString(1252967650, 443862457, 867678633), ResourceStringLoaderFour.DecodeString(511686231, 443862437, 867678609)).
                        Replace(ResourceStringLoaderFour.DecodeString(954232580, 443862421, 867678621), ResourceStringLoaderFour.DecodeString(1147292232, 443862413, 867678597)).
                        Replace(ResourceStringLoaderFour.DecodeString(969666444, 443862491, 867678627), ResourceStringLoaderFour.DecodeString(741190677, 443862305, 867678651))
                End If

                ' The form is disposed only after every property has been read back from it.
                .Dispose()
                Cursor = Cursors.Default

                ' LoadPermisos runs inside the Try, so an error while loading is reported by the
                ' same handler.
                LoadPermisos()

            End With

        Catch ex As Exception

            LanzarFormaDeExcepciones(ex, ResourceStringLoaderFour.DecodeString(673992485, 443862305, 867678605))

        End Try

    End Sub

    ''' <summary>
    ''' Picks one of four query texts, depending on which of _filtroEmpleados and
    ''' _filtroSoloEmpleado are empty. The conditions test "= 0" or "&gt; 0" on each length, so
    ''' exactly one branch applies. gl_Ad.QueryEmpleados is appended in all four.
    ''' </summary>
    Private Function BuildEmployeeQuery() As String

        Dim strQueryFiltrosAplicados As String = String.Empty

        ' With both fragments empty, the table name is the selected company id followed by
        ' "_DC002". For example, company "E1" reads from E1_DC002, with rows ordered by employee
        ' id.
        If _filtroEmpleados.Length = 0 And _filtroSoloEmpleado.Length = 0 Then
            strQueryFiltrosAplicados = "SELECT C002.ID01C002_EMPL, C002.TXT07C002_EMPL FROM " &
                                                      gl_Ad.IdEmpresaRegistradaSeleccionada & "_DC002 C002 WHERE 1=1" &
                                                      gl_Ad.QueryEmpleados & " ORDER BY C002.ID01C002_EMPL"
        End If

        If _filtroEmpleados.Length > 0 And _filtroSoloEmpleado.Length = 0 Then
            strQueryFiltrosAplicados = ResourceStringLoaderFour.DecodeString(1588033983, 443863029, 867678595) & _filtroEmpleados &
                                      ResourceStringLoaderFour.DecodeString(1568319950, 443863031, 867678607) &
                                      gl_Ad.QueryEmpleados & ResourceStringLoaderFour.DecodeString(602150530, 443862833, 867678647)
        End If

        If _filtroEmpleados.Length = 0 And _filtroSoloEmpleado.Length > 0 Then
            strQueryFiltrosAplicados = ResourceStringLoaderFour.DecodeString(1092298667, 443862831, 867678595) & _filtroSoloEmpleado &
                                      ResourceStringLoaderFour.DecodeString(1925046766, 443862817, 867678607) &
                                      gl_Ad.QueryEmpleados
        End If

        ' When both fragments are present, both are inserted, so the result is narrowed by the
        ' filter form's conditions and the single employee together.
        If _filtroEmpleados.Length > 0 And _filtroSoloEmpleado.Length > 0 Then
            strQueryFiltrosAplicados = ResourceStringLoaderFour.DecodeString(2101659118, 443862815, 867678595) & _filtroEmpleados &
                                        ResourceStringLoaderFour.DecodeString(1060717498, 443862793, 867678599) & _filtroSoloEmpleado &
                                        ResourceStringLoaderFour.DecodeString(1793153959, 443862795, 867678607) &
                                        gl_Ad.QueryEmpleados
        End If

        ' The result is returned by assigning to the function name. It stays String.Empty only if
        ' no branch were taken.
        BuildEmployeeQuery = strQueryFiltrosAplicados

    End Function

    ''' <summary>
    ''' Concatenates fixed text pieces with the start and end date pickers, each formatted with its
    ''' own pattern string.
    ''' </summary>
    Private Function BuildDateRangeText() As String

        Dim strQuery As String = String.Empty

        Return ResourceStringLoaderFour.DecodeString(1037635503, 443861127, 867678673) &
               Format(dtpFechaInicial.Value, ResourceStringLoaderFour.DecodeString(1046089462, 443861239, 867678621)) &
               ResourceStringLoaderFour.DecodeString(588305731, 443861015, 867678701) &
               Format(dtpFechaFinal.Value, ResourceStringLoaderFour.DecodeString(681975084, 443860999, 867678621)) &
               ResourceStringLoaderFour.DecodeString(2075562221, 443861113, 867678607)

    End Function

    Private Function LoadFilteredEmployees() As DataTable

        _consultaEmpleados = BuildEmployeeQuery()

        Return EjecutaConsulta(SeleccionaQuery("CTS_0057").Replace("@1", _consultaEmpleados), Nothing, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0)

    End Function

    ''' <summary>
    ''' The query text matches the both-empty branch of BuildEmployeeQuery, so the current filters
    ''' have no effect here.
    ''' </summary>
    Private Function LoadAllEmployees() As DataTable

        _consultaEmpleados = "SELECT C002.ID01C002_EMPL, C002.TXT07C002_EMPL FROM " & gl_Ad.IdEmpresaRegistradaSeleccionada &
                                   "_DC002" &
                                       " C002 WHERE 1=1 " & gl_Ad.QueryEmpleados & " ORDER BY C002.ID01C002_EMPL"

        Return EjecutaConsulta(SeleccionaQuery("CTS_0057").Replace("@1", _consultaEmpleados), Nothing,
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan).Tables(0)

    End Function

    ''' <summary>
    ''' Combines two independent pairs of menu checks. The pay-type pair assigns strFiltro and the
    ''' active/inactive pair appends to it. Each pair covers all four check combinations, so the
    ''' result is always exactly one piece from each pair, pay-type first.
    ''' </summary>
    Private Function BuildPermitStatusFilter() As String

        Dim strFiltro As String = String.Empty

        If Not tsmiPermisoConGoce.Checked And Not tsmiPermisoSinGoce.Checked Then
            strFiltro = ResourceStringLoaderFour.DecodeString(624776552, 443864569, 867678653)
        End If

        If Not tsmiPermisoConGoce.Checked And tsmiPermisoSinGoce.Checked Then
            strFiltro = ResourceStringLoaderFour.DecodeString(1513472923, 443864343, 867678691)
        End If

        If tsmiPermisoConGoce.Checked And Not tsmiPermisoSinGoce.Checked Then
            strFiltro = ResourceStringLoaderFour.DecodeString(1048074295, 443864229, 867678691)
        End If

        If tsmiPermisoConGoce.Checked And tsmiPermisoSinGoce.Checked Then
            strFiltro = ResourceStringLoaderFour.DecodeString(1933072985, 443864139, 867678555)
        End If

        ' "&=" here relies on the pay-type block above having already set strFiltro.
        If tsmiActivas.Checked And Not tsmiInactivas.Checked Then
            strFiltro &= ResourceStringLoaderFour.DecodeString(1964972393, 443861927, 867678625)
        End If

        If Not tsmiActivas.Checked And tsmiInactivas.Checked Then
            strFiltro &= ResourceStringLoaderFour.DecodeString(826725663, 443862003, 867678625)
        End If

        If Not tsmiActivas.Checked And Not tsmiInactivas.Checked Then
            strFiltro &= ResourceStringLoaderFour.DecodeString(519199467, 443861963, 867678629)
        End If

        If tsmiActivas.Checked And tsmiInactivas.Checked Then
            strFiltro &= ResourceStringLoaderFour.DecodeString(551943209, 443861877, 867678679)
        End If

        BuildPermitStatusFilter = strFiltro

    End Function

#End Region


    ''' <summary>
    ''' Sorting reorders the rows, so the alternating White/Lavender colouring is applied again. An
    ''' empty grid is skipped.
    ''' </summary>
    Private Sub dgvPermisos_Sorted(sender As Object, e As EventArgs) Handles dgvPermisos.Sorted

        If dgvPermisos.Rows.Count > 0 Then
            ColorearGRILLA(dgvPermisos, Color.White, Color.Lavender)
        End If

    End Sub

#Region "Graba Permisos por HORAS"

    ''' <summary>
    ''' Builds one batch of SQL text that starts with a statement setting LOG01C009_HRRS to 3, adds
    ''' a block for every grid row, and runs it all in a single Ejecutar_Afectacion call. The
    ''' permits are reloaded afterwards.
    ''' </summary>
    Private Sub OnApplyPermitsClick(sender As Object, e As EventArgs) Handles tsbGrabar.Click

        Dim strSQL As String = String.Empty

        strSQL &= ResourceStringLoaderFour.DecodeString(1747098665, 443866337, 867678641)
        strSQL &= " SET LOG01C009_HRRS = 3 "

        Dim DVwGrilla As New DataView(dgvPermisos.DataSource, "ID01C009_CHKD <> '0'", "ID01C009_CHKD", DataViewRowState.CurrentRows)

        For Each dgvRow As DataGridViewRow In dgvPermisos.Rows

            ' A row takes the first branch if its Selecciona cell is checked or its Activado cell
            ' reads "0". For example, an unchecked row with Activado "1" goes to the Else branch.
            If Convert.ToBoolean(dgvRow.Cells("Selecciona").Value) = True OrElse Convert.ToString(dgvRow.Cells("Activado").Value) = "0" Then

                ' Cell values are pasted into the text as they are, while the two date or time
                ' cells go through Format with their own pattern strings.
                strSQL += ResourceStringLoaderFour.DecodeString(1784357636, 443864017, 867678489) &
                          dgvRow.Cells(ResourceStringLoaderFour.DecodeString(552770921, 443864023, 867678603)).Value &
                          ResourceStringLoaderFour.DecodeString(2059235428, 443863847, 867678653) &
                          Format(dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1733248581, 443863827, 867678593)).Value, ResourceStringLoaderFour.DecodeString(410911967, 443863935, 867678609)) &
                          ResourceStringLoaderFour.DecodeString(337644851, 443863875, 867678649) &
                          Format(dgvRow.Cells(ResourceStringLoaderFour.DecodeString(802273999, 443863729, 867678595)).Value, ResourceStringLoaderFour.DecodeString(567758423, 443863709, 867678609)) &
                          ResourceStringLoaderFour.DecodeString(1420129940, 443863797, 867678629) &
                          dgvRow.Cells(ResourceStringLoaderFour.DecodeString(2101619033, 443863769, 867678617)).Value &
                          ResourceStringLoaderFour.DecodeString(21652786, 443863601, 867678629) &
                          ResourceStringLoaderFour.DecodeString(973656811, 443863605, 867678601)

                strSQL &= ResourceStringLoaderFour.DecodeString(778114027, 443863591, 867678623)
                strSQL &= ResourceStringLoaderFour.DecodeString(1459277067, 443863633, 867678663)

                ' This second block for the same row also includes the current user id from
                ' gl_Ad.idUsuario.
                strSQL += ResourceStringLoaderFour.DecodeString(1274116378, 443863469, 867678625) &
                          dgvRow.Cells(ResourceStringLoaderFour.DecodeString(2002092423, 443863459, 867678603)).Value &
                          ResourceStringLoaderFour.DecodeString(242320912, 443863449, 867678603) &
                          Format(dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1196149125, 443863445, 867678593)).Value, ResourceStringLoaderFour.DecodeString(1255598730, 443863537, 867678609)) &
                          ResourceStringLoaderFour.DecodeString(1309192401, 443863529, 867678597) &
                          Format(dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1956528909, 443863527, 867678595)).Value, ResourceStringLoaderFour.DecodeString(963630785, 443863491, 867678609)) &
                          ResourceStringLoaderFour.DecodeString(573517723, 443863355, 867678597) &
                          dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1987248591, 443863343, 867678617)).Value &
                          ResourceStringLoaderFour.DecodeString(1680989664, 443863335, 867678597) &
                          dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1764425407, 443863315, 867678593)).Value &
                          ResourceStringLoaderFour.DecodeString(1611737719, 443863305, 867678603) &
                          gl_Ad.idUsuario &
                          ResourceStringLoaderFour.DecodeString(260910136, 443863403, 867678639) &
                          ResourceStringLoaderFour.DecodeString(1775209646, 443863407, 867678601)

                strSQL &= ResourceStringLoaderFour.DecodeString(1300127305, 443863289, 867678695)
                strSQL &= ResourceStringLoaderFour.DecodeString(320925253, 443863283, 867678599)

            Else

                ' String.Format fills its four placeholders from this row's cells, two of them
                ' formatted first.
                strSQL &= String.Format(ResourceStringLoaderFour.DecodeString(581914566, 443865027, 867678397),
                                        dgvRow.Cells(ResourceStringLoaderFour.DecodeString(840005683, 443864889, 867678603)).Value,
                                        Format(dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1173248173, 443864885, 867678593)).Value, ResourceStringLoaderFour.DecodeString(876210663, 443864849, 867678609)),
                                        Format(dgvRow.Cells(ResourceStringLoaderFour.DecodeString(1724353941, 443864847, 867678595)).Value, ResourceStringLoaderFour.DecodeString(1488878606, 443864939, 867678609)),
                                        dgvRow.Cells(ResourceStringLoaderFour.DecodeString(321279345, 443864927, 867678617)).Value) &
                          ResourceStringLoaderFour.DecodeString(1272030835, 443864915, 867678601)

                strSQL &= ResourceStringLoaderFour.DecodeString(715308827, 443864827, 867678677)

            End If

        Next

        ' This condition is appended once, after all rows, not once per row.
        strSQL &= vbCrLf & vbTab & " AND ID01C009_HRRS <> '@ID01'" & vbCrLf

        ' A returned count above zero is treated as success. Zero or less shows the failure
        ' message.
        If Ejecutar_Afectacion(strSQL,
                               ini_Ad.NombreDelSistemaChecador,
                               ini_Ad.BaseDatosInstanciaTalviVan,
                               ResourceStringLoaderFour.DecodeString(1535567592, 443864791, 867678601), False) > 0 Then

            MsgBox("Se han Restaurado los Permisos por HORAS." & vbCr &
                   "Presione aceptar para continuar..", MsgBoxStyle.Information,
                   ResourceStringLoaderFour.DecodeString(783551383, 443864701, 867678621))
        Else
            MsgBox("No fué posible Restaurar los Permisos por HORAS." & vbCr &
                   "Presione aceptar para continuar..", MsgBoxStyle.Information,
                   ResourceStringLoaderFour.DecodeString(2030087370, 443864489, 867678621))
        End If

        ' The reload runs whether the batch succeeded or not, so the grid always shows the state
        ' stored in the database.
        LoadPermisos()

    End Sub

#End Region

    ''' <summary>
    ''' Moving over the exit button shows the open-door image, and the MouseLeave handler puts the
    ''' closed door back.
    ''' </summary>
    Private Sub SetExitIconHover(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tsbSalir.MouseMove

        tsbSalir.Image = My.Resources.door_open

    End Sub

    Private Sub OnExitButtonMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.MouseLeave
        tsbSalir.Image = My.Resources.door
    End Sub

    ''' <summary>
    ''' Closing the form runs the normal FormClosing and FormClosed events.
    ''' </summary>
    Private Sub OnExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

End Class
End Namespace
