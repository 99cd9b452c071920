' Sets up a records lookup for one employee. It resets the date range to today and refreshes
' employee data. When any employee rows exist, it loads the selected employee's shifts and
' adjustments, then branches on the schedule type to build, fill and adjust a matching table or to
' load open records. CargarTodosLosTurnos binds a master schedule's shift ids to the shifts grid
' and makes the first one current. The menu permission check runs last, so it can hide both panels
' whatever the branch chose.
Namespace TalviVan
Partial Public Class FrmConsultaRegistros
	Inherits System.Windows.Forms.Form

	Public Sub IniciaForma(Optional Empleado As Integer = -1)
		Try
			Text = "Registros (Que no son un cálculo)"

			ServerTable = New DataTable()
			dtpFechaFinal.Value = Date.Today
			dtpFechaInicial.Value = Date.Today

			Call RefrescaDataSetEmpleado()
			If _employeesView.Count > 0 Then
				Call ObtenerDatosEmpleadoPropiaDeTalviVan(Empleado)
				' The master schedule id is read from the first row of SelectedRowView, only after
				' the employee lookup above.
				Call CargarTodosLosTurnos(Convert.ToInt32(SelectedRowView(0)("IdHorarioMaestro").ToString))
				Call RefrescaDataSetVentAjustes()

				' Each schedule type runs its own structure, load and populate steps in that
				' order; "Entradas / Salidas" shows the open-records grid instead.
				If SelectedRowView(0)("TipoHorario").ToString = "Normal" Then
					pnlRenglonHorario.Visible = True
					pnlHorarioAbiertoDGV.Visible = False
					Call CrearEstructuraDataTableNormal()
					Call RefrescaDataSetHorarioNormal()
					Call PoblarTablaDelServidorNormal()
					Call RefrescaDatasetAjustesNormal()
				ElseIf SelectedRowView(0)("TipoHorario").ToString = "Abierto" Then
					pnlHorarioAbiertoDGV.Visible = False
					CrearEstructuraDataTableRotativo()
					RefrescaDataSetHorarioRotativo()
					PoblarTablaDelServidorRotativo()
					RefrescaDatasetAjustesNormal()
				ElseIf SelectedRowView(0)("TipoHorario").ToString = "PorHoras" Then
					pnlHorarioAbiertoDGV.Visible = False
					Call CrearEstructuraDataTablePorHoras()
					Call RefrescaDataSetPorHoras()
					Call PoblarTablaDelServidorPorHoras()
					Call RefrescaDatasetAjustesNormal()
				ElseIf SelectedRowView(0)("TipoHorario").ToString = "Entradas / Salidas" Then
					pnlRenglonHorario.Visible = False
					pnlHorarioAbiertoDGV.Visible = True
					Call LoadOpenRecords()
				End If
			End If


			If RevisarMenuUsuario("Consulta_A", "Consulta_A") = False Then
				pnlRenglonHorario.Visible = False
				pnlHorarioAbiertoDGV.Visible = False
			End If

		Catch ex As Exception
			' Any setup failure goes to the shared exception form along with its stack trace.
			LanzarFormaDeExcepciones(ex, ex.StackTrace.ToString)
		End Try
	End Sub
	Private Sub CargarTodosLosTurnos(ByVal pIdHorarioMaestro As Integer)

		Dim strExtraccion As String = String.Empty
		' The filter limits the IdHorario extraction to the selected company and the given master
		' schedule.
		strExtraccion &=
		SELECT_Extraccion("IdHorario", "IdEmpresa = " & gl_Ad.IdEmpresaRegistradaSeleccionada &
		" AND IdHorarioMaestro = " & pIdHorarioMaestro, "HorarioIntegracion", ini_Ad.NombreDelSistemaChecador)
		AdjustmentsDataSet = Obtener_dsDeSQL(strExtraccion, "HorarioIntegracion", "HorarioIntegracion",
						"HorarioIntegracion", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

		'CargandoTurnos en el dgv
		dgvTurnos.DataSource = AdjustmentsDataSet.Tables(0)
		Call ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvTurnos, "Turnos")

		dgvTurnos.Focus()

		' Makes Horario current in the row whose IdHorario equals the loaded table's first value;
		' Exit For stops at the first match.
		For Each Row As DataGridViewRow In dgvTurnos.Rows
			If dgvTurnos.Item("IdHorario", Row.Index).Value = AdjustmentsDataSet.Tables(0).Rows(0).Item(0) Then

				dgvTurnos.CurrentCell = dgvTurnos.Item("Horario", Row.Index)
				Exit For
			End If
		Next
	End Sub
End Class
End Namespace
