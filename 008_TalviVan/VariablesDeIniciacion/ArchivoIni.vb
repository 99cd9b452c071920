''' <summary>
''' Plain INI files: "[seccion]" headers and "clave=valor" lines; lines starting with ";" or "#"
''' are comments. Section and key names are compared without regard to case.
''' </summary>
Friend NotInheritable Class ArchivoIni

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The keys of one section. A missing file or section gives an empty dictionary.
    ''' </summary>
    Public Shared Function LeerSeccion(ByVal pRuta As String, ByVal pSeccion As String) As Dictionary(Of String, String)
        Dim vValores As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If Not File.Exists(pRuta) Then Return vValores

        Dim vEnSeccion As Boolean = False
        For Each vLinea As String In File.ReadAllLines(pRuta)
            Dim vTexto As String = vLinea.Trim
            If vTexto.StartsWith("[") Then
                vEnSeccion = String.Equals(vTexto.Trim("["c, "]"c).Trim, pSeccion, StringComparison.OrdinalIgnoreCase)
            ElseIf vEnSeccion AndAlso vTexto.Contains("=") AndAlso Not vTexto.StartsWith(";") AndAlso Not vTexto.StartsWith("#") Then
                Dim vIgual As Integer = vTexto.IndexOf("="c)
                vValores(vTexto.Substring(0, vIgual).Trim) = vTexto.Substring(vIgual + 1).Trim
            End If
        Next
        Return vValores
    End Function

    ''' <summary>
    ''' Replaces the value of each key in the section, adds the keys it lacks at the end of the
    ''' section, and adds the section when the file has none. Other lines stay as they are.
    ''' </summary>
    Public Shared Sub EscribirSeccion(ByVal pRuta As String, ByVal pSeccion As String, ByVal pValores As IDictionary(Of String, String))
        Dim vLineas As New List(Of String)
        If File.Exists(pRuta) Then vLineas.AddRange(File.ReadAllLines(pRuta))

        Dim vInicio As Integer = vLineas.FindIndex(Function(l) l.Trim.StartsWith("[") AndAlso String.Equals(l.Trim.Trim("["c, "]"c).Trim, pSeccion, StringComparison.OrdinalIgnoreCase))
        If vInicio < 0 Then
            vLineas.Add("[" & pSeccion & "]")
            vInicio = vLineas.Count - 1
        End If
        Dim vFin As Integer = vLineas.FindIndex(vInicio + 1, Function(l) l.Trim.StartsWith("["))
        If vFin < 0 Then vFin = vLineas.Count
        ' New keys go after the last non-blank line of the section.
        Dim vInsertar As Integer = vFin
        While vInsertar > vInicio + 1 AndAlso vLineas(vInsertar - 1).Trim.Length = 0
            vInsertar -= 1
        End While

        For Each vPar As KeyValuePair(Of String, String) In pValores
            Dim vClave As String = vPar.Key
            Dim vLinea As String = vClave & "=" & If(vPar.Value, String.Empty)
            Dim vIndice As Integer = -1
            For i As Integer = vInicio + 1 To vFin - 1
                Dim vTexto As String = vLineas(i).Trim
                If vTexto.Contains("=") AndAlso Not vTexto.StartsWith(";") AndAlso Not vTexto.StartsWith("#") AndAlso
                   String.Equals(vTexto.Substring(0, vTexto.IndexOf("="c)).Trim, vClave, StringComparison.OrdinalIgnoreCase) Then
                    vIndice = i
                    Exit For
                End If
            Next
            If vIndice >= 0 Then
                vLineas(vIndice) = vLinea
            Else
                vLineas.Insert(vInsertar, vLinea)
                vInsertar += 1
                vFin += 1
            End If
        Next

        File.WriteAllLines(pRuta, vLineas, New Text.UTF8Encoding(False))
    End Sub
End Class
