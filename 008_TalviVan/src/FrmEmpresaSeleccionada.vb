' Lets the user choose a JPG of at most 1,024,000 bytes and shows it as the logo in pbLogotipo,
' disposing the previous image and setting _customLogoLoaded.
Imports Newtonsoft.Json
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Namespace TalviVan
Partial Public Class FrmEmpresaSeleccionada
    Inherits System.Windows.Forms.Form

    Private Sub AsignarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarToolStripMenuItem.Click
        My.Application.DoEvents()
        Dim OFD As New OpenFileDialog
        OFD.Filter = "JPG (*.jpg)|*.jpg"
        OFD.Title = "Búsqueda de imágen en formato JPG."
        If (OFD.ShowDialog() = DialogResult.OK) Then
            ' The file is rejected by its size on disk before it is opened, so an oversized image
            ' is never decoded.
            If (My.Computer.FileSystem.GetFileInfo(OFD.FileName).Length > 1024000L) Then
                MsgBox("El tamaño del archivo seleccionado excede el tamaño máximo de archivo de tipo imágen, favor de seleccionar una imágen con un tamaño menor.", MsgBoxStyle.Information, "TalviVan")
                Exit Sub
            End If
            Dim nuevaImagen As Image
            ' Image.FromFile throws OutOfMemoryException when the file is not a valid image, so
            ' that case is reported as an invalid picture.
            Try
                nuevaImagen = Image.FromFile(OFD.FileName)
            Catch ex As OutOfMemoryException
                MsgBox("El archivo seleccionado no es una imágen válida, favor de seleccionar otra imágen.", MsgBoxStyle.Information, "TalviVan")
                Exit Sub
            End Try
            ' The old image is kept until the PictureBox points to the new one, so the control
            ' never shows an image that has already been disposed.
            Dim imagenAnterior As Image = pbLogotipo.Image
            pbLogotipo.Image = nuevaImagen
            If imagenAnterior IsNot Nothing Then imagenAnterior.Dispose()
            _customLogoLoaded = True
        End If
    End Sub

End Class

End Namespace
