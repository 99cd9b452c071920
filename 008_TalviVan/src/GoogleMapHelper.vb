' Shows map markers in a WebView2 control by generating an HTML page on disk. loadMap asks
' CreateMapFile for a file path and then navigates WV to that file. CreateMapFile reads the HTML
' template embedded in the assembly and replaces its placeholder with marker data serialized from
' the POINTDATA rows. It then writes the result through SaveMapContent to tmp_map.html in the TEMP
' folder. POINTDATA and WV must be set before loadMap is called, and if the data is rejected or
' writing fails, the control is left unchanged.
Imports System.Globalization
Imports System.IO
Imports System.Text
Namespace TalviVan
Public Class GoogleMapHelper

#Region "Variables"
    Private Const MARKER_ICON_PATH As String = "marker_icons/"
    Private Const TEMPLATE_RES As String = "TalviVan.googlemap_template.html"
    ''' <summary>
    ''' Every occurrence of this token in the template is replaced by the serialized marker list.
    ''' </summary>
    Private Const MARKER_DATA_PLACEHOLDER As String = "[[MARKER_DATA]]"
    Private Const MAP_FILE_NAME As String = "tmp_map.html"
    Private WB As WebBrowser
    Private WV As Microsoft.Web.WebView2.WinForms.WebView2
    Private POINTS(,) As Double
    ''' <summary>
    ''' Holds one row per marker, and its column count (2 to 4) selects the output shape: lat/lon,
    ''' then a url, then an image file name.
    ''' </summary>
    Private POINTDATA(,) As String

#End Region

#Region "Start Map"
    Public Sub loadMap()
        Dim map_file As String = CreateMapFile()
        If map_file Is Nothing Then Return
        WV.Source = New Uri(map_file)
    End Sub
#End Region

#Region "Create Map File"

    Private Function CreateMapFile() As String

        ' Rejects missing data and more than four columns. Zero or one column passes this check
        ' but produces no marker text, only separators.
        If Me.POINTDATA Is Nothing OrElse Me.POINTDATA.GetLength(1) > 4 Then
            MessageBox.Show("Los datos son incorrectos")
            Return Nothing
        End If

        Dim map_template As New StringBuilder
        Dim App_Path As String = Environment.GetEnvironmentVariable("TEMP")
        Dim pos_count As Integer = Me.POINTDATA.GetLength(1)
        Dim mdatapoints As String = String.Empty
        Dim fullName = My.Resources.ResourceManager.BaseName
        ' Resolves the resource base name against the current directory, then strips that name.
        ' For example, C:\App gives "C:/App/TalviVan/img/".
        Dim img_path As String = Path.GetFullPath(My.Resources.ResourceManager.BaseName).Replace(fullName, "").Replace("\", "/") + "TalviVan/img/"
        ' - load the template html
        map_template.AppendLine(LoadEmbededPage(TEMPLATE_RES))
        mdatapoints = ""
        ' Rows are joined with "||" and the list ends with "||'End'". For example, rows (1,2) and
        ' (3,4) give "new google.maps.LatLng(1,2)||new google.maps.LatLng(3,4)||'End'", and zero
        ' rows give just "'End'".
        For i As Integer = 0 To Me.POINTDATA.GetLength(0) - 1
            If i <> 0 Then
                mdatapoints &= "||"
            End If
            If pos_count = 2 Then
                mdatapoints &= "new google.maps.LatLng(" & Me.POINTDATA(i, 0) & "," & Me.POINTDATA(i, 1) & ")"
            ElseIf pos_count = 3 Then
                mdatapoints &= "{lat:" & Me.POINTDATA(i, 0) & ",lon:" & Me.POINTDATA(i, 1) & ",url: '" & Me.POINTDATA(i, 2) & "'}"
            ElseIf pos_count = 4 Then
                ' The image value is prefixed with img_path so the page loads it from the
                ' TalviVan/img folder.
                mdatapoints &= "{lat:" & Me.POINTDATA(i, 0) & ",lon:" & Me.POINTDATA(i, 1) & ",url: '" & Me.POINTDATA(i, 2) & "',img: '" & img_path & Me.POINTDATA(i, 3) & "'}"
            End If
        Next
        If Me.POINTDATA.GetLength(0) > 0 Then
            mdatapoints &= "||"
        End If
        mdatapoints &= "'End'"

        map_template.Replace(MARKER_DATA_PLACEHOLDER, mdatapoints)
        '' - write content to the disk
        Dim map_file As String = App_Path + "\" + MAP_FILE_NAME
        Dim rv As Boolean = False
        Try
            ' SaveMapContent either returns True or throws, so rv stays False only when an
            ' exception is caught here.
            rv = SaveMapContent(map_file, map_template)
        Catch ex As Exception
            MessageBox.Show("an error occured.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        If rv Then
            Return map_file
        End If

        Return Nothing
    End Function

    Private Function FormatLocationmark(ByVal pos As Double(,)) As String(,)
        ' VB array bounds are upper indexes, so this allocates one row per position and exactly
        ' two columns.
        Dim return_val As String(,) = New String(pos.GetLength(0) - 1, 1) {}
        For i As Integer = 0 To pos.GetLength(0) - 1
            ' Latitude and longitude are formatted with English cultures so the decimal separator
            ' is a period regardless of the machine culture; for example, 19.5 stays "19.5" rather
            ' than "19,5".
            return_val(i, 0) = pos(i, 0).ToString("G", New System.Globalization.CultureInfo("en-US"))
            return_val(i, 1) = pos(i, 1).ToString("G", New System.Globalization.CultureInfo("en-IE"))
        Next
        Return return_val

    End Function

#End Region

#Region "Tools"

    Private Function LoadEmbededPage(ByVal resourceName As String) As String
        Dim content As String = Nothing
        ' If no resource has this name, the stream is Nothing and the StreamReader constructor
        ' throws. That error is rethrown wrapped with the resource name.
        Using stream As Stream = Me.GetType().Assembly.GetManifestResourceStream(resourceName)
            Try
                Using sr As StreamReader = New StreamReader(stream)
                    content = sr.ReadToEnd()
                End Using
            Catch ex As Exception
                Throw New Exception("an error has been generated while reading the bytes from the internal file. error details: " & resourceName & "." & vbNewLine & ex.ToString())
            End Try
        End Using

        ' return stuff
        Return content
    End Function

    Private Function SaveMapContent(ByVal mFile As String, ByVal content As StringBuilder) As Boolean
        Dim tgt_path As String = Path.GetDirectoryName(mFile)
        If Not Directory.Exists(tgt_path) Then
            Directory.CreateDirectory(tgt_path)
        End If

        ' Removes the previous map so each load writes a fresh file at the same fixed path.
        If File.Exists(mFile) Then
            File.Delete(mFile)
        End If

        Using sWriter As StreamWriter = File.CreateText(mFile)
            sWriter.Write(content.ToString())
            sWriter.Close()
        End Using
        Return True
    End Function
#End Region

End Class
End Namespace
