Namespace TalviVan
Partial Public Class GoogleMapHelper

    ''' <summary>
    ''' The map is shown in pWebView; pPuntos holds one marker per row, latitude then longitude.
    ''' The markers are kept as text in the invariant "." decimal form the page script reads.
    ''' </summary>
    Public Sub New(ByVal pWebView As Microsoft.Web.WebView2.WinForms.WebView2, ByVal pPuntos As Double(,))
        WV = pWebView
        POINTS = pPuntos
        POINTDATA = FormatLocationmark(pPuntos)
    End Sub

End Class
End Namespace
