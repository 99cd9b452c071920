Namespace TalviVan
Partial Public Class FrmConfiguraExportacionIncidencias

    ''' <summary>
    ''' Click of a file item of tsbArchivos: the item's Tag holds the full path. The file becomes
    ''' the one tsbGrabar writes back, and each box gets the text found between the same opening
    ''' and closing markers that ObtenerTextoParaGuardar writes around it. A box whose markers are
    ''' not in the file is left empty.
    ''' </summary>
    Private Sub abrirArchivo(ByVal sender As Object, ByVal e As EventArgs)
        Try
            rutaarchivo = CStr(CType(sender, ToolStripItem).Tag)
            Dim texto As String = System.IO.File.ReadAllText(rutaarchivo, System.Text.Encoding.Default)

            txtTitulo.Text = TextoEntreMarcas(texto, ResourceStringDecoder82.Decode(1299832876, 166141460, 1226422040), ResourceStringDecoder82.Decode(469671844, 166141446, 1226422042))
            txtEncabezado.Text = TextoEntreMarcas(texto, ResourceStringDecoder82.Decode(2086953124, 166141502, 1226422032), ResourceStringDecoder82.Decode(1254615957, 166141520, 1226422034))
            txtCuerpo.Text = TextoEntreMarcas(texto, ResourceStringDecoder82.Decode(1619323323, 166141504, 1226422040), ResourceStringDecoder82.Decode(1331403169, 166141554, 1226422042))
            txtPie.Text = TextoEntreMarcas(texto, ResourceStringDecoder82.Decode(2147111766, 166141540, 1226422018), ResourceStringDecoder82.Decode(1490744928, 166141544, 1226422020))
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "abrirArchivo")
        End Try
    End Sub

    Private Shared Function TextoEntreMarcas(ByVal pTexto As String, ByVal pInicio As String, ByVal pFin As String) As String
        Dim inicio As Integer = pTexto.IndexOf(pInicio, StringComparison.Ordinal)
        If inicio < 0 Then Return String.Empty
        inicio += pInicio.Length
        Dim fin As Integer = pTexto.IndexOf(pFin, inicio, StringComparison.Ordinal)
        If fin < 0 Then Return String.Empty
        Return pTexto.Substring(inicio, fin - inicio).Trim
    End Function

End Class
End Namespace
