' Fills six combo boxes on the form with fixed entry lists. cmbDiaEntradaTurno, cmbDiaSalidaTurno,
' cmbDiaEntradaComida and cmbDiaSalidaComida each get seven entries, and cmbAplicaComida and
' cmbAplicaTurno each get two. Every entry's text comes from a ResourceStringDecoder52.Decode call
' with three integer arguments. Each list follows the same steps: it is cleared, then filled, then
' given a default selection.
Namespace TalviVan
Partial Public Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method can run more than once. Each combo's Items.Clear runs before its Adds, so calling
    ''' it again rebuilds the lists instead of appending duplicate entries.
    ''' </summary>
    Public Sub InicializarCombos()

        '''''''''''''''Días'''''''''''''''
        'Inicio Turno
        cmbDiaEntradaTurno.Items.Clear()
        ' The order of these seven calls sets each entry's list position, and SelectedIndex below
        ' refers to those positions.
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(1513104357, 458371729, 1887239679))
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(785673446, 458371741, 1887239673))
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(1587651720, 458371827, 1887239655))
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(445381255, 458371839, 1887239673))
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(1870220952, 458371817, 1887239675))
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(245137633, 458371797, 1887239673))
        cmbDiaEntradaTurno.Items.Add(ResourceStringDecoder52.Decode(1613510302, 458371783, 1887239675))
        ' This must come after the Adds, because setting index 0 on an empty ComboBox throws
        ' ArgumentOutOfRangeException.
        cmbDiaEntradaTurno.SelectedIndex = 0
        'Fin Turno
        cmbDiaSalidaTurno.Items.Clear()
        ' This list follows the same seven-entry pattern, but each entry has its own Decode
        ' arguments, so changing one list's calls leaves the other lists unchanged.
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(1906873929, 458371789, 1887239679))
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(1640942862, 458371641, 1887239673))
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(130905907, 458371631, 1887239655))
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(1402775787, 458371611, 1887239673))
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(1209298178, 458371589, 1887239675))
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(661185902, 458371697, 1887239673))
        cmbDiaSalidaTurno.Items.Add(ResourceStringDecoder52.Decode(1331972351, 458371683, 1887239675))
        cmbDiaSalidaTurno.SelectedIndex = 0
        'Inicio Comida
        cmbDiaEntradaComida.Items.Clear()
        ' Each of these lists is independent, so adding or removing an entry changes only this
        ' combo's item count.
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(1852132373, 458371689, 1887239679))
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(1539432586, 458371669, 1887239673))
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(221605592, 458371659, 1887239655))
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(1671081740, 458371511, 1887239673))
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(1367805058, 458371489, 1887239675))
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(1884850191, 458371501, 1887239673))
        cmbDiaEntradaComida.Items.Add(ResourceStringDecoder52.Decode(1188217909, 458371487, 1887239675))
        cmbDiaEntradaComida.SelectedIndex = 0
        'Fin Comida
        cmbDiaSalidaComida.Items.Clear()
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(1200168123, 458371461, 1887239679))
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(773977019, 458371569, 1887239673))
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(1533982512, 458371559, 1887239655))
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(932659315, 458371539, 1887239673))
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(252617925, 458371549, 1887239675))
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(1475818639, 458371529, 1887239673))
        cmbDiaSalidaComida.Items.Add(ResourceStringDecoder52.Decode(633928740, 458371387, 1887239675))
        cmbDiaSalidaComida.SelectedIndex = 0

        'Aplica
        cmbAplicaComida.Items.Clear()
        ' This combo has two entries. Its default is index 1, the second entry added, unlike
        ' cmbAplicaTurno below.
        cmbAplicaComida.Items.Add(ResourceStringDecoder52.Decode(1088591731, 458371391, 1887239665))
        cmbAplicaComida.Items.Add(ResourceStringDecoder52.Decode(474997494, 458371363, 1887239665))
        cmbAplicaComida.SelectedIndex = 1

        cmbAplicaTurno.Items.Clear()
        cmbAplicaTurno.Items.Add(ResourceStringDecoder52.Decode(1977561592, 458371367, 1887239665))
        cmbAplicaTurno.Items.Add(ResourceStringDecoder52.Decode(583945829, 458371371, 1887239665))
        ' Index 0 selects the first of the two entries just added. Any index of 2 or more would
        ' throw, because only two items exist.
        cmbAplicaTurno.SelectedIndex = 0
    End Sub

End Class
End Namespace
