' Lets the user pick a shift swap for the second employee and shows the resulting schedule on the
' form. The radio buttons, grid selection, shift combo and rotation-profile spinner all end in
' LimpiaDatosHorario or MostrarHorarioEmpleado2. MostrarHorarioEmpleado2 builds a row filter from
' the swap date, the selected grid row and the swap mode, reads the first matching shift row and
' stores its entry, exit and break times in form fields. The AccessibleName values set on
' selection act as gates that let the other handlers run, and CreaColumnasDT defines the working
' tables for swaps and extensions.
Namespace TalviVan
Partial Public Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

#Region "VARIABLES A NIVEL DE FORMA"
    ''Variables donde se almacena la Hora de Inicio y Fin del Turno
#End Region

    ''' <summary>
    ''' Any error, including an empty result when item 0 is read, is caught and passed to
    ''' LanzarFormaDeExcepciones with the form and method name.
    ''' </summary>
    Private Sub MostrarHorarioEmpleado2()
        Try

            If dgvEmpleado2.CurrentRow IsNot Nothing Then
                ' sWhere and sWhere3 end in the weekday number of the swap date, Monday=1 to
                ' Sunday=7. sWhere2 leaves its quote open, and the "' AND " added when the query
                ' is built closes it.
                Dim sWhere = String.Empty
                Dim sWhere2 = String.Empty
                Dim sWhere3 = String.Empty
                ''Se define el Where para buscar si en la extension de turnos el empleado tiene un turno a buscar
                sWhere = "TEMP_DIA" & DatePart(DateInterval.Weekday, dtpFechaPermuta.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                ''Se define el Where2 para buscar el turno a buscar en el Catalogo de turnos
                sWhere2 = "TURN_CODIGO='" & Me.dgvEmpleado2.Item("TEMP_CODIGO", Me.dgvEmpleado2.CurrentRow.Index).Value
                ''Se define el Where3 para buscar el horario de los turnos rotativos
                sWhere3 = "THOR_DIA" & DatePart(DateInterval.Weekday, dtpFechaPermuta.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                'Aqui no se hace nada porque en el caso de la permuta simple debe de permanecer su horario asignado
                If Me.dgvEmpleado2.Item("EMPL_CODIGO", Me.dgvEmpleado2.CurrentRow.Index).Value = "LIBRE" And (rbConOtroEmpleado.Checked Or rbExtension.Checked) Then
                    ' Only a "LIBRE" slot in swap-with-employee or extension mode reads its
                    ' extension start date from table 2, matched by EMPL_TURNO. It then works out
                    ' which week of the rotation cycle the swap date falls in.
                    Dim dvExtensionT As New DataView(_scheduleDataSet.Tables(2), "TURN_CODIGO='" & Me.dgvEmpleado2.Item("EMPL_TURNO", Me.dgvEmpleado2.CurrentRow.Index).Value & "'", "TURN_CODIGO", DataViewRowState.CurrentRows)
                    ''Se obtiene la fecha de inicio de la extension del turno del empleado
                    Dim fechadeVigencia As Integer = DateDiff(DateInterval.WeekOfYear, CDate(Format(dvExtensionT(0).Item("TMEM_FECHAINICIO"), "dd/MM/yy")), dtpFechaPermuta.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                    ' The week difference gets one more when the swap date is after the start
                    ' date, so the start week itself counts as week 1.
                    fechadeVigencia += IIf(dtpFechaPermuta.Value > CDate(Format(dvExtensionT(0).Item("TMEM_FECHAINICIO"), "dd/MM/yy")), 1, 0)
                    If fechadeVigencia > 0 Then
                        ' Reduces the week number into the range 1..PEMP_NUMERO. Example:
                        ' difference 9 plus 1 gives 10, and with PEMP_NUMERO = 4 it goes 10 → 6 →
                        ' 2.
                        While fechadeVigencia > Me.dgvEmpleado2.Item("PEMP_NUMERO", Me.dgvEmpleado2.CurrentRow.Index).Value
                            fechadeVigencia -= Me.dgvEmpleado2.Item("PEMP_NUMERO", Me.dgvEmpleado2.CurrentRow.Index).Value
                        End While
                        ' Appended straight after the weekday digit, so for a Wednesday with cycle
                        ' week 2 the fragment reads TEMP_DIA3 followed by 7=2. When the count is 0
                        ' or less, sWhere keeps only the TEMP_DIA prefix.
                        sWhere += "7=" & fechadeVigencia
                    End If
                End If

                ''Buscar que tipo de permuta se selecciono PARA ENCONTRAR SUS DIAS LIBRES
                If Trim(_scheduleView(0).Item("TURE_PERMUTA")) = "DIAS LIBRES" And rbSimple.Checked Then

                    ' In simple mode these assignments replace the whole of sWhere, dropping the
                    ' TEMP_DIA part. They also take the shift code from cbHorarios instead of the
                    ' grid. _scheduleView(0) is the row left by the filter that LimpiaDatosHorario
                    ' sets.
                    sWhere = "5=" & 1
                    sWhere2 = "TURN_CODIGO='" & cbHorarios.SelectedValue
                End If
                If Trim(_scheduleView(0).Item("TURE_PERMUTA")) = "TURNO ROTATIVO" And rbSimple.Checked Then

                    ' For a rotating shift, the selected rotation profile stands in for the
                    ' computed cycle week.
                    sWhere = "7=" & nupPerfilRotativo.Value
                    sWhere2 = "TURN_CODIGO='" & cbHorarios.SelectedValue
                End If
                ''Se realiza la consulta
                Dim dvExtension As New DataView(_scheduleDataSet.Tables(1), sWhere2 + "' AND " + sWhere + " AND " + sWhere3, "TURN_CODIGO", DataViewRowState.CurrentRows)
                ' Only the first matching row is used. If nothing matches, this throws and the
                ' catch block handles it.
                Dim drExtension As DataRowView = dvExtension.Item(0)

                ''Se obtiene los valores para crear el horario de entrada y salida del turno
                Me.txtTurnoEmpleado2.Text = FiltroEntradaSalidaTurnos(drExtension("TURN_APLICA"), drExtension("TURN_APLICACOMIDA"), drExtension("TURN_ENTRADATURNO"), drExtension("TURN_SALIDATURNO"), drExtension("TURN_ENTRADACOMIDA"), drExtension("TURN_SALIDACOMIDA"))
                ''Se obtiene las Horas de Inicio y Fin del Turno
                Me._entryTime = drExtension.Item("TURN_ENTRADATURNO")
                ' These fields hold the chosen shift's times, code and rotation start for the rest
                ' of the form to use.
                Me._exitTime = drExtension.Item("TURN_SALIDATURNO")
                Me._breakTime = drExtension.Item("TURN_ENTRADACOMIDA")
                Me._primaryId = drExtension.Item("TURN_CODINTORNO")
                Me._rotationOffset = drExtension.Item("THOR_NUMEROINICIO")

                drExtension = Nothing

                If Me.dgvEmpleado2.Item("EMPL_CODIGO", Me.dgvEmpleado2.CurrentRow.Index).Value = "LIBRE" And sWhere = String.Empty Then
                    Me.txtTurnoEmpleado2.Text = CAPTION_NO_EXISTE_TURNO_PARA_ESTA_FECHA
                End If
            End If
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, Name + "." + System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub
    'función que me ayudará a desarmar el contenido de los datos de los turnos necesarios para la comparación
    Private Function FiltroEntradaSalidaTurnos(pAplicaTurno As String, pAplicaComida As String, pEntradaTurno As DateTime, pSalidaTurno As DateTime, pEntradaComida As DateTime, pSalidaComida As DateTime) As String
        ' Builds a filter text on TMOV_HRENTRADA from the shift and meal flags, which are compared
        ' as text. Any combination not handled below returns an empty string.
        Dim filtro As String = String.Empty

        If pAplicaTurno = "False" Then
            ' "0=1" is always false, so a shift that does not apply matches no movement rows.
            filtro = "0=1"
        ElseIf pAplicaTurno = "-1" And pAplicaComida = "True" Then
            ' With a meal break, two ranges are built, entry to meal start and meal end to exit,
            ' so entries during the meal are excluded. Dates use the dd/MM/yyyy HH:mm:ss format.
            filtro = "TMOV_HRENTRADA BETWEEN '" + Format(pEntradaTurno, "dd/MM/yyyy HH:mm:ss") + "' AND '" + Format(pEntradaComida, "dd/MM/yyyy HH:mm:ss") + "' OR TMOV_HRENTRADA BETWEEN '" + Format(pSalidaComida, "dd/MM/yyyy HH:mm:ss") + "' AND '" + Format(pSalidaTurno, "dd/MM/yyyy HH:mm:ss")
        ElseIf pAplicaTurno = "-1" And pAplicaComida = "False" Then
            filtro = "TMOV_HRENTRADA BETWEEN '" + Format(pEntradaTurno, "dd/MM/yyyy HH:mm:ss") + "' AND '" + Format(pSalidaTurno, "dd/MM/yyyy HH:mm:ss")
        End If

        Return filtro
    End Function

    Private Sub dgvEmpleado1_SelectionChanged(sender As Object, e As EventArgs) Handles dgvEmpleado1.SelectionChanged
        ColorearGRILLA(dgvEmpleado1, Color.White, Color.Lavender)
        ColorearGRILLA(dgvEmpleado2, Color.White, Color.Lavender)
        ' LimpiaDatosHorario and the spinner handler only act once these AccessibleName values are
        ' set. That means no schedule is computed before the first selection in the first grid.
        cbHorarios.AccessibleName = CÓDIGO_DEL_TURNO
        nupPerfilRotativo.AccessibleName = PERFIL_ROTATIVO
        dtpFechaPermuta.AccessibleName = DIA
        LimpiaDatosHorario()
        ' The swap date is reset to now after the schedule is cleared.
        dtpFechaPermuta.Value = Now
    End Sub
    Private Sub Checked(sender As Object, e As EventArgs) Handles _
        rbConOtroEmpleado.CheckedChanged, rbExtension.CheckedChanged, rbSimple.CheckedChanged

        ' Simple mode disables the second grid and shows the shift combo instead. The other two
        ' modes restore the grid and hide the combo.
        If rbSimple.Checked Then
            dgvEmpleado2.Enabled = False
            Me.txtHorarioEmpleado2.Visible = False
            Me.cbHorarios.Visible = True
            Me.txtLeyenda2.Text = CAPTION_SELECCIONE_UN_TURNO
            Me.lblSeleccioneHorario.Visible = True
        ElseIf rbConOtroEmpleado.Checked Then
            dgvEmpleado2.Enabled = True
            Me.txtHorarioEmpleado2.Visible = True
            Me.cbHorarios.Visible = False
            Me.txtLeyenda2.Text = CAPTION_PARA_INTERCAMBIAR_TURNOS
            Me.lblSeleccioneHorario.Visible = False
        ElseIf rbExtension.Checked Then
            dgvEmpleado2.Enabled = True
            Me.txtHorarioEmpleado2.Visible = True
            Me.cbHorarios.Visible = False
            Me.txtLeyenda2.Text = CAPTION_PARA_EXTENDER
            Me.lblSeleccioneHorario.Visible = False
        End If
        LimpiaDatosHorario()
    End Sub
    Private Sub LimpiaDatosHorario()
        ' Filters the shared _scheduleView to the selected shift. The row this leaves is the one
        ' MostrarHorarioEmpleado2 reads for TURE_PERMUTA.
        If cbHorarios.AccessibleName = CÓDIGO_DEL_TURNO Then
            '' Buscar el número de semanas del ciclo que tiene el turno seleccionado
            _scheduleView.RowFilter = "TURN_CODIGO='" + cbHorarios.SelectedValue.ToString + "'"
            ''Limpia el maximo del perfil rotativo
            Me.nupPerfilRotativo.Maximum = _scheduleView(0).Item("TURN_NUMEROSEMANAS").ToString
            ' The rotation profile is shown only for shifts whose cycle is longer than one week.
            ' If the new maximum is below the current value, the control lowers the value, which
            ' can raise ValueChanged and run the schedule lookup again.
            If Me.nupPerfilRotativo.Maximum > 1 Then
                Me.lblPerfilRotativo.Visible = True
                Me.nupPerfilRotativo.Visible = True
            Else
                Me.lblPerfilRotativo.Visible = False
                Me.nupPerfilRotativo.Visible = False
            End If
            Me.MostrarHorarioEmpleado2()

        End If

    End Sub
    Private Sub LlenarCBPermutarPorEmpleadoRotativo(sender As Object, e As EventArgs) Handles nupPerfilRotativo.ValueChanged
        ' Skipped until the gate value has been set on selection, so changes made while loading do
        ' not query.
        If nupPerfilRotativo.AccessibleName = PERFIL_ROTATIVO Then
            MostrarHorarioEmpleado2()
        End If
    End Sub
    Private Sub BtnAgregarPermuta_Click(sender As Object, e As EventArgs) Handles bAgregarPermuta.Click
        ' A swap is added and the list refreshed only after validation passes, in that order.
        If ValidateSwap() Then
            AddPermuta()
            RefreshPermutas()
        End If
    End Sub
    Private Sub CreaColumnasDT()
        ''Tabla que contiene los nuevos horarios de los empleados
        _permutasTable.Columns.Clear()
        ' Columns are cleared first so calling this again rebuilds the schema instead of adding
        ' duplicate column names. Times are kept as text, not DateTime.
        _permutasTable.Columns.Add(New DataColumn("TMOV_ID", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("TMOV_CODIGO", GetType(String)))
        _permutasTable.Columns.Add(New DataColumn("EMPL_ID", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("EMPL_ESTACION", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("TMOV_HRENTRADA", GetType(String)))

        _permutasTable.Columns.Add(New DataColumn("TMOV_HRSALIDA", GetType(String)))
        _permutasTable.Columns.Add(New DataColumn("TEMP_TURNO", GetType(String)))
        _permutasTable.Columns.Add(New DataColumn("TEMP_ESCANEO", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("TEMP_RADIO", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("TEMP_OBS", GetType(String)))
        _permutasTable.Columns.Add(New DataColumn("TEMP_ACTIVO", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("TMOV_DIA", GetType(Integer)))
        _permutasTable.Columns.Add(New DataColumn("EMPL_CODIGO", GetType(String)))
        _permutasTable.Columns.Add(New DataColumn("TEMP_PERFIL", GetType(Integer)))
        _permutasTable.Rows.Clear()
        ''Se construye la llave primaria
        Dim pk(1) As DataColumn
        ' TMOV_ID is the primary key, so adding two swap rows with the same id raises an error.
        pk(0) = _permutasTable.Columns("TMOV_ID")
        _permutasTable.PrimaryKey = pk
        ''Tabla que contiene la extension del horario de los empleados
        _extensionTable.Columns.Clear()
        ' The extension table has the same layout except for its TMEM columns. It keeps its start
        ' date as text and has no primary key.
        _extensionTable.Columns.Add(New DataColumn("TMEM_ID", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("TMEM_CODIGO", GetType(String)))
        _extensionTable.Columns.Add(New DataColumn("EMPL_ID", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("EMPL_ESTACION", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("TMEM_FECHAINICIO", GetType(String)))
        _extensionTable.Columns.Add(New DataColumn("TURN_ID", GetType(String)))
        _extensionTable.Columns.Add(New DataColumn("FUNC_CODIGO", GetType(String)))
        _extensionTable.Columns.Add(New DataColumn("TEMP_ESCANEO", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("TEMP_RADIO", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("TMEM_DESCRIPCION", GetType(String)))
        _extensionTable.Columns.Add(New DataColumn("TEMP_ACTIVO", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("TMEM_DIAS", GetType(Integer)))
        _extensionTable.Columns.Add(New DataColumn("EMPL_CODIGO", GetType(String)))
        _extensionTable.Columns.Add(New DataColumn("TEMP_PERFIL", GetType(Integer)))
        _extensionTable.Rows.Clear()
    End Sub

End Class
End Namespace
