' Splits numeric time values held in TimeEntryTable rows and places them, then records the results
' as generated incidences and shows them in dgvInterfaz. A single method,
' Prorrateo_De_HorasExtras, runs a fixed sequence of passes over TimeEntryTable, and each pass
' reads columns that earlier passes wrote, with AcceptChanges called between passes. Most passes
' keep running state keyed on the ID held in VLastHHID and the code held in VLastHHCodigo, so they
' rely on rows of one ID, and of one code within it, lying next to each other. New records go
' through InsertarIncidenciaGenerada and placement values come from UbicarHHenFechaDisponible. The
' last steps adjust neighbouring rows and copy _incidenceData.Tables(3) into grid cells.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Web
Imports Newtonsoft.Json
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Web.WebView2.WinForms

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits Form


    ''' <summary>
    ''' Reads the period from LblDesde and LblHasta, so both labels must hold text that CDate can
    ''' parse before the call; otherwise CDate throws at the first statement, before any row is
    ''' touched. TimeEntryTable, IncidentTable and _incidenceData.Tables(3) must already be filled,
    ''' because every pass only reads and edits rows that already exist.
    ''' </summary>
    Public Sub Prorrateo_De_HorasExtras()

        ' VIC counts days inclusively: a period from the 1st to the 14th gives a DateDiff of 13,
        ' plus 1, so 14. Later, a VIC above 7 halves the limit a row is checked against and
        ' switches the over-limit case to one combined incidence, while a seven-day period keeps
        ' the full limit.
        Dim VIC As Integer = DateDiff(DateInterval.Day, CDate(LblDesde.Text), CDate(LblHasta.Text)) + 1
        ' VLastHHID starts at -1 so the first row always counts as a new ID and triggers the
        ' per-ID totals; the same sentinel is set again before each later pass.
        Dim VLastHHID As Integer = -1
        ' VLastHHCodigo holds the code of the current group within an ID. It is cleared whenever
        ' the ID changes, so the first row of a new ID also starts a new code group even if its
        ' code equals the last one seen.
        Dim VLastHHCodigo As String = String.Empty
        ' VLastHH holds the aggregate computed over all rows of the current ID in the first pass;
        ' each row compares it with one of its own columns to derive the excess written for that
        ' row.
        Dim VLastHH As Double = 0
        ' VHHBDTFHH is a per-ID allowance taken from the first row of each ID and reduced by every
        ' amount generated in the first pass, so once it is used up no further row of that ID
        ' receives a generated share.
        Dim VHHBDTFHH As Double = 0
        ' VHHRestante is the per-code counterpart of that allowance: it is reset from a row column
        ' whenever the code changes and reduced by the same amounts, so generation stops when
        ' either of the two reaches zero.
        Dim VHHRestante As Double = 0
        ' VHHGenerada is the share given to the current row in the first pass. It is also
        ' subtracted from the row's value, so every path must set it before the remaining column
        ' is written.
        Dim VHHGenerada As Double = 0
        ' VHHTempo adds up ConvertirHorasEnMinutos results for the current ID during the second
        ' and third passes; it is the running total compared against each row's limit.
        Dim VHHTempo As Double = 0
        Dim VHHTope As Double
        Dim VHHSumaCodigo As Double
        ' VHHUtil is an Integer holding the aggregate from _incidenceData.Tables(3) for the
        ' current ID and code. The second pass only treats a row when it is zero, so an ID and
        ' code that already give a non-zero aggregate there are skipped.
        Dim VHHUtil As Integer
        ' VHHUti is the amount passed to InsertarIncidenciaGenerada. In the second and third
        ' passes it holds a rounded row value, but in the fifth pass it holds a
        ' ConvertirHorasEnMinutos result and is converted back before insertion.
        Dim VHHUti As Double
        ' VSinIncS is the incidence type chosen in the second pass; VITHG is the placement value
        ' passed to InsertarIncidenciaGenerada alongside it.
        Dim VSinIncS As String
        Dim VITHG As String
        ' Rows that get their own incidence in the second pass are kept here, so the long-period
        ' branch, which sums every row of an ID and code, leaves their values out and does not
        ' count them twice. Contains compares DataRow references.
        Dim VFilasConIncidencia As New System.Collections.Generic.List(Of DataRow)

        ' First pass: splits every row into a generated part and a remaining part. Rows with zero
        ' in the leading test column keep their whole value and end any running group; other rows
        ' share the per-ID and per-code allowances in table order.
        For Each HR As DataRow In TimeEntryTable.Rows
            If HR(EncodedTextResourceReader.ReadEncodedText(491997896, 714984976, 1440139511)) = 0 Then
                ' The value is rounded to two decimals; the Math.Round on the assignment below
                ' repeats it, so the stored column always has two decimals.
                VHHGenerada = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(1362589178, 714985078, 1440139479)), 2)
                ' The whole rounded value is written back to a column of the row; for this kind of
                ' row no remaining value is written, only this column and the text.
                HR(EncodedTextResourceReader.ReadEncodedText(1422866333, 714985054, 1440139487)) = Math.Round(VHHGenerada, 2)
                ' InStr with CompareMethod.Text ignores case and returns a 1-based position, so
                ' the marker found anywhere, including at the first character, selects the layout
                ' that ends with an extra trailing constant.
                If InStr(HR(EncodedTextResourceReader.ReadEncodedText(1504415522, 714985140, 1440139485)), EncodedTextResourceReader.ReadEncodedText(1444239242, 714985146, 1440139469), CompareMethod.Text) > 0 Then
                    HR(EncodedTextResourceReader.ReadEncodedText(106585121, 714985104, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(1685267376, 714985262, 1440139413) + HR(EncodedTextResourceReader.ReadEncodedText(84935344, 714985268, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1119378637, 714985264, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(1147615924, 714985224, 1440139487)).ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(559887126, 714985316, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(2032662756, 714985450, 1440139341)
                Else
                    ' Without the marker the text is built from the same row values but has no
                    ' trailing constant.
                    HR(EncodedTextResourceReader.ReadEncodedText(1202096277, 714985408, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(1165116585, 714984470, 1440139405) + HR(EncodedTextResourceReader.ReadEncodedText(1183018505, 714984476, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1261860979, 714984472, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(1669596547, 714984560, 1440139487)).ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(921421990, 714984524, 1440139475)).ToString.Trim
                End If
                ' Clearing the group state here means the next grouped row, even with the ID seen
                ' before, recomputes its totals and allowance instead of continuing the earlier
                ' group.
                VLastHHID = -1
                VLastHHCodigo = String.Empty
            Else
                ' A new ID starts a group. VLastHH is recomputed with DataTable.Compute over every
                ' row whose ID matches, which covers rows anywhere in the table, not only the
                ' adjacent ones.
                If VLastHHID <> HR(EncodedTextResourceReader.ReadEncodedText(2006558446, 714984628, 1440139503)) Then
                    VLastHHID = HR(EncodedTextResourceReader.ReadEncodedText(1077760350, 714984604, 1440139503))
                    VLastHHCodigo = String.Empty
                    ' VLastHHID is appended to the filter without quotes, so the expression
                    ' compares it as a number.
                    VLastHH = Math.Round(TimeEntryTable.Compute(EncodedTextResourceReader.ReadEncodedText(1845944831, 714984696, 1440139485), EncodedTextResourceReader.ReadEncodedText(719636567, 714984746, 1440139497) + CStr(VLastHHID)), 2)
                    ' The IIf keeps the smaller of VLastHH and the row column: with VLastHH 12.5
                    ' and the column 10, VHHTope becomes 10. IIf evaluates both branches before
                    ' choosing, so both column reads always run.
                    VHHTope = IIf(VLastHH > HR(EncodedTextResourceReader.ReadEncodedText(1216075222, 714984802, 1440139519)), HR(EncodedTextResourceReader.ReadEncodedText(1701136640, 714984794, 1440139519)), VLastHH)
                    ' The allowance comes from the first row of each ID only; later rows of that
                    ' ID do not refresh it.
                    VHHBDTFHH = HR(EncodedTextResourceReader.ReadEncodedText(391824317, 714984850, 1440139519))
                End If
                ' Stores how far the ID total exceeds the row column, or zero: a total of 12.5
                ' against 10 stores 2.5, while a total of 8 against 10 stores 0. Each row compares
                ' with its own column value, so rows of one ID can get different results.
                HR(EncodedTextResourceReader.ReadEncodedText(334905954, 714984910, 1440139507)) = Math.Round(IIf(VLastHH > HR(EncodedTextResourceReader.ReadEncodedText(1627548490, 714983948, 1440139519)), VLastHH - HR(EncodedTextResourceReader.ReadEncodedText(1223760628, 714984004, 1440139519)), 0), 2)
                ' A new code within the ID, or any first row after the ID changed, recomputes
                ' VHHSumaCodigo over the ID and code filter and resets VHHRestante from this row.
                If VLastHHCodigo <> HR(EncodedTextResourceReader.ReadEncodedText(2002010104, 714984010, 1440139469)) Then
                    VLastHHCodigo = HR(EncodedTextResourceReader.ReadEncodedText(1044066264, 714984016, 1440139469))
                    VHHSumaCodigo = Math.Round(TimeEntryTable.Compute(EncodedTextResourceReader.ReadEncodedText(280340861, 714984124, 1440139485), EncodedTextResourceReader.ReadEncodedText(1720987857, 714984174, 1440139497) + CStr(VLastHHID) + EncodedTextResourceReader.ReadEncodedText(1458188148, 714984130, 1440139483) + VLastHHCodigo + EncodedTextResourceReader.ReadEncodedText(1016596282, 714984128, 1440139461)), 2)
                    ' VHHRestante is taken from the first row of each code group and is not
                    ' refreshed by later rows of that code.
                    VHHRestante = HR(EncodedTextResourceReader.ReadEncodedText(1391637862, 714984240, 1440139511))
                End If

                ' Both amounts are rounded before the test, so floating-point leftovers such as
                ' 0.0000001 do not let another row receive a share. VB's And evaluates both sides,
                ' which changes nothing here because neither side has side effects.
                If Math.Round(VHHRestante, 2) > 0 And Math.Round(VHHBDTFHH, 2) > 0 Then
                    ' The share is the row value capped by VHHRestante. Example: VHHRestante 3,
                    ' VHHBDTFHH 5 and rows of 2 and 2: the first row gets 2 (leaving 1 and 3), the
                    ' second gets 1 (leaving 0 and 2), and a third row gets 0. VHHBDTFHH only
                    ' gates the next row and does not cap the share itself.
                    VHHGenerada = Math.Round(IIf(HR(EncodedTextResourceReader.ReadEncodedText(1067760216, 714984214, 1440139479)) > VHHRestante, VHHRestante, HR(EncodedTextResourceReader.ReadEncodedText(1860326109, 714984294, 1440139479))), 2)
                    HR(EncodedTextResourceReader.ReadEncodedText(433027618, 714984308, 1440139477)) = Math.Round(VHHGenerada, 2)
                    VHHRestante = VHHRestante - Math.Round(VHHGenerada, 2)
                    VHHBDTFHH = VHHBDTFHH - Math.Round(VHHGenerada, 2)
                Else
                    ' With either amount used up, the whole row value goes to the remaining part
                    ' written just below.
                    VHHGenerada = 0
                End If

                ' The remaining column is the row value minus the share, so share plus remaining
                ' equals the rounded row value; a value of 2 with a share of 1 stores 1.
                HR(EncodedTextResourceReader.ReadEncodedText(951223758, 714984280, 1440139499)) = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(624093018, 714984382, 1440139479)) - VHHGenerada, 2)
                ' The text is rebuilt with both split values appended. For each of two integer
                ' columns, a positive value appends a related text column and zero or less appends
                ' a fixed constant instead; CInt must be able to convert both columns, and a null
                ' there raises an error.
                If InStr(HR(EncodedTextResourceReader.ReadEncodedText(918752590, 714984340, 1440139485)), EncodedTextResourceReader.ReadEncodedText(112523646, 714984348, 1440139471), CompareMethod.Text) > 0 Then
                    HR(EncodedTextResourceReader.ReadEncodedText(1847711919, 714984434, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(945563759, 714983526, 1440139435) + HR(EncodedTextResourceReader.ReadEncodedText(291635479, 714983532, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(2037414963, 714983528, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(1096706433, 714983494, 1440139477)).ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(731176101, 714983506, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1440073411, 714983652, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(1933345478, 714983624, 1440139499)).ToString.Trim &
                        IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1746754564, 714983740, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(861684860, 714983688, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(555312384, 714983688, 1440139463)) &
                        EncodedTextResourceReader.ReadEncodedText(1558997713, 714983700, 1440139459) & EncodedTextResourceReader.ReadEncodedText(901978078, 714983696, 1440139459) & EncodedTextResourceReader.ReadEncodedText(363929649, 714983840, 1440139415) &
                        HR(EncodedTextResourceReader.ReadEncodedText(581414086, 714983836, 1440139507)).ToString.Trim &
                        IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1318147882, 714983880, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(733808708, 714982922, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(344261618, 714982922, 1440139463)) &
                        EncodedTextResourceReader.ReadEncodedText(918798392, 714982934, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1605951482, 714982930, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1051547740, 714983056, 1440139333)
                Else
                    HR(EncodedTextResourceReader.ReadEncodedText(65173377, 714983158, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(781279265, 714983186, 1440139427) + HR(EncodedTextResourceReader.ReadEncodedText(216683475, 714983192, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(222734351, 714983268, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(670566640, 714983282, 1440139477)).ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(1945939419, 714983246, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1178681834, 714983312, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(1040318834, 714983364, 1440139499)).ToString.Trim &
                        IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(651301964, 714982440, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(234055195, 714982404, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1505976494, 714982404, 1440139463)) &
                        EncodedTextResourceReader.ReadEncodedText(293834154, 714982400, 1440139459) & EncodedTextResourceReader.ReadEncodedText(2095841731, 714982412, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1509514475, 714982492, 1440139415) &
                        HR(EncodedTextResourceReader.ReadEncodedText(1022423953, 714982536, 1440139507)).ToString.Trim &
                        IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(6678573, 714982596, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1157397632, 714982662, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1001089315, 714982662, 1440139463))
                End If
            End If
        Next

        ' Commits every edit of the first pass, so all rows are Unchanged before the second pass
        ' reads the columns just written.
        TimeEntryTable.AcceptChanges()
        ' Resets the shared group state so the second pass opens a fresh group at its first row.
        VLastHHID = -1
        VLastHHCodigo = String.Empty
        VHHUtil = 0
        VHHUti = 0
        ' Second pass: for each ID and code with a zero aggregate in _incidenceData.Tables(3), it
        ' keeps a running total per ID, flags and relabels rows, picks an incidence type from
        ' IncidentTable or the row, and inserts an incidence, trimming or combining the amount
        ' when the running total passes the row's limit.
        For Each HR As DataRow In TimeEntryTable.Rows
            ' Only an ID change resets VHHTempo; a code change within the same ID keeps adding to
            ' it, so the limit applies to the ID's total across all its codes.
            If VLastHHID <> HR(EncodedTextResourceReader.ReadEncodedText(88917576, 714982766, 1440139503)) Then
                VHHTempo = 0
                ' Taking the new ID also clears VLastHHCodigo, so the code lookup below always
                ' runs for the first row of an ID.
                VLastHHID = HR(EncodedTextResourceReader.ReadEncodedText(406563830, 714982742, 1440139503))
                VLastHHCodigo = String.Empty
            End If
            ' VHHUtil is refreshed only when the code changes, so all adjacent rows of one code
            ' share one lookup.
            If VLastHHCodigo <> HR(EncodedTextResourceReader.ReadEncodedText(2140199681, 714982748, 1440139469)) Then
                VLastHHCodigo = HR(EncodedTextResourceReader.ReadEncodedText(1523080746, 714982818, 1440139469))
                ' The filter combines the current row's ID and code; the Compute result is
                ' converted to Integer on assignment.
                VHHUtil = _incidenceData.Tables(3).Compute(EncodedTextResourceReader.ReadEncodedText(1439529453, 714982812, 1440139505), CStr(EncodedTextResourceReader.ReadEncodedText(422871365, 714981948, 1440139431) & HR(EncodedTextResourceReader.ReadEncodedText(260781886, 714981988, 1440139503)) & EncodedTextResourceReader.ReadEncodedText(111790275, 714982008, 1440139483) & HR(EncodedTextResourceReader.ReadEncodedText(1137914347, 714981966, 1440139469)) & EncodedTextResourceReader.ReadEncodedText(83217008, 714981964, 1440139461)))
            End If
            ' A non-zero VHHUtil skips all remaining work for the row, so the running total is not
            ' increased either.
            If VHHUtil = 0 Then
                ' The two rounded values are added only to see whether either is positive. The
                ' first is used when positive, otherwise the second; they are never used together.
                If Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(265733058, 714982048, 1440139477)), 2) + Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(2014634144, 714982044, 1440139487)), 2) > 0 Then
                    If Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(77525576, 714982088, 1440139477)), 2) > 0 Then
                        VHHUti = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(750496125, 714982202, 1440139477)), 2)
                        ' Rows whose text column equals the constant are not added to VHHTempo, so
                        ' they never move an ID toward its limit; VHHUti is still set from them.
                        If HR(EncodedTextResourceReader.ReadEncodedText(509564930, 714982244, 1440139475)) <> EncodedTextResourceReader.ReadEncodedText(52410256, 714982254, 1440139457) Then
                            VHHTempo += ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(311936231, 714982268, 1440139477)))
                        End If
                    ElseIf Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(1788861469, 714982234, 1440139487)), 2) > 0 Then
                        ' Same handling as above, taken from the second column when the first is
                        ' zero or less.
                        VHHUti = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(164759637, 714982288, 1440139487)), 2)
                        If HR(EncodedTextResourceReader.ReadEncodedText(115528527, 714982340, 1440139475)) <> EncodedTextResourceReader.ReadEncodedText(197273054, 714982350, 1440139457) Then
                            VHHTempo += ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(56932483, 714981414, 1440139487)))
                        End If
                    End If
                    ' Marks the row with a flag constant before the limit check; every row
                    ' reaching this point is marked, whether or not an incidence follows.
                    HR(EncodedTextResourceReader.ReadEncodedText(903227425, 714981432, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(1746900691, 714981380, 1440139459)
                    ' Rows whose trimmed text already begins with the constant keep their text;
                    ' Mid is 1-based, so this compares characters 1 to 13.
                    If Mid(HR(EncodedTextResourceReader.ReadEncodedText(583942814, 714981402, 1440139485)).ToString.Trim, 1, 13) <> EncodedTextResourceReader.ReadEncodedText(1268641052, 714981488, 1440139485) Then
                        If InStr(HR(EncodedTextResourceReader.ReadEncodedText(66980897, 714981462, 1440139485)), EncodedTextResourceReader.ReadEncodedText(1035095336, 714981468, 1440139469), CompareMethod.Text) > 0 Then
                            ' Same layout as in the first pass, except that VHHUti takes the place
                            ' of a row column, so the text shows the amount chosen above.
                            HR(EncodedTextResourceReader.ReadEncodedText(1253508547, 714981554, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(619023269, 714981670, 1440139435) + HR(EncodedTextResourceReader.ReadEncodedText(618545353, 714981676, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(879686565, 714981672, 1440139459) + VHHUti.ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(299102042, 714981636, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1765278459, 714981718, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(371008613, 714981818, 1440139499)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(336664436, 714981870, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(2122002362, 714981882, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(962159077, 714981882, 1440139463)) &
                                EncodedTextResourceReader.ReadEncodedText(857587337, 714981830, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1680501463, 714981826, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1989580068, 714989074, 1440139415) &
                                HR(EncodedTextResourceReader.ReadEncodedText(544229399, 714989134, 1440139507)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1866594430, 714989242, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1792333857, 714989308, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1351182353, 714989308, 1440139463)) &
                                EncodedTextResourceReader.ReadEncodedText(1913746519, 714989304, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1981027839, 714989252, 1440139459) & EncodedTextResourceReader.ReadEncodedText(159210567, 714989378, 1440139333)
                        Else
                            HR(EncodedTextResourceReader.ReadEncodedText(1731798053, 714989400, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(720397130, 714989508, 1440139427) + HR(EncodedTextResourceReader.ReadEncodedText(467511856, 714989514, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1482926188, 714989526, 1440139459) + VHHUti.ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(1754436717, 714988578, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(690318079, 714988660, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(1229012085, 714988632, 1440139499)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(83647862, 714988684, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(321355645, 714988696, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(113370771, 714988696, 1440139463)) &
                                EncodedTextResourceReader.ReadEncodedText(1023043623, 714988772, 1440139459) & EncodedTextResourceReader.ReadEncodedText(2067059716, 714988768, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1501247191, 714988848, 1440139415) &
                                HR(EncodedTextResourceReader.ReadEncodedText(1753124729, 714988908, 1440139507)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(2120295915, 714988888, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1816886051, 714988954, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1530330910, 714988954, 1440139463))
                        End If
                    End If
                    ' VSinIncS must start empty for each row: when no type is found below, the
                    ' empty value makes the later check skip insertion.
                    VSinIncS = String.Empty
                    ' Within the limit, the type comes from the ID's IncidentTable rows, by where
                    ' VHHTempo falls among their ranges. Over the limit it comes from one of two
                    ' row columns, chosen by a text comparison.
                    If VHHTempo <= ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(513186540, 714989010, 1440139519))) Then
                        Dim VDT As DataRow()
                        ' IncidentTable is filtered on VLastHHID alone, so the code plays no part
                        ' in choosing the type.
                        VDT = IncidentTable.Select(EncodedTextResourceReader.ReadEncodedText(637457840, 714988036, 1440139497) + CStr(VLastHHID))
                        If VDT.Length > 0 Then
                            ' Each range test includes both ends; a later match overwrites an
                            ' earlier one, and a match on the third range wins. Both outcomes of
                            ' the third test leave the loop, so only the first row Select returns
                            ' is examined. Example: ranges 0–60, 61–120 and 121–240 with VHHTempo
                            ' 90 match only the second; the third test fails and the loop ends
                            ' with the second range's value.
                            For Each DTHR As DataRow In VDT
                                If VHHTempo >= DTHR(EncodedTextResourceReader.ReadEncodedText(964296751, 714988050, 1440139477)) And VHHTempo <= DTHR(EncodedTextResourceReader.ReadEncodedText(294067617, 714988138, 1440139487)) Then
                                    VSinIncS = EncodedTextResourceReader.ReadEncodedText(570894987, 714988148, 1440139457)
                                End If

                                If VHHTempo >= DTHR(EncodedTextResourceReader.ReadEncodedText(929793370, 714988098, 1440139477)) And VHHTempo <= DTHR(EncodedTextResourceReader.ReadEncodedText(1481018065, 714988122, 1440139487)) Then
                                    VSinIncS = EncodedTextResourceReader.ReadEncodedText(830966282, 714988196, 1440139457)
                                End If

                                ' A VHHTempo outside the third range exits with whatever the first
                                ' two tests assigned, which may still be empty.
                                If Not (VHHTempo >= DTHR(EncodedTextResourceReader.ReadEncodedText(1355550371, 714988210, 1440139477)) And VHHTempo <= DTHR(EncodedTextResourceReader.ReadEncodedText(5642230, 714988170, 1440139487))) Then
                                    Exit For
                                End If
                                ' Inside the third range, the third value replaces anything the
                                ' first two tests set.
                                VSinIncS = EncodedTextResourceReader.ReadEncodedText(617941916, 714988180, 1440139457)
                                Exit For
                            Next
                        End If
                    ElseIf HR(EncodedTextResourceReader.ReadEncodedText(2006133825, 714988256, 1440139475)) = EncodedTextResourceReader.ReadEncodedText(2035249622, 714988266, 1440139457) Then
                        VSinIncS = HR(EncodedTextResourceReader.ReadEncodedText(1588569918, 714988332, 1440139513))
                    Else
                        VSinIncS = HR(EncodedTextResourceReader.ReadEncodedText(259687693, 714988344, 1440139475))
                    End If

                    ' Insertion needs a non-empty type that also differs from a reserved constant;
                    ' otherwise the row stays flagged and relabelled but gets no incidence.
                    If VSinIncS <> String.Empty And VSinIncS <> EncodedTextResourceReader.ReadEncodedText(385936361, 714988290, 1440139457) Then
                        VITHG = String.Empty
                        ' Rows with zero in the test column keep their own column value as
                        ' placement; the others ask UbicarHHenFechaDisponible, starting from the
                        ' period start.
                        If HR(EncodedTextResourceReader.ReadEncodedText(212561217, 714988402, 1440139511)) = 0 Then
                            VITHG = HR(EncodedTextResourceReader.ReadEncodedText(1986208473, 714988408, 1440139469))
                        Else
                            ' The third argument is True when the running total, converted back
                            ' with ConvertirMinutosEnHoras, is within a row column.
                            VITHG = UbicarHHenFechaDisponible(HR(EncodedTextResourceReader.ReadEncodedText(426119527, 714988448, 1440139503)), LblDesde.Text, If(ConvertirMinutosEnHoras(VHHTempo) <= HR(EncodedTextResourceReader.ReadEncodedText(1627315472, 714988432, 1440139511)), True, False))
                        End If
                        ' Within the limit, or when the limit column is zero, the whole VHHUti is
                        ' inserted and the row recorded. For periods over seven days the limit is
                        ' halved: a converted limit of 540 gives a threshold of 270 when VIC is
                        ' 14, so a VHHTempo of 300 takes the over-limit branch, while the same
                        ' total in a seven-day period stays within 540. VB's Or evaluates both
                        ' sides.
                        If VHHTempo <= ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(1346857375, 714988488, 1440139519))) / IIf(VIC > 7, 2, 1) Or HR(EncodedTextResourceReader.ReadEncodedText(1656202457, 714987520, 1440139519)) = 0 Then
                            InsertarIncidenciaGenerada(HR(EncodedTextResourceReader.ReadEncodedText(1728113474, 714987624, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(1927576914, 714987592, 1440139495)), VITHG, VHHUti, VSinIncS, EncodedTextResourceReader.ReadEncodedText(1481795678, 714987606, 1440139461), EncodedTextResourceReader.ReadEncodedText(1726376887, 714987602, 1440139459), HR(EncodedTextResourceReader.ReadEncodedText(1158978380, 714987688, 1440139485)).ToString.Trim, 0)
                            VFilasConIncidencia.Add(HR)
                        Else
                            ' Over the limit, only the part of this row that still fits is kept.
                            ' Example: VHHTempo 600 against a converted limit of 540 gives an
                            ' excess of 60; a VHHUti converting to 90 leaves 30, and one
                            ' converting to 45 gives -15, which is raised to 0.
                            Dim VHHExceso As Double = VHHTempo - ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(559006223, 714987744, 1440139519)))
                            ' VHHResto is in ConvertirHorasEnMinutos units, which is why the
                            ' short-period branch stores it as it is in one column and converts it
                            ' back for the others.
                            Dim VHHResto As Double = ConvertirHorasEnMinutos(VHHUti) - VHHExceso
                            If VHHResto < 0 Then
                                VHHResto = 0
                            End If
                            ' In long periods, the over-limit time is not trimmed row by row.
                            ' Every row matching this ID and code filter that has not already got
                            ' its own incidence is summed into VHHUti and zeroed. Then one
                            ' incidence for the total is placed starting seven
                            ' days after the period start. Only field values change, so the For
                            ' Each over TimeEntryTable.Rows can continue.
                            If VIC > 7 Then
                                ' Restarts the total at zero before summing. The current row has
                                ' no incidence yet, so if it matches the filter its own value
                                ' comes back in through the Select.
                                VHHUti = 0
                                ' Select returns matching rows from the whole table, including
                                ' rows the loop has not reached yet, whose values are zeroed
                                ' before they are visited.
                                Dim VDTS As DataRow() = TimeEntryTable.Select(CStr(EncodedTextResourceReader.ReadEncodedText(357765963, 714987730, 1440139497) & HR(EncodedTextResourceReader.ReadEncodedText(1688748995, 714987834, 1440139503)) & EncodedTextResourceReader.ReadEncodedText(650040163, 714987806, 1440139483) & HR(EncodedTextResourceReader.ReadEncodedText(882354811, 714987876, 1440139469)) & EncodedTextResourceReader.ReadEncodedText(916651528, 714987874, 1440139461)))
                                For Each STHR As DataRow In VDTS
                                    If Not VFilasConIncidencia.Contains(STHR) Then
                                        ' Only rows not in VFilasConIncidencia add their value,
                                        ' and each of them has the column set to zero, so a later
                                        ' sum over the same rows adds nothing for them.
                                        VHHUti = VHHUti + STHR(EncodedTextResourceReader.ReadEncodedText(869425216, 714987888, 1440139477))
                                        STHR(EncodedTextResourceReader.ReadEncodedText(1608972696, 714987854, 1440139477)) = 0
                                    End If
                                Next
                                ' Commits the zeroed values immediately, so later Select and
                                ' Compute calls and later passes read them as the current state.
                                TimeEntryTable.AcceptChanges()
                                ' Placement starts seven days after LblDesde instead of at
                                ' LblDesde, and the third argument is False.
                                VITHG = UbicarHHenFechaDisponible(HR(EncodedTextResourceReader.ReadEncodedText(1373250348, 714987958, 1440139503)), CDate(LblDesde.Text).AddDays(7), False)
                                ' One incidence carries the combined VHHUti instead of a trimmed
                                ' VHHResto.
                                InsertarIncidenciaGenerada(HR(EncodedTextResourceReader.ReadEncodedText(1038538513, 714987934, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(1716949840, 714988030, 1440139495)), VITHG, VHHUti, VSinIncS, EncodedTextResourceReader.ReadEncodedText(233451703, 714988028, 1440139461), EncodedTextResourceReader.ReadEncodedText(329820793, 714988024, 1440139459), HR(EncodedTextResourceReader.ReadEncodedText(738873753, 714987998, 1440139485)).ToString.Trim, 0)
                            Else
                                ' Seven days or fewer: the row itself is trimmed, storing VHHResto
                                ' in one column and its converted-back value in two others. The
                                ' incidence uses the same trimmed amount, so a VHHResto of 0 still
                                ' inserts an incidence with a zero amount.
                                HR(EncodedTextResourceReader.ReadEncodedText(1484319668, 714987056, 1440139481)) = VHHResto
                                HR(EncodedTextResourceReader.ReadEncodedText(999842559, 714987022, 1440139477)) = ConvertirMinutosEnHoras(VHHResto)
                                HR(EncodedTextResourceReader.ReadEncodedText(1626615689, 714987038, 1440139479)) = ConvertirMinutosEnHoras(VHHResto)
                                InsertarIncidenciaGenerada(HR(EncodedTextResourceReader.ReadEncodedText(1811366672, 714987078, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(209755933, 714987174, 1440139495)), VITHG, ConvertirMinutosEnHoras(VHHResto), VSinIncS, EncodedTextResourceReader.ReadEncodedText(710914429, 714987172, 1440139461), EncodedTextResourceReader.ReadEncodedText(1000647592, 714987168, 1440139459), HR(EncodedTextResourceReader.ReadEncodedText(228197630, 714987142, 1440139485)).ToString.Trim, 0)
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' Commits the second pass, including trimmed rows and flags, before the third pass tests
        ' the flag column.
        TimeEntryTable.AcceptChanges()
        VLastHHID = -1
        VLastHHCodigo = String.Empty
        VHHUti = 0
        ' VFTHx receives the placement result in the third to fifth passes and is compared with a
        ' constant to decide which flag and text layout a row gets.
        Dim VFTHx As String = String.Empty
        ' Third pass: repeats the second pass's running total for rows whose flag column holds one
        ' constant, asks UbicarHHenFechaDisponible for a placement, and inserts an incidence only
        ' when the placement differs from a fixed result.
        For Each HR As DataRow In TimeEntryTable.Rows
            ' VHHTempo resets only when the ID changes; the code is tracked and passed on, but no
            ' total depends on it in this pass.
            If VLastHHID <> HR(EncodedTextResourceReader.ReadEncodedText(550899992, 714987246, 1440139503)) Then
                VLastHHID = HR(EncodedTextResourceReader.ReadEncodedText(1851105379, 714987222, 1440139503))
                VHHTempo = 0
                VLastHHCodigo = String.Empty
            End If
            If VLastHHCodigo <> HR(EncodedTextResourceReader.ReadEncodedText(2138015764, 714987228, 1440139469)) Then
                VLastHHCodigo = HR(EncodedTextResourceReader.ReadEncodedText(1128708510, 714987298, 1440139469))
            End If
            ' Rows without that flag value are skipped entirely and do not add to VHHTempo.
            If HR(EncodedTextResourceReader.ReadEncodedText(1924924387, 714987268, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(1062930711, 714987264, 1440139459) Then
                If Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(655044373, 714987364, 1440139477)), 2) + Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(530789770, 714987344, 1440139487)), 2) > 0 Then
                    ' Same choice of amount, and same exclusion from VHHTempo by the text column,
                    ' as in the second pass.
                    If Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(978209911, 714987404, 1440139477)), 2) > 0 Then
                        VHHUti = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(1612359012, 714987518, 1440139477)), 2)
                        If HR(EncodedTextResourceReader.ReadEncodedText(1935464603, 714987480, 1440139475)) <> EncodedTextResourceReader.ReadEncodedText(713177375, 714986530, 1440139457) Then
                            VHHTempo += ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(1833366451, 714986544, 1440139477)))
                        End If
                    ElseIf Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(1263462268, 714986526, 1440139487)), 2) > 0 Then
                        VHHUti = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(65877836, 714986580, 1440139487)), 2)
                        If HR(EncodedTextResourceReader.ReadEncodedText(1094007118, 714986680, 1440139475)) <> EncodedTextResourceReader.ReadEncodedText(2128470063, 714986626, 1440139457) Then
                            VHHTempo += ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(701060243, 714986650, 1440139487)))
                        End If
                    End If
                    ' The current code is passed as the second argument here, where the second
                    ' pass passed the period start; the third argument is always True in this
                    ' pass.
                    VFTHx = UbicarHHenFechaDisponible(HR(EncodedTextResourceReader.ReadEncodedText(800069969, 714986690, 1440139503)), VLastHHCodigo, True)
                    ' When the placement equals the constant, the row gets one flag and a text
                    ' layout using raw row columns, and no incidence is inserted for it.
                    If VFTHx = EncodedTextResourceReader.ReadEncodedText(1457223561, 714986718, 1440139475) Then
                        HR(EncodedTextResourceReader.ReadEncodedText(271108608, 714986800, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(623062778, 714986812, 1440139459)
                        If InStr(HR(EncodedTextResourceReader.ReadEncodedText(2136181002, 714986770, 1440139485)), EncodedTextResourceReader.ReadEncodedText(1903228262, 714986776, 1440139469), CompareMethod.Text) > 0 Then
                            HR(EncodedTextResourceReader.ReadEncodedText(663557859, 714986878, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(1163933975, 714985990, 1440139279) + HR(EncodedTextResourceReader.ReadEncodedText(1003929047, 714985996, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1457590931, 714985992, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(1513802095, 714986086, 1440139477)).ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(1859308840, 714986098, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1975635970, 714986116, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(22519813, 714986216, 1440139499)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1656549285, 714986204, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1884906879, 714986280, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(531218077, 714986280, 1440139463)) &
                                EncodedTextResourceReader.ReadEncodedText(656083836, 714986292, 1440139459) & EncodedTextResourceReader.ReadEncodedText(757036534, 714986288, 1440139459) & EncodedTextResourceReader.ReadEncodedText(251913825, 714986304, 1440139415) &
                                HR(EncodedTextResourceReader.ReadEncodedText(1695469179, 714986428, 1440139507)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(209899046, 714986472, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1357438654, 714985514, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(2082425952, 714985514, 1440139463)) &
                                EncodedTextResourceReader.ReadEncodedText(51322144, 714985526, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1341911258, 714985522, 1440139459) & EncodedTextResourceReader.ReadEncodedText(252989202, 714985648, 1440139333)
                        Else
                            HR(EncodedTextResourceReader.ReadEncodedText(1990904143, 714985622, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(2021165438, 714985800, 1440139385) + HR(EncodedTextResourceReader.ReadEncodedText(1589942018, 714985822, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(629830259, 714985818, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(951602645, 714985896, 1440139477)).ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(1706017525, 714985860, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(740493379, 714985942, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(414535943, 714993210, 1440139499)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1385286631, 714993262, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(460149811, 714993274, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(75143944, 714993274, 1440139463)) &
                                EncodedTextResourceReader.ReadEncodedText(823894331, 714993222, 1440139459) & EncodedTextResourceReader.ReadEncodedText(971499305, 714993218, 1440139459) & EncodedTextResourceReader.ReadEncodedText(812531169, 714993298, 1440139415) &
                                HR(EncodedTextResourceReader.ReadEncodedText(903568680, 714993358, 1440139507)).ToString.Trim &
                                IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(825658757, 714993466, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1945616770, 714993532, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(2001952567, 714993532, 1440139463))
                        End If
                    Else
                        ' Any other placement sets a different flag and rebuilds the text with
                        ' VHHUti, again only when the text does not already begin with the
                        ' 13-character constant.
                        HR(EncodedTextResourceReader.ReadEncodedText(1074013995, 714993502, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(131268044, 714993498, 1440139459)
                        If Mid(HR(EncodedTextResourceReader.ReadEncodedText(706026695, 714993584, 1440139485)).ToString.Trim, 1, 13) <> EncodedTextResourceReader.ReadEncodedText(746432446, 714993558, 1440139485) Then
                            If InStr(HR(EncodedTextResourceReader.ReadEncodedText(1411989620, 714993644, 1440139485)), EncodedTextResourceReader.ReadEncodedText(845411335, 714993650, 1440139469), CompareMethod.Text) > 0 Then
                                HR(EncodedTextResourceReader.ReadEncodedText(883725626, 714993608, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(708795628, 714992764, 1440139435) + HR(EncodedTextResourceReader.ReadEncodedText(876322157, 714992706, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(632993454, 714992718, 1440139459) + VHHUti.ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(414679072, 714992730, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1497065785, 714992876, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(1539590283, 714992848, 1440139499)).ToString.Trim &
                                    IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(435131322, 714992900, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1077739773, 714992912, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1520861895, 714992912, 1440139463)) &
                                    EncodedTextResourceReader.ReadEncodedText(128809500, 714992924, 1440139459) & EncodedTextResourceReader.ReadEncodedText(713927816, 714992920, 1440139459) & EncodedTextResourceReader.ReadEncodedText(492769572, 714993064, 1440139415) &
                                    HR(EncodedTextResourceReader.ReadEncodedText(2049379054, 714993124, 1440139507)).ToString.Trim &
                                    IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1641840367, 714993104, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(514382476, 714992146, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(761456519, 714992146, 1440139463)) &
                                    EncodedTextResourceReader.ReadEncodedText(456824468, 714992158, 1440139459) & EncodedTextResourceReader.ReadEncodedText(2137554347, 714992154, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1949343548, 714992280, 1440139333)
                            Else
                                HR(EncodedTextResourceReader.ReadEncodedText(1650154860, 714992382, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(209319662, 714992410, 1440139427) + HR(EncodedTextResourceReader.ReadEncodedText(663549994, 714992480, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(328051974, 714992492, 1440139459) + VHHUti.ToString.Trim + HR(EncodedTextResourceReader.ReadEncodedText(2071703377, 714992504, 1440139475)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1971894430, 714992522, 1440139401) + HR(EncodedTextResourceReader.ReadEncodedText(1515331104, 714992638, 1440139499)).ToString.Trim &
                                    IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1737879204, 714991650, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1286391570, 714991678, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1617373952, 714991678, 1440139463)) &
                                    EncodedTextResourceReader.ReadEncodedText(973945762, 714991674, 1440139459) & EncodedTextResourceReader.ReadEncodedText(780541204, 714991622, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1924403134, 714991702, 1440139415) &
                                    HR(EncodedTextResourceReader.ReadEncodedText(198565631, 714991746, 1440139507)).ToString.Trim &
                                    IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1885558441, 714991870, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1254527500, 714991920, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1418131401, 714991920, 1440139463))
                            End If
                        End If
                        ' VSinInc is chosen by the same steps as VSinIncS in the second pass; here
                        ' the limit is not halved for long periods.
                        Dim VSinInc As String = String.Empty
                        If VHHTempo <= ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(702011794, 714991976, 1440139519))) Then
                            Dim VDT_MotivoHH As DataRow() = IncidentTable.Select(EncodedTextResourceReader.ReadEncodedText(1144921699, 714991962, 1440139497) + CStr(VLastHHID))
                            If VDT_MotivoHH.Length > 0 Then
                                For Each fila As DataRow In VDT_MotivoHH
                                    If VHHTempo >= fila(EncodedTextResourceReader.ReadEncodedText(1648893915, 714992040, 1440139477)) And VHHTempo <= fila(EncodedTextResourceReader.ReadEncodedText(1072438712, 714992000, 1440139487)) Then VSinInc = EncodedTextResourceReader.ReadEncodedText(1443106348, 714992010, 1440139457)
                                    If VHHTempo >= fila(EncodedTextResourceReader.ReadEncodedText(1841516113, 714992024, 1440139477)) And VHHTempo <= fila(EncodedTextResourceReader.ReadEncodedText(824347019, 714992112, 1440139487)) Then VSinInc = EncodedTextResourceReader.ReadEncodedText(1940762815, 714992122, 1440139457)
                                    If Not (VHHTempo >= fila(EncodedTextResourceReader.ReadEncodedText(1082446385, 714992072, 1440139477)) And VHHTempo <= fila(EncodedTextResourceReader.ReadEncodedText(1467030763, 714991136, 1440139487))) Then Exit For
                                    VSinInc = EncodedTextResourceReader.ReadEncodedText(2107127419, 714991146, 1440139457)
                                    Exit For
                                Next
                            End If
                        ElseIf HR(EncodedTextResourceReader.ReadEncodedText(246879268, 714991110, 1440139475)) = EncodedTextResourceReader.ReadEncodedText(2103629046, 714991104, 1440139457) Then
                            VSinInc = HR(EncodedTextResourceReader.ReadEncodedText(1468792452, 714991170, 1440139513))
                        Else
                            VSinInc = HR(EncodedTextResourceReader.ReadEncodedText(886074929, 714991198, 1440139475))
                        End If
                        ' The incidence uses the placement VFTHx and the untrimmed VHHUti; this
                        ' pass does no over-limit trimming or combining.
                        If VSinInc <> String.Empty And VSinInc <> EncodedTextResourceReader.ReadEncodedText(716565274, 714991192, 1440139457) Then
                            InsertarIncidenciaGenerada(HR(EncodedTextResourceReader.ReadEncodedText(1999611515, 714991232, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(1837628750, 714991328, 1440139495)), VFTHx, VHHUti, VSinInc, EncodedTextResourceReader.ReadEncodedText(1432228379, 714991342, 1440139461), EncodedTextResourceReader.ReadEncodedText(1152653472, 714991338, 1440139459), HR(EncodedTextResourceReader.ReadEncodedText(963689199, 714991296, 1440139485)).ToString.Trim, 0)
                        End If
                    End If
                End If
            End If
        Next
        ' Commits the third pass before the fourth reads its column.
        TimeEntryTable.AcceptChanges()
        VHHUti = 0
        VFTHx = String.Empty
        ' Fourth pass: every row with a positive value in one column is flagged and relabelled
        ' according to the placement returned for its ID and code. No incidence is inserted and no
        ' running state is kept, so each row is handled on its own.
        For Each HR As DataRow In TimeEntryTable.Rows
            If Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(220711132, 714991418, 1440139499)), 2) > 0 Then
                VHHUti = Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(530958367, 714991448, 1440139499)), 2)
                ' The row's own ID and code are passed with True, so each qualifying row asks for
                ' its own placement.
                VFTHx = UbicarHHenFechaDisponible(HR(EncodedTextResourceReader.ReadEncodedText(1008427547, 714991604, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(730383620, 714991610, 1440139469)), True)
                ' The two branches differ only in the flag value and the text layout; neither
                ' changes a numeric column.
                If VFTHx = EncodedTextResourceReader.ReadEncodedText(1539352945, 714991574, 1440139475) Then
                    HR(EncodedTextResourceReader.ReadEncodedText(69092440, 714990632, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(141650578, 714990644, 1440139459)
                    If InStr(HR(EncodedTextResourceReader.ReadEncodedText(1086700891, 714990602, 1440139485)), EncodedTextResourceReader.ReadEncodedText(744348107, 714990608, 1440139469), CompareMethod.Text) > 0 Then
                        HR(EncodedTextResourceReader.ReadEncodedText(1421642963, 714990710, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(1616719645, 714990908, 1440139277) + HR(EncodedTextResourceReader.ReadEncodedText(2053914493, 714990944, 1440139499)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(464416736, 714990932, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1066492003, 714991008, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(822489778, 714991008, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(1559440130, 714991020, 1440139459) & EncodedTextResourceReader.ReadEncodedText(2102145469, 714991016, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1250574225, 714991096, 1440139415) &
                            HR(EncodedTextResourceReader.ReadEncodedText(1400789794, 714990132, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(366577446, 714990176, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1665562088, 714990242, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1015085562, 714990242, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(778549840, 714990254, 1440139459) & EncodedTextResourceReader.ReadEncodedText(114717813, 714990250, 1440139459) & EncodedTextResourceReader.ReadEncodedText(717293792, 714990376, 1440139333)
                    Else
                        HR(EncodedTextResourceReader.ReadEncodedText(2126942072, 714990350, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(2141342863, 714990540, 1440139269) + HR(EncodedTextResourceReader.ReadEncodedText(673377268, 714989616, 1440139499)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(2069526800, 714989668, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1351804748, 714989680, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(784514110, 714989680, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(348985289, 714989692, 1440139459) & EncodedTextResourceReader.ReadEncodedText(208036993, 714989688, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1808552912, 714989704, 1440139415) &
                            HR(EncodedTextResourceReader.ReadEncodedText(644307160, 714989764, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1318824795, 714989872, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1046973254, 714989938, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(11245733, 714989938, 1440139463))
                    End If
                Else
                    ' Any other placement sets the second flag value.
                    HR(EncodedTextResourceReader.ReadEncodedText(2076260379, 714989908, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(1512148550, 714989904, 1440139459)
                    If InStr(HR(EncodedTextResourceReader.ReadEncodedText(589555690, 714990006, 1440139485)), EncodedTextResourceReader.ReadEncodedText(1112518724, 714990012, 1440139469), CompareMethod.Text) > 0 Then
                        HR(EncodedTextResourceReader.ReadEncodedText(1236657208, 714989970, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(1436631724, 714997254, 1440139435) + HR(EncodedTextResourceReader.ReadEncodedText(1803062526, 714997260, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(633654706, 714997256, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(94641964, 714997372, 1440139499)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1039668102, 714997408, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(758305880, 714997436, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(272672777, 714997436, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(978668516, 714997432, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1045761406, 714997380, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1906521693, 714997460, 1440139415) &
                            HR(EncodedTextResourceReader.ReadEncodedText(1206775174, 714997504, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1726031364, 714997628, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(375093935, 714997694, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1016610219, 714997694, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(170968873, 714997690, 1440139459) & EncodedTextResourceReader.ReadEncodedText(484619377, 714997638, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1733540805, 714996740, 1440139333)
                    Else
                        HR(EncodedTextResourceReader.ReadEncodedText(244202583, 714996762, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(467875892, 714996870, 1440139427) + HR(EncodedTextResourceReader.ReadEncodedText(1925384040, 714996876, 1440139469)).ToString.Trim + EncodedTextResourceReader.ReadEncodedText(1178703803, 714996872, 1440139459) + HR(EncodedTextResourceReader.ReadEncodedText(1521236424, 714996988, 1440139499)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(990347844, 714997024, 1440139499))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1340265319, 714997052, 1440139475)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1904497988, 714997052, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(232500657, 714997048, 1440139459) & EncodedTextResourceReader.ReadEncodedText(244003138, 714996996, 1440139459) & EncodedTextResourceReader.ReadEncodedText(478522820, 714997076, 1440139415) &
                            HR(EncodedTextResourceReader.ReadEncodedText(1196643305, 714997120, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1485902663, 714997244, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1968421832, 714996286, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(225794933, 714996286, 1440139463))
                    End If
                End If
            End If
        Next
        ' Commits the fourth pass.
        TimeEntryTable.AcceptChanges()
        VLastHHID = -1
        VLastHHCodigo = String.Empty
        VHHUti = 0
        VFTHx = String.Empty
        ' Fifth pass: for the first qualifying row of each adjacent ID run, it totals the ID's
        ' amount in converted units, asks for a placement with False as the third argument, and
        ' inserts one incidence unless the placement equals the fixed result.
        For Each HR As DataRow In TimeEntryTable.Rows
            ' AndAlso skips the ID comparison when both values are zero, and such rows leave
            ' VLastHHID unchanged. Example: an ID whose rows hold 0, 2 and 3 is handled once, at
            ' the second row.
            If (Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(1655311057, 714996336, 1440139507)), 2) > 0 Or Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(393582249, 714996454, 1440139499)), 2) > 0) AndAlso VLastHHID <> HR(EncodedTextResourceReader.ReadEncodedText(1591890606, 714996530, 1440139503)) Then
                VLastHHID = HR(EncodedTextResourceReader.ReadEncodedText(341310064, 714996506, 1440139503))
                VHHUti = 0
                ' A positive first column supplies the whole total; otherwise the second column is
                ' converted and summed over every row of the ID.
                If Math.Round(HR(EncodedTextResourceReader.ReadEncodedText(1185064112, 714996572, 1440139507)), 2) > 0 Then
                    VHHUti = ConvertirHorasEnMinutos(HR(EncodedTextResourceReader.ReadEncodedText(2139276229, 714996676, 1440139507)))
                Else
                    ' Select on VLastHHID returns rows anywhere in the table, not only the current
                    ' run; three rows with 1.5, 0.5 and 0 add their three converted values.
                    Dim VDTH As DataRow() = TimeEntryTable.Select(EncodedTextResourceReader.ReadEncodedText(731603377, 714995766, 1440139497) + CStr(VLastHHID))
                    For Each EYHR As DataRow In VDTH
                        VHHUti += ConvertirHorasEnMinutos(EYHR(EncodedTextResourceReader.ReadEncodedText(218291949, 714995738, 1440139499)))
                    Next
                End If
                VFTHx = UbicarHHenFechaDisponible(HR(EncodedTextResourceReader.ReadEncodedText(66116801, 714995778, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(768914006, 714995784, 1440139469)), False)
                ' When the placement equals the constant, the row is only flagged and relabelled,
                ' with no incidence.
                If VFTHx = EncodedTextResourceReader.ReadEncodedText(1790643922, 714995876, 1440139475) Then
                    HR(EncodedTextResourceReader.ReadEncodedText(944571079, 714995846, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(1679844651, 714995842, 1440139459)
                    If InStr(HR(EncodedTextResourceReader.ReadEncodedText(2143491015, 714995864, 1440139485)), EncodedTextResourceReader.ReadEncodedText(15165591, 714995950, 1440139469), CompareMethod.Text) > 0 Then
                        HR(EncodedTextResourceReader.ReadEncodedText(737619890, 714995908, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(479320386, 714996112, 1440139283) + HR(EncodedTextResourceReader.ReadEncodedText(547437224, 714996172, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1006884893, 714995256, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1820887699, 714995322, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1809729130, 714995322, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(741121277, 714995270, 1440139459) & EncodedTextResourceReader.ReadEncodedText(299431936, 714995266, 1440139459) & EncodedTextResourceReader.ReadEncodedText(1576937714, 714995392, 1440139333)
                    Else
                        HR(EncodedTextResourceReader.ReadEncodedText(1363789548, 714995494, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(667411301, 714995690, 1440139275) + HR(EncodedTextResourceReader.ReadEncodedText(32777195, 714994726, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1127687567, 714994706, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(1135750841, 714994772, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(1234854200, 714994772, 1440139463))
                    End If
                Else
                    ' Any other placement sets the other flag, rebuilds the text and inserts an
                    ' incidence whose type comes from a column of the row.
                    HR(EncodedTextResourceReader.ReadEncodedText(977176137, 714994870, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(1161445299, 714994866, 1440139459)
                    If InStr(HR(EncodedTextResourceReader.ReadEncodedText(1692524672, 714994824, 1440139485)), EncodedTextResourceReader.ReadEncodedText(1002829497, 714994846, 1440139469), CompareMethod.Text) > 0 Then
                        HR(EncodedTextResourceReader.ReadEncodedText(1577286118, 714994932, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(1276672787, 714995052, 1440139455) + HR(EncodedTextResourceReader.ReadEncodedText(1309154642, 714995032, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(849446582, 714995092, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(731843113, 714995158, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(131707945, 714995158, 1440139463)) &
                            EncodedTextResourceReader.ReadEncodedText(205370435, 714995154, 1440139459) & EncodedTextResourceReader.ReadEncodedText(219465063, 714995166, 1440139459) & EncodedTextResourceReader.ReadEncodedText(162926822, 714994268, 1440139333)
                    Else
                        HR(EncodedTextResourceReader.ReadEncodedText(1880474394, 714994354, 1440139485)) = EncodedTextResourceReader.ReadEncodedText(171289615, 714994466, 1440139447) + HR(EncodedTextResourceReader.ReadEncodedText(1214988302, 714994462, 1440139507)).ToString.Trim &
                            IIf(CInt(HR(EncodedTextResourceReader.ReadEncodedText(1344744564, 714994506, 1440139507))) > 0, HR(EncodedTextResourceReader.ReadEncodedText(647607660, 714994572, 1440139513)).ToString.Trim, EncodedTextResourceReader.ReadEncodedText(553277261, 714994572, 1440139463))
                    End If
                    ' The incidence type depends on _freeDateFound. The amount is converted back with
                    ' ConvertirMinutosEnHoras, because VHHUti holds minutes in this pass.
                    InsertarIncidenciaGenerada(HR(EncodedTextResourceReader.ReadEncodedText(771578519, 714994676, 1440139503)), HR(EncodedTextResourceReader.ReadEncodedText(485900866, 714994644, 1440139495)), VFTHx, ConvertirMinutosEnHoras(VHHUti), HR(EncodedTextResourceReader.ReadEncodedText(87978420, 714993686, 1440139513)), EncodedTextResourceReader.ReadEncodedText(382028754, 714993684, 1440139461), IIf(_freeDateFound, EncodedTextResourceReader.ReadEncodedText(732275170, 714993680, 1440139459), EncodedTextResourceReader.ReadEncodedText(24916455, 714993692, 1440139459)), HR(EncodedTextResourceReader.ReadEncodedText(1287119581, 714993778, 1440139485)).ToString.Trim, 0)
                End If
            End If
        Next
        ' Commits the fifth pass before the adjustment loop reads rows by index.
        TimeEntryTable.AcceptChanges()
        ' Adjustment step: walks the rows by index, totals a column over each run of equal code
        ' and ID, and at a change of code within the same ID moves the room still left under the
        ' limit into an incidence taken from the next row.
        If TimeEntryTable.Rows.Count > 0 Then
            ' VICx and VITSA hold the code and ID of the current run, VHHTCA its converted total
            ' and VHxMin the room left under the limit; VITSA starts at -1 so the first row opens
            ' a run.
            Dim VICx, VHxR As String : VICx = String.Empty : VHxR = String.Empty
            Dim VITSA, VHHTCA, VHxMin As Integer : VITSA = -1 : VHHTCA = 0 : VHxMin = 0
            For VIX1 As Integer = 0 To TimeEntryTable.Rows.Count - 1
                ' A run ends when either the code or the ID changes; VB's Or evaluates both
                ' comparisons.
                If (TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(809373660, 714993784, 1440139469)) <> VICx Or VITSA <> TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(1000971740, 714993824, 1440139503))) Then
                    VICx = TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(697439679, 714993846, 1440139469))
                    ' A new run starts from this row's converted value, so a single-row run
                    ' already counts its row.
                    VHHTCA = ConvertirHorasEnMinutos(TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(1433526303, 714993796, 1440139477)))
                    VHxR = TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(1462411686, 714993808, 1440139475))
                    VITSA = TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(134663244, 714993912, 1440139503))
                Else
                    ' Within a run each further row adds its converted value to the total.
                    VHHTCA += ConvertirHorasEnMinutos(TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(1793707420, 714993878, 1440139477)))
                End If
                ' The room is recomputed at every row from that row's converted limit minus the
                ' run total: a limit converting to 480 with a total of 420 leaves 60, and a total
                ' above the limit gives a negative value that blocks any move.
                VHxMin = ConvertirHorasEnMinutos(TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(2113472383, 714993926, 1440139511))) - VHHTCA
                ' The last row has no successor, so nothing is moved after it.
                If (VIX1 < TimeEntryTable.Rows.Count - 1) Then
                    ' A move only happens at the boundary between two codes of the same ID; a
                    ' change of ID ends the run without a move.
                    If (TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1303949112, 714993932, 1440139469)) <> TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(1161725097, 714993938, 1440139469)) And VITSA = TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1348910237, 714994042, 1440139503))) Then
                        ' The next row must cover the whole room: with a room of 60, a next row
                        ' converting to 90 gives up 60, while one converting to 45 gives up
                        ' nothing.
                        If ConvertirHorasEnMinutos(TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1687780328, 714993992, 1440139477))) >= VHxMin And VHxMin > 0 Then
                            ' The incidence takes the next row's ID and other columns, while the
                            ' placement argument comes from the current row.
                            InsertarIncidenciaGenerada(TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1982529275, 714994096, 1440139503)), TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(286517676, 714994064, 1440139495)), TimeEntryTable.Rows(VIX1)(EncodedTextResourceReader.ReadEncodedText(690114705, 714994150, 1440139469)), ConvertirMinutosEnHoras(VHxMin), TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1238791516, 714994162, 1440139475)), EncodedTextResourceReader.ReadEncodedText(370229908, 714994160, 1440139461), EncodedTextResourceReader.ReadEncodedText(1654095271, 714994172, 1440139459), TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1761346253, 714994130, 1440139485)).ToString.Trim, 0)
                            ' The Tables(3) row is found by VITSA plus three values of the next
                            ' row, all joined into one Select filter.
                            Dim TFTx As DataRow() = _incidenceData.Tables(3).Select(CStr(EncodedTextResourceReader.ReadEncodedText(1552720281, 714935812, 1440139497) + CStr(VITSA) + EncodedTextResourceReader.ReadEncodedText(1225959682, 714935832, 1440139483) &
                                TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1917374868, 714935918, 1440139469)) & EncodedTextResourceReader.ReadEncodedText(702127111, 714935874, 1440139483) &
                                TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(715784916, 714935888, 1440139477)) & EncodedTextResourceReader.ReadEncodedText(747093453, 714935946, 1440139505) &
                                TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(156285914, 714936038, 1440139475)) & EncodedTextResourceReader.ReadEncodedText(999283588, 714936036, 1440139461)))
                            ' Only the first match is reduced; with no match, Tables(3) is left
                            ' alone but the time entry row below is still reduced.
                            If (TFTx.Length > 0) Then
                                ' The amount taken equals the one just inserted, converted back,
                                ' which keeps that Tables(3) row in step with the new incidence.
                                TFTx(0)(EncodedTextResourceReader.ReadEncodedText(518898318, 714936042, 1440139469)) -= ConvertirMinutosEnHoras(VHxMin)
                                ' A text column is then rebuilt by joining two other columns of
                                ' the same row.
                                TFTx(0)(EncodedTextResourceReader.ReadEncodedText(1479089977, 714936012, 1440139475)) = TFTx(0)(EncodedTextResourceReader.ReadEncodedText(2058021525, 714936018, 1440139469)) & TFTx(0)(EncodedTextResourceReader.ReadEncodedText(1687582678, 714936126, 1440139491))
                            End If
                            ' The next row loses the moved amount in one column and the
                            ' converted-back amount in two others. These edits land before the
                            ' loop reaches that row, so it then opens its own run with the reduced
                            ' value.
                            TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(1882003673, 714936080, 1440139481)) -= VHxMin
                            TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(234502920, 714936128, 1440139477)) -= ConvertirMinutosEnHoras(VHxMin)
                            TimeEntryTable.Rows(VIX1 + 1)(EncodedTextResourceReader.ReadEncodedText(751182427, 714936238, 1440139479)) -= ConvertirMinutosEnHoras(VHxMin)
                        End If
                    End If
                End If
            Next
        End If

        ' Commits the reductions in both tables before the grid is filled from Tables(3).
        _incidenceData.Tables(3).AcceptChanges()
        TimeEntryTable.AcceptChanges()
        Dim VHHDIM() As DataRow
        ' Final step: for every grid row, the Tables(3) rows selected by one of its cells are
        ' written into grid cells whose column comes from a value of each Tables(3) row.
        For Each RW As DataGridViewRow In dgvInterfaz.Rows
            ' dgvInterfaz(column, row) reads the cell in the column named by a fixed string in the
            ' current grid row, and its value is joined into the filter as it is.
            VHHDIM = _incidenceData.Tables(3).Select(CStr(EncodedTextResourceReader.ReadEncodedText(1514067992, 714936288, 1440139497) & dgvInterfaz(EncodedTextResourceReader.ReadEncodedText(1164697816, 714936298, 1440139457), RW.Index).Value))
            ' With no matching Tables(3) rows, the grid row is left untouched.
            For K As Integer = 0 To VHHDIM.Length - 1
                ' A Tables(3) row is shown only when its text contains the marker, ignoring case,
                ' and another of its columns equals a constant; And evaluates both conditions.
                If (InStr(VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(978541897, 714936262, 1440139475)), EncodedTextResourceReader.ReadEncodedText(588944305, 714936258, 1440139459), CompareMethod.Text) > 0 And VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(304925543, 714936274, 1440139479)) = EncodedTextResourceReader.ReadEncodedText(73208542, 714936286, 1440139459)) Then
                    ' The same column value gates the write by being positive and also selects the
                    ' target grid column.
                    If VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(1128774826, 714935332, 1440139469)) > 0 Then
                        ' A cell that already holds text gets a separator constant before the new
                        ' value, so several matches for one cell add up in order.
                        If dgvInterfaz(VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(532154110, 714935346, 1440139469)), RW.Index).Value.ToString.Length > 0 Then
                            dgvInterfaz(VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(228173606, 714935324, 1440139469)), RW.Index).Value += EncodedTextResourceReader.ReadEncodedText(31840944, 714935418, 1440139459) & VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(1852444828, 714935382, 1440139475))
                        Else
                            ' With an empty cell, += on Value leaves just the Tables(3) value.
                            dgvInterfaz(VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(640314946, 714935460, 1440139469)), RW.Index).Value += VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(1955295389, 714935442, 1440139475))
                        End If
                        ' A cell whose Tables(3) date falls on a Sunday gets a green background;
                        ' nothing here resets the colour of other cells.
                        If CDate(VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(1900396920, 714935448, 1440139469))).DayOfWeek = DayOfWeek.Sunday Then
                            dgvInterfaz(VHHDIM(K)(EncodedTextResourceReader.ReadEncodedText(969785648, 714935542, 1440139469)), RW.Index).Style.BackColor = Color.Green
                        End If
                    End If
                End If
            Next
        Next

    End Sub

End Class
End Namespace
