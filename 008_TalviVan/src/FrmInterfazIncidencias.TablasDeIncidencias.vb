' Fills grid cells of the incidence form from rows of _incidenceData, builds the column layout of
' four in-memory tables, and appends rows to one of them. DesplegarIncidenciasDelSELECT reads the
' fourth table of _incidenceData through a filtered DataView. It writes text into a dgvInterfaz
' cell and sets its colour and font, and it may also change the underlying rows.
' CrearEstructuraDataTables clears and redefines the columns of IncidentTable, TimeEntryTable,
' _delaysTable and _checkerEventsTable, and empties their rows. IntegrarFilaEnTablaHH writes
' values by column name into TimeEntryTable, so it needs that table's columns to exist first.
' Column names, filters and literal texts all come from EncodedTextResourceReader at run time, so
' matching names in different methods are only tied together through those calls.
Imports System.Data.SqlClient
Imports Tempo_API_Contpaq.Tempo_Api_Interface
Imports Newtonsoft.Json
Imports TempoMantenimiento.Modelos.Entidades.Responses
Imports TempoMantenimiento.Modelos.Entidades
Imports TalviVan.Modelos.Entidades
Imports TalviVan.Entidades
Imports Newtonsoft.Json.Linq
Imports TalviVan.Modelos.Entidades.Request
Imports TempoMantenimiento.Modelos.Entidades.Requests
Imports Newtonsoft.Json.Serialization
Imports TempoMantenimiento.Modelos.Entidades.Nomina
Imports TempoMantenimiento.Modelos.Entidades.RelojChecador
Imports TempoMantenimiento.App.Operaciones
Imports TalviVan.App.Operaciones
Imports TempoMantenimiento.App.Consultas
Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the dgvInterfaz cell at (pColumna, pFila) with text taken from the matching rows of
    ''' _incidenceData.Tables(3). The cell keeps any value it already has, and new text is appended
    ''' after it. pColumna and pFila are grid indexes, not table indexes.
    ''' </summary>
    Sub DesplegarIncidenciasDelSELECT(ByVal pColumna As Integer, ByVal pFila As Integer)
1:      Dim vista As DataView
        ' indice is a position kept in step with the For Each so that vista.Item(indice) is the
        ' same row as registro.
        Dim indice As Integer
        ' Declared As Object, so registro(...) is a late-bound call to the DataRowView's default
        ' Item property, which needs Option Strict Off.
        Dim registro As Object
        ' Columns to the left of _firstColumnIndex are never filled or restyled here.
        If pColumna < _firstColumnIndex Then
            Exit Sub
        End If

        ' The row filter joins the key cell of grid row pFila, LblIdPeriodo.Text and the tail of
        ' the column name, with text from EncodedTextResourceReader between them; the second
        ' argument is the sort order. The tail skips past the two-character Windows newline: for
        ' the name "A" & vbCrLf & "12", InStr gives 2, Substring(3) gives "12". With no newline
        ' InStr gives 0 and Substring(1) only drops the first character.
        vista = New DataView(_incidenceData.Tables(3),
                    CStr(EncodedTextResourceReader.ReadEncodedText(1854205734, 714952614, 1440139497) & dgvInterfaz.Item(EncodedTextResourceReader.ReadEncodedText(397763767, 714952608, 1440139457), pFila).Value & EncodedTextResourceReader.ReadEncodedText(557301020, 714952590, 1440139493) & LblIdPeriodo.Text & EncodedTextResourceReader.ReadEncodedText(346642626, 714952682, 1440139491) & dgvInterfaz.Columns(pColumna).Name.Substring(InStr(dgvInterfaz.Columns(pColumna).Name, System.Environment.NewLine) + 1) & EncodedTextResourceReader.ReadEncodedText(410727482, 714952680, 1440139461)),
                        EncodedTextResourceReader.ReadEncodedText(1469621862, 714952680, 1440139463),
                        System.Data.DataViewRowState.CurrentRows)
        ' When nothing matches, the cell's value, colour and font stay exactly as they were.
        If vista.Count > 0 Then
            ' Starts at 0 because vista.Item is zero-based and the loop visits rows in the view's
            ' sort order.
            indice = 0
            ' The cell is set to black once up front, so a matching view with no qualifying rows
            ' still changes the colour.
            dgvInterfaz.Item(pColumna, pFila).Style.ForeColor = Color.Black
            ' Each registro is a DataRowView over a row of the filtered, sorted view.
            For Each registro In vista
                ' Only rows whose checked column equals this fixed text add to the cell. Other
                ' rows are skipped, but indice still advances at the end of the loop.
                If vista.Item(indice).Item(EncodedTextResourceReader.ReadEncodedText(1561902170, 714952696, 1440139479)) = EncodedTextResourceReader.ReadEncodedText(1665332373, 714952644, 1440139459) Then
                    ' Color is reset for every shown row, so the cell ends green only if the
                    ' last matching row met one of the two conditions below.
                    dgvInterfaz.Item(pColumna, pFila).Style.ForeColor = Color.Black
                    ' The font is rebuilt as a regular 8-point generic sans-serif face on every
                    ' qualifying row, replacing any font set earlier.
                    dgvInterfaz.Item(pColumna, pFila).Style.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
                    ' VB "And" does not short-circuit, so the column lookup on the right runs even
                    ' when PerteneceANorrivo is not 1.
                    If gl_Ad.PerteneceANorrivo = 1 And vista.Item(indice).Item(EncodedTextResourceReader.ReadEncodedText(1464746711, 714951718, 1440139481)).ToString = EncodedTextResourceReader.ReadEncodedText(1738370928, 714951716, 1440139461) Then
                        ' Writing through the DataRowView changes the underlying row of
                        ' _incidenceData.Tables(3). The new value is another column of the same
                        ' row followed by two fixed texts. The grid cell's own text is not
                        ' affected by this assignment.
                        registro(EncodedTextResourceReader.ReadEncodedText(1905182573, 714951738, 1440139485)) = registro(EncodedTextResourceReader.ReadEncodedText(805834021, 714951696, 1440139485)) & EncodedTextResourceReader.ReadEncodedText(1260659803, 714951708, 1440139459) & EncodedTextResourceReader.ReadEncodedText(2110990052, 714951922, 1440139357)
                        dgvInterfaz.Item(pColumna, pFila).Style.ForeColor = Color.Green
                    End If
                    ' This check uses a different column from the previous one. When both hold for
                    ' one row, the same two texts are appended to the row twice, and the cell is
                    ' green either way.
                    If gl_Ad.PerteneceANorrivo = 1 And vista.Item(indice).Item(EncodedTextResourceReader.ReadEncodedText(2073007727, 714951892, 1440139481)).ToString = EncodedTextResourceReader.ReadEncodedText(1198985243, 714951890, 1440139461) Then
                        registro(EncodedTextResourceReader.ReadEncodedText(354854617, 714951976, 1440139485)) = registro(EncodedTextResourceReader.ReadEncodedText(211798227, 714951950, 1440139485)) & EncodedTextResourceReader.ReadEncodedText(1905895182, 714951946, 1440139459) & EncodedTextResourceReader.ReadEncodedText(625138632, 714952160, 1440139357)
                        dgvInterfaz.Item(pColumna, pFila).Style.ForeColor = Color.Green
                    End If

                    ' The cell must already hold a value, because calling ToString on Nothing
                    ' throws. The length test decides whether a separator goes before the new
                    ' text.
                    If dgvInterfaz.Item(pColumna, pFila).Value.ToString.Length > 0 Then
                        ' On a non-empty cell, += joins the current text, a fixed separator and
                        ' the trimmed column value. For example, a cell holding "X" plus a row
                        ' value of " Y " becomes "X", then the separator, then "Y".
                        dgvInterfaz.Item(pColumna, pFila).Value += EncodedTextResourceReader.ReadEncodedText(1713520355, 714952172, 1440139459) & vista.Item(indice).Item(EncodedTextResourceReader.ReadEncodedText(658199088, 714952184, 1440139475)).ToString.Trim
                    Else
                        ' On an empty cell the first value goes in with no leading separator, so
                        ' the separator only ever appears between values.
                        dgvInterfaz.Item(pColumna, pFila).Value += vista.Item(indice).Item(EncodedTextResourceReader.ReadEncodedText(381832562, 714952148, 1440139475)).ToString.Trim
                    End If
                End If
                ' This runs for every row, including skipped ones, so indice stays equal to
                ' registro's position in the view.
                indice += 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Gives the four tables their column layouts. Each table's columns are cleared before they are
    ''' added, so calling this again does not fail on duplicate column names. Each table then has
    ''' its rows cleared. No primary keys or constraints are set, so these tables accept duplicate
    ''' rows.
    ''' </summary>
    Sub CrearEstructuraDataTables()
1:      IncidentTable.Columns.Clear()
        ' IncidentTable gets 35 columns. Most are String; there are Integer columns here and
        ' further down, and six Double columns near the end.
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(943587752, 714946206, 1440139503), GetType(Integer)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(708877780, 714946302, 1440139495), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(480722499, 714946242, 1440139467), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(663388087, 714946252, 1440139457), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(757123448, 714946258, 1440139469), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1621040943, 714946356, 1440139481), GetType(Integer)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(975666401, 714946322, 1440139493), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(517717371, 714946416, 1440139493), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1542295444, 714946384, 1440139495), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(584416533, 714946484, 1440139483), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1809645814, 714946442, 1440139485), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(884089173, 714946532, 1440139473), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1093241682, 714946502, 1440139481), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1331481714, 714945574, 1440139495), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1677223028, 714945594, 1440139483), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1021671760, 714945564, 1440139481), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1205116451, 714945658, 1440139493), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(437692707, 714945628, 1440139481), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(193356941, 714945716, 1440139487), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1174320985, 714945684, 1440139495), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(277706946, 714945778, 1440139493), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1294020051, 714945748, 1440139481), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(401514832, 714945844, 1440139495), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1529448034, 714945814, 1440139481), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(301902384, 714945900, 1440139485), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(950189483, 714945866, 1440139493), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(47314903, 714945960, 1440139493), GetType(String)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(897059454, 714945930, 1440139481), GetType(String)))
        ' These six Double columns reject values that cannot convert to Double when rows are
        ' filled.
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(700648182, 714945944, 1440139477), GetType(Double)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(796926577, 714946032, 1440139487), GetType(Double)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(99069845, 714945998, 1440139477), GetType(Double)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1530194979, 714945062, 1440139487), GetType(Double)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(435049935, 714945076, 1440139477), GetType(Double)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1822439987, 714945036, 1440139487), GetType(Double)))
        IncidentTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1247895690, 714945138, 1440139501), GetType(String)))
        ' Rows are cleared after the new columns are in place, leaving IncidentTable empty with
        ' the new layout.
        IncidentTable.Rows.Clear()

        ' TimeEntryTable gets 23 columns of Integer, String, Double and one Boolean type. Every
        ' name that IntegrarFilaEnTablaHH writes must be one of these columns and its value must
        ' convert to that column's type, or DataRow.Item throws.
        TimeEntryTable.Columns.Clear()
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1893250517, 714945092, 1440139465), GetType(Integer)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(104704553, 714945100, 1440139471), GetType(Integer)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(684249011, 714945106, 1440139469), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(136411155, 714945186, 1440139479), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(348393904, 714945214, 1440139475), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1905537596, 714945170, 1440139483), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(747278545, 714945250, 1440139479), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1821196820, 714945234, 1440139511), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1876925628, 714945290, 1440139519), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(369528480, 714945356, 1440139513), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1413381744, 714945370, 1440139477), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1759812929, 714945458, 1440139487), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(786382451, 714945510, 1440139499), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(490351875, 714945490, 1440139507), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1298758075, 714944570, 1440139503), GetType(Integer)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1527142884, 714944538, 1440139495), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1520112813, 714944622, 1440139467), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1528894241, 714944580, 1440139485), GetType(String)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(266360453, 714944678, 1440139481), GetType(String)))
        ' This is the only Boolean column across the four tables, so values stored in it must
        ' convert to Boolean.
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1471065381, 714944646, 1440139495), GetType(Boolean)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1389451498, 714944664, 1440139481), GetType(Double)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1256946033, 714944748, 1440139467), GetType(Integer)))
        TimeEntryTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1930605092, 714944708, 1440139487), GetType(Integer)))
        ' TimeEntryTable starts empty; IntegrarFilaEnTablaHH is what adds rows to it.
        TimeEntryTable.Rows.Clear()

        ' _delaysTable gets 11 columns: ten String columns and a final Integer column.
        _delaysTable.Columns.Clear()
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(537204146, 714944726, 1440139465), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(93330371, 714944734, 1440139471), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(622151464, 714944774, 1440139503), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1544378709, 714944870, 1440139495), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(454322052, 714944876, 1440139469), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(405354609, 714944892, 1440139479), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1650663449, 714944840, 1440139475), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1368783342, 714944940, 1440139483), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(958548254, 714944956, 1440139479), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(442269292, 714944914, 1440139485), GetType(String)))
        _delaysTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1307431997, 714952224, 1440139413), GetType(Integer)))
        ' _delaysTable ends this step with its new columns and no rows.
        _delaysTable.Rows.Clear()

        ' _checkerEventsTable gets 11 columns: an Integer first and ten String columns after it.
        _checkerEventsTable.Columns.Clear()
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1365539791, 714952200, 1440139503), GetType(Integer)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1503430979, 714952208, 1440139471), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1923944016, 714952292, 1440139467), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(90412057, 714952318, 1440139473), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(930721383, 714952260, 1440139469), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(621885335, 714952282, 1440139485), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(418250672, 714952340, 1440139505), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1883266166, 714952428, 1440139487), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(839643162, 714952392, 1440139491), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(2122998495, 714952454, 1440139509), GetType(String)))
        _checkerEventsTable.Columns.Add(New DataColumn(EncodedTextResourceReader.ReadEncodedText(1639290426, 714952564, 1440139509), GetType(String)))
        ' As with the other three tables, any rows left from an earlier call are removed, so the
        ' table starts empty.
        _checkerEventsTable.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Builds one TimeEntryTable row from the grid position, employee identifiers, date text,
    ''' quantities, incidence texts and overtime limits, then appends it. Nothing checks for an
    ''' existing row with the same values, so each call adds a new row. pFecha is stored as given,
    ''' with no date parsing.
    ''' </summary>
    Sub IntegrarFilaEnTablaHH(ByVal pColumna As Integer,
                              ByVal pFila As Integer,
                              ByVal pIdEmpleadoRegistrado As Integer,
                              ByVal pIdEmpleadoNOMINA As Integer,
                              ByVal pFecha As String,
                              ByVal pCantidad As Double,
                              ByVal pIncidencia As String,
                              ByVal pTipoIncidencia As String,
                              ByVal pAplicado As String,
                              ByVal pObservaciones As String,
                              ByVal pMaximoHorasExtrasEnUnDia As Integer,
                              ByVal pMaximoHorasExtrasEnUnPeriodo As Integer,
                              ByVal pIncidenciaHorasExtrasExcedentes As String,
                              ByVal pEmpleadoRegistrado As String,
                              ByVal pCantidadDecimal As Double,
                              ByVal TipoHE As Integer,
                              ByVal considerarMS As Integer)
1:      Dim fila As DataRow
        ' NewRow takes the current column layout and returns a detached row. If any assignment
        ' below throws, the table is left unchanged because Rows.Add is never reached.
        fila = TimeEntryTable.NewRow
        ' pColumna and pFila record which grid cell the row came from.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(531215845, 714946612, 1440139465)) = pColumna
        fila.Item(EncodedTextResourceReader.ReadEncodedText(887773730, 714946620, 1440139471)) = pFila
        fila.Item(EncodedTextResourceReader.ReadEncodedText(2076727592, 714946660, 1440139503)) = pIdEmpleadoRegistrado
        fila.Item(EncodedTextResourceReader.ReadEncodedText(726813376, 714946628, 1440139495)) = pIdEmpleadoNOMINA
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1018062633, 714946634, 1440139469)) = pFecha
        fila.Item(EncodedTextResourceReader.ReadEncodedText(965090049, 714946650, 1440139479)) = pCantidad
        fila.Item(EncodedTextResourceReader.ReadEncodedText(815925191, 714946742, 1440139475)) = pIncidencia
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1582889127, 714946698, 1440139483)) = pTipoIncidencia
        fila.Item(EncodedTextResourceReader.ReadEncodedText(948945787, 714946714, 1440139479)) = pAplicado
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1550275882, 714946800, 1440139485)) = pObservaciones
        ' The two overtime limits are Integer parameters stored unchanged, so any value the column
        ' cannot hold makes the assignment throw.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1817136710, 714946848, 1440139511)) = pMaximoHorasExtrasEnUnDia
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1327124104, 714946840, 1440139519)) = pMaximoHorasExtrasEnUnPeriodo
        fila.Item(EncodedTextResourceReader.ReadEncodedText(666830228, 714946906, 1440139513)) = pIncidenciaHorasExtrasExcedentes
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1789845237, 714946990, 1440139467)) = pEmpleadoRegistrado
        ' These four columns start at 0 rather than DBNull, so reading them back as numbers does
        ' not first need a DBNull check.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(317848968, 714946962, 1440139499)) = 0
        fila.Item(EncodedTextResourceReader.ReadEncodedText(535824750, 714947022, 1440139507)) = 0
        fila.Item(EncodedTextResourceReader.ReadEncodedText(2076119251, 714947036, 1440139477)) = 0
        fila.Item(EncodedTextResourceReader.ReadEncodedText(947112285, 714946100, 1440139487)) = 0
        ' pObservaciones is stored a second time in another column, so both start out with the
        ' same text.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1943274877, 714946058, 1440139485)) = pObservaciones
        ' This column gets the same fixed text from EncodedTextResourceReader on every row,
        ' whatever the arguments.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1530154299, 714946156, 1440139481)) = EncodedTextResourceReader.ReadEncodedText(1701158720, 714946152, 1440139459)
        ' pCantidadDecimal is stored in its own column next to pCantidad; this method neither
        ' compares nor converts the two.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(800742582, 714946122, 1440139481)) = pCantidadDecimal
        ' TipoHE and considerarMS are stored unchanged as the last two values.
        fila.Item(EncodedTextResourceReader.ReadEncodedText(1178610445, 714946142, 1440139467)) = TipoHE
        fila.Item(EncodedTextResourceReader.ReadEncodedText(448551098, 714946230, 1440139487)) = considerarMS
        ' Rows.Add attaches the row with state Added. Column types and constraints are applied as
        ' values are assigned, so by this point the row already fits the layout.
        TimeEntryTable.Rows.Add(fila)
    End Sub

End Class
End Namespace
