Imports System.Windows.Forms
Namespace TalviVan
''' <summary>
''' Opens a help document by starting a process on a path built from ruta_base, folder and file
''' name, showing any error in a message box.
''' </summary>
Public Class RutasTempoAyuda

    Public ruta_base As String
    Public Sub ruta_tempoayuda(ByVal carpeta As String, archivo As String)

        Try
            Using objNewProcess As New System.Diagnostics.Process
            Dim rutaAbrir As String = "C:\TalviVan\ayuda_tempo\"

            ' The TalviVan branch inserts no separator, so ruta_base must end in one; otherwise
            ' D:\Ayuda, Tempo and a.pdf give D:\Ayuda\Tempo\a.pdf.
            If carpeta = "TalviVan" Then
                rutaAbrir = ruta_base & "TalviVan\" & archivo
            Else
                rutaAbrir = ruta_base & "\" & carpeta & "\" & archivo
            End If

            objNewProcess.StartInfo.FileName = rutaAbrir
            objNewProcess.Start()
            End Using
        Catch ex As Exception
            MsgBox("Error al mostrar los documentos PDF')." & ex.Message)
        End Try
    End Sub
End Class
End Namespace
