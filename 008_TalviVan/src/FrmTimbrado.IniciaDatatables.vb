Namespace TalviVan
Partial Public Class FrmTimbrado
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Defines the columns of five in-memory tables, then fills codeTable with 36 rows and
    ''' _exentoSource with 21 rows. titleTable, PerceptionsTable and DeductionsTable get columns
    ''' only and leave this method with zero rows. Run it once per set of table instances:
    ''' Columns.Add throws DuplicateNameException when the name is already in the table, so a second
    ''' call fails on the first line instead of adding rows twice. Every table must already exist,
    ''' or the first member access throws NullReferenceException.
    ''' </summary>
    Public Sub IniciaDatatables()
        ' titleTable gets a single String column and no rows here, so anything reading its rows
        ' right after this method sees an empty table.
        titleTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(1186693415, 1945058413, 1095826137), GetType(String))
        ' codeTable needs both columns added before the first NewRow call, because each row block
        ' below writes to them by name.
        codeTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(910990213, 1945058393, 1095826137), GetType(String))
        ' This gives the column ordinal 1, after the first codeTable column at ordinal 0. Names
        ' must be distinct within one table. If the looked-up name is already taken by the first
        ' column, Columns.Add throws DuplicateNameException and codeTable keeps a single column.
        codeTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(1394197474, 1945058369, 1095826141), GetType(String))
        ' _exentoSource is built the same way as codeTable: two String columns, defined before its
        ' row blocks.
        _exentoSource.Columns.Add(ResourceTextLookup.GetDecryptedValue(1405259331, 1945058381, 1095826137), GetType(String))
        ' Column names are checked only within their own table. These two may carry the same names
        ' as codeTable's columns without conflict, and only a clash with the first _exentoSource
        ' column makes this line throw.
        _exentoSource.Columns.Add(ResourceTextLookup.GetDecryptedValue(2062411859, 1945058357, 1095826141), GetType(String))
        ' PerceptionsTable gets five String columns. Add order fixes each column's ordinal, so any
        ' code that reads these columns by index depends on this order. Because every column is
        ' String, sorting any of them is by text: "10" sorts before "9".
        PerceptionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(358188142, 1945058365, 1095826141), GetType(String))
        ' Ordinal 1. Columns.Add returns the new DataColumn, which is discarded here, so later
        ' code reaches these columns only by name or by ordinal through PerceptionsTable.Columns.
        PerceptionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(406669274, 1945058343, 1095826143), GetType(String))
        ' Ordinal 2. No DefaultValue is set on any of these columns, so a row from
        ' PerceptionsTable.NewRow starts with DBNull in all five until something writes them.
        PerceptionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(735753073, 1945058327, 1095826117), GetType(String))
        ' Ordinal 3. AllowDBNull keeps its default of True and MaxLength its default of no limit.
        ' Rows added later may leave this column empty or put text of any length in it.
        PerceptionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(1590252688, 1945058307, 1095826137), GetType(String))
        ' Ordinal 4, the last of five. A PerceptionsTable row's ItemArray therefore has length 5,
        ' with this column at index 4; inserting another Add above this one would push it to index
        ' 5.
        PerceptionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(578278586, 1945058545, 1095826139), GetType(String))
        ' DeductionsTable also gets five String columns and no rows. Its ordinals follow this add
        ' order, just as PerceptionsTable's do.
        DeductionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(1409907456, 1945058553, 1095826141), GetType(String))
        ' Ordinal 1 in DeductionsTable. Names only need to be unique per table, so matching a
        ' PerceptionsTable column name here is allowed and the two tables stay independent.
        DeductionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(1965991539, 1945058531, 1095826143), GetType(String))
        ' Ordinal 2. None of the five columns is given an Expression, so each holds only what is
        ' written into it and none is computed from another column.
        DeductionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(876977319, 1945058515, 1095826117), GetType(String))
        ' Ordinal 3. No unique constraint or primary key is set on DeductionsTable here, so rows
        ' added to it later may repeat any value in any column.
        DeductionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(560007855, 1945058527, 1095826137), GetType(String))
        ' Ordinal 4, the last. All five schemas are complete before any row is built, so a failure
        ' in the row blocks below still leaves every table with its full column set.
        DeductionsTable.Columns.Add(ResourceTextLookup.GetDecryptedValue(188588557, 1945058509, 1095826139), GetType(String))

        ' Each block follows the same four steps. NewRow makes a detached row with codeTable's
        ' current columns. The two indexer writes fill it. Rows.Add attaches it. A row that skips
        ' Rows.Add never appears in the table, and a column left unset holds DBNull.
        pendingRow = codeTable.NewRow()
        ' The indexer key is looked up at run time and must name a column added above; otherwise
        ' the DataRow indexer throws ArgumentException. A throw partway through ends the method
        ' and leaves every later row and table unfilled, with earlier rows still in place.
        pendingRow(ResourceTextLookup.GetDecryptedValue(1205258431, 1945058489, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1414330908, 1945058495, 1095826131)
        ' Until the Rows.Add below, this row's RowState is Detached and codeTable.Rows.Count does
        ' not include it. Neither write reads the other, so the two writes in each block could run
        ' in either order.
        pendingRow(ResourceTextLookup.GetDecryptedValue(694531083, 1945058471, 1095826141)) = ResourceTextLookup.GetDecryptedValue(868951115, 1945058451, 1095826137)
        ' Rows.Add appends, so an unsorted view lists rows in the order of these blocks; moving a
        ' block moves its entry in any list bound without a sort. No primary key or unique
        ' constraint is defined, so a repeated code is accepted without error.
        codeTable.Rows.Add(pendingRow)

        ' A fresh NewRow is needed for every entry. The previous row now belongs to codeTable, and
        ' calling Rows.Add again on that same DataRow throws ArgumentException instead of adding a
        ' copy. Reassigning pendingRow only drops the variable's reference; the added row stays in
        ' the table.
        pendingRow = codeTable.NewRow()
        ' This second row lands at index 1. Each block looks both column names up again rather
        ' than reusing earlier results, so every key in every block must resolve to one of
        ' codeTable's columns.
        pendingRow(ResourceTextLookup.GetDecryptedValue(1781358014, 1945058463, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1657292996, 1945058437, 1095826131)
        ' If this write were left out, Rows.Add would still succeed, because the column allows
        ' DBNull. The row would then sit in the table with DBNull in that column.
        pendingRow(ResourceTextLookup.GetDecryptedValue(803726298, 1945058445, 1095826141)) = ResourceTextLookup.GetDecryptedValue(729009565, 1945059199, 1095826119)
        ' codeTable.Rows.Count becomes 2 and this row's RowState becomes Added. Nothing in this
        ' method calls AcceptChanges, so every row it adds stays Added, and RejectChanges on
        ' codeTable afterwards would remove them all.
        codeTable.Rows.Add(pendingRow)

        ' Third row, at index 2. In general the Nth block of this codeTable run yields Rows(N -
        ' 1), and removing a block shifts every later row down by one index.
        pendingRow = codeTable.NewRow()
        ' Each row costs four lookups, two for keys and two for values, so the 36 codeTable rows
        ' make 144 calls. With 84 for _exentoSource and 15 for columns, the method makes 243 in
        ' all.
        pendingRow(ResourceTextLookup.GetDecryptedValue(783171857, 1945059179, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1211645069, 1945059153, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(118226910, 1945059161, 1095826141)) = ResourceTextLookup.GetDecryptedValue(15551128, 1945059125, 1095826121)
        ' Each Rows.Add raises RowChanging and RowChanged with DataRowAction.Add. Handlers already
        ' attached to codeTable therefore fire once per block, 36 times each before this run ends.
        codeTable.Rows.Add(pendingRow)

        ' Fourth row, at index 3. NewRow leaves Rows.Count unchanged; only the Add closing the
        ' block raises it, here from 3 to 4.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(568892262, 1945059105, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1621883194, 1945059111, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1427042682, 1945059119, 1095826141)) = ResourceTextLookup.GetDecryptedValue(211382933, 1945059083, 1095826121)
        codeTable.Rows.Add(pendingRow)

        ' Fifth row, at index 4. Clearing codeTable's rows does not make this method runnable
        ' again: Clear removes rows but keeps columns, so the column adds at the top would still
        ' throw.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1400241289, 1945059319, 1095826137)) = ResourceTextLookup.GetDecryptedValue(635180593, 1945059325, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(620695922, 1945059301, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1637715425, 1945059267, 1095826123)
        codeTable.Rows.Add(pendingRow)

        ' Sixth row, at index 5. With only the setup done here, Rows.Find on codeTable throws
        ' MissingPrimaryKeyException, because no primary key is set. Finding an entry by value
        ' means using Select or a loop over Rows.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(775594167, 1945059279, 1095826137)) = ResourceTextLookup.GetDecryptedValue(9211638, 1945059253, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(2039611900, 1945059261, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1131856530, 1945059225, 1095826121)
        codeTable.Rows.Add(pendingRow)

        ' Seventh row, at index 6. The values are stored exactly as the lookup returns them;
        ' nothing here trims, checks or normalizes the text before it reaches the table.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(420939174, 1945059205, 1095826137)) = ResourceTextLookup.GetDecryptedValue(299635708, 1945059211, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1913179773, 1945058931, 1095826141)) = ResourceTextLookup.GetDecryptedValue(227409178, 1945058891, 1095826157)
        codeTable.Rows.Add(pendingRow)

        ' Eighth row, at index 7. Because both columns are String, sorting codeTable's DefaultView
        ' on either column orders by text, so a value of "100" sorts before "20".
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(279669585, 1945058871, 1095826137)) = ResourceTextLookup.GetDecryptedValue(2077015241, 1945058877, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1085371558, 1945058853, 1095826141)) = ResourceTextLookup.GetDecryptedValue(2068113029, 1945059057, 1095826169)
        codeTable.Rows.Add(pendingRow)

        ' Ninth row, at index 8. If a write in this block throws, pendingRow keeps the detached
        ' row, which never reaches the table, while the eight rows already added stay.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1393440836, 1945059069, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1150742703, 1945059043, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(405077009, 1945059051, 1095826141)) = ResourceTextLookup.GetDecryptedValue(292328599, 1945059015, 1095826121)
        codeTable.Rows.Add(pendingRow)

        ' Tenth row, at index 9. Calling Delete on one of these rows before AcceptChanges removes
        ' it outright instead of marking it Deleted, because its RowState is Added.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1230622355, 1945058995, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1310430060, 1945059001, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(77091744, 1945058977, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1561455538, 1945057633, 1095826069)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1077709263, 1945057645, 1095826137)) = ResourceTextLookup.GetDecryptedValue(2086846834, 1945057619, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(2072106898, 1945057627, 1095826141)) = ResourceTextLookup.GetDecryptedValue(897062150, 1945057581, 1095826151)
        codeTable.Rows.Add(pendingRow)

        ' Twelfth row, at index 11. Both indexer keys are column names, not ordinals. Reordering
        ' the two Columns.Add calls at the top therefore does not break these writes, though it
        ' changes each column's ordinal.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(645869612, 1945057561, 1095826137)) = ResourceTextLookup.GetDecryptedValue(374605006, 1945057567, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(301390992, 1945057543, 1095826141)) = ResourceTextLookup.GetDecryptedValue(97387701, 1945057753, 1095826151)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1148439796, 1945057733, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1527233237, 1945057739, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(938654992, 1945057715, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1573163472, 1945057397, 1095826071)
        codeTable.Rows.Add(pendingRow)

        ' Fourteenth row, at index 13. Editing one of these values later leaves the row Added
        ' until AcceptChanges runs; only an edit made after AcceptChanges marks it Modified.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(396752995, 1945057377, 1095826137)) = ResourceTextLookup.GetDecryptedValue(479512618, 1945057383, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(2007964146, 1945057391, 1095826141)) = ResourceTextLookup.GetDecryptedValue(2014725014, 1945057369, 1095826143)
        codeTable.Rows.Add(pendingRow)

        ' Fifteenth row, at index 14. Writing a third value here would first need a matching
        ' Columns.Add at the top, since NewRow only provides the columns that already exist.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1305744877, 1945057349, 1095826137)) = ResourceTextLookup.GetDecryptedValue(450558437, 1945057355, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(432681726, 1945057331, 1095826141)) = ResourceTextLookup.GetDecryptedValue(379726361, 1945057281, 1095826171)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(667335089, 1945057293, 1095826137)) = ResourceTextLookup.GetDecryptedValue(138409696, 1945057523, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(267979222, 1945057531, 1095826141)) = ResourceTextLookup.GetDecryptedValue(39097322, 1945057489, 1095826115)
        codeTable.Rows.Add(pendingRow)

        ' Seventeenth row, at index 16. The values can be read back right after the Add without
        ' AcceptChanges, because the indexer returns the Current version of an Added row by
        ' default.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1704840397, 1945057501, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1164946116, 1945057475, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1063179424, 1945057483, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1543175472, 1945057449, 1095826123)
        codeTable.Rows.Add(pendingRow)

        ' Eighteenth row, at index 17, which ends the first half of the 36 codeTable rows.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(245201078, 1945057429, 1095826137)) = ResourceTextLookup.GetDecryptedValue(828717865, 1945057435, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1334162080, 1945057411, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1665348835, 1945058147, 1095826165)
        codeTable.Rows.Add(pendingRow)

        ' Nineteenth row, at index 18. Rows.Add does no sorting: a later row with a smaller code
        ' still goes to the end, and only a DataView sort reorders what a reader sees.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(465314504, 1945058159, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1421448351, 1945058133, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1712181461, 1945058141, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1036863328, 1945058085, 1095826173)
        codeTable.Rows.Add(pendingRow)

        ' Twentieth row, at index 19. codeTable already holds 19 rows before this block's Add, so
        ' Rows.Count reaches 20 here.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1623086918, 1945058065, 1095826137)) = ResourceTextLookup.GetDecryptedValue(792957088, 1945058071, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1177829809, 1945058079, 1095826141)) = ResourceTextLookup.GetDecryptedValue(449232222, 1945058279, 1095826173)
        codeTable.Rows.Add(pendingRow)

        ' Twenty-first row, at index 20. Removing a row later with Rows.RemoveAt shifts each later
        ' index down by one, just as removing a block here would.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(10207455, 1945058259, 1095826137)) = ResourceTextLookup.GetDecryptedValue(837419765, 1945058265, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1033924292, 1945058241, 1095826141)) = ResourceTextLookup.GetDecryptedValue(948567649, 1945058209, 1095826165)
        codeTable.Rows.Add(pendingRow)

        ' Twenty-second row, at index 21; fourteen more codeTable rows follow this one.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1715262973, 1945058221, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1311489706, 1945058195, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1489966720, 1945058203, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1782680110, 1945057915, 1095826165)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(947153062, 1945057895, 1095826137)) = ResourceTextLookup.GetDecryptedValue(249492353, 1945057901, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(720194182, 1945057877, 1095826141)) = ResourceTextLookup.GetDecryptedValue(821692026, 1945057855, 1095826175)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1229081878, 1945057835, 1095826137)) = ResourceTextLookup.GetDecryptedValue(942799794, 1945057809, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(162923784, 1945057817, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1311107035, 1945058029, 1095826145)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(307528605, 1945058009, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1143250963, 1945058015, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(2091327712, 1945057991, 1095826141)) = ResourceTextLookup.GetDecryptedValue(76086436, 1945057979, 1095826113)
        codeTable.Rows.Add(pendingRow)

        ' Twenty-sixth row, at index 25. DataTable supports concurrent readers but not concurrent
        ' writers, so no other thread may touch codeTable while these adds run.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(154550118, 1945057959, 1095826137)) = ResourceTextLookup.GetDecryptedValue(980753065, 1945057965, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1608354912, 1945057941, 1095826141)) = ResourceTextLookup.GetDecryptedValue(439922931, 1945056631, 1095826167)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(2075410044, 1945056611, 1095826137)) = ResourceTextLookup.GetDecryptedValue(906628564, 1945056617, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(67884357, 1945056593, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1216975917, 1945056569, 1095826173)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1861343506, 1945056549, 1095826137)) = ResourceTextLookup.GetDecryptedValue(137891667, 1945056555, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1858713681, 1945056531, 1095826141)) = ResourceTextLookup.GetDecryptedValue(283043242, 1945056757, 1095826167)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(867796249, 1945056737, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1261566670, 1945056743, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(922265749, 1945056751, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1234188675, 1945056713, 1095826127)
        codeTable.Rows.Add(pendingRow)

        ' Thirtieth row, at index 29; six more follow, at indexes 30 to 35.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(2121814917, 1945056693, 1095826137)) = ResourceTextLookup.GetDecryptedValue(975771309, 1945056699, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1855241927, 1945056675, 1095826141)) = ResourceTextLookup.GetDecryptedValue(2052614900, 1945056643, 1095826165)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1645423778, 1945056655, 1095826137)) = ResourceTextLookup.GetDecryptedValue(543788736, 1945056373, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(2119471779, 1945056381, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1180140496, 1945056313, 1095826153)
        codeTable.Rows.Add(pendingRow)

        ' Thirty-second row, at index 31; the last four blocks fill indexes 32 to 35.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(867792610, 1945056293, 1095826137)) = ResourceTextLookup.GetDecryptedValue(592803815, 1945056299, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(829603838, 1945056275, 1095826141)) = ResourceTextLookup.GetDecryptedValue(128154967, 1945056505, 1095826163)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(86943619, 1945056485, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1830434606, 1945056491, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(769837565, 1945056467, 1095826141)) = ResourceTextLookup.GetDecryptedValue(2003602142, 1945056445, 1095826175)
        codeTable.Rows.Add(pendingRow)

        ' Thirty-fourth row, at index 33. A fresh DataTable instance has no columns, so assigning
        ' new tables before a second call lets the column adds at the top succeed again.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1476784916, 1945056425, 1095826137)) = ResourceTextLookup.GetDecryptedValue(298402193, 1945056431, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1309883750, 1945056407, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1602221738, 1945057135, 1095826157)
        codeTable.Rows.Add(pendingRow)

        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1667744190, 1945057115, 1095826137)) = ResourceTextLookup.GetDecryptedValue(335890304, 1945057089, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1524599764, 1945057097, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1823214075, 1945057055, 1095826147)
        codeTable.Rows.Add(pendingRow)

        ' This final codeTable block makes index 35. Until this call, pendingRow still refers to
        ' the thirty-fifth row, which is already attached.
        pendingRow = codeTable.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(543731289, 1945057035, 1095826137)) = ResourceTextLookup.GetDecryptedValue(583514221, 1945057265, 1095826131)
        ' Once the Add after this write runs, codeTable is complete. A failure anywhere in the
        ' _exentoSource blocks below leaves codeTable with all 36 rows and _exentoSource only
        ' partly filled.
        pendingRow(ResourceTextLookup.GetDecryptedValue(852925993, 1945057273, 1095826141)) = ResourceTextLookup.GetDecryptedValue(514162688, 1945057233, 1095826125)
        ' This is the 36th and last codeTable row. Another block here adds one more entry, with no
        ' limit enforced by the table.
        codeTable.Rows.Add(pendingRow)

        ' From here on, rows must come from _exentoSource.NewRow. A row made by codeTable.NewRow
        ' cannot be added to _exentoSource, even with matching column names, because Rows.Add
        ' throws ArgumentException for a row that belongs to another table.
        pendingRow = _exentoSource.NewRow()
        ' First _exentoSource row, at index 0. Row indexes restart because this is a separate
        ' table, and codeTable's count stays at 36 from now on.
        pendingRow(ResourceTextLookup.GetDecryptedValue(1829370011, 1945057245, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1183008418, 1945057219, 1095826131)
        ' Keys here must name _exentoSource's own two columns. A name that exists only in
        ' codeTable fails at this write, even though codeTable has that column.
        pendingRow(ResourceTextLookup.GetDecryptedValue(2083844891, 1945057227, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1658423246, 1945057195, 1095826165)
        ' _exentoSource rows follow the same rules as codeTable's: insertion order is list order,
        ' and duplicates are not rejected.
        _exentoSource.Rows.Add(pendingRow)

        ' Second row, at index 1. As with codeTable, the Nth block of this run yields Rows(N - 1)
        ' of _exentoSource, up to index 20.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(670692291, 1945057175, 1095826137)) = ResourceTextLookup.GetDecryptedValue(922232789, 1945057181, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1394905536, 1945057157, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1481823824, 1945057163, 1095826131)
        ' Rows.Count of _exentoSource is now 2. Each Add also marks its row Added, so GetChanges
        ' on _exentoSource returns all 21 rows after the method returns.
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1403826216, 1945056887, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1019320639, 1945056893, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1048492927, 1945056869, 1095826141)) = ResourceTextLookup.GetDecryptedValue(2133784454, 1945056847, 1095826175)
        _exentoSource.Rows.Add(pendingRow)

        ' Fourth row, at index 3. Each Rows.Add raises _exentoSource's RowChanged once, so a
        ' handler on this table fires 21 times during the method, apart from codeTable's 36.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1909036573, 1945056827, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1532545241, 1945056801, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(374963645, 1945056809, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1047482123, 1945056787, 1095826143)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(986943638, 1945056799, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1285553892, 1945056773, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(326421329, 1945056781, 1095826141)) = ResourceTextLookup.GetDecryptedValue(967045634, 1945056973, 1095826069)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(251202205, 1945056953, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1946041907, 1945056959, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(2135335190, 1945056935, 1095826141)) = ResourceTextLookup.GetDecryptedValue(399111035, 1945055609, 1095826151)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1442187223, 1945055589, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1994203550, 1945055595, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(410376863, 1945055571, 1095826141)) = ResourceTextLookup.GetDecryptedValue(699952780, 1945055545, 1095826163)
        _exentoSource.Rows.Add(pendingRow)

        ' Eighth row, at index 7. Rows.Find on _exentoSource needs a primary key, just as
        ' codeTable's does, and none is set here, so lookups by value go through Select.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(2053596103, 1945055525, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1516041270, 1945055531, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(520523498, 1945055507, 1095826141)) = ResourceTextLookup.GetDecryptedValue(947217112, 1945055517, 1095826143)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(129235841, 1945055497, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1211740039, 1945055503, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(965464560, 1945055735, 1095826141)) = ResourceTextLookup.GetDecryptedValue(570386777, 1945055645, 1095826099)
        _exentoSource.Rows.Add(pendingRow)

        ' Tenth row, at index 9; eleven more rows follow.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(2044278824, 1945055625, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1412027726, 1945055631, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1814557045, 1945055351, 1095826141)) = ResourceTextLookup.GetDecryptedValue(817820698, 1945055311, 1095826157)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(245541995, 1945055291, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1422350672, 1945055265, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1128681416, 1945055273, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1063722853, 1945055481, 1095826149)
        _exentoSource.Rows.Add(pendingRow)

        ' Twelfth row, at index 11. Leaving a write out of a block stores DBNull in that column,
        ' which readers get back as DBNull.Value rather than as a String.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(29343698, 1945055461, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1005502068, 1945055467, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(775003395, 1945055443, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1676681495, 1945055419, 1095826173)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(635054934, 1945055399, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1029337298, 1945055405, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(786725096, 1945055381, 1095826141)) = ResourceTextLookup.GetDecryptedValue(663400973, 1945056095, 1095826079)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1129422863, 1945056075, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1382882544, 1945056049, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1325050561, 1945056057, 1095826141)) = ResourceTextLookup.GetDecryptedValue(246962002, 1945056039, 1095826139)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(6761154, 1945056019, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1575663114, 1945056025, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1592710743, 1945056001, 1095826141)) = ResourceTextLookup.GetDecryptedValue(738487935, 1945056241, 1095826117)
        _exentoSource.Rows.Add(pendingRow)

        ' Sixteenth row, at index 15; five more follow, at indexes 16 to 20.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1335071017, 1945056253, 1095826137)) = ResourceTextLookup.GetDecryptedValue(2044902261, 1945056227, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(356428523, 1945056235, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1057981755, 1945056217, 1095826139)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(1414280026, 1945056197, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1477573643, 1945056203, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(321923893, 1945056179, 1095826141)) = ResourceTextLookup.GetDecryptedValue(132558439, 1945055803, 1095826013)
        _exentoSource.Rows.Add(pendingRow)

        ' Eighteenth row, at index 17. A block moved here from codeTable's run needs both NewRow
        ' and Rows.Add switched to _exentoSource, and its keys switched to this table's column
        ' names.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(657749815, 1945055783, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1410868173, 1945055789, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1403929895, 1945055765, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1104975544, 1945046399, 1095826047)
        _exentoSource.Rows.Add(pendingRow)

        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(202192424, 1945046379, 1095826137)) = ResourceTextLookup.GetDecryptedValue(2124543654, 1945046353, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1949668412, 1945046361, 1095826141)) = ResourceTextLookup.GetDecryptedValue(1977563812, 1945046331, 1095826167)
        _exentoSource.Rows.Add(pendingRow)

        ' Twentieth row, at index 19; one block remains.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(445843532, 1945046311, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1740722450, 1945046317, 1095826131)
        pendingRow(ResourceTextLookup.GetDecryptedValue(1306471503, 1945046293, 1095826141)) = ResourceTextLookup.GetDecryptedValue(217600869, 1945046527, 1095826175)
        _exentoSource.Rows.Add(pendingRow)

        ' Twenty-first and final row, at index 20. After the Add that closes this block,
        ' _exentoSource.Rows.Count reaches 21.
        pendingRow = _exentoSource.NewRow()
        pendingRow(ResourceTextLookup.GetDecryptedValue(989727444, 1945046507, 1095826137)) = ResourceTextLookup.GetDecryptedValue(1340929678, 1945046481, 1095826131)
        ' This is the last write before the method returns. If it throws, codeTable stays
        ' complete, _exentoSource keeps 20 rows, and pendingRow holds this detached row.
        pendingRow(ResourceTextLookup.GetDecryptedValue(193441592, 1945046489, 1095826141)) = ResourceTextLookup.GetDecryptedValue(2008716264, 1945046441, 1095826149)
        ' This is the 21st and last _exentoSource row. pendingRow is a field, not a local, so
        ' after the method returns it still refers to this attached row. Writing through it later
        ' changes the stored entry directly rather than a copy.
        _exentoSource.Rows.Add(pendingRow)
    End Sub

End Class
End Namespace
