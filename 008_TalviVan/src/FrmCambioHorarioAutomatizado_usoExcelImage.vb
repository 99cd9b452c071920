Imports Microsoft.Office.Interop

Namespace TalviVan
Public Class FrmCambioHorarioAutomatizado_usoExcelImage

    Private excelApp As New Excel.Application
    ''' <summary>
    ''' One workbook is created with the form and reused on every download click.
    ''' </summary>
    Private libro As Excel.Workbook = excelApp.Workbooks.Add

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
    End Sub

    Private Sub ButtonContinuar_Click(sender As Object, e As EventArgs) Handles ButtonContinuar.Click
        ' Setting DialogResult closes a modal dialog and returns OK.
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnGenerarExcel_Click(sender As Object, e As EventArgs) Handles btnGenerarExcel.Click
        GenerateExcelFile() ' Llama al método para generar el archivo Excel
    End Sub

    Public Sub GenerateExcelFile()
        ' Llama al método para obtener el archivo Excel
        GetExcelFile()

        ' Muestra un cuadro de diálogo para guardar el archivo
        Dim saveFileDialog As New SaveFileDialog()
        saveFileDialog.Filter = "Excel Files (*.xlsx)|*.xlsx"
        saveFileDialog.Title = "Guardar archivo Excel"
        saveFileDialog.ShowDialog()

        ' Verifica si el usuario seleccionó un archivo para guardar
        If saveFileDialog.FileName <> "" Then
            ' Guarda el archivo Excel en la ubicación especificada por el usuario
            libro.SaveAs(saveFileDialog.FileName)

            ' Muestra un mensaje indicando que el archivo se ha generado correctamente
            MessageBox.Show("El archivo Excel se ha generado correctamente en: " & saveFileDialog.FileName)
        End If
    End Sub

    Private Sub FrmCambioHorarioAutomatizado_usoExcelImage_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Cierra Excel si es necesario
        libro.Close(False)
        excelApp.Quit()
        ' Only a COM object (Excel itself) is released; ReleaseComObject throws on any other object.
        If System.Runtime.InteropServices.Marshal.IsComObject(libro) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(libro)
        If System.Runtime.InteropServices.Marshal.IsComObject(excelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
    End Sub


    Private Function GetExcelFile() As Excel.Worksheet

        Dim hoja As Excel.Worksheet = libro.Worksheets(1)

        'carga columnas desde la clase obteniendo los encabezados
        Dim clases As New ClassHorarios

        Dim i As Integer = 0
        ' Row 1 gets each property's value, not its name, in the order GetProperties returns them.
        For Each p In clases.GetType().GetProperties()
            i = i + 1
            hoja.Cells(1, i) = p.GetValue(clases)
        Next p

        'obtenemos la letra de la ultima columna
        Dim contador As Char = Chr(i + 64)
        ' Setting the whole A-to-last column range to text format "@" before row 2 is written
        ' keeps the sample values stored as typed instead of converted by Excel.
        hoja.Range("A:A", contador & ":" & contador).NumberFormat = "@"

        'agregaremos datos corresponientes a la segunda fila, no es necesario incluir ningun dato, pero se rellenaran con los datos de la primer fila para ver un mejor ejemplo
        hoja.Cells(2, 1) = "Juan Pérez"
        hoja.Cells(2, 2) = "I/JP/371"
        hoja.Cells(2, 3) = "01-Enero-2022" 'esto permitirlo tal cual, sin embargo puede ser un poco mas complejo pues en el bloc de notas, o en word se ve una fecha normal, sin embargo al abrirlo en excel se ve como un numerp y es necesario cambiar el formato a mano

        Return hoja

    End Function


End Class
End Namespace
