' Builds a one-sheet Excel workbook that serves as an import template, then asks the user where to
' save it. The caller sets tipoLayOut to one of four layout names, and GenerateExcelFile calls
' crearHojaInfo. That method fills row 1 with headers read by reflection from the matching class,
' and for three of the layouts it also writes a sample row 2. The Excel instance and its workbook
' are created along with the object and shut down by GenerateExcelFile, so each instance produces
' one file.
Imports Excel = Microsoft.Office.Interop.Excel

Namespace TalviVan
Public Class GenerarExcel

    ''' <summary>
    ''' Must be exactly "Permisos", "Asistencias", "Faltas" or "Empleados" (the comparison is
    ''' case-sensitive) before GenerateExcelFile runs. Any other value leaves the sheet blank, but
    ''' the workbook is still saved.
    ''' </summary>
    Public tipoLayOut As String
    ''' <summary>
    ''' Starts an Excel process as soon as the class is instantiated, before any layout is chosen.
    ''' </summary>
    Dim oApp As New Excel.Application
    Dim oBook As Excel.Workbook = oApp.Workbooks.Add

    Public Sub GenerateExcelFile()
        Try
        Me.crearHojaInfo()

        Dim sfd As New SaveFileDialog
        sfd.Filter = "Archivo (*.xls)|*.xls|All files (*.*)|*.*"
        sfd.Title = "Guardar archivo"
        ' If the user cancels, FileName stays empty and nothing is saved.
        sfd.ShowDialog()
        If sfd.FileName <> "" Then
            oBook.SaveAs(sfd.FileName)
            MessageBox.Show("Archivo generado en " & sfd.FileName)
        End If
        Finally
        ' Runs whether saving succeeds, is cancelled or throws, so Excel is closed in every case.
        ' After this, oApp and oBook can't be used again.
        oApp.Quit()
        End Try
    End Sub


    Private Function crearHojaInfo() As Excel.Worksheet

        Dim oSheet As Excel.Worksheet
        oSheet = oBook.Worksheets(1)

        'Diferentes plantillas:

        'Define plantilla de permisos
        If tipoLayOut = "Permisos" Then
            Dim exportObject As New ClassPermisos
            Dim iterator As Integer = 0
            ' Each header cell gets the value of one public property of a freshly constructed
            ' instance, one column per property, starting at column A.
            For Each propertyActual As Reflection.PropertyInfo In exportObject.GetType.GetProperties()
                iterator += 1
                oSheet.Cells(1, iterator) = propertyActual.GetValue(exportObject)
            Next
            ' Turns the column count into a letter: with four properties, 4 + 64 gives "D", so
            ' only cell D1 gets text format. This mapping covers at most 26 columns.
            Dim asciichar = Chr(iterator + 64)
            oSheet.Range(asciichar & 1 & ":" & asciichar & 1).NumberFormat = "@"
        End If

        'Define plantilla de asistencias
        If tipoLayOut = "Asistencias" Then
            Dim exportObject As New ClassAsistencias
            Dim iterator As Integer = 0
            For Each propertyActual As Reflection.PropertyInfo In exportObject.GetType.GetProperties()
                iterator += 1
                oSheet.Cells(1, iterator) = propertyActual.GetValue(exportObject)
            Next
            Dim asciichar = Chr(iterator + 64)
            oSheet.Range(asciichar & 1 & ":" & asciichar & 1).NumberFormat = "@"

            'Rellena claves de empleados
            oSheet.Cells(2, 1) = "CLA-001"
            oSheet.Cells(2, 2) = "CLA-003"
            oSheet.Cells(2, 3) = "CLA-002"
            oSheet.Cells(2, 4) = "CLA-004"
        End If

        'Define plantilla de faltas
        If tipoLayOut = "Faltas" Then
            Dim exportObject As New ClassFaltas
            Dim iterator As Integer = 0
            For Each propertyActual As Reflection.PropertyInfo In exportObject.GetType.GetProperties()
                iterator += 1
                oSheet.Cells(1, iterator) = propertyActual.GetValue(exportObject)
            Next
            Dim asciichar = Chr(iterator + 64)
            oSheet.Range(asciichar & 1 & ":" & asciichar & 1).NumberFormat = "@"
            ' This is applied after the text format, so every column, including that header cell,
            ' ends up with the date format.
            oSheet.Columns().NumberFormat = "yyyy-MM-dd"

            'Rellena claves de empleados
            oSheet.Cells(2, 1) = "CLA-002"
            oSheet.Cells(2, 2) = "ACT-001"
            ' Parsed with the current culture, so which part is read as the day and which as the
            ' month depends on the machine's settings.
            oSheet.Cells(2, 3) = DateTime.Parse("2/7/2022")
        End If
        'Define plantilla para empleados
        If tipoLayOut = "Empleados" Then
            Dim exportObject As New ClassEmpleados
            Dim iterator As Integer = 0
            For Each propertyActual As Reflection.PropertyInfo In exportObject.GetType.GetProperties()
                iterator += 1
                oSheet.Cells(1, iterator) = propertyActual.GetValue(exportObject)
            Next
            Dim asciichar = Chr(iterator + 64)
            oSheet.Range(asciichar & 1 & ":" & asciichar & 1).NumberFormat = "@"
            oSheet.Columns().NumberFormat = "yyyy-MM-dd"

            'Rellena claves de empleados
            oSheet.Cells(2, 1) = "CLA-005"
            oSheet.Cells(2, 2) = "Juan"
            oSheet.Cells(2, 3) = "Peréz"
            oSheet.Cells(2, 4) = "Juarez"
            oSheet.Cells(2, 5) = "CLA-XX"
            oSheet.Cells(2, 6) = "FYU-0XX"
            oSheet.Cells(2, 7) = "A01"
            oSheet.Cells(2, 8) = "LH1-PB"
            oSheet.Cells(2, 9) = "Activo"
            oSheet.Cells(2, 10) = "FYU-0XX"
            oSheet.Cells(2, 11) = DateTime.Parse("2/7/2022")
        End If

        ' Returns the first worksheet whether or not a layout matched.
        Return oSheet

    End Function

End Class
End Namespace
