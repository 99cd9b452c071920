Imports System.Net.Http
Imports System.Data.OleDb
Imports Newtonsoft.Json

Namespace TalviVan
Partial Public Class FrmHorariosMaestro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the detail part of the statement that CopiarHorarioNormal assembles, one fragment per
    ''' row of _normalScheduleView, and returns it unexecuted. CopySelectedSchedule rebuilds that
    ''' view from the schedule result set just before CopiarHorarioNormal runs, and
    ''' CopiarHorarioNormal sets _copiedScheduleName before its own string expression calls this.
    ''' That order is what gives both values here their current contents.
    ''' </summary>
    Public Function HorariosNormalDetalle() As String
Reintentar:

        ' The count is read once, so every fragment comes from the rows the view holds when the
        ' detail starts.
        Dim totalReg As Integer = _normalScheduleView.Count
        Dim strDetalle As String = String.Empty

        ' Each pass appends the same sequence of fixed text and column values for one row. With
        ' three rows in the view the result holds three fragments joined back to back, in the
        ' view's sort order.
        For nHor As Integer = 0 To totalReg - 1

            strDetalle += ResourceStringKeeper.GetDecodedText(699242965, 1921286085, 225288640)
            strDetalle += ResourceStringKeeper.GetDecodedText(1350283960, 1921285897, 225288690)
            strDetalle += ResourceStringKeeper.GetDecodedText(100700333, 1921285899, 225288644)
            strDetalle += ResourceStringKeeper.GetDecodedText(194121071, 1921282205, 225288532)
            strDetalle += ResourceStringKeeper.GetDecodedText(1169151000, 1921282477, 225288470)
            strDetalle += ResourceStringKeeper.GetDecodedText(906284755, 1921282521, 225288618)
            strDetalle += ResourceStringKeeper.GetDecodedText(1514602869, 1921282777, 225288390)
            strDetalle += ResourceStringKeeper.GetDecodedText(1145617938, 1921282635, 225288628)
            strDetalle += ResourceStringKeeper.GetDecodedText(1566155726, 1921283295, 225288274)
            strDetalle += ResourceStringKeeper.GetDecodedText(2113924429, 1921283281, 225288644)
            strDetalle += ResourceStringKeeper.GetDecodedText(599493363, 1921283105, 225288662)
            ' The company id is joined as a plain number through the & operator, with no quoting
            ' of its own.
            strDetalle += gl_Ad.IdEmpresaRegistradaSeleccionada & ResourceStringKeeper.GetDecodedText(102301535, 1921283109, 225288642)
            strDetalle += ResourceStringKeeper.GetDecodedText(1973630990, 1921283087, 225288668)
            ' This is the source schedule name that CopiarHorarioNormal stored, not the copy name
            ' it builds, so every detail fragment carries the source name.
            strDetalle += ResourceStringKeeper.GetDecodedText(1193425873, 1921283073, 225288644) & _copiedScheduleName & ResourceStringKeeper.GetDecodedText(50348102, 1921283091, 225288660)
            strDetalle += ResourceStringKeeper.GetDecodedText(1196282822, 1921283175, 225288658)
            ' The row values are written as text. Some are trimmed first and others, like this
            ' one, are written as they are read.
            strDetalle += _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1081657428, 1921283489, 225288700)).ToString() & ResourceStringKeeper.GetDecodedText(750987772, 1921283493, 225288642)
            strDetalle += ResourceStringKeeper.GetDecodedText(381405066, 1921283495, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1750597700, 1921283487, 225288686)).ToString().Trim() & ResourceStringKeeper.GetDecodedText(1442150052, 1921283477, 225288640)
            strDetalle += _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(2139050056, 1921283549, 225288702)).ToString() & ResourceStringKeeper.GetDecodedText(1093569155, 1921283537, 225288642)
            strDetalle += ResourceStringKeeper.GetDecodedText(798953681, 1921283539, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1478469900, 1921283337, 225288672)).ToString().Trim() & ResourceStringKeeper.GetDecodedText(579263950, 1921283343, 225288640)
            strDetalle += ResourceStringKeeper.GetDecodedText(1620141941, 1921283329, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1163435513, 1921283351, 225288656)).ToString() & ResourceStringKeeper.GetDecodedText(2042995899, 1921283437, 225288640)

            ' Date.Parse uses the current culture. An empty column, which is also what a DBNull
            ' gives through ToString, throws a FormatException that leaves this function before
            ' anything is returned.
            Dim hEntrada = Date.Parse(_normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1604222972, 1921283395, 225288672)).ToString())
            Dim hSalida = Date.Parse(_normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(2096356156, 1921283751, 225288674)).ToString())

            ' The parsed times are written back through a format string rather than copied as
            ' read, so the text in the statement follows that format whatever layout the column
            ' had.
            strDetalle += ResourceStringKeeper.GetDecodedText(2003391777, 1921283769, 225288644) & hEntrada.ToString(ResourceStringKeeper.GetDecodedText(549114804, 1921283735, 225288680)) & ResourceStringKeeper.GetDecodedText(698979146, 1921283819, 225288642)
            strDetalle += ResourceStringKeeper.GetDecodedText(241004288, 1921283821, 225288644) & hSalida.ToString(ResourceStringKeeper.GetDecodedText(1701057557, 1921283803, 225288680)) & ResourceStringKeeper.GetDecodedText(61923707, 1921283807, 225288642)

            ' Both sides of Or are evaluated, and neither side can throw. When the column equals
            ' the fixed text or is empty, fixed values are written in place of the columns the
            ' Else branch reads.
            If _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1544056152, 1921283623, 225288670)).ToString = ResourceStringKeeper.GetDecodedText(829360652, 1921283643, 225288642) Or _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1875242293, 1921283587, 225288670)).ToString.Length = 0 Then
                ' The number 1 becomes text through &, followed by the fixed text that comes after
                ' it.
                strDetalle += 1 & ResourceStringKeeper.GetDecodedText(784241283, 1921283589, 225288644)
                strDetalle += ResourceStringKeeper.GetDecodedText(465359925, 1921283605, 225288662)
                strDetalle += 1 & ResourceStringKeeper.GetDecodedText(212168444, 1921283607, 225288644)
                strDetalle += ResourceStringKeeper.GetDecodedText(999536003, 1921283687, 225288662)
                strDetalle += ResourceStringKeeper.GetDecodedText(709519409, 1921283699, 225288650)
                strDetalle += ResourceStringKeeper.GetDecodedText(1833493286, 1921284031, 225288698)
                strDetalle += ResourceStringKeeper.GetDecodedText(246167140, 1921284091, 225288698)
            Else
                ' Only on this branch are these extra columns read and their two times parsed. An
                ' empty value in them can throw only when the condition above was false.
                strDetalle += _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(366654732, 1921283889, 225288576)).ToString() & ResourceStringKeeper.GetDecodedText(893816000, 1921283893, 225288642)
                strDetalle += ResourceStringKeeper.GetDecodedText(1702352775, 1921283895, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(689580270, 1921283963, 225288690)).ToString().Trim() & ResourceStringKeeper.GetDecodedText(1936750625, 1921283953, 225288640)
                strDetalle += _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(482453549, 1921280181, 225288578)).ToString() & ResourceStringKeeper.GetDecodedText(1095287771, 1921280137, 225288642)
                strDetalle += ResourceStringKeeper.GetDecodedText(1951814709, 1921280139, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(923528214, 1921280253, 225288692)).ToString().Trim() & ResourceStringKeeper.GetDecodedText(920691597, 1921280243, 225288640)
                strDetalle += ResourceStringKeeper.GetDecodedText(179347177, 1921280245, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1755027336, 1921280221, 225288670)).ToString() & ResourceStringKeeper.GetDecodedText(1981807461, 1921280211, 225288640)

                ' These are parsed the same way as hEntrada and hSalida, with the same
                ' FormatException on an empty or unreadable value.
                Dim ts_ent = Date.Parse(_normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(650760392, 1921280011, 225288686)).ToString())
                Dim ts_sal = Date.Parse(_normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(134659896, 1921280097, 225288672)).ToString())

                strDetalle += ResourceStringKeeper.GetDecodedText(1594126088, 1921280099, 225288644) & ts_ent.ToString(ResourceStringKeeper.GetDecodedText(1795044747, 1921280081, 225288680)) & ResourceStringKeeper.GetDecodedText(949141008, 1921280085, 225288642)
                strDetalle += ResourceStringKeeper.GetDecodedText(1292181477, 1921280087, 225288644) & ts_sal.ToString(ResourceStringKeeper.GetDecodedText(1952499526, 1921280389, 225288680)) & ResourceStringKeeper.GetDecodedText(55593906, 1921280409, 225288642)
            End If

            ' An empty value, or a DBNull turned into an empty string, is replaced by fixed text
            ' instead of being written between the surrounding pieces.
            If _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1576915998, 1921280501, 225288682)).ToString.Length = 0 Then
                strDetalle += ResourceStringKeeper.GetDecodedText(961013831, 1921280473, 225288658)
            Else
                strDetalle += ResourceStringKeeper.GetDecodedText(767856269, 1921280475, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(1787960323, 1921280311, 225288682)).ToString() & ResourceStringKeeper.GetDecodedText(523538141, 1921280269, 225288640)
            End If
            ' This column goes in untrimmed and without an empty check, so an empty value is
            ' written as an empty string.
            strDetalle += ResourceStringKeeper.GetDecodedText(847025400, 1921280271, 225288644) & _normalScheduleView(nHor).Item(ResourceStringKeeper.GetDecodedText(715255647, 1921280359, 225288686)).ToString() & ResourceStringKeeper.GetDecodedText(1229760409, 1921280381, 225288640)

            ' Fixed text closes each row's fragment, so the next row can be appended directly
            ' after it.
            strDetalle += ResourceStringKeeper.GetDecodedText(931813790, 1921280333, 225288662)
            strDetalle += ResourceStringKeeper.GetDecodedText(1997427025, 1921280345, 225288650)
            strDetalle += ResourceStringKeeper.GetDecodedText(961579771, 1921280341, 225288650)
            strDetalle += ResourceStringKeeper.GetDecodedText(1102718420, 1921280673, 225288650)
            strDetalle += ResourceStringKeeper.GetDecodedText(430292083, 1921280671, 225288680)
            strDetalle += ResourceStringKeeper.GetDecodedText(106582909, 1921280717, 225288680)
            strDetalle += ResourceStringKeeper.GetDecodedText(1314796018, 1921280729, 225288650)

        Next


        ' With no rows the loop never runs and an empty string is returned. The caller's statement
        ' then has nothing between the text before and after this call.
        Return strDetalle

    End Function


    ''' <summary>
    ''' Builds and returns the statement that copies the selected rotating schedule without
    ''' executing it, and CopySelectedSchedule passes it to Ejecutar_Afectacion. CurrentRow must be
    ''' set, and _rotatingScheduleData must hold at least one row, or this throws before any
    ''' statement is returned.
    ''' </summary>
    Public Function CopiarHorarioRotativo() As String

Reintentar:
        ' The source name stays in the field after this returns, and CopySelectedSchedule shows it
        ' in its "created" message after the refresh.
        _copiedScheduleName = CStr(dgvHorariosMaestro.Item(ResourceStringKeeper.GetDecodedText(1996169058, 1921284447, 225288648), dgvHorariosMaestro.CurrentRow.Index).Value)

        ' Unlike CopiarHorarioNormal, quotes are doubled before the suffix is added, and the
        ' escaped name is used as it is in both statements below. For example, O'Hara becomes
        ' O''Hara followed by the suffix.
        Dim strNombreCopia As String = _copiedScheduleName.Replace("'", "''") + ResourceStringKeeper.GetDecodedText(877040791, 1921284779, 225288650)
        Dim intFilasAfectadas As Integer = 0
        ' The returned value is taken as the number of names already matching the copy name, and
        ' the query receives the name already escaped.
        intFilasAfectadas = Ejecutar_Afectacion(ResourceStringKeeper.GetDecodedText(1902341374, 1921284647, 225288522) & strNombreCopia & ResourceStringKeeper.GetDecodedText(1204424733, 1921284639, 225288686), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, ResourceStringKeeper.GetDecodedText(155761721, 1921284627, 225288642), True)

        ' Above zero the count is appended, so with 3 matches the copy name ends in "3". With 0
        ' the name keeps only the suffix.
        If intFilasAfectadas > 0 Then
            strNombreCopia += intFilasAfectadas.ToString
        End If

        ' The company and user ids are concatenated as plain numbers. The name was escaped above,
        ' one column comes from the first row of _rotatingScheduleData, and the rotating detail
        ' text from HorariosRotativosDetalle sits in the middle of the fixed pieces.
        Dim strCodigoHorario = String.Empty _
                             & ResourceStringKeeper.GetDecodedText(1456657330, 1921284711, 225288658) _
                             & ResourceStringKeeper.GetDecodedText(1907618571, 1921284701, 225288672) _
                             & ResourceStringKeeper.GetDecodedText(681548643, 1921285047, 225288684) _
                             & ResourceStringKeeper.GetDecodedText(1301053660, 1921285113, 225288692) _
                             & ResourceStringKeeper.GetDecodedText(1574431990, 1921285117, 225288642) _
                             & ResourceStringKeeper.GetDecodedText(697154913, 1921285147, 225288344) _
                             & ResourceStringKeeper.GetDecodedText(1779464004, 1921285151, 225288642) _
                             & ResourceStringKeeper.GetDecodedText(880542056, 1921285231, 225288662) _
                             & gl_Ad.IdEmpresaRegistradaSeleccionada.ToString() _
                             & ResourceStringKeeper.GetDecodedText(21344493, 1921285217, 225288644) _
                             & ResourceStringKeeper.GetDecodedText(2146751151, 1921285221, 225288642) _
                             & strNombreCopia _
                             & ResourceStringKeeper.GetDecodedText(1420732269, 1921285241, 225288642) _
                             & ResourceStringKeeper.GetDecodedText(430112532, 1921285185, 225288670) _
                             & _rotatingScheduleData.Item(0).Item(ResourceStringKeeper.GetDecodedText(855998076, 1921285539, 225288676)).ToString _
                             & ResourceStringKeeper.GetDecodedText(1178224751, 1921285543, 225288642) _
                             & ResourceStringKeeper.GetDecodedText(1633986702, 1921285565, 225288640) _
                             & ResourceStringKeeper.GetDecodedText(996289141, 1921285507, 225288656) _
                             & ResourceStringKeeper.GetDecodedText(479246787, 1921285535, 225288650) _
                             & ResourceStringKeeper.GetDecodedText(95208783, 1921285521, 225288644) _
                             & gl_Ad.idUsuario _
                             & ResourceStringKeeper.GetDecodedText(1476985450, 1921285523, 225288644) _
                             & ResourceStringKeeper.GetDecodedText(1164277119, 1921285613, 225288652) _
                             & ResourceStringKeeper.GetDecodedText(1187412561, 1921285603, 225288640) _
                             & ResourceStringKeeper.GetDecodedText(203764084, 1921285417, 225288688) _
                             & ResourceStringKeeper.GetDecodedText(2036598720, 1921285395, 225288700) _
                             & ResourceStringKeeper.GetDecodedText(2074770464, 1921285481, 225288640) _
                             & HorariosRotativosDetalle() _
                             & ResourceStringKeeper.GetDecodedText(338190041, 1921285487, 225288640) _
                             & ResourceStringKeeper.GetDecodedText(1797684566, 1921285837, 225288536) _
                             & ResourceStringKeeper.GetDecodedText(877144791, 1921285827, 225288640) _
                             & ResourceStringKeeper.GetDecodedText(1894582791, 1921285691, 225288686) _
                             & ResourceStringKeeper.GetDecodedText(1823544844, 1921285643, 225288662) _
                             & ResourceStringKeeper.GetDecodedText(1249694770, 1921285651, 225288670) _
                             & ResourceStringKeeper.GetDecodedText(2004727845, 1921285709, 225288684) _
                             & ResourceStringKeeper.GetDecodedText(609714124, 1921286073, 225288682) _
                             & ResourceStringKeeper.GetDecodedText(562891622, 1921286029, 225288658) _
                             & ResourceStringKeeper.GetDecodedText(1269685674, 1921286095, 225288580)

        ' The statement runs only when the caller passes it on. Nothing here writes to the
        ' database except the count query above.
        Return strCodigoHorario

    End Function
End Class
End Namespace
