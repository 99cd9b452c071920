' Two routines write the rows of dgvInterfaz to text files. The menu-driven export writes one line
' per grid row from FormatExportLine, then one line per comma-separated entry in each non-empty
' cell from column index 8 onward, from FormatIncidenceLine. The other reads a template file,
' whose path comes from a property of the sender, and cuts four sections out of it by start and
' end markers. It fills those sections through ReplaceHeaderTokens, ReplaceRowTokens and
' ReplaceIncidenceTokens, then writes the result under a name built from the period and year
' labels. Both routines may first call GrabarEnControl after a confirmation, and both offer to
' open the file they wrote.
Imports System.Threading
Imports System.IO
Imports TalviVan.EncodedTextResourceReader

Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

#Region "Declaracion de Variables"
#End Region

#Region "Funciones Privadas"

    Private Sub ExportGridToTextFile(ByVal sender As Object, ByVal e As EventArgs) Handles MovimientoDYHPorPeriodoToolStripMenuItem.Click
        ' The confirmation only appears while the status label holds a given text. Answering No
        ' skips GrabarEnControl, but the export still goes ahead.
        If tsslIncidenciasGenCal.Text.Contains(ReadEncodedText(1607772101, 715026990, 1440139475)) Then
            If MsgBox(ReadEncodedText(1090520076, 715027016, 1440139425), MsgBoxStyle.Information + MsgBoxStyle.YesNo, ReadEncodedText(1063474228, 715027110, 1440139477)) = MsgBoxResult.Yes Then
                GrabarEnControl(ReadEncodedText(1306079253, 715027114, 1440139467))
            End If
        End If

        ' The target path is fixed under the working directory. The plain StreamWriter constructor
        ' replaces any earlier file at that path.
        Dim ruta As String = Environment.CurrentDirectory + ReadEncodedText(1235406845, 715027210, 1440139367)
        Cursor = Cursors.WaitCursor
        Using writer As StreamWriter = New StreamWriter(ruta)
            For Each row As DataGridViewRow In dgvInterfaz.Rows
                Dim Interfaz As String = String.Empty
                ' Each row starts from an empty string. The value returned by FormatExportLine is
                ' written as that row's complete line.
                Interfaz = FormatExportLine(ReadEncodedText(877320327, 715027324, 1440139497), Interfaz, row)
                writer.Write(Interfaz)
                writer.WriteLine()

                For i = 0 To dgvInterfaz.Columns.Count - 1
                    ' Columns 0 to 7 never produce incidence lines. For example, a value "A,B" in
                    ' column 9 yields two lines, built with Incidencia "A" and then "B", both with
                    ' i = 9. An empty piece from ",," still yields a line.
                    If i >= 8 AndAlso dgvInterfaz(i, row.Index).Value.ToString.Length > 0 Then
                        Dim Incidencias As String() = dgvInterfaz(i, row.Index).Value.ToString.Split(","c)
                        For Each Incidencia In Incidencias
                            Interfaz = String.Empty
                            Interfaz = FormatIncidenceLine(ReadEncodedText(1526861276, 715027374, 1440139497), Interfaz, row, Incidencia, i)
                            writer.Write(Interfaz)
                            writer.WriteLine()
                        Next
                    End If
                Next

            Next

        End Using
        Cursor = Cursors.Default

        If MsgBox(ReadEncodedText(709604231, 715026482, 1440139339), MsgBoxStyle.Information + MsgBoxStyle.YesNo, ReadEncodedText(1580536257, 715026460, 1440139489)) = MsgBoxResult.Yes Then
            ' Process.Start on a file path opens it with the program associated with its
            ' extension.
            Process.Start(ruta)
        End If
    End Sub

    Private Sub ReformatSavedFile(sender As Object, e As EventArgs)
        If tsslIncidenciasGenCal.Text.Contains(ReadEncodedText(246922217, 715028250, 1440139475)) Then
            If MsgBox(ReadEncodedText(825284631, 715028356, 1440139425), MsgBoxStyle.Information + MsgBoxStyle.YesNo, ReadEncodedText(483274361, 715028370, 1440139477)) = MsgBoxResult.Yes Then
                GrabarEnControl(ReadEncodedText(328290245, 715028454, 1440139467))
            End If
        End If

        Cursor = Cursors.WaitCursor

        ' The template path is read from the sender by property name through CallByName, so the
        ' sender must expose that property.
        If File.Exists(CStr(CallByName(sender, ReadEncodedText(1503767893, 715028448, 1440139457), CallType.Get))) Then
            Dim reader As StreamReader
            Dim Interfaz As String = String.Empty
            Dim Linea As String = String.Empty

            reader = New StreamReader(CallByName(sender, ReadEncodedText(982416083, 715028458, 1440139457), CallType.Get).ToString(), System.Text.Encoding.Default)

            Do
                ' Each pass appends the previously read line and then a separator. After the loop
                ' the text is separator, L1, separator, …, Ln, separator.
                Interfaz = Interfaz + Linea + ReadEncodedText(1692037545, 715028470, 1440139459)
                Linea = reader.ReadLine()
            Loop Until Linea Is Nothing
            ' The reader is not inside a Using block, so it must be closed explicitly here.
            reader.Close()

            ' InStr is 1-based, so adding 8 starts the section just past an 8-character start
            ' marker. The length is the end marker's position minus the start position minus 8.
            ' For example, start at 10 and end at 50 gives Mid from 18 with length 32, covering
            ' characters 18 to 49. The next three lines use the same scheme with 12, 8 and 5.
            Dim InterfazCabeceras As String = Mid(Interfaz, InStr(Interfaz, ReadEncodedText(1696530583, 715028422, 1440139479)) + 8, (InStr(Interfaz, ReadEncodedText(1089520315, 715028436, 1440139477)) - InStr(Interfaz, ReadEncodedText(213208972, 715027492, 1440139479)) - 8))
            Dim InterfazConceptos As String = Mid(Interfaz, InStr(Interfaz, ReadEncodedText(1509285035, 715027516, 1440139487)) + 12, (InStr(Interfaz, ReadEncodedText(1713727623, 715027474, 1440139485)) - InStr(Interfaz, ReadEncodedText(1788811617, 715027562, 1440139487)) - 12))
            Dim InterfazConceptosResumen As String = Mid(Interfaz, InStr(Interfaz, ReadEncodedText(1765783644, 715027578, 1440139479)) + 8, (InStr(Interfaz, ReadEncodedText(1603527611, 715027528, 1440139477)) - InStr(Interfaz, ReadEncodedText(1923025657, 715027544, 1440139479)) - 8))
            Dim InterfazEffect As String = Mid(Interfaz, InStr(Interfaz, ReadEncodedText(711638488, 715027630, 1440139469)) + 5, (InStr(Interfaz, ReadEncodedText(261933584, 715027634, 1440139467)) - InStr(Interfaz, ReadEncodedText(569771367, 715027640, 1440139469)) - 5))

            Dim InterfazFinal As String = String.Empty
            Dim Exportacion As String = String.Empty
            Exportacion = InterfazCabeceras

            ' The header section is filled once, before any row, and Exportacion is then used as
            ' the header text.
            ReplaceHeaderTokens(Exportacion)

            ' A separator is added only to non-empty results, so an empty section contributes
            ' nothing to the output.
            If Exportacion.Length > 0 Then
                Exportacion = Exportacion + ReadEncodedText(1246987019, 715027588, 1440139459)
            End If
            InterfazFinal = InterfazFinal + Exportacion

            ' For each row the output holds the concept section, then one summary section per
            ' incidence, then the effect section.
            For Each row As DataGridViewRow In dgvInterfaz.Rows
                Exportacion = InterfazConceptos

                ReplaceRowTokens(Exportacion, row)

                If Exportacion.Length > 0 Then
                    Exportacion = Exportacion + ReadEncodedText(462081235, 715027584, 1440139459)
                End If
                InterfazFinal = InterfazFinal + Exportacion

                For i = 0 To dgvInterfaz.Columns.Count - 1
                    If i >= 8 AndAlso dgvInterfaz(i, row.Index).Value.ToString.Length > 0 Then

                        Dim Incidencias As String() = dgvInterfaz(i, row.Index).Value.ToString.Split(","c)
                        For Each Incidencia In Incidencias

                            Exportacion = InterfazConceptosResumen

                            ' Each summary copy starts again from the unfilled template, so tokens
                            ' filled for the previous incidence do not carry over.
                            ReplaceIncidenceTokens(Exportacion, row, Incidencia, i)

                            If Exportacion.Length > 0 Then
                                Exportacion = Exportacion + ReadEncodedText(1430544052, 715027596, 1440139459)
                            End If
                            InterfazFinal = InterfazFinal + Exportacion

                        Next

                    End If
                Next

                Exportacion = InterfazEffect

                ReplaceRowTokens(Exportacion, row)

                If Exportacion.Length > 0 Then
                    Exportacion = Exportacion + ReadEncodedText(563267182, 715027592, 1440139459)
                End If
                InterfazFinal = InterfazFinal + Exportacion

            Next
            ' The extension is kept out of ruta so that the clash check below can vary the name
            ' part alone.
            Dim ruta As String = Environment.CurrentDirectory + ReadEncodedText(462014896, 715027658, 1440139513) + LblNumeroPeriodo.Text + ReadEncodedText(1059407023, 715027748, 1440139473) + LblEjercicio.Text

            Dim Contador As Integer = 1
            ' While a file with this name exists, the name is changed and the check is repeated.
            ' If the name already contains a given text, it is cut at that text's last occurrence
            ' before the new suffix is added; otherwise the suffix is appended. Contador rises by
            ' one on every pass, so each new candidate carries the next number.
            Do While File.Exists(ruta + ReadEncodedText(1269768039, 715027756, 1440139471))
                If ruta.Contains(ReadEncodedText(1300053695, 715027754, 1440139461)) Then
                    ruta = Mid(ruta, 1, ruta.LastIndexOf(ReadEncodedText(1991990475, 715027752, 1440139461)))
                    ruta = ruta + ReadEncodedText(582357224, 715027766, 1440139461) + CStr(Contador) + ReadEncodedText(787123738, 715027764, 1440139461)
                    Contador = Contador + 1
                Else
                    ruta = ruta + ReadEncodedText(371371267, 715027762, 1440139461) + CStr(Contador) + ReadEncodedText(145568110, 715027760, 1440139461)
                    Contador = Contador + 1
                End If
            Loop

            Dim writer As StreamWriter
            ' False overwrites rather than appends. Encoding.Default matches the encoding used to
            ' read the template.
            writer = New StreamWriter(ruta + ReadEncodedText(1030597581, 715027768, 1440139471), False, System.Text.Encoding.Default)
            writer.Write(InterfazFinal)
            writer.Close()
            Thread.Sleep(500)

            Cursor = Cursors.Default

            If MsgBox(ReadEncodedText(1369068917, 715027852, 1440139339), MsgBoxStyle.Information + MsgBoxStyle.YesNo, ReadEncodedText(1646672438, 715027958, 1440139489)) = MsgBoxResult.Yes Then
                Process.Start(ruta + ReadEncodedText(1296070972, 715027966, 1440139471))
            End If
        Else
            ' When the template file is missing, the cursor is restored and the message shows the
            ' working directory.
            Cursor = Cursors.Default
            MsgBox(ReadEncodedText(470567027, 715027922, 1440139483) + System.Environment.CurrentDirectory)
        End If
    End Sub

#End Region

    Public Sub ReacomodarIncidencias()

    End Sub
End Class
End Namespace
