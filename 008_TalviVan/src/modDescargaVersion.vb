Namespace TalviVan
''' <summary>
''' Copies a new version of the program from a web address or a file path to a local file,
''' reporting the size, the progress and the end through events.
''' </summary>
Public Class modDescargaVersion

    Public Event FileDownloadSizeObtained(ByVal iFileSize As Long)
    Public Event AmountDownloadedChanged(ByVal iNewProgress As Long)
    Public Event FileDownloadComplete()
    Public Event FileDownloadFailed(ByVal ex As Exception)

    ''' <summary>
    ''' Runs on the calling thread. The size event carries the length the source announces (-1
    ''' when it announces none); progress is reported after every block written. Any failure
    ''' raises FileDownloadFailed and returns False.
    ''' </summary>
    Public Function DownloadFileWithProgress(ByVal pOrigen As String, ByVal pDestino As String) As Boolean
        Try
            Dim lPeticion As Net.WebRequest = Net.WebRequest.Create(New Uri(pOrigen))
            Using lRespuesta As Net.WebResponse = lPeticion.GetResponse()
                RaiseEvent FileDownloadSizeObtained(lRespuesta.ContentLength)
                Using lEntrada As IO.Stream = lRespuesta.GetResponseStream(),
                      lSalida As New IO.FileStream(pDestino, IO.FileMode.Create, IO.FileAccess.Write)
                    Dim lBloque(8191) As Byte
                    Dim lTotal As Long = 0
                    Dim lLeidos As Integer = lEntrada.Read(lBloque, 0, lBloque.Length)
                    While lLeidos > 0
                        lSalida.Write(lBloque, 0, lLeidos)
                        lTotal += lLeidos
                        RaiseEvent AmountDownloadedChanged(lTotal)
                        lLeidos = lEntrada.Read(lBloque, 0, lBloque.Length)
                    End While
                End Using
            End Using
            RaiseEvent FileDownloadComplete()
            Return True
        Catch ex As Exception
            RaiseEvent FileDownloadFailed(ex)
            Return False
        End Try
    End Function

End Class
End Namespace
