' Validates and resets the entry fields for an employee's permit, and builds the column layout of
' two in-memory tables. CapturaValida builds start and end timestamps from a single date picker
' plus two time pickers. It checks them against _fechaUltimoCorte, their order and length, a
' per-employee row limit, the note length and the permits already listed in
' dgvPermisosPorEmpleado. It stops at the first failure, shows a message and focuses a field.
' LimpiarCaptura puts the fields back to defaults based on the same _fechaUltimoCorte.
Namespace TalviVan
Partial Public Class FrmPermisos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes. Each Exit Function leaves the Boolean at its
    ''' default False, so callers see False after any message.
    ''' </summary>
    Public Function CapturaValida() As Boolean
        Dim dteTS1, dteTS2 As Date
        ' Both timestamps take the day from dtpFecha and only hours and minutes from their own
        ' picker, so seconds are dropped. The start and end always share one calendar day.
        dteTS1 = Format(dtpFecha.Value, "yyyy/MM/dd") & " " & Format(dtpInicia.Value, "HH:mm")
        dteTS2 = Format(dtpFecha.Value, "yyyy/MM/dd") & " " & Format(dtpTermina.Value, "HH:mm")

        ' When blnPermisosAnteriores is True, times earlier than _fechaUltimoCorte are accepted.
        ' Otherwise both ends are checked against it.
        If Not blnPermisosAnteriores Then
            If dteTS1 < _fechaUltimoCorte Then
                MsgBox("No se admiten permisos de días anteriores. Elija una fecha u hora posterior a la actual del servidor.", vbInformation, "Nota")
                dtpInicia.Focus()
                Exit Function
            End If

            If dteTS2 < _fechaUltimoCorte Then
                MsgBox("No se admiten permisos de días anteriores. Elija una fecha u hora posterior a la actual del servidor.", vbInformation, "Nota")
                dtpInicia.Focus()
                Exit Function
            End If
        End If

        If dteTS2 < dteTS1 Then
            MsgBox("La hora de inicio no puede ser posterior a la hora de término.", vbInformation, "Nota")
            dtpInicia.Focus()
            Exit Function
        End If

        ' The span is measured in whole minutes. For example, 09:00 to 17:30 gives 510, which is
        ' under the 1440-minute limit.
        If Fix(DateDiff(DateInterval.Minute, dteTS1, dteTS2)) >= 1440 Then
            MsgBox("No es posible capturar un permiso por más de 24 horas.", vbInformation, "Nota")
            dtpInicia.Focus()
            Exit Function
        End If

        ' The grid may hold at most 99 permits, so a new one is refused once RowCount reaches 99.
        If dgvPermisosPorEmpleado.RowCount = 99 Then
            MsgBox("Se ha alcanzado el máximo de permisos que se pueden capturar por persona (99 registros).", vbInformation, "Nota")
            Exit Function
        End If

        If txtObservaciones.TextLength < 10 Then
            MsgBox("La longitud mínima para una observación es de 10 caracteres.", vbInformation, "Nota")
            txtObservaciones.Focus()
            Exit Function
        End If

        ' Cells(1) and Cells(2) of each grid row are treated as the start and end of an existing
        ' permit. Both sides are formatted as "yyyy/MM/dd HH:mm" strings, whose text order matches
        ' time order, so <= and >= compare moments to the minute.
        For Each nFila In dgvPermisosPorEmpleado.Rows
            ' This branch covers a new permit that starts at or before the existing start. It is
            ' rejected if it reaches that start or runs past the existing end.
            If Format(dteTS1, "yyyy/MM/dd HH:mm") <= Format(nFila.Cells(1).Value, "yyyy/MM/dd HH:mm") Then
                If Format(dteTS2, "yyyy/MM/dd HH:mm") >= Format(nFila.Cells(1).Value, "yyyy/MM/dd HH:mm") Then
                    MsgBox("La fecha elegida interfiere con otro permiso capturado.", vbInformation, "Nota")
                    txtObservaciones.Focus()
                    Exit Function
                End If
                If Format(dteTS2, "yyyy/MM/dd HH:mm") >= Format(nFila.Cells(2).Value, "yyyy/MM/dd HH:mm") Then
                    MsgBox("La fecha elegida interfiere con otro permiso capturado.", vbInformation, "Nota")
                    txtObservaciones.Focus()
                    Exit Function
                End If
            End If
            ' This branch covers a new permit that starts at or after the existing start. It is
            ' rejected if it lies inside the existing one or if it starts before the existing end
            ' and runs past it. Bounds are inclusive: with an existing 10:00–12:00, a new
            ' 12:00–13:00 is refused.
            If Format(dteTS1, "yyyy/MM/dd HH:mm") >= Format(nFila.Cells(1).Value, "yyyy/MM/dd HH:mm") Then
                If Format(dteTS2, "yyyy/MM/dd HH:mm") <= Format(nFila.Cells(2).Value, "yyyy/MM/dd HH:mm") Then
                    MsgBox("La fecha elegida interfiere con otro permiso capturado.", vbInformation, "Nota")
                    txtObservaciones.Focus()
                    Exit Function
                End If
                If Format(dteTS1, "yyyy/MM/dd HH:mm") <= Format(nFila.Cells(2).Value, "yyyy/MM/dd HH:mm") AndAlso Format(dteTS2, "yyyy/MM/dd HH:mm") >= Format(nFila.Cells(2).Value, "yyyy/MM/dd HH:mm") Then
                    MsgBox("La fecha elegida interfiere con otro permiso capturado.", vbInformation, "Nota")
                    txtObservaciones.Focus()
                    Exit Function
                End If
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Selects the first entry of both combo boxes, sets both time pickers to _fechaUltimoCorte,
    ''' and empties the note, long note and grantor label.
    ''' </summary>
    Public Sub LimpiarCaptura()
        cmbEvento.SelectedIndex = 0
        dtpInicia.Value = _fechaUltimoCorte
        dtpTermina.Value = _fechaUltimoCorte
        txtObservaciones.Text = String.Empty
        txtObservacionLarga.Text = String.Empty
        lblOtorgante.Text = String.Empty
        cmbAplicar.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Columns are cleared before being added, so the method can be called again without duplicate
    ''' column names. The two tables get the same twelve columns, except that the first is named
    ''' idPermiso in _dataTable and id in _filteredTable.
    ''' </summary>
    Public Sub CrearEstructura_Permisos()
        _dataTable.Columns.Clear()
        _dataTable.Columns.Add(New DataColumn("idPermiso", GetType(Integer)))
        _dataTable.Columns.Add(New DataColumn("diaFecha", GetType(Integer)))
        _dataTable.Columns.Add(New DataColumn("periodoFecha", GetType(Integer)))
        _dataTable.Columns.Add(New DataColumn("fechaYhoraHuella", GetType(Date)))
        _dataTable.Columns.Add(New DataColumn("eventoEmp", GetType(String)))
        _dataTable.Columns.Add(New DataColumn("descoEv", GetType(String)))
        _dataTable.Columns.Add(New DataColumn("fecha", GetType(Date)))
        _dataTable.Columns.Add(New DataColumn("hora", GetType(String)))
        _dataTable.Columns.Add(New DataColumn("fechaTermino", GetType(Date)))
        _dataTable.Columns.Add(New DataColumn("horaTermino", GetType(String)))
        _dataTable.Columns.Add(New DataColumn("descoOBS", GetType(String)))
        _dataTable.Columns.Add(New DataColumn("observacionesLargas", GetType(String)))
        _dataTable.Rows.Clear()

        _filteredTable.Columns.Clear()
        _filteredTable.Columns.Add(New DataColumn("id", GetType(Integer)))
        _filteredTable.Columns.Add(New DataColumn("diaFecha", GetType(Integer)))
        _filteredTable.Columns.Add(New DataColumn("periodoFecha", GetType(Integer)))
        _filteredTable.Columns.Add(New DataColumn("fechaYhoraHuella", GetType(Date)))
        _filteredTable.Columns.Add(New DataColumn("eventoEmp", GetType(String)))
        _filteredTable.Columns.Add(New DataColumn("descoEv", GetType(String)))
        _filteredTable.Columns.Add(New DataColumn("fecha", GetType(Date)))
        _filteredTable.Columns.Add(New DataColumn("hora", GetType(String)))
        _filteredTable.Columns.Add(New DataColumn("fechaTermino", GetType(Date)))
        _filteredTable.Columns.Add(New DataColumn("horaTermino", GetType(String)))
        _filteredTable.Columns.Add(New DataColumn("descoOBS", GetType(String)))
        _filteredTable.Columns.Add(New DataColumn("observacionesLargas", GetType(String)))
        _filteredTable.Rows.Clear()
    End Sub
End Class
End Namespace
