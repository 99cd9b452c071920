' Rebuilds the form's schedule table, binds it to the hours grid, maps weekday names to numbers
' and fills the selection combos. PoblarTablaTemporalCapturada copies _scheduleTable into
' _detailTable in ID_Horario order, giving each row a two-digit sequence ID. It then copies the
' rows back in entry-day and entry-time order. RelacionarTablaConDGV binds whatever _scheduleTable
' holds at that moment, so it shows the rebuilt rows only if it runs after the rebuild. The combos
' use the same uppercase Spanish day names that Obtener_DiaNumericoIniciaLunes recognises.
Namespace TalviVan
Partial Public Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    Public Sub PoblarTablaTemporalCapturada()
        'Tabla de turnos

        Dim dv As New DataView(_scheduleTable, "", "ID_Horario ASC", DataViewRowState.CurrentRows)
        _detailTable.Rows.Clear()

        Dim tRow As DataRow
        Dim index As Int16

        For index = 0 To dv.Count - 1
            tRow = _detailTable.NewRow()

            tRow.Item("Horario_ID") = dv(index).Item("ID_Horario")


            tRow.Item("Horario") = dv(index).Item("NombreHorario")
            ' The sequence number is the row's position in ID_Horario order plus one. For example,
            ' the third row (index 2) gets "03". From the hundredth row on it has three digits,
            ' such as "100".
            tRow.Item("ID") = Format(index + 1, "00")
            tRow.Item("HoraEntradaJornada") = dv(index).Item("HoraEntradaJornada")
            tRow.Item("HoraEntradaPrimerBreak") = dv(index).Item("HoraEntradaPrimerBreak")
            tRow.Item("HoraSalidaPrimerBreak") = dv(index).Item("HoraSalidaPrimerBreak")

            tRow.Item("HoraEntradaSegundoBreak") = dv(index).Item("HoraEntradaSegundoBreak")
            tRow.Item("HoraSalidaSegundoBreak") = dv(index).Item("HoraSalidaSegundoBreak")
            tRow.Item("HoraSalidaJornada") = dv(index).Item("HoraSalidaJornada")

            tRow.Item("HoraEntradaTercerBreak") = dv(index).Item("HoraEntradaTercerBreak")
            tRow.Item("HoraSalidaTercerBreak") = dv(index).Item("HoraSalidaTercerBreak")


            tRow.Item("HoraEntradaCuartoBreak") = dv(index).Item("HoraEntradaCuartoBreak")
            tRow.Item("HoraSalidaCuartoBreak") = dv(index).Item("HoraSalidaCuartoBreak")

            tRow.Item("HoraEntradaQuintoBreak") = dv(index).Item("HoraEntradaQuintoBreak")
            ' Unlike the other copied columns, this value is converted to text and trimmed before
            ' it is stored.
            tRow.Item("HoraSalidaQuintoBreak") = dv(index).Item("HoraSalidaQuintoBreak").ToString().Trim()

            tRow.Item("DiaEntradaTurno") = dv(index).Item("DiaEntradaTurno")
            tRow.Item("DiaSalidaTurno") = dv(index).Item("DiaSalidaTurno")

            tRow.Item("AplicaTurno") = dv(index).Item("AplicaTurno")
            _detailTable.Rows.Add(tRow)
        Next

        dv = Nothing
        ' The second pass reads only from _detailTable. Rows are ordered by
        ' DiaEntradaTurno__Auxiliar, which the loop above never assigns, then by day name, then by
        ' entry time.
        dv = New DataView(_detailTable, "", "DiaEntradaTurno__Auxiliar ASC, DiaEntradaTurno ASC, HoraEntradaJornada ASC ", DataViewRowState.CurrentRows)
        ' Clearing _scheduleTable here is possible only because all of its rows were already
        ' copied into _detailTable.
        _scheduleTable.Rows.Clear()
        For index = 0 To dv.Count - 1
            tRow = _scheduleTable.NewRow()
            ' Column names are mapped back: detail Horario goes to NombreHorario, and ID keeps the
            ' sequence number assigned in ID_Horario order. Rows are added in day/time order, but
            ' their IDs still reflect the first ordering.
            tRow.Item("Horario_ID") = dv(index).Item("Horario_ID")
            tRow.Item("HoraEntradaJornada") = dv(index).Item("HoraEntradaJornada")
            tRow.Item("HoraEntradaPrimerBreak") = dv(index).Item("HoraEntradaPrimerBreak")
            tRow.Item("HoraSalidaPrimerBreak") = dv(index).Item("HoraSalidaPrimerBreak")
            tRow.Item("HoraEntradaSegundoBreak") = dv(index).Item("HoraEntradaSegundoBreak")

            tRow.Item("HoraSalidaSegundoBreak") = dv(index).Item("HoraSalidaSegundoBreak")
            tRow.Item("HoraEntradaTercerBreak") = dv(index).Item("HoraEntradaTercerBreak")
            tRow.Item("HoraSalidaTercerBreak") = dv(index).Item("HoraSalidaTercerBreak")
            tRow.Item("HoraEntradaCuartoBreak") = dv(index).Item("HoraEntradaCuartoBreak")
            tRow.Item("HoraSalidaCuartoBreak") = dv(index).Item("HoraSalidaCuartoBreak")

            tRow.Item("HoraEntradaQuintoBreak") = dv(index).Item("HoraEntradaQuintoBreak")
            tRow.Item("HoraSalidaQuintoBreak") = dv(index).Item("HoraSalidaQuintoBreak")
            tRow.Item("HoraSalidaJornada") = dv(index).Item("HoraSalidaJornada")
            tRow.Item("DiaEntradaTurno") = dv(index).Item("DiaEntradaTurno")
            ' The exit day is trimmed on the way back, as the fifth break's exit time was on the
            ' way in.
            tRow.Item("DiaSalidaTurno") = dv(index).Item("DiaSalidaTurno").ToString().Trim()

            tRow.Item("AplicaTurno") = dv(index).Item("AplicaTurno")
            tRow.Item("NombreHorario") = dv(index).Item("Horario")
            tRow.Item("ID") = dv(index).Item("ID")
            _scheduleTable.Rows.Add(tRow)
        Next

    End Sub

    Public Sub RelacionarTablaConDGV()
        ' Clearing DataSource first detaches the previous binding before a new BindingSource is
        ' attached.
        Me.dgvHorariosPorHoras.DataSource = Nothing

        Dim bs1 As New BindingSource
        bs1.DataSource = Me._scheduleTable 'Relacionando la tabla turnos con el dgv.

        Me.dgvHorariosPorHoras.DataSource = bs1
        ' Sorting the grid by ID makes it display rows in sequence-number order, whatever order
        ' the table rows were added in.
        Me.dgvHorariosPorHoras.Sort(dgvHorariosPorHoras.Columns("ID"), System.ComponentModel.ListSortDirection.Ascending) 'Ordenando el datagridview.
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, Me.dgvHorariosPorHoras, "Horarios")

        'Aplicar el color al datagridview
        ColorearGRILLA(dgvHorariosPorHoras, Color.White, Color.Lavender)
    End Sub
    ''' <summary>
    ''' The name is trimmed and uppercased before matching. For example, " miercoles " becomes
    ''' "MIERCOLES" and returns 3. An accented "MIÉRCOLES" matches no case and returns 0. Passing
    ''' Nothing throws when Trim is called.
    ''' </summary>
    Public Function Obtener_DiaNumericoIniciaLunes(ByVal pDia As String) As Integer
        'Los días inician en lunes
        Select Case pDia.Trim().ToUpper()
            Case "LUNES"
                Return 1
            Case "MARTES"
                Return 2
            Case "MIERCOLES"
                Return 3
            Case "JUEVES"
                Return 4
            Case "VIERNES"
                Return 5
            Case "SABADO"
                Return 6
            Case "DOMINGO"
                Return 7
        End Select

        'Si no encuentra el nombre del día, regresa cero
        Return 0
    End Function
    ''' <summary>
    ''' Clearing each combo before adding items keeps repeated calls from duplicating entries. Both
    ''' day combos list Monday first, and index 0 preselects LUNES. The shift combo defaults to
    ''' DIARIO.
    ''' </summary>
    Public Sub InicializarCombos()
        'El día de la entrada
        Me.cmbDiaEntradaTurno.Items.Clear()
        Me.cmbDiaEntradaTurno.Items.Add("LUNES")
        Me.cmbDiaEntradaTurno.Items.Add("MARTES")
        Me.cmbDiaEntradaTurno.Items.Add("MIERCOLES")
        Me.cmbDiaEntradaTurno.Items.Add("JUEVES")
        Me.cmbDiaEntradaTurno.Items.Add("VIERNES")
        Me.cmbDiaEntradaTurno.Items.Add("SABADO")
        Me.cmbDiaEntradaTurno.Items.Add("DOMINGO")
        Me.cmbDiaEntradaTurno.SelectedIndex = 0

        Me.cmbDiaSalidaTurno.Items.Clear()
        Me.cmbDiaSalidaTurno.Items.Add("LUNES")
        Me.cmbDiaSalidaTurno.Items.Add("MARTES")
        Me.cmbDiaSalidaTurno.Items.Add("MIERCOLES")
        Me.cmbDiaSalidaTurno.Items.Add("JUEVES")
        Me.cmbDiaSalidaTurno.Items.Add("VIERNES")
        Me.cmbDiaSalidaTurno.Items.Add("SABADO")
        Me.cmbDiaSalidaTurno.Items.Add("DOMINGO")
        Me.cmbDiaSalidaTurno.SelectedIndex = 0

        Me.cmbAplicaTurno.Items.Clear()
        Me.cmbAplicaTurno.Items.Add("DIARIO")
        Me.cmbAplicaTurno.Items.Add("NOCTURNO")
        Me.cmbAplicaTurno.SelectedIndex = 0
    End Sub
End Class
End Namespace
