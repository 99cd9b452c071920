' Styles the rows of an incidences grid according to a row-type marker held in each row's Fila
' cell. AplicarEstiloEnLasIncidencias walks the grid's rows, reads that marker and sets font and
' foreground color on three cells per row: NumeroEmpleado, Nombre and Id_Calendario. The styling
' blocks run in a fixed sequence, so a later matching block overrides a color set by an earlier
' one. The global gl_Ad person type can change the final color of day and night rows. Errors go to
' LanzarFormaDeExcepciones instead of reaching the caller.
Imports System.Data.SqlClient
Imports System.Reflection

Namespace TalviVan
Partial Module modFunciones


    ''' <summary>
    ''' Works in place on the passed grid, whose columns must include those indexed through
    ''' ColumnasBDGV_IncidenciasPorEventos. Only rows already present when it is called are styled,
    ''' so it belongs after the rows are loaded.
    ''' </summary>
    Public Sub AplicarEstiloEnLasIncidencias(ByVal pDGVIncidenciasSegunEventos As DataGridView)

        ' One Try wraps the whole loop. An exception on any row stops styling for that row and
        ' every row after it, while earlier rows keep their new styles.
        Try


            ' Entrada_o_Salida is typed implicitly from the Rows collection, and its Index
            ' addresses cells through Item(column, row). Each If block below tests the row on its
            ' own, so one row can pass through several blocks.
            For Each Entrada_o_Salida In pDGVIncidenciasSegunEventos.Rows
                ' Font pass: blank-and-black entry rows get 7 pt bold and incomplete-delay rows
                ' get 8 pt regular. Rows with any other marker keep their current font. Each cell
                ' receives its own new Font instance.
                If pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_En_Blanco_y_Negro Then

                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 7, FontStyle.Bold)
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 7, FontStyle.Bold)
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 7, FontStyle.Bold)

                ElseIf pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Horas_Retardo_Incompleta Then

                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Regular)

                End If

                ' First color pass: header rows are set to black and delay rows to red.
                If pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Encabezado Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Black
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Black
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Black

                ElseIf pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Retardo_En_Entrada_o_Salida Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Red
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Red
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Red
                End If

                ' Second color pass: day rows become black and night rows blue. A row whose marker
                ' matches neither pass keeps its existing foreground color.
                If pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Dia Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Black
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Black
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Black
                ElseIf pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Nocturnas Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Blue
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Blue
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Blue
                End If


                ' Orange applies only when the Fila value equals both the decoded resource string
                ' and one of the day or night markers. Because this block runs after the day/night
                ' pass, a match replaces the black or blue set there.
                If pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ResourceStringDecoder.DecodeResource(1613928040, 892378739, 309760871) And (pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Dia Or pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Nocturnas) Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Orange
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Orange
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Orange

                ElseIf pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ResourceStringDecoder.DecodeResource(1321680659, 892379067, 309760871) And (pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Dia Or pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Nocturnas) Then
                    ' Same test with a second decoded string. A match sets the RGB (240, 117, 9)
                    ' color rather than the named Orange.
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.FromArgb(240, 117, 9)
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.FromArgb(240, 117, 9)
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.FromArgb(240, 117, 9)
                End If

                ' When gl_Ad.PerteneceANorrivo equals the Asistente person type, day rows end up
                ' orange. Example: for an Asistente, a day row is set black in the day/night pass,
                ' then orange here, and orange is what shows.
                If pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Dia And gl_Ad.PerteneceANorrivo = CInt(TipoPersona.Asistente) Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Orange
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Orange
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Orange
                End If

                ' For Asistente, night rows likewise end up red instead of the earlier blue. For
                ' any other person type, these last two blocks change nothing.
                If pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Fila.Index, Entrada_o_Salida.Index).Value = ColumnasBDGV_IncidenciasPorEventos.Fila.Linea_Entradas_y_Salidas_Nocturnas And gl_Ad.PerteneceANorrivo = CInt(TipoPersona.Asistente) Then
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.NumeroEmpleado.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Red
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Nombre.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Red
                    pDGVIncidenciasSegunEventos.Item(ColumnasBDGV_IncidenciasPorEventos.Id_Calendario.Index, Entrada_o_Salida.Index).Style.ForeColor = Color.Red
                End If

            Next

        Catch ex As Exception

            ' The exception is passed with the method name obtained through reflection. Nothing is
            ' rethrown, so the caller continues as if the call had succeeded.
            LanzarFormaDeExcepciones(ex, MethodBase.GetCurrentMethod().Name)

        End Try

    End Sub

End Module
End Namespace
