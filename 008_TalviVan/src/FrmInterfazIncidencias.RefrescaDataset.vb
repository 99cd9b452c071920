Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
	Inherits Form

	''' <summary>
	''' Builds one long SQL batch from the filter labels and the date range, runs it in a single
	''' call, and keeps the resulting DataSet in _incidenceData plus two pieces of it in
	''' _dataViewSecond and _checkerEventsTable. RefreshDetailGrids and UbicarHHenFechaDisponible
	''' later read these fields.
	''' </summary>
	Public Sub RefrescaDataset()
		While False
		End While

		' Lets the form process pending window messages before the long string build and the
		' database call.
		My.Application.DoEvents()

		' Declared outside the Try so the Catch can pass on whatever SQL was built before a
		' failure; it is still empty if the failure comes before the first append.
		Dim SQL As String = String.Empty
		Try
			' The filter is a field and is rebuilt from scratch on every call, so conditions from
			' an earlier refresh never pile up.
			_employeeFilter = String.Empty
			' Every piece starts with AND, so the whole filter is meant to follow an existing
			' condition; the company id always comes first.
			_employeeFilter &= "AND [ID_EMPRESA]='" & gl_Ad.IdEmpresaRegistradaSeleccionada & "' "

			' A label reading exactly "ninguno" (case-sensitive) adds the no-op " AND (1=1) ", so
			' the chain of ANDs stays well formed. For example, "Semanal" adds "AND
			' [TIPO]='SEMANAL' ".
			_employeeFilter += IIf(LblTipoPeriodo.Text <> "ninguno", "AND [TIPO]='" & LiteralSqlTexto(LblTipoPeriodo.Text.ToUpper) & "' ", " AND (1=1) ")
			' The label prefix is removed before upper-casing but the text is not trimmed. For
			' example, "Área Ventas" yields the literal " VENTAS" with its leading space.
			_employeeFilter += IIf(LblArea.Text <> "ninguno", "AND [AREA]='" & LiteralSqlTexto(LblArea.Text.Replace("Área", "").ToUpper) & "' ", " AND (1=1) ")
			' The value is escaped before ToUpper, so doubled quotes survive upper-casing
			' unchanged.
			_employeeFilter += IIf(LblCentroCostos.Text <> "ninguno", "AND [CENTRO_DE_COSTOS]='" & LiteralSqlTexto(LblCentroCostos.Text.Replace("Centro de costos", "").ToUpper) & "' ", " AND (1=1) ")
			_employeeFilter += IIf(LblDepartamentoSeleccionado.Text <> "ninguno", "AND [DEPARTAMENTO]='" & LiteralSqlTexto(LblDepartamentoSeleccionado.Text.Replace("del departamento", "").ToUpper) & "' ", " AND (1=1) ")
			_employeeFilter += IIf(LblPuestoSeleccionado.Text <> "ninguno", "AND [PUESTO]='" & LiteralSqlTexto(LblPuestoSeleccionado.Text.Replace("Puesto", "").ToUpper) & "' ", " AND (1=1) ")
			_employeeFilter += IIf(LblHorarioSeleccionado.Text <> "ninguno", "AND [HORARIO_DEL_DIA]='" & LiteralSqlTexto(LblHorarioSeleccionado.Text.Replace("Horario from", "").ToUpper) & "' ", " AND (1=1) ")
			_employeeFilter += IIf(LblTiposDeHorarioSeleccionado.Text <> "ninguno", "AND [TIPO_DE_HORARIO]='" & LiteralSqlTexto(LblTiposDeHorarioSeleccionado.Text.Replace("Tipo de horario", "").ToUpper) & "' ", " AND (1=1) ")

			Dim TipoEmpleadoFiltrar As String = String.Empty
			For Index = 0 To LblTipoEmpleadoSeleccionado.Text.Split(",").Length - 1
				TipoEmpleadoFiltrar &= "',%', '" & LiteralSqlTexto(Mid(LblTipoEmpleadoSeleccionado.Text.Split(",")(Index).Trim, 1, 1))
			Next
			' Mid(...,2) drops the first character of the built text before it goes into the LIKE
			' pattern.
			_employeeFilter += IIf(LblTipoEmpleadoSeleccionado.Text <> "ninguno", "AND [TIPOS_DE_EMPLEADO] LIKE '" & Mid(TipoEmpleadoFiltrar, 2).Replace("','%', '", "','%','").ToUpper.Trim & "' ", " AND (1=1) ")

			Dim RH_Es As String = String.Empty
			For Each Estado As String In LblEstadoSeleccionado.Text.Split(",")
				' Each state adds an OR test on its first two letters. For example, "Activo, Baja"
				' gives " OR [RH_E] LIKE '%Ac%' OR [RH_E] LIKE '%Ba%'".
				RH_Es &= " OR [RH_E] LIKE '%" & LiteralSqlTexto(Mid(Estado.Trim, 1, 2)) & "%'"
			Next
			' Mid(RH_Es, 5) cuts the leading " OR " (4 characters) and ToUpper makes the patterns
			' '%AC%' and '%BA%'. The parentheses keep the ORs from binding with the surrounding
			' ANDs.
			_employeeFilter += IIf(LblEstadoSeleccionado.Text <> "ninguno", "AND (" & Mid(RH_Es, 5).ToUpper.Trim & ") ", " AND (1=1) ")

			Dim Txt_Incluir_periodos As String = String.Empty
			' UNION ALL needs this column list to match the query it is joined to in count and
			' order, so a column added there must be added here too.
			Txt_Incluir_periodos &= " UNION ALL " & vbCrLf & " SELECT  " & vbCrLf & " '999999' AS [#Empleados] ,  " & vbCrLf & " 9999999999 AS [ID] ,  " & vbCrLf & " '01-01-1999' AS [DESDE] ,  " & vbCrLf & " '01-01-1999' AS [HASTA] ,  " & vbCrLf & " '%' AS [Código empleado] ,  " & vbCrLf & " '%' AS [Apellido paterno] ,  " & vbCrLf & " '%' AS [Apellido materno] ,  " & vbCrLf & " '%' AS [Nombre(s)] , " & vbCrLf & " '""& PERIODO ""' AS [Tipo de incidencia] ,  " & vbCrLf & " 'LMD' AS [Descripción de incidencia] ,  " & vbCrLf & " 'NA' AS [Cantidad] ,  " & vbCrLf & " 'NA' AS [Comentario] ,  " & vbCrLf & " 'NA' AS [Código incidencias] ,  " & vbCrLf & " 'NA' AS [Fecha de incidencia] ,   " & vbCrLf & " 'NA' AS [Usuario] ,  " & vbCrLf & " 'NA' AS [Modo] ,  " & vbCrLf & " 'NA' AS [ID_RH_EMPLEADOS] ,  " & vbCrLf & " 'NA' AS [ID_EMPRESA] ,  " & vbCrLf & " 'NA' AS [ID_PERIODO] ,  " & vbCrLf & " '* ' AS [PERIODO] , " & vbCrLf & " '* ' AS [NO_DE_SEMANA] ,  " & vbCrLf & " '* ' AS [NO_DE_QUINCENA] ,  " & vbCrLf & " '* ' AS [AREA] ,   " & vbCrLf & " '* ' AS [CENTRO_DE_COSTOS] ,  " & vbCrLf & " '* ' AS [DEPARTAMENTO] ,   " & vbCrLf & " '* ' AS [PUESTO] ,   " & vbCrLf & " '* ' AS [HORARIO_DEL_DIA] ,   " & vbCrLf & " '* ' AS [TIPO_DE_HORARIO] ,  " & vbCrLf & " '* ' AS [TIPOS_DE_EMPLEADO] , " & vbCrLf & " '* ' AS [INICIALES_TIPOS_DE_EMPLEADO] , " & vbCrLf & " '* ' AS [RH_E] "

			' All three bounds are shifted by _dayOffset. For example, with _dayOffset = -1,
			' PlusDayD is the day before LblDesde and PlusDayH_plusdia falls on LblHasta itself.
			' CDate parses the label text with the current culture, and a failure goes to the
			' Catch.
			Dim PlusDayD As String = Format(DateAdd(DateInterval.Day, _dayOffset, CDate(LblDesde.Text)), "yyyy/MM/dd").ToString
			Dim PlusDayH As String = Format(DateAdd(DateInterval.Day, _dayOffset, CDate(LblHasta.Text)), "yyyy/MM/dd").ToString
			Dim PlusDayH_plusdia As String = Format(DateAdd(DateInterval.Day, _dayOffset + 1, CDate(LblHasta.Text)), "yyyy/MM/dd").ToString

			' The text returned by SELECT_Extraccion still holds the placeholder
			' $IdEmpresaRegistradaSeleccionada, which is replaced here with the selected company
			' id.
			SQL &= modLMDs.SELECT_Extraccion("$EqualAcceso", _employeeFilter.Replace(" AND ", "") & "." & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador).Replace("$IdEmpresaRegistradaSeleccionada", gl_Ad.IdEmpresaRegistradaSeleccionada)

			' The same extraction is made again with brackets removed from the filter, and
			' Mid(...,7) keeps only the text from the seventh character on before it is appended.
			SQL &= Mid(modLMDs.SELECT_Extraccion("$EqualAcceso", _employeeFilter.Replace("[", "") & "." & gl_Ad.QueryEmpleados, "", ini_Ad.NombreDelSistemaChecador).Replace("$IdEmpresaRegistradaSeleccionada", gl_Ad.IdEmpresaRegistradaSeleccionada), 7)
			' From here on, each SELECT_Extraccion result is followed by a separator text from
			' EncodedTextResourceReader. The parts are joined in a fixed order into one batch.
			SQL &= EncodedTextResourceReader.ReadEncodedText(621846605, 714890884, 1440139469)

			' The shifted start and the one-day-later end enclose the employee filter and
			' gl_Ad.QueryEmpleados. The result then gets one further text replacement.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(920259220, 714890976, 1440139491),
											 EncodedTextResourceReader.ReadEncodedText(2057738703, 714891020, 1440139427) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(636312131, 714891198, 1440139433) & CStr(ConvierteHacia_aaaammdd(PlusDayH_plusdia)) &
											 EncodedTextResourceReader.ReadEncodedText(1633363573, 714891140, 1440139469) & _employeeFilter &
											 EncodedTextResourceReader.ReadEncodedText(869325832, 714891138, 1440139461) & gl_Ad.QueryEmpleados,
											 EncodedTextResourceReader.ReadEncodedText(1184406318, 714890280, 1440139437), ini_Ad.NombreDelSistemaChecador).Replace(EncodedTextResourceReader.ReadEncodedText(794121862, 714890290, 1440139457), EncodedTextResourceReader.ReadEncodedText(1575453442, 714890300, 1440139457))
			SQL &= EncodedTextResourceReader.ReadEncodedText(1561640231, 714890242, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(85413959, 714890348, 1440139489),
											 EncodedTextResourceReader.ReadEncodedText(378349791, 714890328, 1440139507) & gl_Ad.IdEmpresaRegistradaSeleccionada & Txt_Incluir_periodos,
											 EncodedTextResourceReader.ReadEncodedText(1426819758, 714890328, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1711721168, 714890414, 1440139469)

			' The period id is taken straight from LblIdPeriodo.Text and combined with the
			' employee filter.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(722531473, 714890386, 1440139499),
											 EncodedTextResourceReader.ReadEncodedText(864046906, 714890474, 1440139487) & LblIdPeriodo.Text &
											 EncodedTextResourceReader.ReadEncodedText(325583065, 714890480, 1440139469) & _employeeFilter &
											 EncodedTextResourceReader.ReadEncodedText(879438348, 714890494, 1440139461) & gl_Ad.QueryEmpleados,
											 EncodedTextResourceReader.ReadEncodedText(874389105, 714890452, 1440139485), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(877072616, 714890458, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(961265590, 714890496, 1440139501),
											 EncodedTextResourceReader.ReadEncodedText(1784468089, 714890572, 1440139395),
											 EncodedTextResourceReader.ReadEncodedText(554759178, 714890572, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(76906439, 714890578, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(531516108, 714890684, 1440139489),
											 EncodedTextResourceReader.ReadEncodedText(294525054, 714890728, 1440139507),
											 EncodedTextResourceReader.ReadEncodedText(592463105, 714890728, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(602511265, 714890750, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1454758204, 714890712, 1440139489),
											 EncodedTextResourceReader.ReadEncodedText(1934614547, 714889748, 1440139507),
											 EncodedTextResourceReader.ReadEncodedText(33328466, 714889748, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1761296501, 714889754, 1440139469)

			' Only the shifted start date is spliced in here; no end bound is given.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1162180578, 714889834, 1440139479),
											 EncodedTextResourceReader.ReadEncodedText(727534515, 714889954, 1440139455) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(416686147, 714889972, 1440139465),
											 EncodedTextResourceReader.ReadEncodedText(1546575259, 714889986, 1440139413), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1812055240, 714889992, 1440139469)
			' Three resource texts are appended one after another with no extraction between them.
			SQL &= EncodedTextResourceReader.ReadEncodedText(1058286022, 714890096, 1440139503)
			SQL &= EncodedTextResourceReader.ReadEncodedText(996946016, 714890106, 1440139457)

			' Both this extraction and the next one take the shifted range from PlusDayD to
			' PlusDayH.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1710162766, 714890148, 1440139489),
											 EncodedTextResourceReader.ReadEncodedText(770338034, 714890122, 1440139501) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(677867246, 714890182, 1440139507) & CStr(ConvierteHacia_aaaammdd(PlusDayH)),
											 EncodedTextResourceReader.ReadEncodedText(1612226064, 714890182, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1384198301, 714890176, 1440139457)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(43549794, 714889276, 1440139507),
											 EncodedTextResourceReader.ReadEncodedText(431009323, 714889314, 1440139501) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(2102151903, 714889310, 1440139507) & CStr(ConvierteHacia_aaaammdd(PlusDayH)),
											 EncodedTextResourceReader.ReadEncodedText(1143173679, 714889310, 1440139463), ini_Ad.NombreDelSistemaChecador)

			' The employee filter and QueryEmpleados are used here with no date bounds.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(462516386, 714889348, 1440139501),
											 _employeeFilter & EncodedTextResourceReader.ReadEncodedText(1216953450, 714889346, 1440139461) & gl_Ad.QueryEmpleados,
											 EncodedTextResourceReader.ReadEncodedText(1477715537, 714889462, 1440139499), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(997021012, 714889468, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1852033184, 714889432, 1440139491),
											 EncodedTextResourceReader.ReadEncodedText(730251414, 714889540, 1440139427) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(194866772, 714889718, 1440139433) & CStr(ConvierteHacia_aaaammdd(PlusDayH)) &
											 EncodedTextResourceReader.ReadEncodedText(1840822872, 714889724, 1440139469) & _employeeFilter &
											 EncodedTextResourceReader.ReadEncodedText(582696696, 714889722, 1440139461) & gl_Ad.QueryEmpleados,
											 EncodedTextResourceReader.ReadEncodedText(930526272, 714888800, 1440139437), ini_Ad.NombreDelSistemaChecador).Replace(EncodedTextResourceReader.ReadEncodedText(884170193, 714888810, 1440139457), EncodedTextResourceReader.ReadEncodedText(1282998317, 714888820, 1440139457))
			SQL &= EncodedTextResourceReader.ReadEncodedText(1225656590, 714888826, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1144315496, 714888874, 1440139511),
											 EncodedTextResourceReader.ReadEncodedText(655028028, 714888874, 1440139463),
											 EncodedTextResourceReader.ReadEncodedText(1850625003, 714888874, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1080525837, 714888880, 1440139469)

			' This extraction and the next one use the unshifted LblDesde and LblHasta, so
			' _dayOffset does not affect them.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(2021527153, 714888930, 1440139497),
											 EncodedTextResourceReader.ReadEncodedText(1083154610, 714888920, 1440139517) & CStr(ConvierteHacia_aaaammdd(LblDesde.Text)) &
											 EncodedTextResourceReader.ReadEncodedText(1644572470, 714889080, 1440139431) & CStr(ConvierteHacia_aaaammdd(LblHasta.Text)) &
											 EncodedTextResourceReader.ReadEncodedText(452466504, 714889138, 1440139505),
											 EncodedTextResourceReader.ReadEncodedText(393224075, 714889138, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(752571869, 714889144, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(466489571, 714889114, 1440139481),
											 EncodedTextResourceReader.ReadEncodedText(520530216, 714889156, 1440139489) & CStr(ConvierteHacia_aaaammdd(LblDesde.Text)) &
											 EncodedTextResourceReader.ReadEncodedText(1915761001, 714889174, 1440139465) & CStr(ConvierteHacia_aaaammdd(LblHasta.Text)) &
											 EncodedTextResourceReader.ReadEncodedText(261884726, 714888226, 1440139475),
											 EncodedTextResourceReader.ReadEncodedText(345437266, 714888226, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(675784202, 714888232, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(874372282, 714888248, 1440139479),
											 EncodedTextResourceReader.ReadEncodedText(1818090975, 714888264, 1440139415) & gl_Ad.IdEmpresaRegistradaSeleccionada,
											 EncodedTextResourceReader.ReadEncodedText(1687420501, 714888264, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(230257364, 714888286, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1544594631, 714888378, 1440139491),
											 EncodedTextResourceReader.ReadEncodedText(1483512897, 714888438, 1440139507),
											 EncodedTextResourceReader.ReadEncodedText(772710049, 714888438, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(827065783, 714888444, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(831683368, 714888396, 1440139479),
											 EncodedTextResourceReader.ReadEncodedText(816560191, 714888504, 1440139507) & gl_Ad.IdEmpresaRegistradaSeleccionada,
											 EncodedTextResourceReader.ReadEncodedText(1971506925, 714888504, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(2098544945, 714888462, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(1124098371, 714888558, 1440139495),
											 EncodedTextResourceReader.ReadEncodedText(64029663, 714888530, 1440139499) & gl_Ad.IdEmpresaRegistradaSeleccionada &
											 EncodedTextResourceReader.ReadEncodedText(1756053597, 714888638, 1440139491),
											 EncodedTextResourceReader.ReadEncodedText(1788088433, 714888638, 1440139463), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1780790208, 714888580, 1440139469)

			' This combines the company id, the employee filter, QueryEmpleados and the shifted
			' range, then gets one further text replacement.
			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(139553376, 714888606, 1440139473),
											 EncodedTextResourceReader.ReadEncodedText(221793904, 714888650, 1440139507) & gl_Ad.IdEmpresaRegistradaSeleccionada &
											 EncodedTextResourceReader.ReadEncodedText(1833700488, 714887684, 1440139505) & _employeeFilter &
											 EncodedTextResourceReader.ReadEncodedText(2016308946, 714887682, 1440139461) & gl_Ad.QueryEmpleados &
											 EncodedTextResourceReader.ReadEncodedText(929900416, 714887856, 1440139445) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(1587841929, 714887810, 1440139465) & CStr(ConvierteHacia_aaaammdd(PlusDayH)) &
											 EncodedTextResourceReader.ReadEncodedText(781350601, 714887808, 1440139461),
											 EncodedTextResourceReader.ReadEncodedText(1521981307, 714887982, 1440139429), ini_Ad.NombreDelSistemaChecador).Replace(EncodedTextResourceReader.ReadEncodedText(1887813823, 714887990, 1440139471), EncodedTextResourceReader.ReadEncodedText(72099516, 714887998, 1440139471))
			SQL &= EncodedTextResourceReader.ReadEncodedText(1196025155, 714887940, 1440139469)

			SQL &= modLMDs.SELECT_Extraccion(EncodedTextResourceReader.ReadEncodedText(957485649, 714888032, 1440139491),
											 EncodedTextResourceReader.ReadEncodedText(481420852, 714887342, 1440139653) & _employeeFilter &
											 EncodedTextResourceReader.ReadEncodedText(1331518231, 714887340, 1440139461) & gl_Ad.QueryEmpleados &
											 EncodedTextResourceReader.ReadEncodedText(1910241739, 714887458, 1440139453) & CStr(ConvierteHacia_aaaammdd(PlusDayD)) &
											 EncodedTextResourceReader.ReadEncodedText(1499503069, 714887476, 1440139465) & CStr(ConvierteHacia_aaaammdd(PlusDayH)) &
											 EncodedTextResourceReader.ReadEncodedText(17495380, 714887474, 1440139461),
											 EncodedTextResourceReader.ReadEncodedText(383412239, 714887504, 1440139429), ini_Ad.NombreDelSistemaChecador)
			SQL &= EncodedTextResourceReader.ReadEncodedText(1884302933, 714887590, 1440139469)

			' The whole batch is sent in one call, so a single failing part makes the entire
			' refresh fail. The resulting DataSet replaces _incidenceData only when the call
			' returns.
			_incidenceData = modLMDs.Obtener_dsDeSQL(SQL, "ExtraccionInicial", "vstEmpleados", "Generales", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

			' Tables are read by position alone: indices 0, 1, 3 and 16 in the grid code and 19
			' and 20 here. Any change to the count or order of the appended parts must keep these
			' positions matching. This view has no filter and no sort.
			_dataViewSecond = New DataView(_incidenceData.Tables(19), "", "", DataViewRowState.CurrentRows)
			' RefreshDetailGrids uses this table, instead of table 1, for rows whose cveempleado
			' is empty.
			_checkerEventsTable = _incidenceData.Tables(20)

		Catch ex As Exception
			LanzarFormaDeExcepciones(ex, SQL)
		End Try
	End Sub

	''' <summary>
	''' Doubles every single quote so the value can sit inside a '...' SQL literal. For example, a'b
	''' becomes a''b.
	''' </summary>
	Private Shared Function LiteralSqlTexto(valor As String) As String
		' Nothing becomes an empty string, so callers can splice the result in without a null
		' check.
		If valor Is Nothing Then Return String.Empty
		Return valor.Replace("'", "''")
	End Function

End Class
End Namespace
