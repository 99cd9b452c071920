' Helpers for a Windows Forms app that strip Spanish acute accents from text, show
' payroll-incident warning boxes, make a right-clicked grid cell current, and open, download or
' read JSON from web addresses. EliminarAcentos finds each accented vowel with a regex and hands
' it to QuitarAcento, which maps it by position between two parallel strings. The web helpers
' share no state, and each call builds its own Process, dialog or WebClient.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace TalviVan
Partial Module modFunciones

    ''' <summary>
    ''' Only the ten acute vowels are replaced, and ñ, ü and other marks stay as they are, so
    ''' "Nómina Ángel" becomes "Nomina Angel".
    ''' </summary>
    Function EliminarAcentos(ByVal texto As String) As String
        Dim reemplazo As New Regex("[áéíóúÁÉÍÓÚ]")
        Return reemplazo.Replace(texto, New MatchEvaluator(Function(coincidencia As Match) QuitarAcento(coincidencia.Value)))
    End Function

    Public Function QuitarAcento(ByVal caracter As String) As String
        Dim acentos As String = "áéíóúÁÉÍÓÚ"
        Dim sinacentos As String = "aeiouAEIOU"
        ' Both strings must keep the same order and length, because the index found in acentos
        ' picks the letter in sinacentos: "É" is at index 6 in both, giving "E". Any character not
        ' in the list comes back unchanged.
        Dim indice As Integer = acentos.IndexOf(caracter)
        If indice < 0 Then Return caracter
        Return sinacentos.Chars(indice)
    End Function

    ''' <summary>
    ''' Nothing is shown unless contador is positive, while contador_Nominas is the figure printed.
    ''' Only non-zero counts are added, so calculadas 2 and manuales 0 ends the text with " 2
    ''' incidencia(s) de nomina, ". With no return type declared, the function returns Nothing.
    ''' </summary>
    Public Function Mensaje_Advertencia_IncidenciasNominas_Detectadas(ByVal contador_Nominas As Integer, contador As Integer, calculadas As Integer, manuales As Integer)


        If contador > 0 Then

            Dim Mensaje As String = "Se detectaron: " + Convert.ToString(contador_Nominas) + " nóminas en las que fueron ingresadas incidencias"


            If calculadas > 0 Or manuales > 0 Or (calculadas > 0 And manuales > 0) Then
                Mensaje = Mensaje + " con los siguientes detalles: "
                If calculadas > 0 Then
                    Mensaje += " " + Convert.ToString(calculadas) + " incidencia(s) de nomina, "
                End If
                If manuales > 0 Then
                    Mensaje += " " + Convert.ToString(manuales) + " incidencia(s) manuales"
                End If
            End If

            MsgBox(Mensaje, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "NOTA")
        End If

    End Function

    ''' <summary>
    ''' The critical box appears only for a positive count, and zero or negative values show
    ''' nothing.
    ''' </summary>
    Public Function Mensaje_Advertencia_IncidenciasNomias_Eliminadas(ByVal IncidenciasEliminadas As Integer)

        If IncidenciasEliminadas > 0 Then
            MsgBox(Convert.ToString(IncidenciasEliminadas) + ", incidencias de nómina fueron eliminadas porque se ingresaron manualmente para el colaborador", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NOTA")
        End If

    End Function

    ''' <summary>
    ''' Only a right click over a data cell moves CurrentCell. Clicks on headers or empty grid area
    ''' leave the current cell as it was.
    ''' </summary>
    Public Sub SeleccionaClikDerecho(ByVal sender As Object, ByVal e As MouseEventArgs, pDataGridView As DataGridView)
        'si se presiono el boton derecho del mouse
        If e.Button = Windows.Forms.MouseButtons.Right Then
            With pDataGridView
                Dim infoClic As DataGridView.HitTestInfo = .HitTest(e.X, e.Y)
                If infoClic.Type = DataGridViewHitTestType.Cell Then
                    .CurrentCell = .Rows(infoClic.RowIndex).Cells(infoClic.ColumnIndex)
                End If
            End With
        End If

    End Sub

#Region "FUNCIONES PARA IMPORTAR ARCHIVOS DESDE INTERNET"
    'MUESTRA EL ARCHIVO URL, PDF, WORD, EXCEL ETC CON EL BUSCADOR
    Public Sub MostrarConBuscador_Url(ByVal url As String)
        Dim proceso As Process = New Process()
        ' The URL or path is handed to Process.Start as the file name. The call returns without
        ' waiting for the started program.
        proceso.StartInfo.FileName = url
        proceso.Start()
    End Sub

    ' FUNCION PARA DESCARGAR ARCHIVOS PDF, WORD, EXCEL ETC MEDIANTE EL EXPLORADOR
    Public Sub DescargarArchivo_Url(ByVal url As String)

        Dim dialogo As New FolderBrowserDialog()

        Dim carpetaInicial As String = Application.StartupPath

        dialogo = New FolderBrowserDialog()
        dialogo.Description = "Seleccione la carpeta donde desea guardar el archivo"
        ' Browsing starts in the application's own folder.
        dialogo.SelectedPath = carpetaInicial

        If dialogo.ShowDialog() = DialogResult.OK Then
            Dim carpetaDestino As String = dialogo.SelectedPath
            ' The saved name is the last non-empty segment of the URL path (or the host when the path
            ' has none), and a file with the same name in that folder is overwritten.
            Dim direccion As New Uri(url)
            Dim nombreArchivo As String = Path.GetFileName(direccion.LocalPath.TrimEnd("/"c))
            If String.IsNullOrEmpty(nombreArchivo) Then nombreArchivo = direccion.Host
            Dim rutaGuardado As String = Path.Combine(carpetaDestino, nombreArchivo)

            ' Descargar el archivo
            Using clienteWeb As New Net.WebClient()
                ' The download blocks the caller. A network or write error is not caught here and
                ' propagates out of this method.
                clienteWeb.DownloadFile(url, rutaGuardado)
            End Using

            MsgBox("El archivo ha sido guardado en: " + rutaGuardado, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "AVISO")
            ' Explorer opens on the destination folder only after the message box is closed.
            Process.Start("explorer.exe", carpetaDestino)
        Else
            MsgBox("No se seleccionó ninguna carpeta", MsgBoxStyle.Exclamation, "AVISO")
        End If

    End Sub

    ''' <summary>
    ''' The page is downloaded as text, parsed as a JSON object, and the value at path clave is
    ''' returned as text. For example, clave "datos.version" reads that nested property. A missing
    ''' path or any caught error gives Nothing, with a line written to the console.
    ''' </summary>
    Function ObtenerValorJson_WEB(url As String, clave As String) As String
        Try

            Using client As New Net.WebClient()

                Dim json As JObject = JObject.Parse(client.DownloadString(url))

                Dim solicitado As JToken = json.SelectToken(clave)

                If solicitado IsNot Nothing Then
                    ' Retorna el valor de la clave solicitada
                    Return solicitado.ToString()
                Else
                    Console.WriteLine($"Clave '{clave}' no encontrada en el JSON.")
                    Return Nothing
                End If

            End Using

        Catch ex As Net.WebException
            Console.WriteLine($"Error web: {ex.Message}")
        Catch ex As JsonReaderException
            Console.WriteLine($"Error al parsear JSON: {ex.Message}")
        Catch ex As Exception
            Console.WriteLine($"Error inesperado: {ex.Message}")
        End Try

        ' This line is reached only after one of the catch blocks has run.
        Return Nothing
    End Function

#End Region

End Module
End Namespace
