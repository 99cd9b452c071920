Imports TalviVan.modLMDs

Namespace TalviVan
Partial Public Class FrmPermutarHorarios
  Inherits Form

  ''' <summary>
  ''' Builds the SQL for one row of the swap grid and appends it to strSQL, so one string can
  ''' collect the statements of several rows before it is run. All lookups go through
  ''' Obtener_dsDeSQL, one round trip each, with the same connection settings used elsewhere on this
  ''' form. Nothing here catches exceptions, so a failed query or a failed conversion reaches the
  ''' caller. Each path through the method appends to strSQL before it is returned.
  ''' </summary>
  Private Function BuildScheduleQuery(row As DataGridViewRow, strSQL As String) As String

    ' The date of the swap comes from a cell of the row. CDate throws if that cell is empty or
    ' cannot be read as a date. Only its date part is used later. Times always come from the
    ' schedule lookups.
    Dim fecha_ As Date = CDate(row.Cells(ResourceDecoder11.DecryptResource11(2120467863, 1711013731, 1355178398)).Value)
    Dim dw As Object
    ' Converts .NET's DayOfWeek, where Sunday is 0, to a Monday = 1 through Sunday = 7 scale. This
    ' matches the IdDia numbering used in LoadEmployee1Shift. For example, Sunday becomes 7 and
    ' Wednesday stays 3.
    If fecha_.DayOfWeek = DayOfWeek.Sunday Then
      dw = 7
    Else
      ' Monday through Saturday already have the values 1 to 6, so they are kept as they are. dw
      ' is declared as Object, so the later dw + 1 works by late binding on the Integer it holds;
      ' on Sunday that gives 8.
      dw = CInt(fecha_.DayOfWeek)
    End If

    ' A zero in these ids means the lookup found nothing. The branch tests at the checks below
    ' depend on that, so the ids must start at 0.
    Dim IdHorario1 As Integer = 0
    Dim idTurno1 As Integer = 0
    Dim idHorarioDestino As Integer = 0
    Dim idTurno As Integer = 0
    Dim IdHorario2 As Integer = 0
    ' These dates are left unset and default to Date.MinValue. If a lookup returns no rows, a
    ' default date takes part in the comparisons below. Only its time of day is then added to
    ' fecha_.
    Dim dto1 As Date
    Dim dts1 As Date
    Dim dto2 As Date
    Dim dts2 As Date
    Dim dsH_ As System.Data.DataSet
    ' This starting value is only replaced when the lookup in the second main branch returns rows.
    ' Otherwise it is what gets compared when clave_ is chosen.
    Dim horario_ As String = ResourceDecoder11.DecryptResource11(1341419459, 1711013725, 1355178378)

    ' The first lookup uses two cells of the row together with dw and dw + 1, so it covers the
    ' chosen day and the day after it. Three ids are read from its result.
    dsH_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1355904425, 1711013551, 1355178042) & row.Cells(ResourceDecoder11.DecryptResource11(1840370685, 1711013219, 1355178400)).Value &
                           ResourceDecoder11.DecryptResource11(1054389698, 1711013139, 1355178436) & dw &
                           ResourceDecoder11.DecryptResource11(1085854331, 1711013341, 1355178458) & (dw + 1) &
                           ResourceDecoder11.DecryptResource11(278837258, 1711013291, 1355178430) & row.Cells(ResourceDecoder11.DecryptResource11(2057780542, 1711013253, 1355178378)).Value &
                           ResourceDecoder11.DecryptResource11(1847195631, 1711012903, 1355178442),
                           ResourceDecoder11.DecryptResource11(1859967505, 1711012903, 1355178388),
                           ResourceDecoder11.DecryptResource11(1446684406, 1711012903, 1355178388),
                           ResourceDecoder11.DecryptResource11(1989377854, 1711012903, 1355178388),
                           ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
    ' When several rows come back, the last one wins, because each pass overwrites the same
    ' variables. With no rows, all three ids stay 0. The assignments convert the cell values
    ' implicitly, so a null cell throws here.
    For Each hrr As DataRow In dsH_.Tables(0).Rows
      IdHorario1 = hrr(ResourceDecoder11.DecryptResource11(848274627, 1711013117, 1355178414))
      idTurno1 = hrr(ResourceDecoder11.DecryptResource11(1743722687, 1711013045, 1355178412))
      idHorarioDestino = hrr(ResourceDecoder11.DecryptResource11(978509873, 1711013013, 1355178420))
    Next

    ' Both ids at zero means the first lookup found nothing usable. A fallback chain then tries
    ' again through a shift id. idHorarioDestino is not set by this fallback, so it stays 0 and is
    ' fetched again below.
    If IdHorario1 = 0 And idTurno1 = 0 Then

      Dim dsH2_ As System.Data.DataSet
      ' The fallback first reads a shift id from a lookup keyed only by a cell of the row. The
      ' last row returned sets idTurno.
      dsH2_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1096051252, 1711006715, 1355178294) & row.Cells(ResourceDecoder11.DecryptResource11(785456038, 1711006659, 1355178428)).Value,
                              ResourceDecoder11.DecryptResource11(974133731, 1711006659, 1355178388),
                              ResourceDecoder11.DecryptResource11(553943396, 1711006659, 1355178388),
                              ResourceDecoder11.DecryptResource11(2001765579, 1711006659, 1355178388),
                              ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

      For Each hrr As DataRow In dsH2_.Tables(0).Rows
        idTurno = hrr(ResourceDecoder11.DecryptResource11(1893775309, 1711006627, 1355178420))
      Next

      Dim dsX_ As System.Data.DataSet
      ' This has the same shape as the first lookup, but it is keyed by that shift id instead of a
      ' row cell. It is still limited to dw and dw + 1. If it also returns nothing, both ids stay
      ' 0 and the second main branch runs.
      dsX_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(2131195934, 1711005965, 1355178042) & idTurno &
                             ResourceDecoder11.DecryptResource11(2034100574, 1711006141, 1355178436) & dw &
                             ResourceDecoder11.DecryptResource11(1000344588, 1711005807, 1355178458) & (dw + 1) &
                             ResourceDecoder11.DecryptResource11(200992356, 1711005749, 1355178430) & row.Cells(ResourceDecoder11.DecryptResource11(599424336, 1711005719, 1355178378)).Value &
                             ResourceDecoder11.DecryptResource11(221355781, 1711005873, 1355178442),
                             ResourceDecoder11.DecryptResource11(168762098, 1711005873, 1355178388),
                             ResourceDecoder11.DecryptResource11(700749429, 1711005873, 1355178388),
                             ResourceDecoder11.DecryptResource11(1852891784, 1711005873, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each hrr As DataRow In dsX_.Tables(0).Rows
        IdHorario1 = hrr(ResourceDecoder11.DecryptResource11(34967331, 1711005839, 1355178414))
        idTurno1 = hrr(ResourceDecoder11.DecryptResource11(1251864426, 1711007559, 1355178412))
      Next
    End If

    ' The first branch runs only when both ids are positive. Any other outcome, including a zero
    ' left by either lookup, goes to the second branch. That branch resolves the schedule through
    ' the row's own key instead.
    If IdHorario1 > 0 And idTurno1 > 0 Then

      Dim dss_ As System.Data.DataSet
      ' idTurno is read again here. This overwrites any value the fallback chain set, so the
      ' statements below always use this lookup's shift id.
      dss_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1289445383, 1711007653, 1355178294) & row.Cells(ResourceDecoder11.DecryptResource11(1588845956, 1711007629, 1355178428)).Value,
                             ResourceDecoder11.DecryptResource11(427294486, 1711007629, 1355178388),
                             ResourceDecoder11.DecryptResource11(2104458161, 1711007629, 1355178388),
                             ResourceDecoder11.DecryptResource11(1964018416, 1711007629, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

      For Each hrr As DataRow In dss_.Tables(0).Rows
        idTurno = hrr(ResourceDecoder11.DecryptResource11(74793146, 1711007341, 1355178420))
      Next

      Dim dsAux_ As System.Data.DataSet
      ' The origin schedule id is resolved from the shift, from IdHorario1 and from a cell of the
      ' row. If several rows match, only the last one counts.
      dsAux_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(2123868087, 1711007453, 1355178244) & idTurno &
                               ResourceDecoder11.DecryptResource11(165108662, 1711007371, 1355178462) & IdHorario1 &
                               ResourceDecoder11.DecryptResource11(1604436597, 1711007063, 1355178424) & row.Cells(ResourceDecoder11.DecryptResource11(2100159209, 1711007025, 1355178378)).Value &
                               ResourceDecoder11.DecryptResource11(1909154504, 1711006999, 1355178422),
                               ResourceDecoder11.DecryptResource11(1582320223, 1711006999, 1355178388),
                               ResourceDecoder11.DecryptResource11(1578957575, 1711006999, 1355178388),
                               ResourceDecoder11.DecryptResource11(144463198, 1711006999, 1355178388),
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each hrr As DataRow In dsAux_.Tables(0).Rows
        IdHorario2 = hrr(ResourceDecoder11.DecryptResource11(1718223816, 1711007223, 1355178420))
      Next

      Dim dsAux1 As System.Data.DataSet
      ' dto1 comes from one lookup on IdHorario2, and dts1 from a second lookup on the same id.
      ' Only their time of day, plus the date part of dto1, feeds the comparisons below.
      dsAux1 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(608433172, 1711006821, 1355178246) & IdHorario2 & ResourceDecoder11.DecryptResource11(1052352116, 1711006751, 1355178434),
                               ResourceDecoder11.DecryptResource11(1887400820, 1711006751, 1355178388),
                               ResourceDecoder11.DecryptResource11(372128637, 1711006751, 1355178388),
                               ResourceDecoder11.DecryptResource11(1927889856, 1711006751, 1355178388),
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrow As DataRow In dsAux1.Tables(0).Rows
        dto1 = CDate(lrow(ResourceDecoder11.DecryptResource11(468631908, 1711006965, 1355178382)))
      Next

      Dim dsAux2 As System.Data.DataSet
      dsAux2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(521827153, 1711008617, 1355178240) & IdHorario2 & ResourceDecoder11.DecryptResource11(824835378, 1711008515, 1355178434),
                               ResourceDecoder11.DecryptResource11(330678522, 1711008515, 1355178388),
                               ResourceDecoder11.DecryptResource11(1090643777, 1711008515, 1355178388),
                               ResourceDecoder11.DecryptResource11(1107819630, 1711008515, 1355178388),
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrow As DataRow In dsAux2.Tables(0).Rows
        dts1 = CDate(lrow(ResourceDecoder11.DecryptResource11(1841893483, 1711008767, 1355178376)))
      Next

      ' The destination id read by the first lookup is reused when present. It is only looked up
      ' when it is still 0, which happens when the first lookup was empty or when the fallback
      ' chain ran. This lookup uses dw only, not dw + 1.
      If idHorarioDestino = 0 Then
        Dim dso1 As System.Data.DataSet
        dso1 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(831674694, 1711008367, 1355178244) & row.Cells(ResourceDecoder11.DecryptResource11(1454516733, 1711008291, 1355178400)).Value &
                               ResourceDecoder11.DecryptResource11(1952612019, 1711008489, 1355178462) & dw &
                               ResourceDecoder11.DecryptResource11(1941382100, 1711008437, 1355178424) & row.Cells(ResourceDecoder11.DecryptResource11(1678202596, 1711008407, 1355178378)).Value &
                               ResourceDecoder11.DecryptResource11(1095966909, 1711008117, 1355178422),
                               ResourceDecoder11.DecryptResource11(678796746, 1711008117, 1355178388),
                               ResourceDecoder11.DecryptResource11(2068697160, 1711008117, 1355178388),
                               ResourceDecoder11.DecryptResource11(483894488, 1711008117, 1355178388),
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

        For Each lrw As DataRow In dso1.Tables(0).Rows
          idHorarioDestino = lrw(ResourceDecoder11.DecryptResource11(856192, 1711008085, 1355178420))
        Next
      End If

      Dim dso2 As System.Data.DataSet
      ' dts2 and dto2 are read from the destination schedule in the same way dto1 and dts1 are
      ' read from the origin. These two values decide how the dates are worked out below.
      dso2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(2100200057, 1711008201, 1355178240) & idHorarioDestino & ResourceDecoder11.DecryptResource11(1039260029, 1711007843, 1355178434),
                             ResourceDecoder11.DecryptResource11(954028759, 1711007843, 1355178388),
                             ResourceDecoder11.DecryptResource11(819943920, 1711007843, 1355178388),
                             ResourceDecoder11.DecryptResource11(1087456924, 1711007843, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrw As DataRow In dso2.Tables(0).Rows
        dts2 = CDate(lrw(ResourceDecoder11.DecryptResource11(176747625, 1711007839, 1355178376)))
      Next

      Dim dso3 As System.Data.DataSet
      dso3 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(770486476, 1711007949, 1355178246) & idHorarioDestino & ResourceDecoder11.DecryptResource11(379534533, 1711009639, 1355178434),
                             ResourceDecoder11.DecryptResource11(1180814572, 1711009639, 1355178388),
                             ResourceDecoder11.DecryptResource11(25824431, 1711009639, 1355178388),
                             ResourceDecoder11.DecryptResource11(2111961731, 1711009639, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrw As DataRow In dso3.Tables(0).Rows
        dto2 = CDate(lrw(ResourceDecoder11.DecryptResource11(1500175082, 1711009629, 1355178382)))
      Next

      Dim dto_ As Date
      Dim dts_ As Date
      Dim fecha__ As Date

      ' The full values are compared, date parts included. When the destination's value is earlier
      ' than the origin's, the end time is moved to the next day. For example, with fecha_ on 10
      ' Mar, dto1 at 22:00 and dts2 at 06:00, dto_ is 10 Mar 22:00 and dts_ is 11 Mar 06:00.
      If dto2 < dto1 Then
        ' fecha_.Date drops any time stored in the cell before the schedule's time of day is
        ' added. Without it, the two times would add together.
        dto_ = fecha_.Date.Add(dto1.TimeOfDay)  'esta es la fecha de checada de origen
        fecha__ = fecha_.AddDays(1)
        dts_ = fecha__.Date.Add(dts2.TimeOfDay)

        ' Pieces are appended in a fixed order: company id, row cells, dto_, the user id, the
        ' current local time, dts_ and the destination id. Their positions must match the text
        ' pieces placed between them. The two dates and Date.Now are all formatted with the same
        ' kind of format argument.
        strSQL += ResourceDecoder11.DecryptResource11(1602340150, 1711009311, 1355178154)
        strSQL += ResourceDecoder11.DecryptResource11(2052035953, 1711009099, 1355178328)
        strSQL += ResourceDecoder11.DecryptResource11(559527454, 1711009083, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                  ResourceDecoder11.DecryptResource11(1314534817, 1711009087, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1334490028, 1711009031, 1355178428)).Value &
                  ResourceDecoder11.DecryptResource11(2134215008, 1711009033, 1355178386) & dto_.ToString(ResourceDecoder11.DecryptResource11(1279997084, 1711009263, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(2007336592, 1711009239, 1355178396) & row.Cells(ResourceDecoder11.DecryptResource11(631706602, 1711009247, 1355178396)).Value &
                  ResourceDecoder11.DecryptResource11(1987836415, 1711009219, 1355178384)
        strSQL += ResourceDecoder11.DecryptResource11(790913058, 1711009217, 1355178390) & row.Cells(ResourceDecoder11.DecryptResource11(963942237, 1711009181, 1355178408)).Value &
                  ResourceDecoder11.DecryptResource11(730922356, 1711009153, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1456119302, 1711008853, 1355178400)).Value &
                  ResourceDecoder11.DecryptResource11(1846327954, 1711008857, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(654088170, 1711008827, 1355178378)).Value &
                  ResourceDecoder11.DecryptResource11(210019266, 1711008831, 1355178384) & gl_Ad.idUsuario &
                  ResourceDecoder11.DecryptResource11(412359544, 1711008801, 1355178386) & Date.Now.ToString(ResourceDecoder11.DecryptResource11(1539640290, 1711008775, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(44059694, 1711009017, 1355178370) & dts_.ToString(ResourceDecoder11.DecryptResource11(1001577191, 1711008991, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(2015870238, 1711008961, 1355178386) & idHorarioDestino
        ' This closing piece ends the statement for this row. The next call can then append its
        ' own statement to the same strSQL.
        strSQL += ResourceDecoder11.DecryptResource11(1026242490, 1711008971, 1355178386)

      Else
        ' When the destination's value is not earlier, the end normally stays on fecha_. It moves
        ' to the next day only when dts2 carries a later date part than dto1. For example, dto1
        ' stored on 1 Jan and dts2 on 2 Jan push dts_ one day past fecha_.
        dto_ = fecha_.Date.Add(dto1.TimeOfDay)  'esta es la fecha de checada de origen
        fecha__ = fecha_
        If dts2.Date > dto1.Date Then
          fecha__ = fecha_.AddDays(1)
        End If
        dts_ = fecha__.Date.Add(dts2.TimeOfDay)

        ' This appends the same kinds of values in the same order as the branch above. Only the
        ' way dts_ was dated differs between the two.
        strSQL += ResourceDecoder11.DecryptResource11(502998343, 1710986117, 1355178154)
        strSQL += ResourceDecoder11.DecryptResource11(1487301842, 1710985905, 1355178328)
        strSQL += ResourceDecoder11.DecryptResource11(1179775905, 1710985889, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                  ResourceDecoder11.DecryptResource11(516312729, 1710985893, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1736680481, 1710985869, 1355178428)).Value &
                  ResourceDecoder11.DecryptResource11(749832087, 1710985591, 1355178386) & dto_.ToString(ResourceDecoder11.DecryptResource11(1027526800, 1710985557, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(861920525, 1710985565, 1355178396) & row.Cells(ResourceDecoder11.DecryptResource11(1963876444, 1710985541, 1355178396)).Value &
                  ResourceDecoder11.DecryptResource11(593734645, 1710985545, 1355178384)
        strSQL += ResourceDecoder11.DecryptResource11(1631672974, 1710985551, 1355178390) & row.Cells(ResourceDecoder11.DecryptResource11(559596592, 1710985483, 1355178408)).Value &
                  ResourceDecoder11.DecryptResource11(1582118162, 1710985487, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(508671987, 1710985667, 1355178400)).Value &
                  ResourceDecoder11.DecryptResource11(1827272442, 1710985671, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1711620073, 1710985633, 1355178378)).Value &
                  ResourceDecoder11.DecryptResource11(136095225, 1710985637, 1355178384) & gl_Ad.idUsuario &
                  ResourceDecoder11.DecryptResource11(30417067, 1710985647, 1355178386) & Date.Now.ToString(ResourceDecoder11.DecryptResource11(1554285555, 1710985613, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(68604371, 1710985319, 1355178370) & dts_.ToString(ResourceDecoder11.DecryptResource11(909620704, 1710985285, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(1468990192, 1710985295, 1355178386) & idHorarioDestino
        strSQL += ResourceDecoder11.DecryptResource11(497140726, 1710985265, 1355178386)

      End If

    Else

      ' The second branch handles rows whose first lookup and fallback did not yield two positive
      ' ids. It reads a shift id and a text value from a lookup keyed by a cell of the row. If no
      ' rows come back, both keep their earlier values.
      Dim dsT_ As System.Data.DataSet
      dsT_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1934838117, 1710987209, 1355178220) & row.Cells(ResourceDecoder11.DecryptResource11(1542820201, 1710987153, 1355178428)).Value,
                             ResourceDecoder11.DecryptResource11(1986960478, 1710987153, 1355178388),
                             ResourceDecoder11.DecryptResource11(1447048343, 1710987153, 1355178388),
                             ResourceDecoder11.DecryptResource11(1341657513, 1710987153, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each hrr As DataRow In dsT_.Tables(0).Rows
        idTurno = hrr(ResourceDecoder11.DecryptResource11(2112073261, 1710986865, 1355178420))
        horario_ = hrr(ResourceDecoder11.DecryptResource11(1928753471, 1710986863, 1355178382))
      Next

      ' clave_ defaults to a cell of the row. It becomes 1 when the trimmed text read above equals
      ' a fixed value, so surrounding spaces in the stored text do not change the result.
      Dim clave_ As Object = row.Cells(ResourceDecoder11.DecryptResource11(623354437, 1710986825, 1355178378)).Value
      If Trim(horario_) = ResourceDecoder11.DecryptResource11(1183723941, 1710986805, 1355178392) Then
        clave_ = 1
      End If

      Dim dsX_ As System.Data.DataSet
      ' The origin schedule is resolved from the shift, the weekday and clave_. Unlike the first
      ' branch, dw + 1 is not used here, so only the chosen weekday matches.
      dsX_ = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(87985467, 1710986917, 1355178244) & idTurno &
                             ResourceDecoder11.DecryptResource11(1560202832, 1710986579, 1355178462) & dw &
                             ResourceDecoder11.DecryptResource11(1003317725, 1710986559, 1355178424) & clave_ &
                             ResourceDecoder11.DecryptResource11(929441896, 1710986525, 1355178422),
                             ResourceDecoder11.DecryptResource11(703459146, 1710986525, 1355178388),
                             ResourceDecoder11.DecryptResource11(57946926, 1710986525, 1355178388),
                             ResourceDecoder11.DecryptResource11(1249466747, 1710986525, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each hrr As DataRow In dsX_.Tables(0).Rows
        IdHorario2 = hrr(ResourceDecoder11.DecryptResource11(1210844752, 1710986749, 1355178420))
      Next

      Dim dsAux1 As System.Data.DataSet
      ' dto1 and dts1 are read for IdHorario2 the same way as in the first branch. If a lookup is
      ' empty, the default date stays in place.
      dsAux1 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(630972809, 1710986323, 1355178246) & IdHorario2 & ResourceDecoder11.DecryptResource11(541963180, 1710986245, 1355178434),
                               ResourceDecoder11.DecryptResource11(2056349414, 1710986245, 1355178388),
                               ResourceDecoder11.DecryptResource11(1392006919, 1710986245, 1355178388),
                               ResourceDecoder11.DecryptResource11(587614894, 1710986245, 1355178388),
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrow As DataRow In dsAux1.Tables(0).Rows
        dto1 = CDate(lrow(ResourceDecoder11.DecryptResource11(920794044, 1710986467, 1355178382)))
      Next

      Dim dsAux2 As System.Data.DataSet
      dsAux2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1482251069, 1710988119, 1355178240) & IdHorario2 & ResourceDecoder11.DecryptResource11(1902299213, 1710988041, 1355178434),
                               ResourceDecoder11.DecryptResource11(1352839615, 1710988041, 1355178388),
                               ResourceDecoder11.DecryptResource11(307610970, 1710988041, 1355178388),
                               ResourceDecoder11.DecryptResource11(1385789678, 1710988041, 1355178388),
                               ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrow As DataRow In dsAux2.Tables(0).Rows
        dts1 = CDate(lrow(ResourceDecoder11.DecryptResource11(598078119, 1710988261, 1355178376)))
      Next

      Dim dso1 As System.Data.DataSet
      ' Here the destination id is always looked up, unlike the first branch, which reuses a value
      ' already found. If this lookup returns no rows, the value left from the very first lookup
      ' remains.
      dso1 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(102697049, 1710987861, 1355178244) & row.Cells(ResourceDecoder11.DecryptResource11(2030063109, 1710987817, 1355178400)).Value &
                             ResourceDecoder11.DecryptResource11(365167071, 1710987991, 1355178462) & dw &
                             ResourceDecoder11.DecryptResource11(1575654224, 1710987939, 1355178424) & row.Cells(ResourceDecoder11.DecryptResource11(199923983, 1710987933, 1355178378)).Value &
                             ResourceDecoder11.DecryptResource11(1952571199, 1710987619, 1355178422),
                             ResourceDecoder11.DecryptResource11(639139323, 1710987619, 1355178388),
                             ResourceDecoder11.DecryptResource11(903807337, 1710987619, 1355178388),
                             ResourceDecoder11.DecryptResource11(1887668795, 1710987619, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrw As DataRow In dso1.Tables(0).Rows
        idHorarioDestino = lrw(ResourceDecoder11.DecryptResource11(1593095789, 1710987587, 1355178420))
      Next

      Dim dso2 As System.Data.DataSet
      dso2 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(1607437549, 1710987703, 1355178240) & idHorarioDestino & ResourceDecoder11.DecryptResource11(1811794807, 1710987369, 1355178434),
                             ResourceDecoder11.DecryptResource11(2050621128, 1710987369, 1355178388),
                             ResourceDecoder11.DecryptResource11(145072489, 1710987369, 1355178388),
                             ResourceDecoder11.DecryptResource11(1545272224, 1710987369, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrw As DataRow In dso2.Tables(0).Rows
        dts2 = CDate(lrw(ResourceDecoder11.DecryptResource11(852003868, 1710987333, 1355178376)))
      Next

      Dim dso3 As System.Data.DataSet
      dso3 = Obtener_dsDeSQL(ResourceDecoder11.DecryptResource11(194411533, 1710987451, 1355178246) & idHorarioDestino & ResourceDecoder11.DecryptResource11(963552358, 1710989165, 1355178434),
                             ResourceDecoder11.DecryptResource11(2092761463, 1710989165, 1355178388),
                             ResourceDecoder11.DecryptResource11(1725440667, 1710989165, 1355178388),
                             ResourceDecoder11.DecryptResource11(693638942, 1710989165, 1355178388),
                             ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
      For Each lrw As DataRow In dso3.Tables(0).Rows
        dto2 = CDate(lrw(ResourceDecoder11.DecryptResource11(1591838744, 1710989131, 1355178382)))
      Next

      Dim dto_ As Date
      Dim dts_ As Date

      ' When the destination's value is earlier, both ends take their time of day from different
      ' sources than in the first branch. The start uses dto2 and the end uses dts1, both on
      ' fecha_, with no next-day shift. For example, dto1 at 09:00 and dto2 at 07:00 give dto_ =
      ' fecha_ 07:00.
      If dto2 < dto1 Then
        dto_ = fecha_.Date.Add(dto2.TimeOfDay)
        dts_ = fecha_.Date.Add(dts1.TimeOfDay)

        ' This builds the statement in the same order of pieces as the first branch. Only the
        ' values of dto_ and dts_ differ.
        strSQL += ResourceDecoder11.DecryptResource11(2037718052, 1710988805, 1355178154)
        strSQL += ResourceDecoder11.DecryptResource11(1205451763, 1710988593, 1355178328)
        strSQL += ResourceDecoder11.DecryptResource11(693604885, 1710988577, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                  ResourceDecoder11.DecryptResource11(762206513, 1710988581, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1670849617, 1710988557, 1355178428)).Value &
                  ResourceDecoder11.DecryptResource11(103813905, 1710988791, 1355178386) & dto_.ToString(ResourceDecoder11.DecryptResource11(543924724, 1710988757, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(1126285983, 1710988765, 1355178396) & row.Cells(ResourceDecoder11.DecryptResource11(580045771, 1710988741, 1355178396)).Value &
                  ResourceDecoder11.DecryptResource11(1368211151, 1710988745, 1355178384)
        strSQL += ResourceDecoder11.DecryptResource11(1654012003, 1710988751, 1355178390) & row.Cells(ResourceDecoder11.DecryptResource11(453221698, 1710988683, 1355178408)).Value &
                  ResourceDecoder11.DecryptResource11(1259460290, 1710988687, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1568113839, 1710988355, 1355178400)).Value &
                  ResourceDecoder11.DecryptResource11(199581345, 1710988359, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(1266805278, 1710988321, 1355178378)).Value &
                  ResourceDecoder11.DecryptResource11(1957875842, 1710988325, 1355178384) & gl_Ad.idUsuario &
                  ResourceDecoder11.DecryptResource11(575466638, 1710988335, 1355178386) & Date.Now.ToString(ResourceDecoder11.DecryptResource11(1852985845, 1710988301, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(2146921541, 1710988519, 1355178370) & dts_.ToString(ResourceDecoder11.DecryptResource11(586388157, 1710988485, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(456327650, 1710988495, 1355178386) & idHorarioDestino
        strSQL += ResourceDecoder11.DecryptResource11(1816750931, 1710988465, 1355178386)

      Else
        ' The start uses dto1 and the end uses dts2 on fecha_. The end is moved forward one day
        ' when dts2's date part is later than dto1's. This keeps an end time that falls after
        ' midnight later than the start.
        dto_ = fecha_.Date.Add(dto1.TimeOfDay)
        dts_ = fecha_.Date.Add(dts2.TimeOfDay)
        If dts2.Date > dto1.Date Then
          dts_ = dts_.AddDays(1)
        End If

        ' The statement follows the same layout as the other three cases. A change to its pieces
        ' has to be repeated in all four places.
        strSQL += ResourceDecoder11.DecryptResource11(671806664, 1710981747, 1355178154)
        strSQL += ResourceDecoder11.DecryptResource11(67415045, 1710981823, 1355178328)
        strSQL += ResourceDecoder11.DecryptResource11(184251084, 1710981807, 1355178372) & gl_Ad.IdEmpresaRegistradaSeleccionada &
                  ResourceDecoder11.DecryptResource11(821052033, 1710981779, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(82245862, 1710981499, 1355178428)).Value &
                  ResourceDecoder11.DecryptResource11(946245401, 1710981501, 1355178386) & dto_.ToString(ResourceDecoder11.DecryptResource11(2131982774, 1710981443, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(1745158229, 1710981451, 1355178396) & row.Cells(ResourceDecoder11.DecryptResource11(961393950, 1710981427, 1355178396)).Value &
                  ResourceDecoder11.DecryptResource11(1116441653, 1710981431, 1355178384)
        strSQL += ResourceDecoder11.DecryptResource11(1431495535, 1710981429, 1355178390) & row.Cells(ResourceDecoder11.DecryptResource11(1381357281, 1710981617, 1355178408)).Value &
                  ResourceDecoder11.DecryptResource11(630152268, 1710981621, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(760117667, 1710981577, 1355178400)).Value &
                  ResourceDecoder11.DecryptResource11(75197918, 1710981581, 1355178384) & row.Cells(ResourceDecoder11.DecryptResource11(311480314, 1710981551, 1355178378)).Value &
                  ResourceDecoder11.DecryptResource11(145281981, 1710981523, 1355178384) & gl_Ad.idUsuario &
                  ResourceDecoder11.DecryptResource11(703623651, 1710981525, 1355178386) & Date.Now.ToString(ResourceDecoder11.DecryptResource11(525408421, 1710981243, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(2110108675, 1710981229, 1355178370) & dts_.ToString(ResourceDecoder11.DecryptResource11(1081799693, 1710981171, 1355178422)) &
                  ResourceDecoder11.DecryptResource11(405453836, 1710981173, 1355178386) & idHorarioDestino
        strSQL += ResourceDecoder11.DecryptResource11(2053156609, 1710981183, 1355178386)

      End If

    End If

    ' The caller receives its own text with this row's statement added at the end. Nothing is run
    ' here; running the text is left to the caller.
    Return strSQL

  End Function

End Class
End Namespace
