' Lets the user pick an Excel workbook, loads it into a DataSet and, on Procesar, hands that
' DataSet to the importer chosen by importacionTipo, passing the import result and a caption to
' LanzarBitacora. importacionTipo must be set before the form loads, because it drives the dialog
' filter, the label text and the dispatch. dsImportacion is the shared state between browsing and
' processing.
Imports System.IO
Imports ExcelDataReader
Namespace TalviVan
Public Class FrmImportarExcel
    Public importacionTipo As String
    Dim dsImportacion As DataSet
    Private Sub Button_Buscar_Click()
        ' "declaracion" gets the .xlsx pattern; every other import type gets the .xls pattern.
        Dim stringBusqueda = IIf(importacionTipo = "declaracion", "Archivos de Almacen (*.tempo*)|*.xlsx|Todos los archivos (*.*)|*.*", "Archivos de Almacen Alterno (*.tempo*)|*.xls|Todos los archivos (*.*)|*.*")
        Using openFD As New OpenFileDialog With {.Filter = stringBusqueda}
            ' Clearing first means a cancelled dialog or a failed read leaves Procesar disabled,
            ' so a stale workbook from an earlier pick is never processed.
            dsImportacion = Nothing
            If openFD.ShowDialog() = DialogResult.OK Then
                ReadExcelFile(openFD.FileName)
            End If
            TextBox_FileName.Text = openFD.FileName
            Button_Procesar.Enabled = dsImportacion IsNot Nothing
        End Using
    End Sub

    ''' <summary>
    ''' CreateReader picks the reader from the stream's content. UseHeaderRow turns each sheet's
    ''' first row into column names, so the importers see one DataTable per sheet with named
    ''' columns.
    ''' </summary>
    Private Sub ReadExcelFile(fileName As String)
        Try
            Using stream = File.Open(fileName, FileMode.Open, FileAccess.Read)
                Using reader As ExcelDataReader.IExcelDataReader = ExcelDataReader.ExcelReaderFactory.CreateReader(stream)
                    ' 5. Save Excel as dataset
                    dsImportacion = reader.AsDataSet(New ExcelDataReader.ExcelDataSetConfiguration() With {
                                               .ConfigureDataTable = Function(__) New ExcelDataReader.ExcelDataTableConfiguration() With {
                                               .UseHeaderRow = True}})
                End Using
            End Using

        Catch ex As Exception
            ' If reading fails, dsImportacion stays Nothing, so Procesar stays disabled.
            LanzarFormaDeExcepciones(ex, "Formato Excel")
        End Try

    End Sub
    Private Sub LanzarPermisos()
        ' Each Lanzar method follows one pattern: give the importer the loaded DataSet, run its
        ' import, and send the result and a caption to LanzarBitacora.
        Dim importarMovs As New ImportacionPermisos With {.dsImportacion = dsImportacion}
        LanzarBitacora(Me, importarMovs.ImportarPermisos, "Importar Permisos")
    End Sub

    Private Sub LanzarAsistencias()
        Dim importarMovs As New ImportacionAsistencias With {.dsImportacion = dsImportacion}
        LanzarBitacora(Me, importarMovs.ImportarAsistencias, "Importacion de Asistencia")
    End Sub

    Private Sub LanzarFaltas()
        Dim importarMovs As New ImportacionFaltas With {.dsImportacion = dsImportacion}
        LanzarBitacora(Me, importarMovs.ImportarFaltas, "Importacion de Faltas")
    End Sub
    Private Sub LanzarEmpleados()
        Dim importarMovs As New ImportacionEmpleados With {.dsImportacion = dsImportacion}
        LanzarBitacora(Me, importarMovs.ImportarEmpleados, "Importacion de Empleados")
    End Sub

    Private Sub LanzarEmpleadosAspelNoi()
        Dim importarMovs As New ImportacionEmpleadosAspelNoi With {.dsImportacion = dsImportacion}
        ' Same caption as LanzarEmpleados, so the two employee imports share one caption.
        LanzarBitacora(Me, importarMovs.ImportarEmpleados, "Importacion de Empleados")
    End Sub
    Private Sub FrmImportarExcel_Buscar(sender As Object, e As EventArgs) Handles Button_Buscar.Click
        Button_Buscar_Click()
    End Sub

    Private Sub FrmImportarExcel_Procesar(sender As Object, e As EventArgs) Handles Button_Procesar.Click
        ' A type matching none of these branches makes Procesar do nothing.
        If importacionTipo = "declaracion" Then
            LanzarPermisos()
        ElseIf importacionTipo = "Asistencia" Then
            LanzarAsistencias()
        ElseIf importacionTipo = "Faltas" Then
            LanzarFaltas()
        ElseIf importacionTipo = "Empleados" Then
            LanzarEmpleados()
        ElseIf importacionTipo = "Empleados Aspel Noi" Then
            LanzarEmpleadosAspelNoi()
        End If
    End Sub

    Private Sub FrmImportarExcel_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Appends the import type to the label's designer text.
        Label_Busqueda.Text += Space(1) & importacionTipo
    End Sub
End Class
End Namespace
