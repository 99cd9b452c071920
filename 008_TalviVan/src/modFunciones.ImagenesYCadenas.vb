' Helpers for the TalviVan forms, in four groups: copying incident hours from an events grid into
' the current row of an interface grid, resetting a saved flag in a DataTable, string and image
' conversions, and application setup (the web page window, the application name and a registry
' value). ReflejarIncidenciasActivasEnLaInterfaz, ModificarElCampo_Grabado, ClearMemory and
' My_REGEDIT catch every exception and pass it to LanzarFormaDeExcepciones with a context label
' rather than rethrowing. The image helpers instead return Nothing or rethrow. The only state kept
' between calls is _webPageForm, which PaginaWeb uses.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Runtime.ExceptionServices
Imports System.Security
Imports System.Drawing.Imaging

Imports ExcelDataReader
Imports System.Management
Imports System.Data.SqlClient

Namespace TalviVan
Partial Module modFunciones

    ''' <summary>
    ''' Keeps the single web page window that PaginaWeb reuses; a new one is created only when this
    ''' is Nothing or the window has been disposed.
    ''' </summary>
    Private _webPageForm As FrmPaginaWeb

    ''' <summary>
    ''' Writes the hours of each "entering" incident into the interface grid's current row, in the
    ''' column for that incident's date.
    ''' </summary>
    Public Sub ReflejarIncidenciasActivasEnLaInterfaz(pDgvInterfaz As DataGridView, pDgvIncidenciasSegunEventos As DataGridView)
        Try
            Dim lFechaDeLaFila As String = String.Empty
            Dim lTextoIncidencia As String = String.Empty
            Dim lFechaAnterior As String = String.Empty
            Dim lFechaIncidencia As Date

            'Ahora leeremos todas las incidencias activas que tagga el otro dgv para hacerlas reflejar en la interfaz
            For Each lFilaIncidenciasSegunEventos In pDgvIncidenciasSegunEventos.Rows

                ' The date text serves two purposes: it is parsed as a date, and it is also part
                ' of the target column name, so it must match the interface grid's header exactly.
                lFechaDeLaFila = pDgvIncidenciasSegunEventos.Item(cDGV_IncidenciasSegunEventos.Columna_fecha, lFilaIncidenciasSegunEventos.Index).Value

                ' The cell is cleared only when the date differs from the previous row's date, so
                ' incidents must arrive grouped by date. If a date reappears later, its cell is
                ' cleared again and the earlier hours are lost.
                If lFechaAnterior <> lFechaDeLaFila Then

                    lFechaIncidencia = Convert.ToDateTime(lFechaDeLaFila)

                    ' The column key is the upper-cased abbreviated weekday, a newline, and then
                    ' the date text. "ddd" follows the current culture, so it must use the same
                    ' culture that built the headers.
                    pDgvInterfaz.Item(Format(lFechaIncidencia, "ddd").ToUpper & System.Environment.NewLine & lFechaDeLaFila, pDgvInterfaz.CurrentRow.Index).Value = String.Empty
                    lFechaAnterior = lFechaDeLaFila
                End If

                ' Only incidents of the entering type add text. Other types can still clear a cell
                ' through the date-change step above.
                If pDgvIncidenciasSegunEventos.Item(cDGV_IncidenciasSegunEventos.Columna_tipoIncidencia_Texto, lFilaIncidenciasSegunEventos.Index).Value = cIncidencia_Entrando Then

                    lTextoIncidencia = pDgvIncidenciasSegunEventos.Item(cDGV_IncidenciasSegunEventos.Columna_Hora, lFilaIncidenciasSegunEventos.Index).Value

                    lFechaIncidencia = Convert.ToDateTime(lFechaDeLaFila)

                    If pDgvInterfaz.Item(Format(lFechaIncidencia, "ddd").ToUpper & System.Environment.NewLine & lFechaDeLaFila, pDgvInterfaz.CurrentRow.Index).Value.ToString.Length > 0 Then lTextoIncidencia = "  " & lTextoIncidencia

                    ' An incident still awaiting justification switches the whole cell to 8-point
                    ' regular sans-serif. The cell keeps this style for every hour written into
                    ' it.
                    If pDgvIncidenciasSegunEventos.Item(cDGV_IncidenciasSegunEventos.Columna_justificacion, lFilaIncidenciasSegunEventos.Index).Value = cPorJustificar Then
                        lFechaIncidencia = Convert.ToDateTime(lFechaDeLaFila)
                        pDgvInterfaz.Item(Format(lFechaIncidencia, "ddd").ToUpper & System.Environment.NewLine & lFechaDeLaFila, pDgvInterfaz.CurrentRow.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
                    End If

                    With pDgvInterfaz.Item(Format(lFechaIncidencia, "ddd").ToUpper & System.Environment.NewLine & lFechaDeLaFila, pDgvInterfaz.CurrentRow.Index)
                        ' Hours are appended to whatever the cell already holds, so several
                        ' entries on one date build up in a single cell.
                        .Value += lTextoIncidencia.Trim
                    End With

                End If
            Next
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "modFunciones: Función 'ReflejarIncidenciasActivasEnLaInterfaz'")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the saved-flag column to the "no" value on every row of the table. Only rows whose
    ''' value differs are edited, and each one goes through BeginEdit/EndEdit.
    ''' </summary>
    Public Sub ModificarElCampo_Grabado(pDtTodasIncidencias As DataTable, pDgvInterfaz As DataGridView)
        Try
            For Each lFilaIncidenciasSegunEventos As DataRow In pDtTodasIncidencias.Rows
                If lFilaIncidenciasSegunEventos.Item(cDT_TodasLasIncidencias.Columna_Grabado) <> cParametro_No Then
                    lFilaIncidenciasSegunEventos.BeginEdit()
                    lFilaIncidenciasSegunEventos.Item(cDT_TodasLasIncidencias.Columna_Grabado) = cParametro_No
                    lFilaIncidenciasSegunEventos.EndEdit()
                End If
            Next

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "modFunciones: Procedimiento 'ModificarElCampoGrabado'")
        End Try
    End Sub
    ''' <summary>
    ''' With -1 for both sizes, Windows trims the process working set as far as it can. The trimmed
    ''' pages are faulted back in when they are next used.
    ''' </summary>
    Public Sub ClearMemory()
        Try
            SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)
        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Registro: modFunciones Función 'ClearMemory'")
        End Try

    End Sub

    ''' <summary>
    ''' Splits the text into single characters and reverses them, either all of them or only pCount
    ''' items starting at the zero-based pIndex. Example: "abcde" with pIndex 1 and pCount 3 gives
    ''' "adcbe".
    ''' </summary>
    Public Function StringReversa(ByVal pCadena As String, Optional pIndex As Integer = -1, Optional pCount As Integer = -1) As String
        StringReversa = String.Empty

        Dim lCadena As ArrayList = New ArrayList

        ' Empty input returns an empty string. Nothing input throws here, because Length is read
        ' before any check.
        If pCadena.Length = 0 Then Exit Function

        For i As Integer = 1 To pCadena.Length
            lCadena.Add(Mid(pCadena, i, 1))
        Next

        If pIndex = -1 Then
            lCadena.Reverse()
        Else
            ' If pIndex is given and pCount is left at -1, or the range goes past the end,
            ' ArrayList.Reverse throws ArgumentOutOfRangeException.
            lCadena.Reverse(pIndex, pCount)
        End If

        Dim lCadenaInvertida As String = String.Empty

        For i As Integer = 0 To lCadena.Count - 1
            lCadenaInvertida += lCadena.Item(i)
        Next

        Return lCadenaInvertida

    End Function

    ''' <summary>
    ''' Replaces each digit with the letter shown for it. Characters that are not digits match no
    ''' case and are dropped, so "12a" becomes "lr".
    ''' </summary>
    Public Function stringNtoL(ByVal pCadena As String) As String
        Dim lCadenaLocal As String = String.Empty

        For i As Integer = 1 To pCadena.Length
            Select Case Mid(pCadena, i, 1)
                Case "1"
                    lCadenaLocal += "l"
                Case "2"
                    lCadenaLocal += "r"
                Case "3"
                    lCadenaLocal += "b"
                Case "4"
                    lCadenaLocal += "c"
                Case "5"
                    lCadenaLocal += "d"
                Case "6"
                    lCadenaLocal += "y"
                Case "7"
                    lCadenaLocal += "f"
                Case "8"
                    lCadenaLocal += "g"
                Case "9"
                    lCadenaLocal += "h"
                Case "0"
                    lCadenaLocal += "i"
            End Select
        Next

        stringNtoL = lCadenaLocal

    End Function

    ''' <summary>
    ''' Each character is lowercased and matched on its character code. Visual Basic cases never
    ''' fall through, so the first eight cases with empty bodies drop their characters rather than
    ''' sharing the "1" result. Characters with no case are dropped as well.
    ''' </summary>
    Public Function stringLtoN(ByVal pCadena As String) As String
        Dim lCadenaLocal As String = String.Empty

        For i As Integer = 1 To pCadena.Length
            Select Case Asc(Mid(pCadena, i, 1).ToLower)
                Case 101
                Case 111
                Case 112
                Case 114
                Case 115
                Case 118
                Case 121
                Case 117
                    lCadenaLocal += "1"
                Case 110
                    lCadenaLocal += "2"
                Case 102
                    lCadenaLocal += "3"
                Case 120
                    lCadenaLocal += "4"
                Case 119
                    lCadenaLocal += "5"
                Case 100
                    lCadenaLocal += "6"
                Case 116
                    lCadenaLocal += "7"

                Case 107
                    lCadenaLocal += "8"
                Case 113
                    lCadenaLocal += "9"
                Case 122
                    lCadenaLocal += "0"
                Case 103
                    lCadenaLocal += "."
            End Select
        Next

        stringLtoN = lCadenaLocal

    End Function

    ''' <summary>
    ''' Converts an image to PNG bytes by saving it to a temporary file and reading the file back.
    ''' The temporary file is deleted on both the success path and the failure path.
    ''' </summary>
    Public Function ImagenHaciaBytes(ByVal img As Image) As Byte()
        ' Byte per una imatge:
        Dim lRuta As String = Path.GetTempFileName
        Dim lImagen As FileStream = New FileStream(lRuta, FileMode.OpenOrCreate, FileAccess.ReadWrite)
        Try
            img.Save(lImagen, ImageFormat.Png)
            lImagen.Position = 0
        Catch ex As Exception
            lImagen.Close()
            File.Delete(lRuta)
            ' If the save fails, the stream is closed and the file deleted before the original
            ' exception is rethrown with its stack intact.
            Throw
        End Try
        ' Ahora leemos el contenido del archivo
        Dim longArch As Integer = CInt(lImagen.Length)
        ' The array is sized to the file length that the PNG save produced. CInt overflows for
        ' files of 2 GB or more.
        Dim imageBytes(longArch - 1) As Byte
        lImagen.Read(imageBytes, 0, longArch)
        lImagen.Close()
        File.Delete(lRuta)
        ' Ok, hemos hecho el trabajo
        Return imageBytes
    End Function
    ''' <summary>
    ''' Returns Nothing for Nothing input and also for bytes that GDI+ cannot read as an image,
    ''' because the constructor's exception is swallowed. The MemoryStream is left open because a
    ''' Bitmap built from a stream needs that stream for its whole lifetime.
    ''' </summary>
    Public Function BytesHaciaImagen(ByVal bytes As Byte()) As System.Drawing.Image
        If IsNothing(bytes) Then Return Nothing

        ' Obtenemos el conjunto de bytes desde la base de datos
        Dim memStream As MemoryStream = New MemoryStream(bytes)

        ' Creamos una bitmap desde el conjunto de bytes
        Dim bmp As Bitmap = Nothing
        Try
            bmp = New Bitmap(memStream)
        Catch ex As Exception

        End Try

        ' Assignamos el bitmap a la imagen y... ¡ya lo tenemos !
        Return bmp
    End Function

    ''' <summary>
    ''' Reads only the first row of the table. An empty table makes Rows(0) throw
    ''' IndexOutOfRangeException. A null field gives Nothing; otherwise the value must be a byte
    ''' array for BytesHaciaImagen.
    ''' </summary>
    Public Function ExtraeImagen(ByVal pDataTable As DataTable, ByVal pCampo As String) As Image
        ExtraeImagen = Nothing
        Dim lFila As DataRow = pDataTable.Rows(0)

        If lFila.IsNull(pCampo) Then
            ExtraeImagen = Nothing
        Else
            ExtraeImagen = BytesHaciaImagen(lFila.Item(pCampo))
        End If
    End Function

    ''' <summary>
    ''' Height comes before width in the parameter list, so RedimensionarImagen(img, 100, 200)
    ''' returns an image 200 wide and 100 high. Any failure is swallowed, and the function then
    ''' returns Nothing.
    ''' </summary>
    Public Function RedimensionarImagen(pImagen As Image, ByVal pAltura As Integer, pAnchura As Integer) As Image
        Try
            Dim imageResized As Bitmap = New Bitmap(pImagen, pAnchura, pAltura)
            Dim g As Graphics = Graphics.FromImage(imageResized)

            'Interpolation method
            g.InterpolationMode = InterpolationMode.HighQualityBilinear

            ' The Bitmap constructor has already scaled the image. This draw paints over it again
            ' using bilinear interpolation.
            g.DrawImage(pImagen, 0, 0, pAnchura, pAltura)
            g.Dispose()

            RedimensionarImagen = imageResized
        Catch ex As Exception
        End Try
        Return RedimensionarImagen
    End Function

    Public Sub LanzaFormaAyuda(ByVal pForm As Form)
        My.Application.DoEvents()
        Dim lManualUsuario As String = String.Empty
        ' The listed form names leave the manual name empty. Any other form uses its own name.
        Select Case pForm.Name.ToString
            Case "FrmAsociacionSociedadDocumentoSwitch"
            Case "FrmBuscarDocumentoAntiguoSage"
            Case "FrmDatosDocumentos_SWITCH"
            Case "FrmInterfaceConta_CONF_Text"
            Case "FrmSagequery_Mail_SWITCH"
            Case "FrmAsociacionSociedadDocumentoSwitch"
            Case "FrmInterfaceConta_Switch_new"
            Case "FrmInterfaceConta_Switch"
            Case "FrmInterfaceConta_Conf_UsoDocs"

            Case Else
                lManualUsuario = pForm.Name.ToString
        End Select

        File.Exists(My.Application.Info.DirectoryPath & "\Manual\")
    End Sub

    Public Sub PaginaWeb(ByVal pTitulo As String, ByVal pURL As String)
        My.Application.DoEvents()

        ' An existing, live window is only brought to the front.
        If _webPageForm Is Nothing OrElse _webPageForm.IsDisposed Then
            _webPageForm = New FrmPaginaWeb
        Else
            _webPageForm.BringToFront()
        End If

        ' Only a window whose handle has not been created yet (in practice one created just above)
        ' gets a title, a URL and Show. An open window keeps its earlier page even if a different
        ' pURL is passed.
        If _webPageForm.IsHandleCreated = False Then
            If Not _webPageForm Is Nothing AndAlso Not _webPageForm.IsDisposed Then
                _webPageForm.IniciarForma(pTitulo, pURL)
                _webPageForm.Show()
            End If
        End If

    End Sub
    ''' <summary>
    ''' If the assembly title differs from a fixed literal, the title is returned. Otherwise the
    ''' assembly name without its extension is returned.
    ''' </summary>
    Public Function NombreAplicacion() As String
        Dim lAppNAME As String = "SISCOSTOR"

        If My.Application.Info.Title <> "SISCOSTOR" Then
            lAppNAME = My.Application.Info.Title
        Else
            lAppNAME = Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        NombreAplicacion = lAppNAME
    End Function
    ''' <summary>
    ''' Makes sure the machine-wide default database value exists under the application's registry
    ''' key. Writing under HKEY_LOCAL_MACHINE needs administrative rights; otherwise the exception
    ''' goes to LanzarFormaDeExcepciones.
    ''' </summary>
    Public Sub My_REGEDIT()
        Try
            Dim REG_Aplicacion$ = "HKEY_LOCAL_MACHINE\SOFTWARE\PELVIBEX SL\TALVIVAN"
            Dim REG_Area$ = "APLICACION"
            Dim REG_AreaX64$ = "APLICACION_X64"
            Dim REG_Clave$ = "BBDD_ORIGEN_DEFECTO"
            Dim REG_Apli_BBDD$ = String.Empty

            REG_Apli_BBDD = My.Computer.Registry.GetValue(REG_Aplicacion, REG_Clave, Nothing)
            ' In Visual Basic, comparing a string with Nothing is also true for an empty string,
            ' so an empty stored value is treated the same as a missing one.
            If REG_Apli_BBDD = Nothing Then
                My.Computer.Registry.SetValue(REG_Aplicacion, REG_Clave, cTempo_BD_TEMPO_MANTENIMIENTO)
                REG_Apli_BBDD = My.Computer.Registry.GetValue(REG_Aplicacion, REG_Area, Nothing)
                My.Computer.Registry.SetValue(REG_Aplicacion, REG_Clave, REG_Apli_BBDD)
            ElseIf REG_Apli_BBDD = My.Computer.Registry.GetValue(REG_Aplicacion, REG_Clave, Nothing) Then
                ' When the stored default equals the value under the "APLICACION" name, it is
                ' replaced with the value under the "APLICACION_X64" name.
                If REG_Apli_BBDD = My.Computer.Registry.GetValue(REG_Aplicacion, REG_Area, Nothing) Then
                    REG_Apli_BBDD = My.Computer.Registry.GetValue(REG_Aplicacion, REG_AreaX64, Nothing)
                    My.Computer.Registry.SetValue(REG_Aplicacion, REG_Clave, REG_Apli_BBDD)
                End If

                MsgBox(cTempo_BD_TEMPO_MANTENIMIENTO)
            End If

        Catch ex As Exception
            LanzarFormaDeExcepciones(ex, "Función 'My_REGEDIT'")
        End Try
    End Sub

End Module
End Namespace
