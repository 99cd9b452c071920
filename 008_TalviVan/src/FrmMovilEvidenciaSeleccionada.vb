' Shows one piece of evidence: the caller sets lat, lng and imgByte before the form loads, then
' Load places the coordinates as one map marker, shows the decoded photo or a no-photo label, and
' prints the coordinates.
Imports System.IO

Namespace TalviVan
<System.Runtime.InteropServices.ComVisible(True)>
Public Class FrmMovilEvidenciaSeleccionada

    Public lat As Double
    Public lng As Double
    Public imgByte() As Byte
    Public img_Evidencia As Image

    Private Sub FrmMovilEvidenciaSeleccionada_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ''Google Maps
        Dim markers(,) As Double = {{lat, lng}}
        ' The marker array holds a single {lat, lng} row, so the map shows exactly one point.
        Dim g As New GoogleMapHelper(WebView21, markers)
        g.loadMap()

        Byte_toImage()
        Label_Latitud.Text = lat
        Label_Longitud.Text = lng


    End Sub

    Public Sub Byte_toImage()
        ' A null or empty array shows lblNoFoto and leaves img_Evidencia and PictureBox1
        ' unchanged.
        If Not imgByte Is Nothing AndAlso imgByte.Length > 0 Then

            Dim byteArray As Byte() = imgByte
            ' Image.FromStream needs its stream to stay open for as long as the image is used.
            Dim memoryStream As New MemoryStream(byteArray)

                img_Evidencia = Image.FromStream(memoryStream)

                PictureBox1.Image = img_Evidencia

        Else
            lblNoFoto.Visible = True
        End If
    End Sub

    Public Function byteArrayToImage(byteArrayIn As Byte()) As Image
        Using ms As New MemoryStream(byteArrayIn)
            Dim returnImage As Image = Image.FromStream(ms)
            Return returnImage
        End Using
    End Function
    ''' <summary>
    ''' Shared, so it can produce bytes suitable for imgByte without a form instance.
    ''' </summary>
    Shared Function imgToByteConverter(ByVal inImg As Image) As Byte()
        Dim imgCon As New ImageConverter
        Return CType(imgCon.ConvertTo(inImg, GetType(Byte())), Byte())
    End Function

    Private Sub FrmMovilEvidenciaSeleccionada_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


    End Sub
End Class
End Namespace
