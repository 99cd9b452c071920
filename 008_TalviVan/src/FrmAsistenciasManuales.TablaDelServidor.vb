' Refills the manual-events grid by filtering rows already loaded in _dataSet, for the employee
' selected in dgvEmpleados and the dates between dtpFechaInicial and dtpFechaFinal. The two menu
' filter items build an Activo clause. The event combo chooses between all motives and one. The
' selected row's name chooses whether table 6 or table 1 is read. Matching rows are copied into
' EmployeeEventRows with a running three-digit number, the table is bound to
' dgvEventosManualesPorEmpleado with its count shown in the status strip, and
' RelacionarTablaConDGV runs last.
Imports TempoMantenimiento.Utilerias.Encriptacion
Imports System.Data.SqlClient
Imports System.Net.Mail

Namespace TalviVan
Partial Public Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

#Region "Procedimientos Declarados Por Tempo"
    ''' <summary>
    ''' Needs tables 1 and 6 of _dataSet to be loaded and EmployeeEventRows to already have the
    ''' target columns. With no current row in dgvEmpleados nothing is copied, so the grid is bound
    ''' empty and disabled. Both date bounds are inclusive and are compared as text formatted with
    ''' fc_FFSQL.
    ''' </summary>
    Public Sub PoblarTablaDelServidor()

        Dim strValor_Activo As String

        ' Clearing only the rows keeps the column schema that NewRow relies on below; without it,
        ' each refresh would append to the previous results.
        EmployeeEventRows.Rows.Clear() 'Limpia solo las filas

        ' This is the default when neither menu item is checked. The clause starts with "and"
        ' because it is appended directly after the closing quote of the date condition.
        strValor_Activo = "and  Activo ='Si'"

        If Me.tsmiFiltroActivas.Checked Then
            strValor_Activo = "and  Activo ='Si'"

        End If

        If Me.tsmiFiltroInactivas.Checked Then
            strValor_Activo = "and  Activo ='No'"
        End If

        ' Checked last so it overrides both single choices. With Activas and Inactivas both
        ' checked, every row passes except those marked 'S/D'.
        If Me.tsmiFiltroActivas.Checked And Me.tsmiFiltroInactivas.Checked Then
            strValor_Activo = "and  Activo <> 'S/D'"
        End If

        ' Conta numbers the copied rows starting from 1 and resets on every refresh.
        Dim Conta As Integer = 0
        Dim dr As DataRow
        Dim dn As DataRow

        ' Index 0 of the event combo means no motive filter.
        If cmbFiltroEvento.SelectedIndex = 0 Then
            'Visualiza todos los motivos
            If dgvEmpleados.CurrentRow IsNot Nothing Then
                ' The trimmed name cell is compared with the catalog's all-employees marker. The
                ' marker row's own number is still used as NumEmpleado in the filter, and this
                ' table 6 path applies no Activo clause, so the menu filters have no effect here.
                If dgvEmpleados.Item(ColumnaNombreEmpleado, dgvEmpleados.CurrentRow.Index).Value.ToString.Trim = Catalogos.TODOS_LOS_EMPLEADOS Then
                    'Estan seleccionados Todos los empleados
                    If _dataSet.Tables(6).Select("NumEmpleado ='" & dgvEmpleados.Item(ColumnaNumeroEmpleado, dgvEmpleados.CurrentRow.Index).Value & "' and " & "Evento >= '" & Format(dtpFechaInicial.Value, fc_FFSQL) & "' and " & "Evento <= '" & Format(dtpFechaFinal.Value, fc_FFSQL) & "'").Length > 0 Then
                        'Si hay al menos un permiso en la tabla del permisos
                        For Each dr In _dataSet.Tables(6).Select("NumEmpleado ='" & dgvEmpleados.Item(ColumnaNumeroEmpleado, dgvEmpleados.CurrentRow.Index).Value & "' and " & "Evento >= '" & Format(dtpFechaInicial.Value, fc_FFSQL) & "' and " & "Evento <= '" & Format(dtpFechaFinal.Value, fc_FFSQL) & "'")
                            ' Conta is incremented before formatting, so the first row shows "001"
                            ' and the twelfth "012". Past 999 the format simply widens, for
                            ' example to "1000".
                            Conta += 1
                            dn = EmployeeEventRows.NewRow

                            dn.Item("Código Empleado") = dr.Item("NumEmpleado")
                            dn.Item("Nombre") = dr.Item("NomEmp")
                            dn.Item("N") = Format(Conta, "000")
                            dn.Item("Evento") = dr.Item("Evento")
                            dn.Item("Terminal") = dr.Item("Terminal")

                            ' Only a status that equals the manual-event constant after trimming
                            ' maps to Catalogos.EVENTO_MANUAL. Any other value, including an empty
                            ' one, becomes the default status.
                            If dr.Item("StatusAsistenciasDeterminadasPorEmpleado").ToString.Trim = StatusAsistenciasDeterminadasPorEmpleado.EVENTO_MANUAL Then
                                dn.Item("Status") = Catalogos.EVENTO_MANUAL
                            Else
                                dn.Item("Status") = StatusAsistenciasDeterminadasPorEmpleado.DEFAULT
                            End If

                            dn.Item("Tipo Asistencia Descripcion") = dr.Item("EventoAsistencia")

                            EmployeeEventRows.Rows.Add(dn)

                        Next

                    End If
                Else
                    'Sólo esta seleccionado un empleado
                    If _dataSet.Tables(1).Select("NumEmpleado ='" & dgvEmpleados.Item(ColumnaNumeroEmpleado, dgvEmpleados.CurrentRow.Index).Value & "' and " & "Evento >= '" & Format(dtpFechaInicial.Value, fc_FFSQL) & "' and " & "Evento <= '" & Format(dtpFechaFinal.Value, fc_FFSQL) & "'" & strValor_Activo).Length > 0 Then
                        'Si hay al menos un permiso en la tabla del permisos
                        For Each dr In _dataSet.Tables(1).Select("NumEmpleado ='" & dgvEmpleados.Item(ColumnaNumeroEmpleado, dgvEmpleados.CurrentRow.Index).Value & "' and " & "Evento >= '" & Format(dtpFechaInicial.Value, fc_FFSQL) & "' and " & "Evento <= '" & Format(dtpFechaFinal.Value, fc_FFSQL) & "'" & strValor_Activo)
                            Conta += 1
                            dn = EmployeeEventRows.NewRow

                            ' The stored Status is kept only when ActiveFilter is exactly
                            ' "Activas" or "Todas". Any other value, including an empty one,
                            ' labels every copied row as a manual event.
                            If ActiveFilter = "Activas" Or ActiveFilter = "Todas" Then
                                dn.Item("Código Empleado") = dr.Item("NumEmpleado")
                                dn.Item("Nombre") = dr.Item("NomEmp")
                                dn.Item("N") = Format(Conta, "000")
                                dn.Item("Evento") = dr.Item("Evento")
                                dn.Item("Terminal") = dr.Item("Terminal")
                                dn.Item("Status") = dr.Item("Status")
                                dn.Item("Tipo Asistencia Descripcion") = dr.Item("EventoAsistencia")
                            Else
                                dn.Item("Código Empleado") = dr.Item("NumEmpleado")
                                dn.Item("Nombre") = dr.Item("NomEmp")
                                dn.Item("N") = Format(Conta, "000")
                                dn.Item("Evento") = dr.Item("Evento")
                                dn.Item("Terminal") = dr.Item("Terminal")
                                ' Only Status differs from the branch above; the other six columns
                                ' are copied the same way.
                                dn.Item("Status") = Catalogos.EVENTO_MANUAL
                                dn.Item("Tipo Asistencia Descripcion") = dr.Item("EventoAsistencia")
                            End If

                            EmployeeEventRows.Rows.Add(dn)

                        Next

                    End If
                End If

            End If
        Else
            'Visualiza sólo los permisos seleccionados en el combo de motivos
            If dgvEmpleados.CurrentRow IsNot Nothing Then

                ' This path is taken whenever a specific motive is selected, even if the
                ' all-employees row is selected. It reads table 1 with the same date range and
                ' Activo clause as the single-employee path, plus an exact match of
                ' EventoAsistencia against the combo's selected item.
                If _dataSet.Tables(1).Select("NumEmpleado ='" & dgvEmpleados.Item(ColumnaNumeroEmpleado, dgvEmpleados.CurrentRow.Index).Value & "' and " & "Evento >= '" & Format(dtpFechaInicial.Value, fc_FFSQL) & "' and " & "Evento <= '" & Format(dtpFechaFinal.Value, fc_FFSQL) & "' and " & "EventoAsistencia = '" & cmbFiltroEvento.SelectedItem & "'" & strValor_Activo).Length > 0 Then
                    For Each dr In _dataSet.Tables(1).Select("NumEmpleado ='" & dgvEmpleados.Item(ColumnaNumeroEmpleado, dgvEmpleados.CurrentRow.Index).Value & "' and " & "Evento >= '" & Format(dtpFechaInicial.Value, fc_FFSQL) & "' and " & "Evento <= '" & Format(dtpFechaFinal.Value, fc_FFSQL) & "' and " & "EventoAsistencia = '" & cmbFiltroEvento.SelectedItem & "'" & strValor_Activo)
                        Conta += 1
                        dn = EmployeeEventRows.NewRow

                        dn.Item("Código Empleado") = dr.Item("NumEmpleado")
                        dn.Item("Nombre") = dr.Item("NomEmp")
                        dn.Item("N") = Format(Conta, "000")
                        dn.Item("Evento") = dr.Item("Evento")
                        dn.Item("Terminal") = dr.Item("Terminal")
                        ' Here Status is copied as stored, whatever ActiveFilter holds.
                        dn.Item("Status") = dr.Item("Status")
                        dn.Item("Tipo Asistencia Descripcion") = dr.Item("EventoAsistencia")

                        EmployeeEventRows.Rows.Add(dn)

                    Next

                End If
            End If
        End If

        'Poblar el DGV
        Me.dgvEventosManualesPorEmpleado.DataSource = EmployeeEventRows

        'Configuraciones
        'Número de renglones
        Me.tsslNumRegsEmpleadosConPermiso.Text = Me.dgvEventosManualesPorEmpleado.RowCount

        ' ConfiguraDgv reads its column layout only when at least one row exists, so an empty
        ' result leaves the grid disabled and its columns unconfigured.
        If Me.dgvEventosManualesPorEmpleado.RowCount > 0 Then
            Me.dgvEventosManualesPorEmpleado.Enabled = True
            'Configurar las columnas del DGV de información de los empledos
            ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvEventosManualesPorEmpleado, "Configuraciones\ConfiguracionDGVv10.1.0.xml")

        Else
            ' RelacionarTablaConDGV below still runs after either outcome.
            Me.dgvEventosManualesPorEmpleado.Enabled = False

        End If

        'Poblar las tablas
        RelacionarTablaConDGV()
    End Sub

#End Region

End Class
End Namespace
