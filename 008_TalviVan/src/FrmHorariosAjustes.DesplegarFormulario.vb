' Loads the settings stored for one employee and the selected shift into the schedule-adjustment
' form's controls. The single routine gets the employee id either from a form-level value set by
' events or from the current employee grid row. It then builds filtered DataViews over six tables
' of _ajustesDataSet, keyed on the current dgvTurnos row and that id. Each section (settlement
' format, tolerances, late and absence rules, overtime, double shift, opening format) copies the
' first matching row into its controls, and four of them also enable or disable their tab page
' from strModoConf and a stored flag. Both grids must have a current row, and the dataset and the
' form-level record collections must be loaded before the call.
Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sections are independent: a missing row in one view only skips that section (usually with an
    ''' information box), and the rest still run. Controls in a skipped section keep whatever values
    ''' they had from the previous call and are not reset.
    ''' </summary>
    Public Sub DesplegarFormularioPorIdEmpleadoRegistrado()
        ' -1 acts as the "no id yet" marker here and in intIdEmpleadoRegistradoDesdeEventos.
        Dim intIdEmpleado As Integer = -1

        ' When no id was handed over from events (still -1), the id is taken from column 0 of the
        ' employee grid's current row. Any other value is used directly. CurrentRow must not be
        ' Nothing on the grid path, since .Index is read from it.
        If intIdEmpleadoRegistradoDesdeEventos = -1 Then
            intIdEmpleado = dgvEmpleadosRegistrados.Item(0, dgvEmpleadosRegistrados.CurrentRow.Index).Value
        ElseIf intIdEmpleadoRegistradoDesdeEventos <> -1 Then
            intIdEmpleado = intIdEmpleadoRegistradoDesdeEventos
        End If

        ' Each DataView takes (table, row filter, sort, row state), and CurrentRows excludes
        ' deleted rows. The tables are picked by position in _ajustesDataSet, so the index order
        ' must match the order the tables were filled. This view filters on the selected shift
        ' cell only, without the employee id.
        Dim dvFormatoLiquidacion As New DataView(_ajustesDataSet.Tables(5), ResourceTextDecoder3.FetchEmbeddedText(995807347, 1578615346, 1293714755) & dgvTurnos.Item(ResourceTextDecoder3.FetchEmbeddedText(1844149924, 1578615378, 1293714757), dgvTurnos.CurrentRow.Index).Value, ResourceTextDecoder3.FetchEmbeddedText(1112787876, 1578615378, 1293714789), DataViewRowState.CurrentRows)
        ' The tolerance, overtime, late/absence and double-shift views all use the same pattern:
        ' filter text, then the current dgvTurnos cell value, then more filter text, then
        ' intIdEmpleado. Every one of them therefore depends on dgvTurnos having a current row.
        Dim dvDatosMinsToleraAjustes As New DataView(_ajustesDataSet.Tables(0), ResourceTextDecoder3.FetchEmbeddedText(1153635056, 1578615400, 1293714755) & dgvTurnos.Item(ResourceTextDecoder3.FetchEmbeddedText(509279348, 1578615176, 1293714757), dgvTurnos.CurrentRow.Index).Value & ResourceTextDecoder3.FetchEmbeddedText(320847942, 1578615248, 1293714781) & intIdEmpleado, ResourceTextDecoder3.FetchEmbeddedText(488359958, 1578615248, 1293714789), DataViewRowState.CurrentRows)
        Dim dvDatosHrsExtra As New DataView(_ajustesDataSet.Tables(1), ResourceTextDecoder3.FetchEmbeddedText(700574264, 1578615286, 1293714755) & dgvTurnos.Item(ResourceTextDecoder3.FetchEmbeddedText(1052410173, 1578615062, 1293714757), dgvTurnos.CurrentRow.Index).Value & ResourceTextDecoder3.FetchEmbeddedText(1796959564, 1578615134, 1293714781) & intIdEmpleado, ResourceTextDecoder3.FetchEmbeddedText(1926795468, 1578615134, 1293714789), DataViewRowState.CurrentRows)
        Dim dvDatosRetardoFalta As New DataView(_ajustesDataSet.Tables(2), ResourceTextDecoder3.FetchEmbeddedText(1609743806, 1578615156, 1293714755) & dgvTurnos.Item(ResourceTextDecoder3.FetchEmbeddedText(801828261, 1578614932, 1293714757), dgvTurnos.CurrentRow.Index).Value & ResourceTextDecoder3.FetchEmbeddedText(1198033643, 1578615004, 1293714781) & intIdEmpleado, ResourceTextDecoder3.FetchEmbeddedText(609306327, 1578615004, 1293714789), DataViewRowState.CurrentRows)
        Dim dvDatosTurnoDoble As New DataView(_ajustesDataSet.Tables(10), ResourceTextDecoder3.FetchEmbeddedText(519509667, 1578615026, 1293714755) & dgvTurnos.Item(ResourceTextDecoder3.FetchEmbeddedText(207318987, 1578614802, 1293714757), dgvTurnos.CurrentRow.Index).Value & ResourceTextDecoder3.FetchEmbeddedText(1449282784, 1578614874, 1293714781) & intIdEmpleado, ResourceTextDecoder3.FetchEmbeddedText(34001618, 1578614874, 1293714789), DataViewRowState.CurrentRows)
        ' Unlike the others, the opening-format view is keyed on the employee id and the
        ' form-level intIdHorarioMaestro rather than on the selected shift cell.
        Dim dvFormatoDeApertura As New DataView(_ajustesDataSet.Tables(9), ResourceTextDecoder3.FetchEmbeddedText(193415481, 1578614888, 1293714763) & intIdEmpleado & ResourceTextDecoder3.FetchEmbeddedText(2123978189, 1578616760, 1293714773) & intIdHorarioMaestro, ResourceTextDecoder3.FetchEmbeddedText(1403438842, 1578616760, 1293714789), DataViewRowState.CurrentRows)
        ' Both the filtered view and the form-level _registrosFormatoLiquidacion must have rows.
        ' If either is empty, this whole block is skipped silently, with no message box.
        If dvFormatoLiquidacion.Count > 0 AndAlso _registrosFormatoLiquidacion.Count > 0 Then
            Dim strTipoHorario As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(402974113, 1578616750, 1293714803))
            Dim strAplicarPrimaDominical As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1253637731, 1578616778, 1293714809))
            Dim strCodigoRelojMaestro As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1249429979, 1578616818, 1293714813))
            Dim strAplicarBonoTransporte As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1850076616, 1578616606, 1293714809))
            Dim dtFechaInicioBonoTransporte As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1749541003, 1578616608, 1293714775))
            Dim horaFechaInicioBonoTransporte As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1419520079, 1578616688, 1293714773))
            Dim horaFechaFinBonoTransporte As String = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1861552588, 1578616500, 1293714721))
            ' Each of these flags is stored as text and compared with a fixed marker: an exact
            ' match checks the box, and anything else unchecks it.
            If strTipoHorario = ResourceTextDecoder3.FetchEmbeddedText(357102508, 1578616488, 1293714785) Then chkDDDT.Checked = True Else chkDDDT.Checked = False
            If strAplicarPrimaDominical = ResourceTextDecoder3.FetchEmbeddedText(1801020861, 1578616492, 1293714785) Then CheckBox_AplicarPrimaDominical.Checked = True Else CheckBox_AplicarPrimaDominical.Checked = False
            ' In both branches the checkbox is set first and DesplegarBonoTransporte is called
            ' next. Only after that are the pickers and the next-day box assigned, so the same
            ' order runs whether the bonus is on or off.
            If strAplicarBonoTransporte = ResourceTextDecoder3.FetchEmbeddedText(1358611776, 1578616480, 1293714785) Then
                CheckBox_AplicarBonoTransporte.Checked = True
                DesplegarBonoTransporte()
                ' Assigning DateTimePicker.Value converts the row value to a Date. A value outside
                ' the picker's MinDate/MaxDate range raises an exception.
                DateTimePicker_Inicio.Value = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1715152885, 1578616562, 1293714775))
                DateTimePicker_Final.Value = dvFormatoLiquidacion(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1631304007, 1578616322, 1293714773))
                CheckBox_BonoTransporteTerminaDiaSiguiente.Checked = If(horaFechaFinBonoTransporte = ResourceTextDecoder3.FetchEmbeddedText(406271702, 1578616326, 1293714785), True, False) 'Si el turno termina en el día siguiente
            Else
                CheckBox_AplicarBonoTransporte.Checked = False
                DesplegarBonoTransporte()
                ' When the bonus is off, both pickers get fixed values from embedded text rather
                ' than values from the row.
                DateTimePicker_Inicio.Value = ResourceTextDecoder3.FetchEmbeddedText(3033402, 1578616412, 1293714755)
                DateTimePicker_Final.Value = ResourceTextDecoder3.FetchEmbeddedText(1481395175, 1578616434, 1293714755)
                CheckBox_BonoTransporteTerminaDiaSiguiente.Checked = False
            End If
        End If

        ' No matching tolerance row shows an information box. A row present while
        ' _registrosToleranciaAjustes is empty does nothing at all.
        If dvDatosMinsToleraAjustes.Count > 0 Then
            If _registrosToleranciaAjustes.Count > 0 Then
                txtMinsAnterioresHoraTurnoEntrada.Text = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(677107652, 1578616254, 1293714777))
                txtMinsAnterioresHoraTurnoSalida.Text = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(198569579, 1578616312, 1293714783))
                txtMinsPosterioresHoraTurnoSalida.Text = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(2078033917, 1578616068, 1293714777))
                txtMinsAnterioresHoraComidaEntrada.Text = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1579936980, 1578616130, 1293714779))
                txtMinsPosterioresHoraComidaEntrada.Text = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(351258386, 1578615938, 1293714725))
                txtMinsPosterioresHoraComidaSalida.Text = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1517121719, 1578616000, 1293714779))
                ' The row value is assigned straight to Checked, so it must convert implicitly to
                ' Boolean.
                chkAplicarComidaAbierta.Checked = dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(128968702, 1578616038, 1293714755))
                ' The tab is toggled only when strModoConf matches neither of the two listed
                ' modes. Because And does not short-circuit, both comparisons are always
                ' evaluated.
                If strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(1357736165, 1578615816, 1293714807) And strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(1878790558, 1578615866, 1293714807) Then
                    ' On a single line, "Else If" is a nested If inside the Else. If the stored
                    ' flag equals neither marker, the tab page's Enabled state is left untouched.
                    If dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(978764502, 1578615862, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(213050583, 1578615850, 1293714785).ToString Then tpHorariosAjusteMinutos.Enabled = True Else If dvDatosMinsToleraAjustes(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1594468157, 1578615846, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(270013482, 1578615898, 1293714785).ToString Then tpHorariosAjusteMinutos.Enabled = False
                End If

            End If
        Else
            MsgBox(ResourceTextDecoder3.FetchEmbeddedText(1515460744, 1578617804, 1293714935), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(863467732, 1578617852, 1293714805))
        End If

        If dvDatosRetardoFalta.Count > 0 Then
            If _registrosRetardoFalta.Count > 0 Then
                txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1545771812, 1578617640, 1293714729))
                txtMinsMaxToleraEntradaTurno_Retardo.Text = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1467411768, 1578617706, 1293714727))
                txtMinsMaxToleraEntradaTurno_Falta.Text = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1983301205, 1578617512, 1293714779))
                txtMinsMaxToleraRegresaComida_Retardo.Text = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1148774424, 1578617580, 1293714721))
                chkRetardoSAT.Checked = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(2099291793, 1578617360, 1293714801))
                ' IIf yields 1 or 0, and assigning that to Checked converts 1 to True and 0 to
                ' False. The same pattern is used for the other IIf checkboxes below.
                chkFaltaSiNoHaySalida.Checked = IIf(dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(730412125, 1578617396, 1293714753)) = ResourceTextDecoder3.FetchEmbeddedText(2083900295, 1578617384, 1293714785).ToString, 1, 0)
                chkFaltaSiNoChecaUnaVezAlDia.Checked = IIf(dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(421121454, 1578617466, 1293714775)) = ResourceTextDecoder3.FetchEmbeddedText(533014901, 1578617470, 1293714785).ToString, 1, 0)
                ' IIf always evaluates both arguments, so the column is read twice. A stored 2
                ' selects index 1, and any other value is used as the index itself, e.g. 0 gives 0
                ' and 1 gives 1. An index past the end of the list raises
                ' ArgumentOutOfRangeException.
                cmbMinutosDeRetardoDesdeTurno.SelectedIndex = IIf(dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1818023485, 1578617218, 1293714769)) = 2, 1, dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1304875037, 1578617302, 1293714769)))
                cmbMinutosDeRetardoDesdeComida.SelectedIndex = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(137433250, 1578617116, 1293714771))
                ' The stored text is trimmed so trailing padding does not break the match. There
                ' is no Case Else, so an unrecognised value leaves all three radio buttons as they
                ' were.
                Select Case dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1674605181, 1578617100, 1293714805)).ToString.Trim
                    Case ResourceTextDecoder3.FetchEmbeddedText(1390353123, 1578617094, 1293714799) : rbnTurno.Checked = True
                    Case ResourceTextDecoder3.FetchEmbeddedText(1054452750, 1578617148, 1293714787) : rbnDia.Checked = True
                    Case ResourceTextDecoder3.FetchEmbeddedText(1493881162, 1578617182, 1293714759) : rbnTurnoConsecutivo.Checked = True
                End Select
                tbMultiplosHPH.Text = dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1127518449, 1578617158, 1293714813))
                chkFaltaAlTurno.Checked = IIf(dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1953500355, 1578616986, 1293714753)) = ResourceTextDecoder3.FetchEmbeddedText(1072041372, 1578616990, 1293714785).ToString, 1, 0)
                chkObligarENTySNT.Checked = IIf(dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1468426626, 1578616992, 1293714775)) = ResourceTextDecoder3.FetchEmbeddedText(448833158, 1578616996, 1293714785).ToString, 1, 0)
                If strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(1867664585, 1578617046, 1293714807) And strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(1407669536, 1578617080, 1293714807) Then
                    If dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1706638672, 1578617076, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(654889412, 1578617064, 1293714785).ToString Then tpHorariosTolerancias.Enabled = True Else If dvDatosRetardoFalta(0).Item(ResourceTextDecoder3.FetchEmbeddedText(106867968, 1578617060, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(1700468111, 1578616856, 1293714785).ToString Then tpHorariosTolerancias.Enabled = False
                End If
            End If
        Else
            MsgBox(ResourceTextDecoder3.FetchEmbeddedText(931639952, 1578618780, 1293714913), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(2020923561, 1578618764, 1293714805))
        End If

        If dvDatosHrsExtra.Count > 0 Then
            ' Setting True and then False leaves the box unchecked. If it was already unchecked,
            ' it still raises CheckedChanged twice, so any handler tied to it runs before the
            ' stored value is applied below.
            chkAplicarCriterios.Checked = True
            chkAplicarCriterios.Checked = False
            ' Overtime fields are filled only when _registrosHorasExtra has items. Otherwise the
            ' box stays unchecked from the reset above and the text boxes keep their earlier
            ' contents.
            If _registrosHorasExtra.Count > 0 Then
                chkAplicarCriterios.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1999775951, 1578618796, 1293714757)) = ResourceTextDecoder3.FetchEmbeddedText(834920890, 1578618784, 1293714785).ToString, 1, 0)
                txtHrExSenDE.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(732101403, 1578618834, 1293714807))
                txtHrExSenHASTA.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(781247745, 1578618874, 1293714813))
                txtHrExDobDE.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1577121512, 1578618860, 1293714807))
                txtHrExDobHASTA.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(849396085, 1578618644, 1293714813))
                txtHrExTriDE.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(367785269, 1578618630, 1293714807))
                txtHrExTriHASTA.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1264544195, 1578618670, 1293714813))
                txtMaximoHorasExtrasEnUnDia.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1817356438, 1578618750, 1293714773))
                txtMaximoHorasExtrasEnUnPeriodo.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(92894415, 1578618502, 1293714781))
                ' The stored text is trimmed before it is matched against the combo box items.
                cmbIncidenciaHorasExtrasExcedentes.SelectedItem = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(123565749, 1578618564, 1293714779)).ToString.Trim
                txtMinsHE_Multiplos.Text = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1892376217, 1578618596, 1293714757))
                chkHrExAntesHET.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(361739808, 1578618380, 1293714813)) = ResourceTextDecoder3.FetchEmbeddedText(1511634420, 1578618368, 1293714785).ToString, 1, 0)
                chkHrExDespuesHST.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(557326534, 1578618412, 1293714809)) = ResourceTextDecoder3.FetchEmbeddedText(163570612, 1578618400, 1293714785).ToString, 1, 0)
                chkHrExComidaNoReg.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1921983306, 1578618446, 1293714811)) = ResourceTextDecoder3.FetchEmbeddedText(488092209, 1578618434, 1293714785).ToString, 1, 0)
                chkHrExDiasDeDescanso.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1163894690, 1578618470, 1293714753)) = ResourceTextDecoder3.FetchEmbeddedText(376087904, 1578618266, 1293714785).ToString, 1, 0)
                chkHrExDiasInhabiles.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(599047345, 1578618300, 1293714759)) = ResourceTextDecoder3.FetchEmbeddedText(1960718037, 1578618288, 1293714785).ToString, 1, 0)
                chkCalcularHE2Desde.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(31631273, 1578618320, 1293714757)) = ResourceTextDecoder3.FetchEmbeddedText(1289088628, 1578618322, 1293714791).ToString, 1, 0)
                ' The stored number is used directly as the list index, so it must be within the
                ' combo box's item range.
                cbxTipoHE.SelectedIndex = dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(2044599512, 1578618318, 1293714793))
                cbxMinutosSobrantes.Checked = IIf(dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(39932046, 1578618358, 1293714813)) = ResourceTextDecoder3.FetchEmbeddedText(536640363, 1578618344, 1293714791).ToString, 1, 0)
                If strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(2085339452, 1578618138, 1293714807) And strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(847204710, 1578618124, 1293714807) Then
                    If dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(564442080, 1578618168, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(1942174895, 1578618172, 1293714785).ToString Then tpHorariosHorasExtras.Enabled = True Else If dvDatosHrsExtra(0).Item(ResourceTextDecoder3.FetchEmbeddedText(603819457, 1578618152, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(2081819502, 1578618156, 1293714785).ToString Then tpHorariosHorasExtras.Enabled = False
                End If
            End If
        Else
            MsgBox(ResourceTextDecoder3.FetchEmbeddedText(1069441665, 1578618018, 1293714915), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1794505784, 1578618066, 1293714805))
        End If

        If dvDatosTurnoDoble.Count > 0 Then
            ' Same reset as for the overtime box: the double-shift checkbox always ends unchecked,
            ' and its change event fires even when the value was already False.
            chkAplicarTurnoDoble.Checked = True
            chkAplicarTurnoDoble.Checked = False
            If _registrosTurnoDoble.Count > 0 Then
                chkAplicarTurnoDoble.Checked = dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(510531637, 1578618102, 1293714753))
                ' The stored value is a total in minutes. Math.Floor keeps only the whole hours
                ' and drops the remainder, so 75 / 60 = 1.25 gives 1 hour.
                nupHorasTD.Value = Math.Floor(dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(198661438, 1578617912, 1293714759)) / 60)
                ' This must run after nupHorasTD is set, because it subtracts those whole hours.
                ' With 75 stored minutes, nupHorasTD holds 1, so this gives 75 - 60 = 15 minutes.
                ' Values outside either NumericUpDown's Minimum/Maximum raise an exception.
                nupMinutosTD.Value = CInt(dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1909524349, 1578617946, 1293714759)) - (nupHorasTD.Value * 60))
                chkTDenDDDT.Checked = dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(654678871, 1578617926, 1293714809))
                chkTDenDINH.Checked = dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1146974369, 1578617954, 1293714809))
                If strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(229141709, 1578619796, 1293714807) And strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(1224581268, 1578619782, 1293714807) Then
                    If dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(88987066, 1578619826, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(2074417859, 1578619830, 1293714785).ToString Then tpHorariosTurnoDoble.Enabled = True Else If dvDatosTurnoDoble(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1078945708, 1578619810, 1293714793)) = ResourceTextDecoder3.FetchEmbeddedText(744167495, 1578619814, 1293714785).ToString Then tpHorariosTurnoDoble.Enabled = False
                End If
            End If
        Else
            MsgBox(ResourceTextDecoder3.FetchEmbeddedText(2117708131, 1578619686, 1293714917), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1599616302, 1578619734, 1293714805))
        End If

        ' The opening-format data is read only for one schedule type, held in the form-level
        ' strTipoDeHorario. For other types this block is skipped entirely, with no message.
        If strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(655322504, 1578619718, 1293714805) Then
            If dvFormatoDeApertura.Count > 0 Then
                lblSemanadeInicio.Text = dvFormatoDeApertura(0).Item(ResourceTextDecoder3.FetchEmbeddedText(1506173687, 1578619758, 1293714813)).ToString
                ' Mid with start 1 and length 10 keeps only the first ten characters of the
                ' value's text, so anything after them, such as a time part, is cut off for the
                ' label.
                lblInicioPrimerSemana.Text = Mid(dvFormatoDeApertura(0).Item(ResourceTextDecoder3.FetchEmbeddedText(151570657, 1578619522, 1293714753)).ToString, 1, 10)
                lblFinalPrimerSemana.Text = Mid(dvFormatoDeApertura(0).Item(ResourceTextDecoder3.FetchEmbeddedText(405766302, 1578619556, 1293714759)).ToString, 1, 10)
                ' SelectWeekRange gets the same two start and end columns as raw row values, not
                ' the trimmed label text.
                SelectWeekRange(dvFormatoDeApertura(0).Item(ResourceTextDecoder3.FetchEmbeddedText(612687664, 1578619640, 1293714753)), dvFormatoDeApertura(0).Item(ResourceTextDecoder3.FetchEmbeddedText(656170104, 1578619418, 1293714759)))
            Else
                MsgBox(ResourceTextDecoder3.FetchEmbeddedText(1360070201, 1578619266, 1293714941), MsgBoxStyle.Information, ResourceTextDecoder3.FetchEmbeddedText(1599805630, 1578619314, 1293714805))
            End If
        End If

        ' This last check always reads the employee grid's current row, even when the id came from
        ' intIdEmpleadoRegistradoDesdeEventos. If the stored flag matches neither marker,
        ' HabilitarTabs is not called and the per-section tab states set above remain.
        If strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(1631300842, 1578619300, 1293714807) And strModoConf <> ResourceTextDecoder3.FetchEmbeddedText(693197070, 1578619350, 1293714807) Then
            If dgvEmpleadosRegistrados.Item(ResourceTextDecoder3.FetchEmbeddedText(1087053591, 1578619330, 1293714793), dgvEmpleadosRegistrados.CurrentRow.Index).Value = ResourceTextDecoder3.FetchEmbeddedText(1793031067, 1578619334, 1293714785).ToString Then HabilitarTabs(True) Else If dgvEmpleadosRegistrados.Item(ResourceTextDecoder3.FetchEmbeddedText(1767785637, 1578619378, 1293714793), dgvEmpleadosRegistrados.CurrentRow.Index).Value = ResourceTextDecoder3.FetchEmbeddedText(1209989087, 1578619382, 1293714785).ToString Then HabilitarTabs(False)
        End If
    End Sub

End Class
End Namespace
