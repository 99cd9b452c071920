' Fills the permissions grid's backing table for the selected employee and date, either from
' server records or from rows the user captures on the form. PoblarTablaDelServidor refills
' _dataTable from the second table of dts_CH. IntegrarFilaEnTablaTemporal appends a captured row
' marked with NumUsuario -1, then has PoblarTablaTemporalCapturada rebuild _dataTable so it holds
' only such rows, renumbered and reordered through _filteredTable. Both paths end in
' RelacionarTablaConDGV, which rebinds the grid through a new BindingSource and sorts it by date.
' Entering a grid cell calls DisponerDeCapturaParaSuModificacion while the date pickers carry a
' "D" flag.
Imports System.ComponentModel

Namespace TalviVan
Partial Public Class FrmPermisos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only through Tables(1), so it must hold at least two tables before
    ''' PoblarTablaDelServidor runs, and that table needs every source column copied below.
    ''' </summary>
    Private dts_CH As DataSet

    Public Sub PoblarTablaDelServidor()

Inicio:

        ' Clearing first means an employee and date with no matching server rows show an empty
        ' grid, and no earlier employee's rows survive.
        _dataTable.Rows.Clear()

        Dim num_reg As Integer = 0          '13 Agosto 2023

        '**Para aplicar en el filtro de busqueda, no se espera que arroje mas de un registro por usuario y dia****
        If dgvEmpleados.CurrentRow IsNot Nothing AndAlso dts_CH.Tables(1).Select("Numusuario = " & dgvEmpleados.Item(idx_EmplNumero, dgvEmpleados.CurrentRow.Index).Value & " And fecha=" & modFunciones.ConvierteHacia_aaaammdd(dtpFecha.Value)).Length > 0 Then
            Dim filas() As DataRow                      '13 Agosto 2023
            Dim fila, fil_nvo As DataRow                '13 Agosto 2023

            ' The filter joins the current employee's number with the picked date from
            ' ConvierteHacia_aaaammdd; the If above runs the same query, so no current row or no
            ' match skips the copy.
            filas = dts_CH.Tables(1).Select("Numusuario = " & dgvEmpleados.Item(idx_EmplNumero, dgvEmpleados.CurrentRow.Index).Value & " And fecha=" & modFunciones.ConvierteHacia_aaaammdd(dtpFecha.Value))

            For Each fila In filas
                ' Rows are numbered 1, 2, 3 in the order Select returns them, stored as text in
                ' Item.
                num_reg += 1        '13 Agosto 2023

                fil_nvo = _dataTable.NewRow

                fil_nvo.Item("NumUsuario") = fila.Item("NumUsuario")
                fil_nvo.Item("Nombre de empleado") = fila.Item("NombreUsuario")

                fil_nvo.Item("Item") = Format(num_reg, "0")     '13 Agosto 2023

                fil_nvo.Item("Fecha") = Format(fila.Item("fecha"), "yyyy-MM-dd")      '13 Agosto 2023
                fil_nvo.Item("Dia") = Format(fila.Item("fecha"), "yyyy-MM-dd")

                ' Only the first three characters of evento decide the code: "VACACIONES" becomes
                ' "VAC", while DBNull, a value shorter than three letters such as "AS", or any
                ' other prefix shows "???".
                Select Case Microsoft.VisualBasic.Left(fila.Item("evento").ToString, 3)
                    Case "ASI"
                        fil_nvo.Item("Evento") = "ASI"
                    Case "PER"
                        fil_nvo.Item("Evento") = "PER"
                    Case "VAC"
                        fil_nvo.Item("Evento") = "VAC"
                    Case "INC"
                        fil_nvo.Item("Evento") = "INC"
                    Case Else
                        fil_nvo.Item("Evento") = "???"   '10 Enero 2022
                End Select

                fil_nvo.Item("Hora inicial") = fila.Item("hora_inicial")
                ' Server rows keep full date-time text in Llegada and Salida, whereas captured
                ' rows store only HH:mm:ss in the same columns.
                fil_nvo.Item("Llegada") = Format(fila.Item("horario_llegada"), "yyyy-MM-dd HH:mm:ss")
                fil_nvo.Item("Termina") = fila.Item("hora_final")
                fil_nvo.Item("Salida") = Format(fila.Item("horario_salida"), "yyyy-MM-dd HH:mm:ss")

                fil_nvo.Item("Observaciones") = fila.Item("descripcion")
                fil_nvo.Item("Capturado en servidor") = fila.Item("FechaCaptura")
                _dataTable.Rows.Add(fil_nvo)

            Next
        End If

        dgvPermisosPorEmpleado.DataSource = _dataTable

        ' The count comes from the grid after binding, not from _dataTable directly.
        tsslNumRegsEmpleadosConPermiso.Text = dgvPermisosPorEmpleado.Rows.Count

        If dgvPermisosPorEmpleado.RowCount > 0 Then
            dgvPermisosPorEmpleado.Enabled = True

            '31 Agosto 2023
            modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvPermisosPorEmpleado, "dgvPermisosPorUsuario") '11 Septiembre 2023
        Else
            dgvPermisosPorEmpleado.Enabled = False

        End If

        ' This replaces the direct DataTable binding made above with a BindingSource and applies
        ' the date sort.
        RelacionarTablaConDGV()

    End Sub

    Public Sub IntegrarFilaEnTablaTemporal()
        '13 Agosto 2023        

        Dim fil_nvo As DataRow
        fil_nvo = _dataTable.NewRow

        ' -1 marks the row as captured on this form; PoblarTablaTemporalCapturada keeps only rows
        ' with this value, so server rows in _dataTable are dropped once a capture is added.
        fil_nvo.Item("NumUsuario") = -1 '13 Agosto 2023
        fil_nvo.Item("Nombre de empleado") = dgvEmpleados.Item(idx_EmplNombre, dgvEmpleados.CurrentRow.Index).Value

        fil_nvo.Item("Item") = Format(0, "0")

        ' Fecha and Hora inicial join the day from dtpFecha with the time from dtpInicia, so a
        ' start of 09:30 gives that day at 09:30:00; the later ordering by Fecha depends on this
        ' time part.
        fil_nvo.Item("Fecha") = CDate(Format(dtpFecha.Value, "yyyy-MM-dd") + " " + Format(dtpInicia.Value, "HH:mm:ss"))
        fil_nvo.Item("Dia") = Format(dtpFecha.Value, "yyyy-MM-dd")
        fil_nvo.Item("Evento") = cmbEvento.Text

        fil_nvo.Item("Hora inicial") = CDate(Format(dtpFecha.Value, "yyyy-MM-dd") + " " + Format(dtpInicia.Value, "HH:mm:ss"))
        fil_nvo.Item("Llegada") = Format(dtpInicia.Value, "HH:mm:ss")

        ' Termina uses the same day, so an end time earlier than the start is not moved to the
        ' next day.
        fil_nvo.Item("Termina") = CDate(Format(dtpFecha.Value, "yyyy-MM-dd") + " " + Format(dtpTermina.Value, "HH:mm:ss"))
        fil_nvo.Item("Salida") = Format(dtpTermina.Value, "HH:mm:ss")

        fil_nvo.Item("Observaciones") = txtObservaciones.Text

        ' For captured rows this column holds the logged-in user's name from the main form,
        ' whereas server rows hold FechaCaptura.
        fil_nvo.Item("Capturado en servidor") = FrmPrincipal.tsslNombreUsuario.Text '13 Agosto 2023

        ' The call below rebuilds _dataTable from copies, so this Item of 0 is replaced by a real
        ' number.
        _dataTable.Rows.Add(fil_nvo)

        '13 Agosto 2023
        PoblarTablaTemporalCapturada()
        RelacionarTablaConDGV()

    End Sub

    ''' <summary>
    ''' Works in two passes: captured rows go into _filteredTable sorted by Fecha ascending and
    ''' numbered 1..n, then back into the cleared _dataTable sorted by Fecha descending. Captures at
    ''' 08:00, 10:00 and 09:00 get Items 1, 3 and 2, and _dataTable ends ordered 10:00, 09:00,
    ''' 08:00.
    ''' </summary>
    Public Sub PoblarTablaTemporalCapturada()

        '13 Agosto 2023
        Dim dtv_cap As DataView = New DataView(_dataTable, "NumUsuario=-1", "fecha", DataViewRowState.CurrentRows)

        'Crear otra vez una tabla temporal
        _filteredTable.Rows.Clear()

        Dim fil_tmp As DataRow

        For num_fil As Int16 = 0 To dtv_cap.Count - 1
            fil_tmp = _filteredTable.NewRow
            fil_tmp.Item("NumUsuario") = dtv_cap.Item(num_fil).Item("NumUsuario") '13 Agosto 2023

            fil_tmp.Item("Nombre de empleado") = dtv_cap.Item(num_fil).Item("Nombre de empleado") '13 Agosto 2023
            fil_tmp.Item("Item") = Format(num_fil + 1, "0")
            fil_tmp.Item("Fecha") = dtv_cap.Item(num_fil).Item("Fecha")
            fil_tmp.Item("Dia") = dtv_cap.Item(num_fil).Item("Dia")

            fil_tmp.Item("Evento") = dtv_cap.Item(num_fil).Item("Evento")

            '29 Septiembre 2023 - Importante!
            fil_tmp.Item("Hora inicial") = dtv_cap.Item(num_fil).Item("Hora inicial")
            fil_tmp.Item("Llegada") = dtv_cap.Item(num_fil).Item("Llegada") '13 Agosto 2023
            fil_tmp.Item("Termina") = dtv_cap.Item(num_fil).Item("Termina")
            fil_tmp.Item("Salida") = dtv_cap.Item(num_fil).Item("Salida") '13 Agosto 2023

            fil_tmp.Item("Observaciones") = dtv_cap.Item(num_fil).Item("Observaciones")
            fil_tmp.Item("Capturado en servidor") = dtv_cap.Item(num_fil).Item("Capturado en servidor")

            _filteredTable.Rows.Add(fil_tmp)

        Next

        '13 Agosto 2023
        'Ordenar la tabla capturada para poder eliminar registros capturados de acuerdo al indice 
        dtv_cap = New DataView(_filteredTable, Nothing, "Fecha desc", DataViewRowState.CurrentRows)

        ' Server rows were never copied into _filteredTable, so after this both tables hold the
        ' same captured rows in opposite orders.
        _dataTable.Rows.Clear()
        For num_fil As Int16 = 0 To dtv_cap.Count - 1
            fil_tmp = _dataTable.NewRow
            fil_tmp.Item("NumUsuario") = dtv_cap.Item(num_fil).Item("NumUsuario") '13 Agosto 2023

            fil_tmp.Item("Nombre de empleado") = dtv_cap.Item(num_fil).Item("Nombre de empleado") '13 Agosto 2023
            ' Item is copied rather than recomputed, so the first row carries the highest number.
            fil_tmp.Item("Item") = dtv_cap.Item(num_fil).Item("Item")        '13 Agosto 2023

            fil_tmp.Item("Fecha") = dtv_cap.Item(num_fil).Item("Fecha")
            fil_tmp.Item("Dia") = dtv_cap.Item(num_fil).Item("Dia")

            fil_tmp.Item("Evento") = dtv_cap.Item(num_fil).Item("Evento")

            '29 Septiembre 2023 - Importante!
            fil_tmp.Item("Hora inicial") = dtv_cap.Item(num_fil).Item("Hora inicial")
            fil_tmp.Item("Llegada") = dtv_cap.Item(num_fil).Item("Llegada") '13 Agosto 2023
            fil_tmp.Item("Termina") = dtv_cap.Item(num_fil).Item("Termina")
            fil_tmp.Item("Salida") = dtv_cap.Item(num_fil).Item("Salida") '13 Agosto 2023

            fil_tmp.Item("Observaciones") = dtv_cap.Item(num_fil).Item("Observaciones")
            fil_tmp.Item("Capturado en servidor") = dtv_cap.Item(num_fil).Item("Capturado en servidor")

            _dataTable.Rows.Add(fil_tmp)

        Next

    End Sub

    Public Sub RelacionarTablaConDGV()

Inicio:

        ' A new BindingSource is made on each call; the grid's sort goes through it and leaves the
        ' row order of _dataTable unchanged.
        Dim bs_Tabla As New BindingSource
        bs_Tabla.DataSource = _dataTable

        dgvPermisosPorEmpleado.DataSource = bs_Tabla

        If dgvPermisosPorEmpleado.RowCount > 0 Then
            ' On screen this reverses the newest-first order built by
            ' PoblarTablaTemporalCapturada; an empty grid is neither sorted nor configured.
            dgvPermisosPorEmpleado.Sort(dgvPermisosPorEmpleado.Columns("fecha"), ListSortDirection.Ascending)

            '11 Septiembre 2023
            modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvPermisosPorEmpleado, "dgvPermisosPorUsuario")

        End If

    End Sub

    ''' <summary>
    ''' Acts only while the grid's AccessibleDescription is empty; any text there makes cell entry
    ''' do nothing.
    ''' </summary>
    Private Sub OnPermisosCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvPermisosPorEmpleado.CellEnter
Inicio:

        '07 Noviembre 2023
        If dgvPermisosPorEmpleado.AccessibleDescription.Length = 0 Then

            ' The pickers carry "D" only while DisponerDeCapturaParaSuModificacion runs and "I"
            ' afterwards, so code reading these values can tell whether it was reached from this
            ' handler.
            dtpInicia.AccessibleDescription = "D"
            dtpTermina.AccessibleDescription = "D"

            DisponerDeCapturaParaSuModificacion()

            dtpInicia.AccessibleDescription = "I"
            dtpTermina.AccessibleDescription = "I"

        End If

    End Sub

End Class
End Namespace
