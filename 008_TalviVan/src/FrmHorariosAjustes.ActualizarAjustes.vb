Namespace TalviVan
Partial Public Class FrmHorariosAjustes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one long string and returns it. The string joins text fragments from
    ''' ResourceTextDecoder3.FetchEmbeddedText with values read from the form's controls, from the
    ''' rows of _vistaTurnos and from the fields intIdHorarioMaestro, intIdHorarioDetalle and
    ''' strTipoDeHorario. It has three parts: a fixed head, one block per row of _vistaTurnos, and a
    ''' closing part that depends on strTipoDeHorario. Rows whose value matches an entry of
    ''' p_arTurnos get an extra settings block. The method does not run or store the string. A
    ''' pIdEmpleadoRegistrado of -1 means no employee, and every place that would append the id is
    ''' then skipped.
    ''' </summary>
    Public Function ACTUALIZAR_Ajustes_TurnosSeleccionados(ByVal p_arTurnos As Array, ByVal pIdEmpleadoRegistrado As Integer) As String
        ' This is the accumulator for the whole result. Every step below only appends to it, so
        ' the order of the appends is the order of the output text.
        Dim strSentenciaUPDATEAjustes As String = String.Empty
        ' This and the next five hold values picked from checkboxes and date pickers inside the
        ' row loop. They are declared outside it, so each pass overwrites the previous row's
        ' values before appending them.
        Dim strAplicarDDDT As String = String.Empty
        Dim strAplicarPD As String = String.Empty
        Dim strAplicarBT As String = String.Empty
        Dim strInicioBT As String = String.Empty
        Dim strFinBT As String = String.Empty
        Dim strToleranciaSalidaBT As String = String.Empty
        ' This is the fixed head, appended once before any row. It embeds intIdHorarioMaestro
        ' twice (at 18 and 20), using whatever value that field holds when the method is called.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(658593901, 1578512022, 1293714801)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(27635256, 1578512044, 1293714755)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1689437034, 1578512124, 1293714773)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1285799597, 1578511928, 1293714777)
        ' intIdHorarioMaestro is an Integer, so it goes into the text as plain digits between the
        ' two fragments.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1803261068, 1578511838, 1293714883) & intIdHorarioMaestro & ResourceTextDecoder3.FetchEmbeddedText(398173870, 1578511708, 1293714715)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(920934344, 1578511726, 1293714775)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1386918971, 1578511540, 1293714771) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(581825048, 1578511528, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(344683367, 1578511614, 1293714771)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(918773604, 1578511440, 1293714695)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1848767989, 1578511462, 1293714771)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1572287933, 1578513406, 1293714701)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(682270192, 1578513394, 1293714785)

        ' The loop makes one pass per row of _vistaTurnos. With zero rows it is skipped, and the
        ' result is just the head plus the closing part. intFila also indexes dgvTurnos further
        ' down, so grid row N is read together with view row N.
        For intFila As Integer = 0 To _vistaTurnos.Count - 1
            ' This opens the row's block, which is appended for every row whether or not it
            ' matches p_arTurnos.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1840730813, 1578513200, 1293714779)

            ' These flags depend only on form controls, not on the row, so every row gets the same
            ' three choices even though they are recomputed on each pass.
            If chkDDDT.Checked Then
                ' Each flag is one of two fixed fragments, picked by the checkbox state.
                strAplicarDDDT = ResourceTextDecoder3.FetchEmbeddedText(1267124671, 1578513204, 1293714785)
            Else
                strAplicarDDDT = ResourceTextDecoder3.FetchEmbeddedText(207574360, 1578513192, 1293714785)
            End If

            ' The Sunday premium flag works the same way as the flag above: one fragment when
            ' checked, another when not.
            If CheckBox_AplicarPrimaDominical.Checked Then
                strAplicarPD = ResourceTextDecoder3.FetchEmbeddedText(1930371857, 1578513196, 1293714785)
            Else
                strAplicarPD = ResourceTextDecoder3.FetchEmbeddedText(767142279, 1578513184, 1293714785)
            End If

            ' For the transport bonus, a checked box takes start and end from the two date
            ' pickers. An unchecked box replaces all four bonus values with fixed fragments.
            If CheckBox_AplicarBonoTransporte.Checked Then
                strAplicarBT = ResourceTextDecoder3.FetchEmbeddedText(631791366, 1578513188, 1293714785)
                If CheckBox_BonoTransporteTerminaDiaSiguiente.Checked Then
                    ' The start is always the start picker's value formatted as is. Only the end
                    ' and the tolerance differ between the two branches.
                    strInicioBT = Format(DateTimePicker_Inicio.Value, ResourceTextDecoder3.FetchEmbeddedText(1401589053, 1578513222, 1293714759))
                    ' When the bonus ends the next day, only the end is moved, by AddDays(1).
                    ' Example: a start picker of 22:00 and an end picker of 06:00 on the same day
                    ' give an end one calendar day after the start, so the range runs forward
                    ' instead of backward.
                    strFinBT = Format(DateTimePicker_Final.Value.AddDays(1), ResourceTextDecoder3.FetchEmbeddedText(1467017493, 1578513048, 1293714759))
                    ' The tolerance fragment for the next-day case differs from the one used in
                    ' the same-day branch below.
                    strToleranciaSalidaBT = ResourceTextDecoder3.FetchEmbeddedText(1045196883, 1578513052, 1293714785)
                Else
                    ' In the same-day case both picker values are formatted without any shift.
                    strInicioBT = Format(DateTimePicker_Inicio.Value, ResourceTextDecoder3.FetchEmbeddedText(292287079, 1578513086, 1293714759))
                    strFinBT = Format(DateTimePicker_Final.Value, ResourceTextDecoder3.FetchEmbeddedText(569109206, 1578513104, 1293714759))
                    strToleranciaSalidaBT = ResourceTextDecoder3.FetchEmbeddedText(1198599399, 1578513108, 1293714785)
                End If
            Else
                ' In the unchecked branch the picker values are ignored entirely. The start, end
                ' and tolerance all come from fixed fragments.
                strAplicarBT = ResourceTextDecoder3.FetchEmbeddedText(1461907776, 1578513096, 1293714785)
                strInicioBT = ResourceTextDecoder3.FetchEmbeddedText(1566229975, 1578513134, 1293714755)
                strFinBT = ResourceTextDecoder3.FetchEmbeddedText(1968594165, 1578512900, 1293714755)
                strToleranciaSalidaBT = ResourceTextDecoder3.FetchEmbeddedText(2126562659, 1578512952, 1293714785)
            End If

            ' This appends the row's main segment: row fields read by column names from fragments,
            ' with separators between them. Four of the fields pass through CDate and then Format.
            ' A DBNull or non-date value in any of them raises InvalidCastException, and the whole
            ' build ends with nothing returned. The flag and bonus values chosen above close the
            ' segment.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(245849502, 1578512936, 1293714805) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(84466753, 1578512974, 1293714755)) &
                ResourceTextDecoder3.FetchEmbeddedText(186284686, 1578513006, 1293714757) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1987696570, 1578512796, 1293714795)) &
                ResourceTextDecoder3.FetchEmbeddedText(926123284, 1578512788, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1059471694, 1578512830, 1293714815)) &
                ResourceTextDecoder3.FetchEmbeddedText(1300184435, 1578512820, 1293714787) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1064461237, 1578512894, 1293714783)) &
                ResourceTextDecoder3.FetchEmbeddedText(1498118018, 1578512884, 1293714787) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1410262683, 1578512652, 1293714765)) &
                ResourceTextDecoder3.FetchEmbeddedText(1902019925, 1578512642, 1293714787) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(905179063, 1578512714, 1293714781)) &
                ResourceTextDecoder3.FetchEmbeddedText(273505083, 1578512704, 1293714787) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1385090901, 1578512742, 1293714755)) &
                ResourceTextDecoder3.FetchEmbeddedText(1856436482, 1578512542, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(2124841414, 1578512516, 1293714803)) &
                ResourceTextDecoder3.FetchEmbeddedText(1091108787, 1578512592, 1293714761) & Format(CDate(_vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(240037062, 1578512630, 1293714755))), ResourceTextDecoder3.FetchEmbeddedText(509545177, 1578512392, 1293714759)) &
                ResourceTextDecoder3.FetchEmbeddedText(205095543, 1578512422, 1293714763) & Format(CDate(_vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(964837353, 1578512506, 1293714753))), ResourceTextDecoder3.FetchEmbeddedText(1086293358, 1578514332, 1293714759)) &
                ResourceTextDecoder3.FetchEmbeddedText(189642620, 1578514326, 1293714799) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1550555017, 1578514380, 1293714723)) &
                ResourceTextDecoder3.FetchEmbeddedText(1610095425, 1578514372, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1869348016, 1578514184, 1293714769)) &
                ResourceTextDecoder3.FetchEmbeddedText(838143673, 1578514176, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(555425711, 1578514244, 1293714721)) &
                ResourceTextDecoder3.FetchEmbeddedText(2064581393, 1578514300, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(903736640, 1578514062, 1293714775)) &
                ResourceTextDecoder3.FetchEmbeddedText(2094247544, 1578514054, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(925760111, 1578514094, 1293714813)) &
                ResourceTextDecoder3.FetchEmbeddedText(397902496, 1578514170, 1293714761) & Format(CDate(_vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1107307522, 1578513938, 1293714765))), ResourceTextDecoder3.FetchEmbeddedText(1982013835, 1578513972, 1293714759)) &
                ResourceTextDecoder3.FetchEmbeddedText(345192376, 1578513986, 1293714763) & Format(CDate(_vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1572967565, 1578513816, 1293714755))), ResourceTextDecoder3.FetchEmbeddedText(799609406, 1578513850, 1293714759)) &
                ResourceTextDecoder3.FetchEmbeddedText(637676425, 1578513844, 1293714799) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(2096987717, 1578513856, 1293714761)) &
                ResourceTextDecoder3.FetchEmbeddedText(1219062501, 1578513912, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(919106160, 1578513680, 1293714765)) &
                ResourceTextDecoder3.FetchEmbeddedText(1154860977, 1578513672, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(672955954, 1578513714, 1293714815)) &
                ResourceTextDecoder3.FetchEmbeddedText(1898632670, 1578513698, 1293714805) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(580749132, 1578513742, 1293714809)) &
                ResourceTextDecoder3.FetchEmbeddedText(938853527, 1578513734, 1293714797) & strAplicarDDDT &
                ResourceTextDecoder3.FetchEmbeddedText(2133352923, 1578513784, 1293714791) &
                ResourceTextDecoder3.FetchEmbeddedText(1134424261, 1578513776, 1293714797) & strAplicarPD &
                ResourceTextDecoder3.FetchEmbeddedText(738201401, 1578513770, 1293714799) & strAplicarBT &
                ResourceTextDecoder3.FetchEmbeddedText(203701113, 1578513764, 1293714799) & strInicioBT &
                ResourceTextDecoder3.FetchEmbeddedText(1156562570, 1578513566, 1293714799) & strFinBT &
                ResourceTextDecoder3.FetchEmbeddedText(93430132, 1578513544, 1293714799) & strToleranciaSalidaBT &
                ResourceTextDecoder3.FetchEmbeddedText(502579303, 1578513546, 1293714791)
            ' These are the trailing fragments of the row's main segment.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(838471863, 1578513550, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1978768472, 1578513608, 1293714783)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(716370632, 1578513612, 1293714785)
            ' This joins a row field to intIdHorarioDetalle. The field is only read here, so every
            ' row gets the same detail id.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1509093450, 1578513604, 1293714797) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(356108458, 1578513636, 1293714757)) & ResourceTextDecoder3.FetchEmbeddedText(1848430572, 1578513434, 1293714787) & intIdHorarioDetalle
            ' The next runs of appends form four groups of similar shape, ending at 116, 137, 158
            ' and 179. Each group embeds intIdHorarioMaestro once and two fields of the current
            ' row.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(722132677, 1578515356, 1293714919)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(88049958, 1578515344, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1700132084, 1578515400, 1293714733)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(758537221, 1578514728, 1293715205)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(221530015, 1578516340, 1293715289)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1938978917, 1578516158, 1293714783)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1734775858, 1578516222, 1293714725)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1462255233, 1578516210, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1119899262, 1578516022, 1293714721)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(556649241, 1578516004, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(466726449, 1578516050, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1581652475, 1578515714, 1293714869)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1111968899, 1578515584, 1293714715)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(348638492, 1578515642, 1293714799)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(419915181, 1578515658, 1293714773)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2056728943, 1578515654, 1293714793)
            ' This is the first group's schedule id, the same value embedded in the head.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1166409976, 1578515486, 1293714765) & intIdHorarioMaestro
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(652839799, 1578515502, 1293714773) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(628582661, 1578515534, 1293714757))
            ' The row field is wrapped between two fragments instead of being followed by one.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1678296378, 1578500928, 1293714535) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1319218542, 1578500960, 1293714757)) & ResourceTextDecoder3.FetchEmbeddedText(1813433933, 1578500742, 1293714755)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(924944260, 1578500776, 1293714807)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1363810007, 1578500810, 1293714759)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1409099924, 1578500814, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2062619846, 1578500802, 1293714785)
            ' The second group starts here. It has the same layout as the first group but uses
            ' different fragments.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1000953218, 1578500614, 1293714721)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(235354532, 1578501952, 1293715039)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(709053909, 1578501188, 1293715041)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1209700667, 1578503050, 1293714771)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1188553088, 1578503126, 1293714777)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1753752973, 1578503114, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2097548008, 1578502922, 1293714725)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2037422427, 1578502968, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(11152019, 1578502966, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1388835137, 1578502886, 1293714869)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(544637585, 1578502752, 1293714719)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(423815547, 1578502554, 1293714799)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1578952824, 1578502582, 1293714761)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(663444501, 1578502562, 1293714793)
            ' The second group's schedule id.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(398420920, 1578502650, 1293714765) & intIdHorarioMaestro
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1972146996, 1578502410, 1293714773) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1546146134, 1578502442, 1293714757))
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(198482331, 1578502188, 1293714535) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(241501406, 1578502220, 1293714757)) & ResourceTextDecoder3.FetchEmbeddedText(1862812380, 1578502242, 1293714755)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1324856450, 1578504084, 1293714807)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(810554825, 1578504118, 1293714759)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(484776154, 1578504106, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1800699739, 1578504110, 1293714785)
            ' The third group starts here, with the same layout again.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1323633733, 1578504162, 1293714721)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1618212251, 1578503214, 1293715033)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(831797001, 1578504528, 1293715063)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(56030276, 1578504550, 1293714771)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1488340601, 1578504354, 1293714777)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1020258983, 1578504358, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1760336310, 1578504422, 1293714725)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(380999767, 1578504212, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(929178703, 1578504194, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1547325126, 1578506226, 1293714869)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(708097864, 1578506108, 1293714719)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(235871932, 1578506102, 1293714799)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1573892231, 1578505858, 1293714761)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(771997318, 1578505918, 1293714793)
            ' The third group's schedule id.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1038828515, 1578505942, 1293714765) & intIdHorarioMaestro
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(422434270, 1578505958, 1293714773) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1048149385, 1578505734, 1293714757))
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2482775, 1578505528, 1293714535) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(1410252820, 1578505560, 1293714757)) & ResourceTextDecoder3.FetchEmbeddedText(622043062, 1578505598, 1293714755)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1456639992, 1578505568, 1293714807)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(59911695, 1578505346, 1293714759)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(376610752, 1578505350, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1743961949, 1578505402, 1293714785)
            ' The fourth group starts here. After it, a row that matches nothing in p_arTurnos has
            ' nothing more appended.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2018039985, 1578505468, 1293714727)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(373363353, 1578507066, 1293714523)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(433052194, 1578506836, 1293714511)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(791100940, 1578506648, 1293714769)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1997967485, 1578506658, 1293714783)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(443969045, 1578506662, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1174553822, 1578506724, 1293714779)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1458891293, 1578506514, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(222116115, 1578506496, 1293714795)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2000166827, 1578506480, 1293714869)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1731669744, 1578506360, 1293714717)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1940406962, 1578506354, 1293714799)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1926174874, 1578508172, 1293714767)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(748054947, 1578508216, 1293714793)
            ' The fourth group's schedule id.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(177183456, 1578508240, 1293714765) & intIdHorarioMaestro
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1707216374, 1578508256, 1293714773) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(146829257, 1578508032, 1293714757))
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(103953243, 1578507778, 1293714535) & _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(768489145, 1578507810, 1293714757)) & ResourceTextDecoder3.FetchEmbeddedText(1702390027, 1578507896, 1293714755)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(513079968, 1578507882, 1293714807)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(521217339, 1578507660, 1293714759)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(484738207, 1578507648, 1293714785)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1694566987, 1578507652, 1293714785)

            ' The extra settings block needs at least two entries in p_arTurnos, because
            ' GetLength(0) - 1 > 0 fails for lengths 0 and 1. Example: a length of 3 gives inner
            ' indexes 1 and 2.
            If p_arTurnos.GetLength(0) - 1 > 0 Then
                ' Index 0 of p_arTurnos is never compared. Only entries from 1 upward can select a
                ' row.
                For intTurno As Integer = 1 To p_arTurnos.GetLength(0) - 1
                    ' When the row's field equals an entry, the whole settings block below is
                    ' appended. If the same value sits at two indexes of p_arTurnos, this row gets
                    ' the block twice.
                    If _vistaTurnos(intFila)(ResourceTextDecoder3.FetchEmbeddedText(736278230, 1578507684, 1293714757)) = p_arTurnos(intTurno) Then
                        ' This opens the matched-row block. It has four parts (tolerances,
                        ' overtime, delays and absences, double shift), and each part ends with
                        ' the same employee-guarded tail.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1986180618, 1578507746, 1293714779)
                        ' Tolerance minutes. Each text box passes through TextoNumericoSQL, so a
                        ' non-numeric entry raises ArgumentException here and stops the build,
                        ' while a blank box goes in unchanged. The last value is 1 or 0 from the
                        ' open-meal checkbox.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2053755424, 1578507614, 1293714729) & TextoNumericoSQL(txtMinsAnterioresHoraTurnoEntrada.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(98769554, 1578507408, 1293714727) & TextoNumericoSQL(txtMinsAnterioresHoraTurnoSalida.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(373285140, 1578507476, 1293714721) & TextoNumericoSQL(txtMinsPosterioresHoraTurnoSalida.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(420033340, 1578507274, 1293714723) & TextoNumericoSQL(txtMinsAnterioresHoraComidaEntrada.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(1399290932, 1578507330, 1293714733) & TextoNumericoSQL(txtMinsPosterioresHoraComidaEntrada.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(620977159, 1578525624, 1293714723) & TextoNumericoSQL(txtMinsPosterioresHoraComidaSalida.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(1664440607, 1578525654, 1293714763) & IIf(chkAplicarComidaAbierta.Checked, 1, 0)
                        ' The tolerance part is closed with the employee id tail.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(860499669, 1578525456, 1293714783)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(550928182, 1578525514, 1293714735)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1378665000, 1578525312, 1293714723)
                        ' -1 is the "no employee" value. Any other number, including 0, is
                        ' appended.
                        If Not pIdEmpleadoRegistrado = -1 Then
                            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(297474415, 1578525384, 1293714781) & pIdEmpleadoRegistrado
                        End If
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1623713358, 1578525388, 1293714785)
                        ' The overtime part starts here.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(769567457, 1578525206, 1293714783)
                        ' Overtime settings. Checkboxes become one of two fragments and numeric
                        ' boxes pass through TextoNumericoSQL. The excess-overtime incidence text
                        ' is trimmed, upper-cased and has each ' doubled, so "o'x" becomes "O''X".
                        ' cbxTipoHE.SelectedIndex goes in as a number, -1 when nothing is
                        ' selected. IIf evaluates both branch arguments, so both fragments are
                        ' fetched whatever the checkbox state.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1415281719, 1578525272, 1293714775) & IIf(chkAplicarCriterios.Checked, ResourceTextDecoder3.FetchEmbeddedText(848156931, 1578525276, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(968004411, 1578525264, 1293714785)) &
                            ResourceTextDecoder3.FetchEmbeddedText(506929830, 1578525308, 1293714809) & TextoNumericoSQL(txtHrExSenDE.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(1776113237, 1578525084, 1293714757) & TextoNumericoSQL(txtHrExSenHASTA.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(71019011, 1578525062, 1293714815) & TextoNumericoSQL(txtHrExDobDE.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(1491540872, 1578525094, 1293714757) & TextoNumericoSQL(txtHrExDobHASTA.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(12152090, 1578525120, 1293714815) & TextoNumericoSQL(txtHrExTriDE.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(704130811, 1578525152, 1293714757) & TextoNumericoSQL(txtHrExTriHASTA.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(356392504, 1578524968, 1293714781) & TextoNumericoSQL(txtMaximoHorasExtrasEnUnDia.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(2069348475, 1578525032, 1293714725) & TextoNumericoSQL(txtMaximoHorasExtrasEnUnPeriodo.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(1328787877, 1578524832, 1293714733) & cmbIncidenciaHorasExtrasExcedentes.Text.Trim.ToUpper.Replace("'", "''") &
                            ResourceTextDecoder3.FetchEmbeddedText(958458622, 1578524922, 1293714767) & TextoNumericoSQL(txtMinsHE_Multiplos.Text) &
                            ResourceTextDecoder3.FetchEmbeddedText(965504325, 1578524700, 1293714759) & IIf(chkHrExAntesHET.Checked, ResourceTextDecoder3.FetchEmbeddedText(178181649, 1578524688, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(710397792, 1578524692, 1293714785)) &
                            ResourceTextDecoder3.FetchEmbeddedText(671626937, 1578524716, 1293714765) & IIf(chkHrExDespuesHST.Checked, ResourceTextDecoder3.FetchEmbeddedText(2038757360, 1578524704, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(982635072, 1578524708, 1293714785)) &
                            ResourceTextDecoder3.FetchEmbeddedText(521406348, 1578524798, 1293714767) & IIf(chkHrExComidaNoReg.Checked, ResourceTextDecoder3.FetchEmbeddedText(366894124, 1578524786, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(2142817563, 1578524790, 1293714785)) &
                            ResourceTextDecoder3.FetchEmbeddedText(163135251, 1578526598, 1293714773) & IIf(chkHrExDiasDeDescanso.Checked, ResourceTextDecoder3.FetchEmbeddedText(529570822, 1578526650, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(475757192, 1578526654, 1293714785)) &
                            ResourceTextDecoder3.FetchEmbeddedText(1374442702, 1578526668, 1293714763) & IIf(chkHrExDiasInhabiles.Checked, ResourceTextDecoder3.FetchEmbeddedText(2086271938, 1578526656, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(1537638156, 1578526660, 1293714785)) &
                            ResourceTextDecoder3.FetchEmbeddedText(44000486, 1578526480, 1293714761) & IIf(chkCalcularHE2Desde.Checked, ResourceTextDecoder3.FetchEmbeddedText(1165605229, 1578526482, 1293714791), ResourceTextDecoder3.FetchEmbeddedText(282369003, 1578526484, 1293714791)) &
                            ResourceTextDecoder3.FetchEmbeddedText(1342238499, 1578526526, 1293714815) & cbxTipoHE.SelectedIndex &
                            ResourceTextDecoder3.FetchEmbeddedText(1223507645, 1578526548, 1293714755) & IIf(cbxMinutosSobrantes.Checked, ResourceTextDecoder3.FetchEmbeddedText(810303240, 1578526550, 1293714791), ResourceTextDecoder3.FetchEmbeddedText(1449493197, 1578526536, 1293714791)) &
                            ResourceTextDecoder3.FetchEmbeddedText(1625316971, 1578526538, 1293714791)
                        ' The overtime part is closed with the same guarded tail as at 192.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(970303699, 1578526352, 1293714771)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(942701219, 1578526410, 1293714735)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(93494593, 1578526208, 1293714723)
                        If Not pIdEmpleadoRegistrado = -1 Then
                            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(277479389, 1578526280, 1293714781) & pIdEmpleadoRegistrado
                        End If
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1004658581, 1578526284, 1293714785)

                        ' These two stay empty when strTipoDeHorario matches none of the compared
                        ' fragments, and they are then appended empty at 245.
                        Dim strFaltaSiNoHaySalida As String = String.Empty
                        Dim strFaltaSiNoHayRegresoComida As String = String.Empty
                        ' The first branch reads chkFaltaSiNoHaySalida and
                        ' chkFaltaSiNoChecaUnaVezAlDia. CStr turns IIf's Object result into a
                        ' String.
                        If strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(455865704, 1578526328, 1293714793) Or strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(1765522957, 1578526312, 1293714805) Then
                            strFaltaSiNoHaySalida = CStr(IIf(chkFaltaSiNoHaySalida.Checked, ResourceTextDecoder3.FetchEmbeddedText(515062004, 1578526316, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(649698413, 1578526304, 1293714785)))
                            strFaltaSiNoHayRegresoComida = CStr(IIf(chkFaltaSiNoChecaUnaVezAlDia.Checked, ResourceTextDecoder3.FetchEmbeddedText(645631223, 1578526308, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(880456244, 1578526104, 1293714785)))
                        ElseIf strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(309475611, 1578526090, 1293714807) Then
                            ' The other schedule type fills the same two variables from
                            ' chkFaltaAlTurno and chkObligarENTySNT instead.
                            strFaltaSiNoHaySalida = CStr(IIf(chkFaltaAlTurno.Checked, ResourceTextDecoder3.FetchEmbeddedText(1338160989, 1578526094, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(1190179978, 1578526082, 1293714785)))
                            strFaltaSiNoHayRegresoComida = CStr(IIf(chkObligarENTySNT.Checked, ResourceTextDecoder3.FetchEmbeddedText(1966675794, 1578526086, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(1944747202, 1578526138, 1293714785)))
                        End If

                        ' This counts the minutes between the two times in this row of dgvTurnos,
                        ' using DateDiff with DateInterval.Minute, which counts minute boundaries
                        ' crossed. Example: 08:00 and 17:00 give 540. If the second time is
                        ' earlier on the same date the result is negative, so 22:00 to 06:00 gives
                        ' -960. The value is used only at 256, but it is computed for every
                        ' matched row.
                        Dim intMinsEntTrn As Integer = CInt(DateDiff(DateInterval.Minute, CDate(dgvTurnos(ResourceTextDecoder3.FetchEmbeddedText(1926424385, 1578526160, 1293714755), intFila).Value), CDate(dgvTurnos(ResourceTextDecoder3.FetchEmbeddedText(953812541, 1578526196, 1293714753), intFila).Value)))

                        ' The delay and absence part starts here.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1832241976, 1578526014, 1293714783)
                        ' Delay settings. The two combo indexes go in as numbers, -1 when nothing
                        ' is selected, and the text boxes go in as typed.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1004003378, 1578525850, 1293714745) & txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text &
                            ResourceTextDecoder3.FetchEmbeddedText(579278524, 1578525910, 1293714729) & txtMinsMaxToleraRegresaComida_Retardo.Text &
                            ResourceTextDecoder3.FetchEmbeddedText(1651595997, 1578525716, 1293714779) & cmbMinutosDeRetardoDesdeTurno.SelectedIndex &
                            ResourceTextDecoder3.FetchEmbeddedText(1197391384, 1578525780, 1293714725) & cmbMinutosDeRetardoDesdeComida.SelectedIndex
                        ' The absence flags are appended in order: 1 or 0 from chkRetardoSAT, then
                        ' the two strings chosen at 230. Next comes one of four fragments from the
                        ' radio buttons, tested in the order rbnTurno, rbnDia,
                        ' rbnTurnoConsecutivo, with the fourth used when none is checked.
                        ' tbMultiplosHPH.Text follows as typed.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2118570725, 1578525808, 1293714809) & IIf(chkRetardoSAT.Checked, 1, 0) &
                            ResourceTextDecoder3.FetchEmbeddedText(635079471, 1578527616, 1293714773) & strFaltaSiNoHaySalida &
                            ResourceTextDecoder3.FetchEmbeddedText(67098735, 1578527694, 1293714779) & strFaltaSiNoHayRegresoComida &
                            ResourceTextDecoder3.FetchEmbeddedText(754598325, 1578527724, 1293714811) & IIf(rbnTurno.Checked,
                                                                                                            ResourceTextDecoder3.FetchEmbeddedText(34262582, 1578527718, 1293714799),
                                                                                                            IIf(rbnDia.Checked, ResourceTextDecoder3.FetchEmbeddedText(618150399, 1578527516, 1293714787),
                                                                                                                IIf(rbnTurnoConsecutivo.Checked, ResourceTextDecoder3.FetchEmbeddedText(317095830, 1578527550, 1293714759), ResourceTextDecoder3.FetchEmbeddedText(1719951211, 1578527528, 1293714799)))) &
                            ResourceTextDecoder3.FetchEmbeddedText(2125774821, 1578527566, 1293714755) & tbMultiplosHPH.Text &
                            ResourceTextDecoder3.FetchEmbeddedText(1558807983, 1578527552, 1293714791)

                        ' For this schedule type only, the shift minutes minus
                        ' txtMinsAnterioresHoraTurnoSalida are appended twice.
                        If strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(1229614269, 1578527602, 1293714807) Then
                            ' Example: a 540-minute shift and 30 in the box give 510 in both
                            ' places. CInt raises InvalidCastException when the box is empty or
                            ' not numeric, which ends the build.
                            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1613849917, 1578527392, 1293714731) & (intMinsEntTrn - CInt(txtMinsAnterioresHoraTurnoSalida.Text)) &
                                ResourceTextDecoder3.FetchEmbeddedText(777530589, 1578527260, 1293714729) & (intMinsEntTrn - CInt(txtMinsAnterioresHoraTurnoSalida.Text)) &
                                ResourceTextDecoder3.FetchEmbeddedText(2090358148, 1578527248, 1293714785)
                        End If

                        ' For the schedule types tested here, the entry tolerances for delay and
                        ' for absence are appended from their text boxes as typed.
                        If strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(1012783315, 1578527244, 1293714793) Or strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(1222192376, 1578527292, 1293714805) Then
                            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1945962007, 1578527336, 1293714729) & txtMinsMaxToleraEntradaTurno_Retardo.Text & ResourceTextDecoder3.FetchEmbeddedText(712625183, 1578527150, 1293714723) & txtMinsMaxToleraEntradaTurno_Falta.Text
                        End If

                        ' The delay and absence part is closed with the guarded tail.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(995570846, 1578527222, 1293714781)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1928910866, 1578527008, 1293714735)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1417878483, 1578527078, 1293714723)
                        If Not pIdEmpleadoRegistrado = -1 Then
                            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1599867109, 1578526894, 1293714781) & pIdEmpleadoRegistrado
                        End If
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(286090275, 1578526882, 1293714785)

                        ' The double-shift part starts here.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1854879402, 1578526954, 1293714781)
                        ' Double-shift settings. The checkboxes become 1 or 0, and the threshold
                        ' is hours × 60 + minutes from the two NumericUpDown controls. Example: 2
                        ' hours and 15 minutes give 135.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1046529898, 1578526768, 1293714771) & IIf(chkAplicarTurnoDoble.Checked, 1, 0) &
                            ResourceTextDecoder3.FetchEmbeddedText(1486710354, 1578526798, 1293714763) & (nupHorasTD.Value * 60 + nupMinutosTD.Value) &
                            ResourceTextDecoder3.FetchEmbeddedText(1149743769, 1578526820, 1293714755) & IIf(chkTDenDDDT.Checked, 1, 0) &
                            ResourceTextDecoder3.FetchEmbeddedText(1913671048, 1578528698, 1293714755) & IIf(chkTDenDINH.Checked, 1, 0)
                        ' The double-shift part is closed with the guarded tail. This is the end
                        ' of one matched entry's block.
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1050180822, 1578528718, 1293714769)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1072421951, 1578528568, 1293714735)
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(576989610, 1578528638, 1293714723)
                        If Not pIdEmpleadoRegistrado = -1 Then
                            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(960867798, 1578528390, 1293714781) & pIdEmpleadoRegistrado
                        End If
                        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(721169630, 1578528442, 1293714785)
                    End If
                Next
            End If
        Next

        ' This closing part is appended once after all rows. It repeats the overtime values from
        ' 200, with each value wrapped in its own fragments.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1466140751, 1578528270, 1293714705)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1896206356, 1578528258, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1576843775, 1578528332, 1293714783)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1943137628, 1578528324, 1293714797)
        ' Each numeric value is checked again by TextoNumericoSQL, so a bad box fails here even
        ' when no row matched and the block at 200 never ran.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(507386545, 1578528366, 1293714815) & TextoNumericoSQL(txtHrExSenDE.Text) & ResourceTextDecoder3.FetchEmbeddedText(76180826, 1578528352, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1257328197, 1578528128, 1293714757) & TextoNumericoSQL(txtHrExSenHASTA.Text) & ResourceTextDecoder3.FetchEmbeddedText(680220593, 1578528130, 1293714791)
        ' Trim and ToUpper run before the check. Trim changes the text that is appended, and
        ' ToUpper leaves digits unchanged.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(169183640, 1578528172, 1293714815) & TextoNumericoSQL(txtHrExDobDE.Text.Trim.ToUpper) & ResourceTextDecoder3.FetchEmbeddedText(77716971, 1578528174, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(882293773, 1578528206, 1293714757) & TextoNumericoSQL(txtHrExDobHASTA.Text) & ResourceTextDecoder3.FetchEmbeddedText(762892089, 1578528192, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1951046951, 1578528234, 1293714815) & TextoNumericoSQL(txtHrExTriDE.Text) & ResourceTextDecoder3.FetchEmbeddedText(1588436214, 1578528236, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1201344685, 1578528012, 1293714757) & TextoNumericoSQL(txtHrExTriHASTA.Text) & ResourceTextDecoder3.FetchEmbeddedText(1977373211, 1578528014, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1716348354, 1578528086, 1293714781) & TextoNumericoSQL(txtMaximoHorasExtrasEnUnDia.Text) & ResourceTextDecoder3.FetchEmbeddedText(473335337, 1578528072, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1831151791, 1578527880, 1293714725) & TextoNumericoSQL(txtMaximoHorasExtrasEnUnPeriodo.Text) & ResourceTextDecoder3.FetchEmbeddedText(1827906885, 1578527882, 1293714791)
        ' Quotes are doubled the same way as at 200.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(474245357, 1578527938, 1293714733) & cmbIncidenciaHorasExtrasExcedentes.Text.Trim.ToUpper.Replace("'", "''") & ResourceTextDecoder3.FetchEmbeddedText(799746457, 1578527942, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1618314699, 1578527774, 1293714765) & TextoNumericoSQL(txtMinsHE_Multiplos.Text) & ResourceTextDecoder3.FetchEmbeddedText(1923097565, 1578527760, 1293714791)
        ' Each checkbox picks one of two fragments, and a trailing fragment follows it.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(111584509, 1578527794, 1293714759) & IIf(chkHrExAntesHET.Checked, ResourceTextDecoder3.FetchEmbeddedText(973307189, 1578527798, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(397302339, 1578527786, 1293714785)) & ResourceTextDecoder3.FetchEmbeddedText(2124441971, 1578527790, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1251521558, 1578527812, 1293714755) & IIf(chkHrExDespuesHST.Checked, ResourceTextDecoder3.FetchEmbeddedText(1635829298, 1578527864, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(1917811359, 1578527868, 1293714785)) & ResourceTextDecoder3.FetchEmbeddedText(6889706, 1578527856, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1742494373, 1578529672, 1293714765) & IIf(chkHrExComidaNoReg.Checked, ResourceTextDecoder3.FetchEmbeddedText(1704124690, 1578529676, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(2082253442, 1578529664, 1293714785)) & ResourceTextDecoder3.FetchEmbeddedText(856311651, 1578529668, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(553847868, 1578529746, 1293714763) & IIf(chkHrExDiasDeDescanso.Checked, ResourceTextDecoder3.FetchEmbeddedText(1044231052, 1578529750, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(521842446, 1578529738, 1293714785)) & ResourceTextDecoder3.FetchEmbeddedText(146020348, 1578529742, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(389151509, 1578529562, 1293714761) & IIf(chkHrExDiasInhabiles.Checked, ResourceTextDecoder3.FetchEmbeddedText(508961329, 1578529566, 1293714785), ResourceTextDecoder3.FetchEmbeddedText(1933910715, 1578529554, 1293714785)) & ResourceTextDecoder3.FetchEmbeddedText(817410046, 1578529558, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(348432078, 1578529568, 1293714767) & IIf(chkCalcularHE2Desde.Checked, ResourceTextDecoder3.FetchEmbeddedText(1683815510, 1578529570, 1293714791), ResourceTextDecoder3.FetchEmbeddedText(1771905902, 1578529572, 1293714791)) & ResourceTextDecoder3.FetchEmbeddedText(2136122340, 1578529624, 1293714785)
        ' SelectedIndex again, -1 when nothing is selected.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(844184282, 1578529612, 1293714801) & cbxTipoHE.SelectedIndex & ResourceTextDecoder3.FetchEmbeddedText(1300488400, 1578529600, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(791815642, 1578529632, 1293714757) & IIf(cbxMinutosSobrantes.Checked, ResourceTextDecoder3.FetchEmbeddedText(557857164, 1578529634, 1293714791), ResourceTextDecoder3.FetchEmbeddedText(870607687, 1578529636, 1293714791)) & ResourceTextDecoder3.FetchEmbeddedText(269019469, 1578529638, 1293714791)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(527970082, 1578529452, 1293714771)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1147753475, 1578529510, 1293714735)
        ' Same employee guard as in the row blocks.
        If Not pIdEmpleadoRegistrado = -1 Then
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(892941897, 1578529326, 1293714781) & pIdEmpleadoRegistrado
        End If
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(236365037, 1578529314, 1293714785)

        ' The delay-origin combo indexes are appended once more, outside any row.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(585416218, 1578529388, 1293714783)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(774088846, 1578529184, 1293714721) & cmbMinutosDeRetardoDesdeTurno.SelectedIndex & ResourceTextDecoder3.FetchEmbeddedText(472474121, 1578529248, 1293714725) & cmbMinutosDeRetardoDesdeComida.SelectedIndex
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1360537769, 1578529078, 1293714771)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(935893169, 1578529120, 1293714735)
        ' Same employee guard.
        If Not pIdEmpleadoRegistrado = -1 Then
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(239193349, 1578528936, 1293714781) & pIdEmpleadoRegistrado
        End If
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1148414616, 1578528940, 1293714785)

        ' Seven appends, here through 340, each embed intIdHorarioMaestro and are followed by a
        ' short fragment. They run no matter how many rows or matches there were.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1480868874, 1578530718, 1293714871) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(45001281, 1578530706, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1862197063, 1578530572, 1293714927) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1323901356, 1578530560, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(180563129, 1578530486, 1293714931) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(843666493, 1578530474, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(110536942, 1578530396, 1293714935) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1315036900, 1578530384, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(271627556, 1578530242, 1293714935) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(202747328, 1578530246, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(752334558, 1578530166, 1293714933) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1663802603, 1578530154, 1293714785)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(646307138, 1578529840, 1293714899) & intIdHorarioMaestro
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1906436601, 1578529844, 1293714785)

        ' For this schedule type only, a part based on the week selected in mcSeleccionarSemana is
        ' added.
        If strTipoDeHorario = ResourceTextDecoder3.FetchEmbeddedText(951338438, 1578529828, 1293714805) Then
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1499202802, 1578531658, 1293714547)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(619634587, 1578531420, 1293714839)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1087615210, 1578531452, 1293714757)
            ' The schedule id is wrapped between two fragments.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1903832982, 1578531200, 1293714769) & intIdHorarioMaestro & ResourceTextDecoder3.FetchEmbeddedText(1627107846, 1578531236, 1293714753)
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1202308713, 1578531288, 1293714785)
            ' Week number of the calendar's selection start. Weeks begin on Monday, and week 1 is
            ' the one holding January 1. Example: any date in the Monday-to-Sunday week containing
            ' January 1 gives 1, and a date in the next such week gives 2.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1774487079, 1578531092, 1293714729) & DatePart(DateInterval.WeekOfYear, mcSeleccionarSemana.SelectionStart, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
            ' The selection start and end are formatted with patterns from fragments. When a
            ' single day is picked, SelectionEnd equals SelectionStart.
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(2039866933, 1578531110, 1293714775) & Format(mcSeleccionarSemana.SelectionStart, ResourceTextDecoder3.FetchEmbeddedText(1132126123, 1578531158, 1293714805))
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(974974304, 1578531174, 1293714773) & Format(mcSeleccionarSemana.SelectionEnd, ResourceTextDecoder3.FetchEmbeddedText(1323602667, 1578530966, 1293714805))
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1684226856, 1578531010, 1293714729)
            ' Same employee guard inside the week part.
            If Not pIdEmpleadoRegistrado = -1 Then
                strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(901610925, 1578530826, 1293714781) & pIdEmpleadoRegistrado
            End If
            strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1586851621, 1578530830, 1293714785)
        End If

        ' This ties intIdHorarioMaestro to the company held in
        ' gl_Ad.IdEmpresaRegistradaSeleccionada, read at call time, whatever strTipoDeHorario is.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(702524371, 1578532746, 1293714713) & intIdHorarioMaestro & ResourceTextDecoder3.FetchEmbeddedText(339510820, 1578532816, 1293714771) & gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceTextDecoder3.FetchEmbeddedText(974453726, 1578532852, 1293714753)

        ' The fixed tail is appended unconditionally, as the last text in the result.
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1736941652, 1578532498, 1293714939)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(1717004915, 1578532488, 1293714787)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(362787321, 1578532512, 1293714765)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(771367790, 1578532560, 1293714805)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(868239634, 1578532600, 1293714813)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(321544369, 1578532372, 1293714761)
        strSentenciaUPDATEAjustes += ResourceTextDecoder3.FetchEmbeddedText(35376374, 1578532408, 1293714801)

        ' The text is returned as is. Nothing in this method executes it.
        Return strSentenciaUPDATEAjustes
    End Function

    ''' <summary>
    ''' Checks that a text box value is a plain number and returns it unchanged so it can be joined
    ''' into the result. Null, empty or whitespace-only input is returned as is, without any check.
    ''' </summary>
    Private Shared Function TextoNumericoSQL(ByVal pTexto As String) As String
        If String.IsNullOrWhiteSpace(pTexto) Then Return pTexto
        Dim decValor As Decimal
        ' Parsing uses InvariantCulture and allows only surrounding white space, a leading sign
        ' and a decimal point. "12.5", " -3 " and "+7" pass, while "1,5", "1,000", "1e3" and "$5"
        ' fail. The separator is always '.', whatever the machine's regional settings.
        If Not Decimal.TryParse(pTexto, System.Globalization.NumberStyles.AllowLeadingWhite Or System.Globalization.NumberStyles.AllowTrailingWhite Or System.Globalization.NumberStyles.AllowLeadingSign Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, decValor) Then
            ' The message includes the rejected text. The exception leaves
            ' ACTUALIZAR_Ajustes_TurnosSeleccionados too, so one bad box stops the whole build.
            Throw New ArgumentException("Valor numérico no válido: " & pTexto)
        End If
        ' The original text is returned, not decValor, so surrounding white space and forms such
        ' as "007" or "5." are kept exactly as typed.
        Return pTexto
    End Function
End Class
End Namespace
