' Builds one long text command for the schedule being edited on this form and hands it back to the
' caller without running it. Fixed fragments, each produced by ResourceStringDecoder52.Decode from
' its three numbers, are joined in a set order with a few live values: the schedule name typed in
' txtHorario, intIdHorarioMaestro, the current user's idUsuario and the text returned by
' ObtenerDetalleDeHorariosNL. The finished text is also kept in strUltimoScript, so the form holds
' the last text built.
Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads txtHorario, intIdHorarioMaestro and modVariables.gl_Ad when called, so those must be
    ''' set first; the result depends only on them, the fixed fragments and
    ''' ObtenerDetalleDeHorariosNL.
    ''' </summary>
    Public Function UPDATE_HorarioNormal() As String
        ' The body always ends in Return, so this loop runs exactly once and never repeats.
        While True
            ' Starts empty on each call, so text from an earlier call is never carried over; only
            ' strUltimoScript keeps the previous result.
            Dim _strScript As String = String.Empty
            Dim _strPrimary As String = String.Empty

            ' Fragment order matters: each Decode result is appended right after the previous one,
            ' and the live values only land in the right spots because of where they sit in this
            ' sequence.
            _strScript += ResourceStringDecoder52.Decode(1164358531, 458359997, 1887239649)
            _strScript += ResourceStringDecoder52.Decode(971520114, 458359943, 1887239635)
            _strScript += ResourceStringDecoder52.Decode(1393542933, 458360045, 1887239647)
            _strScript += ResourceStringDecoder52.Decode(1872168897, 458359813, 1887239597)
            _strScript += ResourceStringDecoder52.Decode(629500517, 458359733, 1887239589)
            _strScript += ResourceStringDecoder52.Decode(555270987, 458359793, 1887239625)
            _strScript += ResourceStringDecoder52.Decode(334830697, 458359779, 1887239675)
            ' The schedule name is trimmed, upper-cased and has every single quote doubled, which
            ' keeps an apostrophe typed by the user from closing a single-quoted literal around
            ' it. For example, " turno d'Ana " becomes "TURNO D''ANA". The master schedule id and
            ' the logged-in user's id follow, each between its own fixed fragments.
            _strScript += ResourceStringDecoder52.Decode(835168631, 458359759, 1887239641) & txtHorario.Text.Trim.ToUpper.Replace("'", "''") & ResourceStringDecoder52.Decode(1831537111, 458359575, 1887239645) & intIdHorarioMaestro & _
                ResourceStringDecoder52.Decode(1700445106, 458359635, 1887239625) & modVariables.gl_Ad.idUsuario & _
                ResourceStringDecoder52.Decode(1463308623, 458359641, 1887239679)
            _strScript += ResourceStringDecoder52.Decode(599656160, 458359623, 1887239679)
            _strScript += ResourceStringDecoder52.Decode(1489460740, 458359467, 1887239633)
            _strScript += ResourceStringDecoder52.Decode(277386795, 458359447, 1887239673)
            ' intIdHorarioMaestro is spliced in at nine places in all, here and on each later line
            ' that ends with it. Every one of them reads the same field during this call, so all
            ' the places get the same id.
            _strScript += ResourceStringDecoder52.Decode(1733015180, 458359551, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(832396651, 458359521, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(329577258, 458359355, 1887239619)
            _strScript += ResourceStringDecoder52.Decode(1776846693, 458359409, 1887239631)
            _strScript += ResourceStringDecoder52.Decode(2082523753, 458359419, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(801443892, 458359217, 1887239631)
            _strScript += ResourceStringDecoder52.Decode(606133876, 458359253, 1887239569)
            _strScript += ResourceStringDecoder52.Decode(1194995055, 458359089, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(1830910919, 458359101, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(794699010, 458359045, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(1623603152, 458359055, 1887239667)
            ' The detail text comes from ObtenerDetalleDeHorariosNL, which is given a fixed
            ' fragment as its argument, and is inserted whole between the fragments around it.
            ' Nothing here checks or escapes what it returns.
            _strScript += ObtenerDetalleDeHorariosNL(ResourceStringDecoder52.Decode(2085901275, 458359163, 1887239673))
            _strScript += ResourceStringDecoder52.Decode(1742253330, 458359165, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(718757164, 458358971, 1887239631)
            _strScript += ResourceStringDecoder52.Decode(1201455546, 458358935, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(20477829, 458358915, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(938760736, 458359019, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(1437596202, 458359021, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(1844754451, 458358801, 1887239601)
            _strScript += ResourceStringDecoder52.Decode(1975143799, 458358867, 1887239627)
            _strScript += ResourceStringDecoder52.Decode(579040893, 458358879, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(768759100, 458362791, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(1867938663, 458362799, 1887239677)
            _strScript += ResourceStringDecoder52.Decode(1952009815, 458362763, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(443215085, 458362765, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(898795806, 458362679, 1887239603)
            _strScript += ResourceStringDecoder52.Decode(437052229, 458362643, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(1408271834, 458362655, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(849105496, 458362727, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(68371950, 458362729, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(1748449667, 458362543, 1887239607)
            _strScript += ResourceStringDecoder52.Decode(497559755, 458362507, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(476627116, 458362615, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(2029464237, 458362591, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(101761411, 458362561, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(1073886961, 458362375, 1887239607)
            _strScript += ResourceStringDecoder52.Decode(364766915, 458362467, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(1091500398, 458362479, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(830243832, 458362295, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(1588958641, 458362297, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(453297076, 458362361, 1887239605)
            _strScript += ResourceStringDecoder52.Decode(1553585476, 458362325, 1887239657)
            _strScript += ResourceStringDecoder52.Decode(841655018, 458362305, 1887239673)
            _strScript += ResourceStringDecoder52.Decode(402026289, 458362153, 1887239645) & intIdHorarioMaestro
            _strScript += ResourceStringDecoder52.Decode(255894237, 458362131, 1887239667)
            ' The fragments from here to the end add no more live values; they only finish the
            ' text after the last id.
            _strScript += ResourceStringDecoder52.Decode(343944078, 458361997, 1887239531)
            _strScript += ResourceStringDecoder52.Decode(35371309, 458362103, 1887239667)
            _strScript += ResourceStringDecoder52.Decode(1116875882, 458362079, 1887239645)
            _strScript += ResourceStringDecoder52.Decode(942146454, 458362063, 1887239653)
            _strScript += ResourceStringDecoder52.Decode(1264027883, 458361895, 1887239661)
            _strScript += ResourceStringDecoder52.Decode(1457401060, 458361869, 1887239647)
            _strScript += ResourceStringDecoder52.Decode(350207895, 458361945, 1887239641)
            _strScript += ResourceStringDecoder52.Decode(351666807, 458361933, 1887239649)
            _strScript += ResourceStringDecoder52.Decode(29389421, 458361843, 1887239607)

            ' Keeps a copy of the result in a form-level field. The field is replaced on every
            ' call, so it always reflects the most recent build, not the first one.
            strUltimoScript = _strScript
            ' Only returns the text; whatever runs it must be done by the caller.
            Return _strScript
        End While
    End Function
End Class
End Namespace
