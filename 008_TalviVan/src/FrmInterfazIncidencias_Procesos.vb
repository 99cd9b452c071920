' Splits each time-entry row's minutes across three hour bands (H1, H2, H3), using per-day band
' limits read from IncidentTable. Obtener_H1_H2_H3 reads and rewrites the shared TimeEntryTable.
' It uses SplitRowsTable, an empty table with the same columns, to collect extra rows when one
' entry spans two bands, then merges them back and re-sorts. IncidentTable is expected to hold a
' row for each "Día ID" before the call. The conversion helpers turn a minute count into an
' "hours.minutes" decimal (135 gives 2.15) and back.
Namespace TalviVan
Partial Public Class FrmInterfazIncidencias
    Inherits System.Windows.Forms.Form

#Region "Obtener Horas Extras y Permisos"
    ''' <summary>
    ''' For each day, the budget is the highest Orden value, poured first into H1's size, then H2's,
    ''' then H3's. The day's rows then draw their Horas from these band budgets in table order, so
    ''' row order decides which rows land in which band.
    ''' </summary>
    Public Sub Obtener_H1_H2_H3()
        Dim Día_Anterior As Integer = -1
        Dim max_valor As Integer = 0
        Dim restar_valor As Integer = 0
        Dim valor As Double = 0.0#
        Dim p_desde_H1 As Integer = 0
        Dim p_hasta_H1 As Integer = 0
        Dim n_desde_H1 As Integer = 0
        Dim n_hasta_H1 As Integer = 0
        Dim p_desde_H2 As Integer = 0
        Dim p_hasta_H2 As Integer = 0
        Dim n_desde_H2 As Integer = 0
        Dim n_hasta_H2 As Integer = 0
        Dim p_desde_H3 As Integer = 0
        Dim p_hasta_H3 As Integer = 0
        Dim n_desde_H3 As Integer = 0
        Dim n_hasta_H3 As Integer = 0

        Dim v_permiso_normal_H1 As String = "P/H1"
        Dim v_permiso_normal_H2 As String = "P/H2"
        Dim v_permiso_normal_H3 As String = "P/H3"

        Dim b_process_H1 As Boolean = False
        Dim b_process_H2 As Boolean = False
        Dim horas_extras_h1 As Integer = 0
        Dim horas_extras_h2 As Integer = 0
        Dim horas_extras_h3 As Integer = 0
        Dim horas_permiso_H1 As Integer = 0
        Dim horas_permiso_H2 As Integer = 0
        Dim horas_permiso_H3 As Integer = 0
        ' Copy followed by Clear leaves an empty table with TimeEntryTable's columns, ready to
        ' receive split rows.
        SplitRowsTable = TimeEntryTable.Copy
        SplitRowsTable.Rows.Clear()
        For Each rowfila As DataRow In TimeEntryTable.Rows
            ' Band budgets are reset only when "Día ID" changes, so a day's rows must be
            ' contiguous; a day that appears again later starts with fresh budgets.
            If Día_Anterior <> rowfila("Día ID") Then
                Día_Anterior = rowfila("Día ID")
                horas_extras_h1 = 0
                horas_extras_h2 = 0
                horas_extras_h3 = 0
                'Buscamos los totales de horas extras y permisos para el día.
                max_valor = TimeEntryTable.Compute("MAX(Orden)", "[Día ID] = " & Día_Anterior)
                ' Only the first matching incident row is read, because of the Exit For. If there
                ' is none, a message is shown and the current row is skipped. Later rows of the
                ' same day still reach the allocation below with zero budgets, so they end up in
                ' the default H1 fill after the loop.
                Dim rows() As DataRow = IncidentTable.Select("[Día ID] = " & Día_Anterior)
                If rows.Length > 0 Then
                    For Each row As DataRow In rows
                        p_desde_H1 = row!Permisos_Horas_Desde_H1
                        p_hasta_H1 = row!Permisos_Horas_Hasta_H1
                        p_desde_H2 = row!Permisos_Horas_Desde_H2
                        p_hasta_H2 = row!Permisos_Horas_Hasta_H2
                        p_desde_H3 = row!Permisos_Horas_Desde_H3
                        p_hasta_H3 = row!Permisos_Horas_Hasta_H3
                        ' These defaults matter only when exactly one bound of a band is zero. H1
                        ' without a start begins at 1 when H2 starts after 1, and H1 without an
                        ' end stops just before H2. H3 without a start begins after H2's end, and
                        ' H3 without an end runs to 99999. For example, H1 0..3 with H2 from 5
                        ' gives 1..3, which is 3 hours.
                        n_desde_H1 = If(p_desde_H1 = 0, If(p_desde_H2 > 1, 1, 0), p_desde_H1)
                        n_hasta_H1 = If(p_hasta_H1 = 0, If(p_desde_H2 > 1, p_desde_H2 - 1, 0), p_hasta_H1)
                        n_desde_H2 = p_desde_H2
                        n_hasta_H2 = p_hasta_H2
                        n_desde_H3 = If(p_desde_H3 = 0, p_hasta_H2 + 1, p_desde_H3)
                        n_hasta_H3 = If(p_hasta_H3 = 0, 99999, p_hasta_H3)
                        Exit For
                    Next
                Else
                    MsgBox("Error al obtener las horas extras para " & Día_Anterior, vbCritical, "Error")
                    Continue For
                End If

                v_permiso_normal_H1 = "P/H1"
                v_permiso_normal_H2 = "P/H2"
                v_permiso_normal_H3 = "P/H3"

                ' A band with both bounds zero is labeled "PN/…" and gets size 0. Otherwise its
                ' size counts both ends, so 5..8 gives 4.
                If p_desde_H1 = 0 And p_hasta_H1 = 0 Then
                    v_permiso_normal_H1 = "PN/H1"
                    horas_permiso_H1 = 0
                Else
                    horas_permiso_H1 = n_hasta_H1 - n_desde_H1 + 1
                End If

                If p_desde_H2 = 0 And p_hasta_H2 = 0 Then
                    v_permiso_normal_H2 = "PN/H2"
                    horas_permiso_H2 = 0
                Else
                    horas_permiso_H2 = n_hasta_H2 - n_desde_H2 + 1
                End If

                If p_desde_H3 = 0 And p_hasta_H3 = 0 Then
                    v_permiso_normal_H3 = "PN/H3"
                    horas_permiso_H3 = 0
                Else
                    horas_permiso_H3 = n_hasta_H3 - n_desde_H3 + 1
                End If

                ' The budget fills the bands in order, each capped at its size. A max of 6 with
                ' sizes 3, 4 and 0 gives h1=3, h2=3 and h3=0.
                If max_valor > 0 Then
                    If max_valor > horas_permiso_H1 Then
                        horas_extras_h1 = horas_permiso_H1
                        max_valor = max_valor - horas_permiso_H1
                    Else
                        horas_extras_h1 = max_valor
                        max_valor = 0
                    End If
                End If

                If max_valor > 0 Then
                    If max_valor > horas_permiso_H2 Then
                        horas_extras_h2 = horas_permiso_H2
                        max_valor = max_valor - horas_permiso_H2
                    Else
                        horas_extras_h2 = max_valor
                        max_valor = 0
                    End If
                End If

                If max_valor > 0 Then
                    If max_valor > horas_permiso_H3 Then
                        horas_extras_h3 = horas_permiso_H3
                        max_valor = max_valor - horas_permiso_H3
                    Else
                        horas_extras_h3 = max_valor
                        max_valor = 0
                    End If
                End If
            End If

            b_process_H1 = False
            b_process_H2 = False
            restar_valor = 0
            ' valor is what remains of this row's Horas. Each band below takes as much as its
            ' remaining budget allows and passes the rest on.
            valor = rowfila!Horas
            If horas_extras_h1 > 0 And valor > 0 Then
                ' Trace: Horas 90 with h1 at 60 puts 60 in Horas_H1, leaves 30 and sets
                ' b_process_H1. If h2 is 120, H2 then takes the 30 and h2 drops to 90 for the next
                ' row.
                If valor > horas_extras_h1 Then
                    restar_valor = horas_extras_h1
                    valor = valor - horas_extras_h1
                    horas_extras_h1 = 0
                    'Como sobraron horas, continuamos con el siguiente "OK"
                    If valor > 0 Then
                        b_process_H1 = True
                    End If
                Else
                    restar_valor = valor
                    horas_extras_h1 = horas_extras_h1 - valor
                    valor = 0
                End If
                rowfila!Horas_H1 = restar_valor
                rowfila!Horas_H1_texto = ConvertirMinutosEnHoras(restar_valor)
                rowfila!Tipo_Incidencia = v_permiso_normal_H1
            End If

            If horas_extras_h2 > 0 And valor > 0 Then
                If valor > horas_extras_h2 Then
                    restar_valor = horas_extras_h2
                    valor = valor - horas_extras_h2
                    horas_extras_h2 = 0
                    'Como sobraron horas, continuamos con el siguiente "OK"
                    If valor > 0 Then
                        b_process_H2 = True
                    End If
                Else
                    restar_valor = valor
                    horas_extras_h2 = horas_extras_h2 - valor
                    valor = 0
                End If
                ' If part of this row already went to H1, the H2 part goes to
                ' IntegrarFilaEnTabla_Restantes as a separate entry. That entry carries the same
                ' employee, day, order, date and center fields, so the row's H1 data is not
                ' overwritten.
                If b_process_H1 = False Then
                    rowfila!Horas_H2 = restar_valor
                    rowfila!Horas_H2_texto = ConvertirMinutosEnHoras(restar_valor)
                    rowfila!Tipo_Incidencia = v_permiso_normal_H2
                Else
                    IntegrarFilaEnTabla_Restantes(rowfila!Empleado_ID, rowfila!Día_ID, rowfila!Orden, rowfila!Fecha, rowfila!Puesto, _
                                                  ConvertirMinutosEnHoras(restar_valor), v_permiso_normal_H2, rowfila!C_Inicio, rowfila!C_Fin, rowfila!Centro_de_Pago, _
                                                  rowfila!CC_ID, rowfila!GR1_ID, rowfila!GR2_ID, rowfila!GR3_ID, restar_valor)
                End If
            End If

            If horas_extras_h3 > 0 And valor > 0 Then
                If valor > horas_extras_h3 Then
                    restar_valor = horas_extras_h3
                    valor = valor - horas_extras_h3
                    horas_extras_h3 = 0
                Else
                    restar_valor = valor
                    horas_extras_h3 = horas_extras_h3 - valor
                    valor = 0
                End If
                ' Same pattern as H2, but the test is b_process_H2, which is set only when H2 took
                ' part of the row and left minutes over.
                If b_process_H2 = False Then
                    rowfila!Horas_H3 = restar_valor
                    rowfila!Horas_H3_texto = ConvertirMinutosEnHoras(restar_valor)
                    rowfila!Tipo_Incidencia = v_permiso_normal_H3
                Else
                    IntegrarFilaEnTabla_Restantes(rowfila!Empleado_ID, rowfila!Día_ID, rowfila!Orden, rowfila!Fecha, rowfila!Puesto, _
                                                  ConvertirMinutosEnHoras(restar_valor), v_permiso_normal_H3, rowfila!C_Inicio, rowfila!C_Fin, rowfila!Centro_de_Pago, _
                                                  rowfila!CC_ID, rowfila!GR1_ID, rowfila!GR2_ID, rowfila!GR3_ID, restar_valor)
                End If
            End If
        Next
        ' Rows that no band touched, such as those with no budget left or on skipped days, get
        ' their full Horas as H1.
        For Each rowfila As DataRow In TimeEntryTable.Select("Horas_H1_texto IS NULL")
            rowfila("Horas_H1") = rowfila("Horas")
            rowfila("Horas_H1_texto") = ConvertirMinutosEnHoras(rowfila("Horas"))
        Next
        ' Edits are accepted before merging. Merge with preserveChanges True and
        ' MissingSchemaAction.Add appends the split rows and adds any columns the scratch table
        ' has that the main table lacks.
        TimeEntryTable.AcceptChanges()
        TimeEntryTable.Merge(SplitRowsTable, True, MissingSchemaAction.Add)
        TimeEntryTable.AcceptChanges()
        SplitRowsTable.Rows.Clear()
        SplitRowsTable.AcceptChanges()
        ' The table is rebuilt from a sorted DataView because DataTable rows cannot be reordered
        ' in place. Afterwards TimeEntryTable refers to a new DataTable ordered by Empleado_ID,
        ' Fecha and Orden. Split rows share their source row's values for those keys.
        Dim dt_colocar_origen As DataTable = TimeEntryTable.Copy
        TimeEntryTable.Rows.Clear()
        TimeEntryTable.AcceptChanges()
        TimeEntryTable = New DataView(dt_colocar_origen, "", "Empleado_ID, Fecha, Orden", DataViewRowState.CurrentRows).ToTable
        TimeEntryTable.AcceptChanges()
        dt_colocar_origen = Nothing
    End Sub

    Public Function ConvertirMinutosEnHoras(pMinutos As Integer) As Double
        If pMinutos < 0 Then
            pMinutos = 0
        End If
        ' Builds the text "hours.minutes" and parses it, so 135 minutes gives 2.15 (2 h 15 min),
        ' not 2.25. The text is parsed with the invariant culture, so "." is always the decimal
        ' separator.
        Return Decimal.Round(CDec(Double.Parse(Fix(pMinutos / 60) & "." & Format((pMinutos - Fix(pMinutos / 60) * 60), "00"), System.Globalization.CultureInfo.InvariantCulture)), 2, MidpointRounding.ToEven)
    End Function
    ''' <summary>
    ''' Uses the same "hours.minutes" construction as the Integer overload, but without clamping
    ''' negative input.
    ''' </summary>
    Public Function ConvertirMinutosEnHoras(pMinutos As Double) As Double
        Return Decimal.Round(CDec(Double.Parse(Fix(pMinutos / 60) & "." & Format((pMinutos - Fix(pMinutos / 60) * 60), "00"), System.Globalization.CultureInfo.InvariantCulture)), 2, MidpointRounding.ToEven)
    End Function
    ''' <summary>
    ''' Reverses ConvertirMinutosEnHoras by reading the decimals as minutes, so 2.15 gives 120 + 15
    ''' = 135. The Double result is converted to Integer on return, which rounds to nearest, so
    ''' float noise such as 14.999… still yields 135.
    ''' </summary>
    Public Function ConvertirHorasEnMinutos(pHoras As Double) As Integer
        Return (Int(pHoras) * 60 + (pHoras - Int(pHoras)) * 100)
    End Function

#End Region

End Class
End Namespace
