' Builds one long text command for a schedule record and returns it without running it. The text
' is assembled in a fixed order from fragments returned by ResourceDecoder13.DecryptResource13,
' with form and session values placed between them: the trimmed, upper-cased text from txtHorario,
' the field intIdHorarioMaestro and gl_Ad.idUsuario. A middle section comes from
' ObtenerDetalleDeHorariosPH, so that method's output must fit between the fragments around it.
' The method changes no fields, and the caller decides what to do with the finished string.
Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the assembled string. The result is set to an empty string first so it is defined,
    ''' and it is replaced only at the end. Nothing here catches errors, so an exception from a
    ''' decoder call or from ObtenerDetalleDeHorariosPH reaches the caller with no partial result.
    ''' </summary>
    Public Function UPDATE_HorarioPorHoras() As String
        UPDATE_HorarioPorHoras = String.Empty
        Dim strQuery As String = String.Empty
        ' Fragments are appended strictly in call order, so reordering, removing or inserting a
        ' line changes the resulting text. The three arguments of every call must be kept exactly
        ' as written, since each call's output and its position both shape the result.
        strQuery += ResourceDecoder13.DecryptResource13(1025506931, 968528428, 1468737106)
        strQuery += ResourceDecoder13.DecryptResource13(997298295, 968528772, 1468737056)
        strQuery += ResourceDecoder13.DecryptResource13(980441986, 968528756, 1468737064)
        strQuery += ResourceDecoder13.DecryptResource13(1635033833, 968528752, 1468737148)
        strQuery += ResourceDecoder13.DecryptResource13(1749468197, 968528654, 1468737102)
        strQuery += ResourceDecoder13.DecryptResource13(202541776, 968529104, 1468737106)
        strQuery += ResourceDecoder13.DecryptResource13(877569494, 968529100, 1468737132)
        strQuery += ResourceDecoder13.DecryptResource13(299748267, 968529128, 1468737116)
        strQuery += ResourceDecoder13.DecryptResource13(1995189615, 968529044, 1468737148)
        strQuery += ResourceDecoder13.DecryptResource13(1000545963, 968529064, 1468737092)
        strQuery += ResourceDecoder13.DecryptResource13(1720301911, 968528990, 1468737142)

        ' The user's text is trimmed and upper-cased, and each apostrophe is doubled. For example,
        ' "o'brien " becomes "O''BRIEN", which is the usual doubling for text placed inside a
        ' single-quoted SQL literal. intIdHorarioMaestro and gl_Ad.idUsuario are added through
        ' their default string conversion with no escaping.
        strQuery += ResourceDecoder13.DecryptResource13(1806420057, 968528994, 1468737108) & Me.txtHorario.Text.Trim.ToUpper.Replace("'", "''") & ResourceDecoder13.DecryptResource13(1449470245, 968528906, 1468737104) & Me.intIdHorarioMaestro & ResourceDecoder13.DecryptResource13(868114590, 968529358, 1468737092) & gl_Ad.idUsuario & ResourceDecoder13.DecryptResource13(23270936, 968529392, 1468737138)

        strQuery += ResourceDecoder13.DecryptResource13(1059932524, 968529402, 1468737138)
        strQuery += ResourceDecoder13.DecryptResource13(2078398363, 968529286, 1468737116)
        strQuery += ResourceDecoder13.DecryptResource13(1424733670, 968529290, 1468737140)
        ' The same intIdHorarioMaestro value is appended after each of the groups that follow, so
        ' every group refers to one record. It is read from the form field at each append.
        strQuery += ResourceDecoder13.DecryptResource13(901114688, 968529234, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(1057184938, 968529246, 1468737148)

        strQuery += ResourceDecoder13.DecryptResource13(413136475, 968529168, 1468737090)
        strQuery += ResourceDecoder13.DecryptResource13(1466259906, 968529180, 1468737148)
        strQuery += ResourceDecoder13.DecryptResource13(2132001586, 968529622, 1468737090)
        strQuery += ResourceDecoder13.DecryptResource13(2053366615, 968529586, 1468737052)
        strQuery += ResourceDecoder13.DecryptResource13(1410963401, 968529494, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(1869422427, 968529498, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(52967120, 968529506, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(1674677388, 968529518, 1468737148)

        ' ObtenerDetalleDeHorariosPH receives a decoded fragment as its argument, and its returned
        ' text is spliced in here between the surrounding groups. Any change to what that method
        ' returns alters the middle of the command.
        strQuery += ObtenerDetalleDeHorariosPH(ResourceDecoder13.DecryptResource13(1465861196, 968529426, 1468737140))

        ' Each group from here on follows the same pattern: several fragments, then
        ' intIdHorarioMaestro, then a closing fragment. The groups differ only in their decoded
        ' fragments, so a new group can copy this shape.
        strQuery += ResourceDecoder13.DecryptResource13(1568525207, 968529438, 1468737148)
        strQuery += ResourceDecoder13.DecryptResource13(1951910743, 968529872, 1468737090)
        strQuery += ResourceDecoder13.DecryptResource13(803661259, 968529908, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(766016781, 968529912, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(1215270514, 968529792, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(348946783, 968529804, 1468737148)

        strQuery += ResourceDecoder13.DecryptResource13(1062998605, 968529736, 1468737084)
        strQuery += ResourceDecoder13.DecryptResource13(2092052292, 968529678, 1468737094)
        strQuery += ResourceDecoder13.DecryptResource13(1388106007, 968529714, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(393557156, 968550618, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(510873096, 968550594, 1468737136)

        ' This group has more leading fragments than its neighbours, but it still ends with
        ' intIdHorarioMaestro and a closing fragment.
        strQuery += ResourceDecoder13.DecryptResource13(1791652497, 968550630, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(454880741, 968550626, 1468737148)
        strQuery += ResourceDecoder13.DecryptResource13(1029629084, 968550568, 1468737086)
        strQuery += ResourceDecoder13.DecryptResource13(1648041544, 968550476, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(683390089, 968550512, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(301953293, 968550424, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(1448540973, 968550404, 1468737148)

        strQuery += ResourceDecoder13.DecryptResource13(410323251, 968550854, 1468737082)
        strQuery += ResourceDecoder13.DecryptResource13(582766113, 968550906, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(1105636359, 968550894, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(419129873, 968550838, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(801596424, 968550834, 1468737148)

        strQuery += ResourceDecoder13.DecryptResource13(126212239, 968550780, 1468737082)
        strQuery += ResourceDecoder13.DecryptResource13(1734739618, 968550672, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(1928532377, 968550660, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(1997666419, 968550700, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(362490725, 968550698, 1468737150)

        strQuery += ResourceDecoder13.DecryptResource13(1442382759, 968551146, 1468737080)
        strQuery += ResourceDecoder13.DecryptResource13(385809568, 968551054, 1468737124)
        strQuery += ResourceDecoder13.DecryptResource13(578908201, 968551090, 1468737140)
        strQuery += ResourceDecoder13.DecryptResource13(1230721465, 968551002, 1468737104) & Me.intIdHorarioMaestro
        strQuery += ResourceDecoder13.DecryptResource13(2085592840, 968550982, 1468737148)

        ' This closing run of fragments contains no form or session values, so it adds the same
        ' text on every call.
        strQuery += ResourceDecoder13.DecryptResource13(1311191281, 968551396, 1468737254)
        strQuery += ResourceDecoder13.DecryptResource13(1366395564, 968551392, 1468737148)
        strQuery += ResourceDecoder13.DecryptResource13(2022814804, 968551304, 1468737104)
        strQuery += ResourceDecoder13.DecryptResource13(1820259969, 968551352, 1468737128)
        strQuery += ResourceDecoder13.DecryptResource13(1583202823, 968551248, 1468737120)
        strQuery += ResourceDecoder13.DecryptResource13(1267117490, 968551290, 1468737106)
        strQuery += ResourceDecoder13.DecryptResource13(1862201714, 968551182, 1468737108)
        strQuery += ResourceDecoder13.DecryptResource13(116055450, 968551226, 1468737132)
        strQuery += ResourceDecoder13.DecryptResource13(601456339, 968551652, 1468737082)

        ' This is the only place the return value is replaced. If the text box is empty, the
        ' schedule text contributes an empty string, and the command is still built and returned.
        UPDATE_HorarioPorHoras = strQuery

    End Function


End Class
End Namespace
