' Rebuilds the form's in-memory schedule table from the rows of _horarioView and sets a status
' label and icon from the first view row. Each view row becomes one new DataRow: some fields are
' copied as they are, dates are reduced to their day of month or formatted as text, and flag
' columns decide whether paired columns are copied from the view or filled with fixed decoded
' text. Every column name, compared value and format pattern comes from a
' ResourceStringDecoder52.Decode call. Once the loop ends, the table is marked unchanged, and only
' then are RelacionarTablaConDGV and CalcularSumaHorasLaborales called, so both work on a complete
' table.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    'Status en máster
#Region "Funciones Para Detectar cambios en los horarios maestros de tipo flexible"
    ''' <summary>
    ''' Expects _horarioView to hold at least one row, because Item(0) is read before the loop and
    ''' the last built row is read after it.
    ''' </summary>
    Public Sub PoblarTablaDelServidor()

        ' Declared outside the loop so that, once the loop ends, it still refers to the last row
        ' built, which supplies lblID.
        Dim fila As DataRow = Nothing

        ' Only the first view row decides the master status; if its flag matches neither decoded
        ' value, the label text and image keep whatever they showed before.
        If _horarioView.Item(0).Item(ResourceStringDecoder52.Decode(1405351727, 458380757, 1887239673)) = ResourceStringDecoder52.Decode(1950632120, 458380761, 1887239665) Then
            Me.LblStatusHorarioMaestro.Text = ResourceStringDecoder52.Decode(1339573123, 458380741, 1887239673)
            Me.LblStatusHorarioMaestroPic.Image = My.Resources.accept
        ElseIf _horarioView.Item(0).Item(ResourceStringDecoder52.Decode(740403423, 458380593, 1887239673)) = ResourceStringDecoder52.Decode(747876482, 458380597, 1887239665) Then
            Me.LblStatusHorarioMaestro.Text = ResourceStringDecoder52.Decode(124523853, 458380581, 1887239653)
            Me.LblStatusHorarioMaestroPic.Image = My.Resources.decline
        End If

        ' Clearing first means repeated calls replace the previous contents instead of appending
        ' duplicate rows.
        _scheduleTable.Rows.Clear()
        ' The counter is Int16, so this loop can only count up to a view of 32768 rows; going past
        ' that overflows the counter.
        For elem As Int16 = 0 To _horarioView.Count - 1
            fila = _scheduleTable.NewRow

            fila.Item(ResourceStringDecoder52.Decode(745831348, 458380549, 1887239637)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(122064830, 458380645, 1887239637))
            fila.Item(ResourceStringDecoder52.Decode(806750588, 458380623, 1887239635)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(465221399, 458380433, 1887239635))
            ' A one-based sequence number rather than a view value, e.g. the third row (elem = 2)
            ' stores 3, rendered with the decoded format pattern.
            fila.Item(ResourceStringDecoder52.Decode(976169015, 458380427, 1887239651)) = Format(elem + 1, ResourceStringDecoder52.Decode(1859013670, 458380431, 1887239665))
            fila.Item(ResourceStringDecoder52.Decode(1925106476, 458380527, 1887239637)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1651577206, 458380495, 1887239637))
            fila.Item(ResourceStringDecoder52.Decode(1917652130, 458380325, 1887239663)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(528608667, 458380291, 1887239663))
            fila.Item(ResourceStringDecoder52.Decode(704655575, 458380391, 1887239633)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(632470823, 458380369, 1887239675))
            fila.Item(ResourceStringDecoder52.Decode(241289294, 458380207, 1887239631)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1515808750, 458380261, 1887239631))

            ' Only the day of month is kept, e.g. a date falling on the 14th stores 14; CDate
            ' throws if the view value is DBNull or not convertible to a date.
            fila.Item(ResourceStringDecoder52.Decode(217033916, 458380073, 1887239601)) = CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1980286757, 458380147, 1887239635))).Day
            fila.Item(ResourceStringDecoder52.Decode(1022604063, 458380123, 1887239645)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1751580876, 458379939, 1887239645))
            ' The same kind of date value is also stored as formatted text, so the row carries
            ' both the day number and a display string.
            fila.Item(ResourceStringDecoder52.Decode(2055753679, 458379909, 1887239635)) = Format(CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(256931205, 458380015, 1887239635))), ResourceStringDecoder52.Decode(1545200550, 458379999, 1887239653))

            fila.Item(ResourceStringDecoder52.Decode(617605330, 458379799, 1887239629)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1785945569, 458379887, 1887239629))
            ' This second group repeats the pattern of the group above (copy, day of month, copy,
            ' formatted date) for another set of view columns.
            fila.Item(ResourceStringDecoder52.Decode(73523606, 458379693, 1887239607)) = CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1263601762, 458379761, 1887239633))).Day
            fila.Item(ResourceStringDecoder52.Decode(1321124010, 458379739, 1887239635)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(128585982, 458379581, 1887239635))
            fila.Item(ResourceStringDecoder52.Decode(2066131181, 458379521, 1887239633)) = Format(CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(885767180, 458379621, 1887239633))), ResourceStringDecoder52.Decode(182946481, 458379605, 1887239653))

            ' The flag is compared against two decoded values; when it matches neither, the target
            ' column is not assigned here and keeps the new row's default.
            If _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(376635116, 458379599, 1887239651)) = ResourceStringDecoder52.Decode(2118800242, 458379443, 1887239665) Then
                fila.Item(ResourceStringDecoder52.Decode(25085725, 458379435, 1887239661)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(849340663, 458379395, 1887239661))
            ElseIf _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(2121132540, 458379509, 1887239651)) = ResourceStringDecoder52.Decode(1679745301, 458379513, 1887239665) Then
                fila.Item(ResourceStringDecoder52.Decode(999033568, 458379473, 1887239661)) = String.Empty
            End If

            ' This test reads the column just written into fila, not the view, so the block above
            ' must run first. If that flag matched neither value, the column keeps the new
            ' row's default and this branch decides on that.
            If fila.Item(ResourceStringDecoder52.Decode(740646899, 458379465, 1887239661)) = ResourceStringDecoder52.Decode(2011897800, 458379469, 1887239665) Then
                ' Matching branch: both groups copy their view values, day of month and formatted
                ' date, following the same pattern used above.
                fila.Item(ResourceStringDecoder52.Decode(2044082593, 458379383, 1887239603)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(56022008, 458383289, 1887239603))
                fila.Item(ResourceStringDecoder52.Decode(1695788365, 458383337, 1887239589)) = CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(132939933, 458383153, 1887239645))).Day
                fila.Item(ResourceStringDecoder52.Decode(465976279, 458383109, 1887239617)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1178383513, 458383193, 1887239617))
                fila.Item(ResourceStringDecoder52.Decode(303071068, 458383009, 1887239645)) = Format(CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(662481343, 458382985, 1887239645))), ResourceStringDecoder52.Decode(585697140, 458383097, 1887239653))

                fila.Item(ResourceStringDecoder52.Decode(496944040, 458382909, 1887239601)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(859783408, 458382945, 1887239601))
                fila.Item(ResourceStringDecoder52.Decode(735848118, 458382739, 1887239611)) = CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(180055348, 458382837, 1887239635))).Day
                fila.Item(ResourceStringDecoder52.Decode(1998334101, 458382795, 1887239623)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(425896795, 458382617, 1887239623))
                fila.Item(ResourceStringDecoder52.Decode(1855705848, 458382691, 1887239635)) = Format(CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(2003972332, 458382661, 1887239635))), ResourceStringDecoder52.Decode(1358257167, 458382517, 1887239653))
            Else
                ' Non-matching branch: the day of month is still taken from the view, but the
                ' value and formatted columns of each group get fixed decoded text instead of view
                ' data.
                fila.Item(ResourceStringDecoder52.Decode(120742040, 458382591, 1887239603)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(326115918, 458382369, 1887239603))
                fila.Item(ResourceStringDecoder52.Decode(1185551547, 458382417, 1887239589)) = CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(859068684, 458382265, 1887239645))).Day
                fila.Item(ResourceStringDecoder52.Decode(694536801, 458382221, 1887239617)) = ResourceStringDecoder52.Decode(1022661496, 458382221, 1887239669)
                fila.Item(ResourceStringDecoder52.Decode(784982148, 458382293, 1887239645)) = ResourceStringDecoder52.Decode(1324872758, 458382293, 1887239669)

                fila.Item(ResourceStringDecoder52.Decode(1168939060, 458382105, 1887239601)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1664272703, 458382173, 1887239601))
                fila.Item(ResourceStringDecoder52.Decode(441337153, 458381967, 1887239611)) = CDate(_horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1372740510, 458382033, 1887239635))).Day
                fila.Item(ResourceStringDecoder52.Decode(1964917664, 458381863, 1887239623)) = ResourceStringDecoder52.Decode(1591245649, 458381863, 1887239669)
                fila.Item(ResourceStringDecoder52.Decode(859800841, 458381833, 1887239635)) = ResourceStringDecoder52.Decode(1337082556, 458381833, 1887239669)
            End If

            ' Same two-way flag test as above, this time copying trimmed text; a flag matching
            ' neither value leaves the column at its default.
            If _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(87313177, 458381923, 1887239651)) = ResourceStringDecoder52.Decode(2099432868, 458381927, 1887239665) Then
                fila.Item(ResourceStringDecoder52.Decode(369484251, 458381747, 1887239641)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1087491194, 458381727, 1887239641)).ToString.Trim
            ElseIf _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(400084661, 458381809, 1887239651)) = ResourceStringDecoder52.Decode(1879324138, 458381813, 1887239665) Then
                fila.Item(ResourceStringDecoder52.Decode(858857333, 458381761, 1887239641)) = String.Empty
            End If

            ' ToString.Trim turns the view value into text without leading or trailing spaces, and
            ' a DBNull value becomes an empty string instead of raising an error.
            fila.Item(ResourceStringDecoder52.Decode(2029586602, 458381609, 1887239645)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1850645830, 458381681, 1887239645)).ToString.Trim
            fila.Item(ResourceStringDecoder52.Decode(2033993610, 458381675, 1887239651)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(475036864, 458381661, 1887239651)).ToString.Trim
            fila.Item(ResourceStringDecoder52.Decode(205610737, 458381641, 1887239673)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(165316191, 458381493, 1887239673))
            fila.Item(ResourceStringDecoder52.Decode(1753684195, 458381487, 1887239651)) = _horarioView.Item(elem).Item(ResourceStringDecoder52.Decode(1493302672, 458381441, 1887239651))

            ' The row is attached to the table only after every column is set.
            _scheduleTable.Rows.Add(fila)
        Next
        ' Without this, every loaded row would stay in the Added state; after it, row states
        ' report only edits made after this load.
        _scheduleTable.AcceptChanges()

        ' Uses the last row added, so the label shows that row's value, not the first row's.
        Me.lblID.Text = fila.Item(ResourceStringDecoder52.Decode(1618871036, 458381537, 1887239637)).ToString
        ' Binding and summing run only after the table is fully populated and accepted, so both
        ' see every row.
        RelacionarTablaConDGV()
        CalcularSumaHorasLaborales()

    End Sub
#End Region

End Class
End Namespace
