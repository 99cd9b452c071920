' Rebuilds the form's schedule table by passing it through a detail table, then binds it to the
' grid. PoblarTablaTemporalCapturada reads _scheduleTable through a filtered, sorted DataView and
' copies each visible row into a cleared _detailTable, adding a running number. It then reads
' _detailTable through a second filtered, sorted view and refills the cleared _scheduleTable from
' it. RelacionarTablaConDGV binds _scheduleTable to dgvHorariosNormales through a new
' BindingSource, sorts the grid ascending on one column, and applies grid configuration and
' coloring. Both methods share the two DataTable fields, and the grid shows whatever
' _scheduleTable holds when it is bound.
Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits Form

    ''' <summary>
    ''' Works in two passes, so _scheduleTable ends up in the second view's filter and order. If a
    ''' view is empty, its loop body never runs and the table that loop refills is left empty. A
    ''' _scheduleTable row that the first filter excludes never reaches _detailTable, so it is gone
    ''' from _scheduleTable after the second pass clears and refills it.
    ''' </summary>
    Public Sub PoblarTablaTemporalCapturada()

        ' The filter and sort strings decide which schedule rows are copied and in what order.
        ' CurrentRows includes unchanged, added and modified rows but skips rows marked deleted.
        Dim DtvDatos As New DataView(_scheduleTable, ResourceStringDecoder52.Decode(1044197423, 458371423, 1887239669), ResourceStringDecoder52.Decode(742256670, 458371283, 1887239553), DataViewRowState.CurrentRows)

        ' _detailTable is emptied first, so each call numbers from one and keeps no rows from an
        ' earlier call. The view reads _scheduleTable, so this clear does not change it.
        _detailTable.Rows.Clear()

        Dim DtrNewRow As DataRow

        ' The Int16 counter holds indexes up to 32,767. DtvDatos(iIdx) returns rows in the view's
        ' sorted order, not in the table's physical order.
        For iIdx As Int16 = 0 To DtvDatos.Count - 1

            DtrNewRow = _detailTable.NewRow

            ' Each column is copied by name from the view row to the new row, so both tables must
            ' define every named column or the indexer throws.
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1441219035, 458371123, 1887239637)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(2050744226, 458371091, 1887239637))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(2705686, 458371189, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(614273712, 458371167, 1887239635))
            ' This column gets a 1-based position instead of a copied value. For example, the
            ' third row of the sorted view gets Format(3, pattern), so the number follows the
            ' first view's sort and not the stored row order.
            DtrNewRow.Item(ResourceStringDecoder52.Decode(143803220, 458375089, 1887239651)) = Format(iIdx + 1, ResourceStringDecoder52.Decode(914371675, 458375093, 1887239665))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(2099916399, 458375061, 1887239637)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1204963221, 458375157, 1887239637))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(2085846820, 458375123, 1887239663)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(2144976358, 458375113, 1887239663))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(350665306, 458374957, 1887239633)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(912284813, 458375025, 1887239633))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(348080453, 458374991, 1887239631)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(221523034, 458374789, 1887239631))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1792842170, 458374857, 1887239601)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(26412945, 458374669, 1887239601))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(103818077, 458374741, 1887239645)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1398923827, 458374589, 1887239645))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(135447564, 458374535, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(769460041, 458374633, 1887239635))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(643969464, 458374433, 1887239629)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1597561128, 458374521, 1887239629))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(676849134, 458374335, 1887239607)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1144187754, 458374397, 1887239607))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(512345821, 458374343, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1143908014, 458374185, 1887239635))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1406730088, 458374157, 1887239633)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(193513522, 458374225, 1887239633))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(839903757, 458374217, 1887239661)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(2069887828, 458374049, 1887239661))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(324927405, 458374123, 1887239603)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1627343884, 458373933, 1887239603))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(712308929, 458373981, 1887239589)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(800385559, 458373773, 1887239589))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1013309865, 458373825, 1887239617)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1130486750, 458373653, 1887239617))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1486717529, 458373757, 1887239645)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(52894884, 458373701, 1887239645))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(2016042887, 458373513, 1887239601)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(978714110, 458373581, 1887239601))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1492547400, 458373503, 1887239611)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(959697087, 458373289, 1887239611))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1329053093, 458373375, 1887239623)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(190782117, 458373325, 1887239623))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(953253108, 458373143, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(420556321, 458373241, 1887239635))
            ' These two values are converted to text and trimmed of leading and trailing spaces
            ' before they are stored, unlike the other columns, which are assigned as they come.
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1451718158, 458373189, 1887239641)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1328259872, 458377105, 1887239641)).ToString().Trim()
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1936236140, 458377209, 1887239645)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1400819521, 458377153, 1887239645)).ToString().Trim()
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1925060213, 458377019, 1887239651)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1670567033, 458377005, 1887239651))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(454228613, 458376985, 1887239673)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1023532468, 458376965, 1887239673))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(658673641, 458377087, 1887239651)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1056773833, 458377041, 1887239651))

            ' NewRow only creates a row with the table's schema; the row becomes part of
            ' _detailTable only when it is added here.
            _detailTable.Rows.Add(DtrNewRow)

        Next

        ' Drops the first view so the same variable can hold the second view, which reads
        ' _detailTable.
        DtvDatos = Nothing


        ' The second view applies its own filter and sort, so it can drop or reorder the copied
        ' rows again before they return to _scheduleTable.
        DtvDatos = New DataView(_detailTable, ResourceStringDecoder52.Decode(302892741, 458377041, 1887239669), ResourceStringDecoder52.Decode(878131252, 458377035, 1887239651), DataViewRowState.CurrentRows)

        ' Clearing _scheduleTable at this point works because the view being read was built over
        ' _detailTable. A view over _scheduleTable would be emptied by this clear.
        _scheduleTable.Rows.Clear()

        For iIdx As Int16 = 0 To DtvDatos.Count - 1

            DtrNewRow = _scheduleTable.NewRow

            ' Mirrors the first pass column by column, but generates no value here; every value is
            ' copied from the detail view row.
            DtrNewRow.Item(ResourceStringDecoder52.Decode(324289168, 458376875, 1887239637)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1546440599, 458376843, 1887239637))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(71681693, 458376941, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1655730812, 458376759, 1887239635))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1417038728, 458376745, 1887239651)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(284870662, 458376707, 1887239651))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1602808775, 458376803, 1887239637)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(2015873930, 458376771, 1887239637))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1692491370, 458376633, 1887239663)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(383183880, 458376599, 1887239663))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(567262407, 458376699, 1887239633)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(852839267, 458376671, 1887239633))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(140649375, 458376469, 1887239631)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(744384015, 458376531, 1887239631))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1784998897, 458376343, 1887239601)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(2023068237, 458376411, 1887239601))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(911159737, 458376227, 1887239645)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(844426477, 458376203, 1887239645))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(579214526, 458376301, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(401973103, 458376119, 1887239635))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(637137115, 458376079, 1887239629)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1162769449, 458376135, 1887239629))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1307263482, 458375941, 1887239607)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(210669890, 458376011, 1887239607))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1101623274, 458375853, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(857080146, 458375927, 1887239635))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(548048919, 458375899, 1887239633)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(108443177, 458375743, 1887239633))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(901213011, 458375703, 1887239661)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(2076601335, 458375695, 1887239661))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1778101211, 458375601, 1887239603)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(180711732, 458375675, 1887239603))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(715617158, 458375467, 1887239589)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1013945021, 458375515, 1887239589))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(68507247, 458375343, 1887239617)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1061099069, 458375395, 1887239617))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1314634887, 458375371, 1887239645)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1003836494, 458375187, 1887239645))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(16290016, 458375255, 1887239601)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1160637855, 458379163, 1887239601))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(2007287112, 458379205, 1887239611)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(154861579, 458379127, 1887239611))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(198145943, 458379077, 1887239623)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1325591373, 458378907, 1887239623))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(659185967, 458379005, 1887239635)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1772214931, 458378951, 1887239635))
            ' As in the first pass, these two values are converted to text and trimmed again.
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1004879192, 458378771, 1887239641)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1324932032, 458378879, 1887239641)).ToString().Trim()
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1568260078, 458378823, 1887239645)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1681535644, 458378671, 1887239645)).ToString().Trim()
            DtrNewRow.Item(ResourceStringDecoder52.Decode(1282938087, 458378625, 1887239651)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1705903624, 458378747, 1887239651))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(475182265, 458378727, 1887239673)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(272983303, 458378707, 1887239673))
            DtrNewRow.Item(ResourceStringDecoder52.Decode(492240429, 458378693, 1887239651)) = DtvDatos(iIdx).Item(ResourceStringDecoder52.Decode(1289340347, 458378559, 1887239651))

            ' Rows are added in the second view's order. The grid applies its own sort after
            ' binding.
            _scheduleTable.Rows.Add(DtrNewRow)

        Next

    End Sub


    ''' <summary>
    ''' Binds through a BindingSource over _scheduleTable, so grid edits go to that table. A later
    ''' call to PoblarTablaTemporalCapturada rewrites the rows the grid is showing.
    ''' </summary>
    Public Sub RelacionarTablaConDGV()

        ' Detaches the previous source before the new BindingSource is attached, so the grid keeps
        ' no binding from an earlier call.
        dgvHorariosNormales.DataSource = Nothing

        Dim bs As New BindingSource With {
            .DataSource = _scheduleTable
        }

        dgvHorariosNormales.DataSource = bs
        ' The grid sort passes through the BindingSource to the table's view. The named column
        ' must exist in the grid, because looking up a missing name returns Nothing and Sort
        ' cannot accept it.
        dgvHorariosNormales.Sort(dgvHorariosNormales.Columns(ResourceStringDecoder52.Decode(1000671504, 458371357, 1887239651)), System.ComponentModel.ListSortDirection.Ascending)

        ' Runs after binding and sorting, passing the system name from ini_Ad and a key from
        ' ResourceStringDecoder52, so it acts on a grid that already has its source and order.
        modConfiguracion.ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvHorariosNormales, ResourceStringDecoder52.Decode(1334008124, 458371423, 1887239627))
        ' Coloring comes last and uses Color.White and Color.Lavender, after the rows and their
        ' sort are in place.
        ColorearGRILLA(Me.dgvHorariosNormales, Color.White, Color.Lavender)
    End Sub

End Class
End Namespace
