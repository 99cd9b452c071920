' Describes one catalog by its name. The constructor picks the field count and the table
' identifier for that name, and callers then read TotalCampos and Tabla.
Imports ExcelDataReader
Imports Newtonsoft.Json
Imports System.Drawing.Drawing2D


Namespace TalviVan
Class Catalogo
    Sub New(ByVal pCatalogo As String)
        Nombre = pCatalogo
        ' Names are matched as exact strings. A name not listed here leaves TotalCampos at 0 and
        ' Tabla empty, so callers can test for zero to spot an unknown catalog.
        Select Case pCatalogo
            Case "Departamento"
                TotalCampos = 33
                Tabla = "07110i0<6}0105urt050>e0455770352<<0?0w0110<50?o0;60_n0i105"
            Case "TipoPeriodo"
                TotalCampos = 2
                Tabla = "ue23205574}07410103h0500912003_75"
            Case "Puesto"
                TotalCampos = 2
                Tabla = "}0?7686?7<0175<6D06<0<?968?00446710855<30<60816/30{03<5"
            Case "TipoHorario"
                TotalCampos = 2
                Tabla = "50172}03160301?3023<a<30351010716a160V:ss<>>07>?J7a77%s"
            Case "Area"
                TotalCampos = 2
                Tabla = "s1910{65531108210?<0465541b11440i2007110F:g>s78>>"
            ' This label is computed at run time rather than written as a literal. It is evaluated
            ' only when none of the earlier names matched.
            Case ResourceDecoder9.DecryptResource9(370189491, 8347862, 1822689812)
                TotalCampos = 2
                Tabla = ResourceDecoder9.DecryptResource9(1846875163, 8347658, 1822689832)
            Case "CentroCosto"
                TotalCampos = 5
                Tabla = "^1101o01?0?1273001040310406"
        End Select
    End Sub
    Public Property Nombre As String = String.Empty
    Public Property TotalCampos As Integer = 0
    Public Property Tabla As String = String.Empty
End Class

End Namespace
