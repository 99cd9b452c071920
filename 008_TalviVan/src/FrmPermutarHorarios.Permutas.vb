' Keeps the form's in-memory table of schedule changes in step with a grid for one chosen date.
' RebuildPermutasRows refills `_permutasTable` from `_sourceView`. AddPermuta appends one row
' built from the selected employees, the chosen date and the radio buttons. RefreshPermutas
' rebinds the grid through `_bindingSource`, filtered to that date, then renumbers and styles it.
' `_permutaCounter` is shared: the rebuild sets it from the source rows, and each add uses it for
' `Hr_FechaDeCambio` and then raises it, so adds after a rebuild continue from the last source
' row's number.
Namespace TalviVan
Partial Public Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties `_permutasTable` and copies every row of `_sourceView` into it in view order. Each
    ''' copy is stamped with the current company, user and terminal name.
    ''' </summary>
    Private Sub RebuildPermutasRows()
        With _permutasTable
            .Rows.Clear()
            Dim com As String = ""
            Dim Num As Integer = 0
            For f As Integer = 0 To _sourceView.Count - 1
                ' `NumeroDeFilaHorarios` restarts at 1 on each run of consecutive rows that share
                ' `AplicaAlDia`, so the values A, A, B, A give 01, 02, 01, 01. `com` starts empty,
                ' so the first row gets 1 either way.
                If com = _sourceView(f)("AplicaAlDia") Then
                    Num = Num + 1
                Else
                    Num = 1
                    com = _sourceView(f)("AplicaAlDia")
                End If

                Dim Fi As DataRow = .NewRow()
                Fi("Hr_FechaDeCambio") = _sourceView(f)("Hr_FechaDeCambio")
                ' `PadLeft` pads to two digits: 3 becomes "03", while 100 stays "100".
                Fi("NumeroDeFilaHorarios") = Num.ToString.PadLeft(2, "0")
                Fi("IdEmpresaRegistrada") = modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada
                Fi("Hr_Grupo") = _sourceView(f)("Hr_Grupo")
                Fi("FechaDeCambio") = _sourceView(f)("FechaDeCambio")
                Fi("NumeroDeHorario") = _sourceView(f)("NumeroDeHorario")
                Fi("DiasDesfase") = Trim(_sourceView(f)("DiasDesfase"))
                Fi("TipoDeCambio") = _sourceView(f)("TipoDeCambio")
                ' Turno rows copy the shift fields, and Horario or Cambio Horarios rows copy the
                ' schedule fields. Permuta or Extension rows copy the day and offset fields.
                If Trim(_sourceView(f)("TipoDeCambio")) = "Turno" Then
                    Fi("AplicaAlDia") = _sourceView(f)("AplicaAlDia")
                    Fi("Hr_Observacion") = _sourceView(f)("Hr_Observacion")
                    ' Turno rows get -1 in `Hr_dia11_5` instead of a source value, which matches
                    ' what AddPermuta stores for a simple change.
                    Fi("Hr_dia11_5") = -1
                    Fi("Hr_Desfase") = _sourceView(f)("Hr_Desfase")
                    Fi("Hr_CierreDeciclo") = _sourceView(f)("Hr_CierreDeciclo")
                Else
                    If Trim(_sourceView(f)("TipoDeCambio")) = "Horario" Or Trim(_sourceView(f)("TipoDeCambio")) = "Cambio Horarios" Then
                        Fi("Hr_ModificacionAHorario") = _sourceView(f)("Hr_ModificacionAHorario")
                        Fi("Hr_dia22_0") = _sourceView(f)("Hr_dia22_0")
                        Fi("Hr_dia33_0") = _sourceView(f)("Hr_dia33_0")
                        Fi("Hr_Retardo") = _sourceView(f)("Hr_Retardo")
                        Fi("Hr_TipoDeRetardo") = _sourceView(f)("Hr_TipoDeRetardo")
                    ElseIf Trim(_sourceView(f)("TipoDeCambio")) = "Permuta" Or Trim(_sourceView(f)("TipoDeCambio")) = "Extension" Then
                        Fi("AplicaAlDia") = _sourceView(f)("AplicaAlDia")
                        Fi("Hr_Desfase") = _sourceView(f)("Hr_Desfase")
                        Fi("Hr_dia11_5") = _sourceView(f)("Hr_dia11_5")
                    End If
                End If
                Fi("IdUsuario") = modVariables.gl_Ad.idUsuario
                Fi("TerminalUsuario") = FrmPrincipal.tsslNombreUsuario.Text
                .Rows.Add(Fi)
                ' This is overwritten on each pass, so it ends as the last source row's
                ' `NumeroDeFilaHorarios` plus one. An empty view leaves it unchanged.
                _permutaCounter = CInt(_sourceView(f)("NumeroDeFilaHorarios") + 1)
            Next
        End With
    End Sub

#Region "EVENTOS"

    ''' <summary>
    ''' Builds one change for the date in `dtpFechaPermuta`. The group and schedule number come from
    ''' the current `dgvEmpleado1` row, and the remaining fields come from the current
    ''' `dgvEmpleado2` row or the schedule combo. IP is used only as `Hr_Desfase` for an Extension.
    ''' </summary>
    Private Sub AddPermuta()
        Dim Fi As DataRow = _permutasTable.NewRow

        Dim IP As Integer = 1

        ' IP is recomputed only when column 1 of the second employee's row reads Rotativo;
        ' otherwise an Extension gets `Hr_Desfase` 1.
        If dgvEmpleado2.Item(1, dgvEmpleado2.CurrentRow.Index).Value = "Rotativo" Then
            Dim numeroEmpleado As String = CLng(dgvEmpleado2.Item(6, dgvEmpleado2.CurrentRow.Index).Value).ToString(System.Globalization.CultureInfo.InvariantCulture)
            Dim dato1 As DataSet = modLMDs.Obtener_dsDeSQL("SELECT * FROM EmpleadosHorarios2 WHERE NumeroEmpleado=" & numeroEmpleado, "", "", "", modVariables.ini_Ad.NombreDelSistemaChecador, modVariables.ini_Ad.BaseDatosInstanciaTalviVan, True)
            Dim DiasDeCiclo As Integer = 0
            ' When several rows come back, column 43 of the last one wins. No rows leaves
            ' `DiasDeCiclo` at 0.
            For Each fila As DataRow In dato1.Tables(0).Rows
                DiasDeCiclo = CInt(fila.Item(43))
            Next

            ' The view is sorted by `FechaDeCambio` so that `Dv2(0)` supplies the start date for
            ' the week count.
            Dim Dv2 As DataView = New DataView(_scheduleDataSet.Tables(2), "NumeroEmpleado=" & numeroEmpleado, "FechaDeCambio", DataViewRowState.CurrentRows)
            ' Whole weeks from this employee's earliest FechaDeCambio to the chosen date. Without
            ' a cycle length or a row for the employee in table 2, IP stays 1.
            If DiasDeCiclo > 0 AndAlso Dv2.Count > 0 Then
                IP = CInt(DateDiff(DateInterval.WeekOfYear, CDate(Format(Dv2(0)("FechaDeCambio"), "dd/MM/yyyy")), dtpFechaPermuta.Value, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1))

                ' Maps the week count into 1..DiasDeCiclo. For example, 10 weeks in a 4-day cycle
                ' gives 10 Mod 4 + 1 = 3.
                IP = IP Mod DiasDeCiclo + 1
            End If
        End If

        Fi("Hr_FechaDeCambio") = _permutaCounter
        ' The number follows the rows currently visible through the date filter, so a third change
        ' on the same date gets "03".
        Fi("NumeroDeFilaHorarios") = (_bindingSource.Count + 1).ToString.PadLeft(2, "0")
        Fi("IdEmpresaRegistrada") = modVariables.gl_Ad.IdEmpresaRegistradaSeleccionada
        Fi("Hr_Grupo") = dgvEmpleado1.Item(1, dgvEmpleado1.CurrentRow.Index).Value
        Fi("FechaDeCambio") = dtpFechaPermuta.Value.ToString("dd/MM/yyyy")
        Fi("NumeroDeHorario") = dgvEmpleado1.Item(3, dgvEmpleado1.CurrentRow.Index).Value
        ' If none of the three radio buttons is checked, `TipoDeCambio` and the type-specific
        ' fields stay unset.
        If rbSimple.Checked = True Then
            Fi("TipoDeCambio") = "Turno"
            Fi("AplicaAlDia") = cbHorarios.SelectedValue.ToString
            Fi("Hr_Desfase") = nupPerfilRotativo.Value
            Fi("Hr_dia11_5") = -1
            Fi("DiasDesfase") = cbHorarios.Text
        Else
            If rbConOtroEmpleado.Checked = True Then
                Fi("TipoDeCambio") = "Permuta"
                Fi("AplicaAlDia") = dgvEmpleado2.Item(6, dgvEmpleado2.CurrentRow.Index).Value
                Fi("Hr_Desfase") = 1
                Fi("Hr_dia11_5") = dgvEmpleado2.Item(6, dgvEmpleado2.CurrentRow.Index).Value
                Fi("DiasDesfase") = dgvEmpleado2.Item(2, dgvEmpleado2.CurrentRow.Index).Value
            ElseIf rbExtension.Checked = True Then
                Fi("TipoDeCambio") = "Extension"
                Fi("AplicaAlDia") = dgvEmpleado2.Item(6, dgvEmpleado2.CurrentRow.Index).Value
                Fi("Hr_Desfase") = IP
                Fi("Hr_dia11_5") = dgvEmpleado2.Item(3, dgvEmpleado2.CurrentRow.Index).Value
                Fi("DiasDesfase") = dgvEmpleado2.Item(3, dgvEmpleado2.CurrentRow.Index).Value
            End If
        End If
        Fi("IdUsuario") = modVariables.gl_Ad.idUsuario
        Fi("TerminalUsuario") = FrmPrincipal.tsslNombreUsuario.Text
        _permutasTable.Rows.Add(Fi)

        ' Raising the counter after the add gives the next added row the next `Hr_FechaDeCambio`
        ' value.
        _permutaCounter += 1
    End Sub

    ''' <summary>
    ''' Writes 01, 02, and so on into column 3 of each visible grid row, in current grid order. This
    ''' leaves no gaps among the rows that pass the date filter.
    ''' </summary>
    Private Sub NumberPermutaRows()
        For f As Integer = 0 To _bindingSource.Count - 1
            dgvPermutas.Item(3, f).Value = (f + 1).ToString.PadLeft(2, "0")
        Next
    End Sub

    Private Sub RefreshPermutas()
        dgvPermutas.DataSource = Nothing
        _bindingSource.DataSource = _permutasTable
        ' Keeps only rows whose `FechaDeCambio` text equals the chosen date in dd/MM/yyyy form,
        ' which is the same format AddPermuta stores. A row matches only when it is held in that
        ' exact form.
        _bindingSource.Filter = "FechaDeCambio = '" & Mid(Format(dtpFechaPermuta.Value, "dd/MM/yyyy"), 1, 10) & "'"
        dgvPermutas.DataSource = _bindingSource
        NumberPermutaRows()
        ' The sort runs after renumbering, so the grid ends up ordered by `NumeroDeFilaHorarios`.
        dgvPermutas.Sort(dgvPermutas.Columns("NumeroDeFilaHorarios"), System.ComponentModel.ListSortDirection.Ascending)
        ' The count is taken after filtering, so it covers only the selected date's changes.
        tslCantidadDePermutas.Text = dgvPermutas.RowCount

        modConfiguracion.ConfiguraDgv(modVariables.ini_Ad.NombreDelSistemaChecador, dgvPermutas, "PermutaHorarios")

        modFunciones.ColorearGRILLA(dgvPermutas, Color.White, Color.Lavender)

        dgvPermutas.Refresh()
        dgvPermutas.ClearSelection()
    End Sub

#End Region

End Class
End Namespace
