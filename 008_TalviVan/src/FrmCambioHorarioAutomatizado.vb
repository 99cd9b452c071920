' Reads an .xlsx workbook chosen by the user into a DataSet and then applies a schedule change to
' each of its rows for the selected company. The Buscar button must run first: it fills the shared
' dsExcel field, which the Procesar button later reads. For each row, the first cell is looked up
' in cat_VariacionHorario and the third in cat_Tolerancia. Only when both lookups return a nonzero
' id is sp_AsignaVariacionEmpleado executed. The outcome of every row is appended to one text log,
' which is shown through LanzarBitacora.
Imports System.IO
Imports ExcelDataReader
Imports TalviVan
Namespace TalviVan
Public Class FrmCambioHorarioAutomatizado
    ''' <summary>
    ''' Hold the trimmed cells of the row being processed and are overwritten on every iteration.
    ''' </summary>
    Private codEmpleado, varToHor, codHorario As String
    ''' <summary>
    ''' Cells are read by position, but the header-name check in RutProcesaArchivoExcel ties
    ''' positions 0, 1 and 2 to the expected column titles.
    ''' </summary>
    Private colEmp As Int32 = 0
    Private colVar As Int32 = 1
    Private colHor As Int32 = 2
    Private dsExcel As New DataSet

    Private Sub Button_Buscar_Click(sender As Object, e As EventArgs) Handles Button_Buscar.Click

        Call RutSeleccionaArchivoExcel()

    End Sub

    Private Sub Button_Procesar_Click(sender As Object, e As EventArgs) Handles Button_Procesar.Click

        Call RutProcesaArchivoExcel()

    End Sub

    Private Sub RutSeleccionaArchivoExcel()

        Using dialogoArchivo As New OpenFileDialog() With {.Filter = "Excel Workbook|*.xlsx"}
            If dialogoArchivo.ShowDialog() = DialogResult.OK Then
                ExcelToDataTable(dialogoArchivo.FileName)
                Me.TextBox_FileName.Text = dialogoArchivo.FileName
            End If
            ' When the dialog is cancelled, the box and dsExcel keep the last workbook that was
            ' loaded.
        End Using

    End Sub

    ''' <summary>
    ''' With UseHeaderRow set, the sheet's first row becomes the column names, so that row must
    ''' carry the exact titles checked later.
    ''' </summary>
    Private Sub ExcelToDataTable(ByVal fileName As String)

        Try
            Using stream = File.Open(fileName, FileMode.Open, FileAccess.Read)
                Using reader = ExcelReaderFactory.CreateReader(stream)
                    dsExcel = reader.AsDataSet(New ExcelDataSetConfiguration() With {
                            .ConfigureDataTable = Function(__) New ExcelDataTableConfiguration() With {
                                .UseHeaderRow = True
                            }
                        })
                End Using
            End Using

        Catch ex As Exception
            ' Resetting to an empty DataSet means a failed load makes processing stop at the
            ' table-count check instead of reusing an earlier workbook.
            dsExcel = New DataSet
            LanzarFormaDeExcepciones(ex, "Excel")
        End Try

    End Sub

    Private Sub RutProcesaArchivoExcel()

        Dim idEmpresa As Integer = gl_Ad.IdEmpresaRegistradaSeleccionada
        Dim sMensaje As String = ""
        Dim sLogFalsos As String = ""
        Dim ContRegProcesado As Integer = 0

        ' Guards the indexing of Columns(0) to Columns(2) below, which would throw on a sheet with
        ' fewer columns; extra columns are accepted and ignored.
        If dsExcel.Tables.Count = 0 OrElse dsExcel.Tables(0).Columns.Count < 3 Then
            MsgBox("El archivo de Excel no tiene el formato deseado para la operación.", MsgBoxStyle.Exclamation,
                   "Cambio automatizado de Horario")
            Exit Sub
        End If

        If (dsExcel.Tables(0).Columns(0).ColumnName = "Codigo empleado") And
               (dsExcel.Tables(0).Columns(1).ColumnName = "Variacion") And
               (dsExcel.Tables(0).Columns(2).ColumnName = "Horario a ocupar") Then

            Try

                For Each dRow As DataRow In dsExcel.Tables(0).Rows

                    Dim idEmpleado, idTolerancia, ret As Integer

                    idEmpleado = 0
                    idTolerancia = 0

                    ' The counter rises before any lookup, so the total includes skipped rows: 5
                    ' rows with 2 failed lookups still reports 5.
                    ContRegProcesado = ContRegProcesado + 1

                    ' An empty cell arrives as DBNull, whose ToString is an empty string, so the
                    ' lookup then runs with an empty code.
                    codEmpleado = Trim(dRow(colEmp).ToString())
                    varToHor = Trim(dRow(colVar).ToString())
                    codHorario = Trim(dRow(colHor).ToString())

                    ' Zero is the not-found sentinel because the lookup query wraps MIN in
                    ' ISNULL(..., 0).
                    idEmpleado = Ejecuta_BusquedaToleranciaUsuario(codEmpleado, idEmpresa)

                    If idEmpleado = 0 Then
                        sLogFalsos = sLogFalsos & vbCrLf & "No se encontro la variacion: " & varToHor & ", con codigo de usuario: " & codEmpleado & "."
                        Continue For
                    End If

                    idTolerancia = Ejecuta_BusquedaToleranciaHorario(codHorario, idEmpresa)

                    If idTolerancia = 0 Then
                        sLogFalsos = sLogFalsos & vbCrLf & "No se encontro el nombre del horario: " & codHorario & ", con codigo de usuario: " & codEmpleado & "."
                        Continue For
                    End If

                    ' Ids are integers, so they are concatenated directly into the EXEC text, and
                    ' a return of 0 is treated as a failed assignment.
                    ret = Ejecutar_Afectacion("EXEC sp_AsignaVariacionEmpleado @IdEmpresaLaboral = " & idEmpresa & ", @IdEmpleado = " & idEmpleado & ", @IdTolerancia = " & idTolerancia, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "RutProcesaArchivoExcel", True)

                    If ret = 0 Then

                        sLogFalsos = sLogFalsos & vbCrLf & "No se pudo asignar la variacion : " & varToHor & ", al empleado: " & codEmpleado & "."
                        Continue For

                    End If

                    ' Successes go into the same log as failures, giving one line per row that
                    ' reached the procedure.
                    sLogFalsos = sLogFalsos & vbCrLf & "Realizado cambio de variacion : " & varToHor & ", al empleado: " & codEmpleado & "."

                Next

                sMensaje = "Se proceso un total de: " & ContRegProcesado & " registros."

            Catch sqlEx As SqlClient.SqlException
                LanzarFormaDeExcepciones(sqlEx, "Excel")
                Exit Sub
            Catch ex As Exception
                LanzarFormaDeExcepciones(ex, "Excel")
                Exit Sub
            End Try

            LanzarBitacora(Me, sMensaje & sLogFalsos, "Excel")

        Else
            MsgBox("El archivo de Excel no tiene el formato deseado para la operación.", MsgBoxStyle.Exclamation,
                   "Cambio automatizado de Horario")
        End If

    End Sub

    Private Function Ejecuta_BusquedaToleranciaUsuario(codEmpleado As String, idEmpresa As Integer) As Integer

        '----------- INICIALIZACIÓN DE VARIABLES ----------------
        Dim ret As Integer

        ' Quotes are doubled so that O'Brien becomes 'O''Brien' inside the literal. MIN returns
        ' the lowest id when several active rows share the code.
        ret = Ejecutar_Afectacion("SELECT ISNULL(MIN(IdVariacionHorario), 0) FROM cat_VariacionHorario WHERE Codigo = '" & Replace(codEmpleado, "'", "''") & "'" &
                                  " AND Activo = 1 AND IdEmpresaLaboral = " & idEmpresa, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Ejecuta_BusquedaToleranciaUsuario", True)

        Return ret

    End Function

    Private Function Ejecuta_BusquedaToleranciaHorario(nomHorario As String, idEmpresa As Integer) As Integer

        '----------- INICIALIZACIÓN DE VARIABLES ----------------
        Dim ret As Integer

        ' Although the parameter is called nomHorario, it is compared against Codigo, and active
        ' rows are filtered by esActivo rather than Activo.
        ret = Ejecutar_Afectacion("SELECT ISNULL(MIN(IdTolerancia), 0) FROM cat_Tolerancia WHERE Codigo = '" & Replace(nomHorario, "'", "''") & "'" &
                                  " AND esActivo = 1 AND IdEmpresaLaboral = " & idEmpresa, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, "Ejecuta_BusquedaToleranciaHorario", True)

        Return ret

    End Function

End Class
End Namespace
