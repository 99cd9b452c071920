' Copies the schedule rows held in _ctrlHorariosData into _localDataTable, one row per day, and
' shows the master schedule's status from the first row. Each row gets a two-digit day number, the
' day of month and an HH:mm text for each stored date, and blank or "00:00" break fields on rest
' days. The table is then committed, bound to the grid and totalled.
Imports System.Data.SqlClient


Namespace TalviVan
Partial Public Class FrmHorariosRotativos
    Inherits System.Windows.Forms.Form

    Sub PoblarTablaDelServidor()

        ' Guards the (0) index below; with no rows the status label and picture keep their current
        ' state.
        If _ctrlHorariosData.Count > 0 Then
            ' Status comes from the first row only; any value other than "Activo" shows
            ' "Desactivado".
            If _ctrlHorariosData(0)("Estatus") = "Activo" = True Then
                LblStatusHorarioMaestro.Text = "Activo"
                LblStatusHorarioMaestroPic.Image = My.Resources.accept
            ElseIf _ctrlHorariosData(0)("Estatus") = "Activo" = False Then
                LblStatusHorarioMaestro.Text = "Desactivado"
                LblStatusHorarioMaestroPic.Image = My.Resources.decline
            End If


        End If

        Dim filaNueva As DataRow
        For i As Int16 = 0 To _ctrlHorariosData.Count - 1

            filaNueva = _localDataTable.NewRow
            filaNueva.Item("IdHorarioDetalle") = _ctrlHorariosData(i).Item("IdHorarioDetalle")
            filaNueva.Item("idHorarioMaestro") = _ctrlHorariosData(i).Item("idHorarioMaestro")
            ' Day number is the 1-based position in the data, zero-padded: i = 0 gives "01", i = 9
            ' gives "10".
            filaNueva.Item("NoDia") = Format(i + 1, "00")
            filaNueva.Item("TipoDia") = _ctrlHorariosData(i).Item("TipoDia")
            filaNueva.Item("DiaDescanso") = _ctrlHorariosData(i).Item("DiaDescanso")
            filaNueva.Item("HoraEntrada") = _ctrlHorariosData(i).Item("HoraEntrada")
            filaNueva.Item("HoraTolerancia") = _ctrlHorariosData(i).Item("HoraTolerancia")
            ' Keeps only the day of month, so a shift that enters on the 15th and leaves on the
            ' 16th gives DiaEntrada 15 and DiaSalida 16. CDate throws if HoraEntrada or HoraSalida
            ' is not a convertible date.
            filaNueva.Item("DiaEntrada") = CDate(_ctrlHorariosData(i).Item("HoraEntrada")).Day
            filaNueva.Item("inicioAbsoluto") = _ctrlHorariosData(i).Item("inicioAbsoluto")
            filaNueva.Item("HoraEntradaFormateada") = Format(CDate(_ctrlHorariosData(i).Item("HoraEntrada")), "HH:mm")
            filaNueva.Item("HoraSalida") = _ctrlHorariosData(i).Item("HoraSalida")
            filaNueva.Item("DiaSalida") = CDate(_ctrlHorariosData(i).Item("HoraSalida")).Day
            filaNueva.Item("finAbsoluto") = _ctrlHorariosData(i).Item("finAbsoluto")
            filaNueva.Item("HoraSalidaFormateada") = Format(CDate(_ctrlHorariosData(i).Item("HoraSalida")), "HH:mm")
            ' Working days copy the break start; rest days get an empty string.
            If _ctrlHorariosData(i).Item("DiaDescanso") = False Then
                filaNueva.Item("descansoEntrada") = _ctrlHorariosData(i).Item("descansoEntrada")
            ElseIf _ctrlHorariosData(i).Item("DiaDescanso") = False = False Then
                filaNueva.Item("descansoEntrada") = String.Empty
            End If
            ' Reads the flag back from the new row. Rest days still take the day of month from
            ' DescansoEntrada and DescansoSalida, so those source values must hold dates even
            ' then.
            If filaNueva("DiaDescanso") = False Then
                filaNueva("DescansoEntrada") = _ctrlHorariosData(i)("DescansoEntrada")
                filaNueva("DiaDescansoEntrada") = CDate(_ctrlHorariosData(i)("DescansoEntrada")).Day
                filaNueva("inicioDescansoAbsoluto") = _ctrlHorariosData(i)("inicioDescansoAbsoluto")
                filaNueva("HoraDescansoEntrada") = Format(CDate(_ctrlHorariosData(i)("DescansoEntrada")), "HH:mm")
                filaNueva("DescansoSalida") = _ctrlHorariosData(i)("DescansoSalida")
                filaNueva("DiaDescansoSalida") = CDate(_ctrlHorariosData(i)("DescansoSalida")).Day
                filaNueva("finDescansoAbsoluto") = _ctrlHorariosData(i)("finDescansoAbsoluto")
                filaNueva("HoraDescansoSalida") = Format(CDate(_ctrlHorariosData(i)("DescansoSalida")), "HH:mm")
                'descansos
            Else
                filaNueva("DescansoEntrada") = _ctrlHorariosData(i)("DescansoEntrada")
                filaNueva("DiaDescansoEntrada") = CDate(_ctrlHorariosData(i)("DescansoEntrada")).Day
                ' On rest days the absolute and formatted break times become the fixed text
                ' "00:00" rather than being derived from the source.
                filaNueva("inicioDescansoAbsoluto") = "00:00"
                filaNueva("HoraDescansoEntrada") = "00:00"
                filaNueva("DescansoSalida") = _ctrlHorariosData(i)("DescansoSalida")
                filaNueva("DiaDescansoSalida") = CDate(_ctrlHorariosData(i)("DescansoSalida")).Day
                filaNueva("finDescansoAbsoluto") = "00:00"
                filaNueva("HoraDescansoSalida") = "00:00"
            End If
            If _ctrlHorariosData(i).Item("DiaDescanso") = False Then
                ' Tolerance is trimmed on working days and left empty on rest days.
                filaNueva.Item("ToleranciaEntrada") = _ctrlHorariosData(i).Item("ToleranciaEntrada").ToString.Trim
            ElseIf _ctrlHorariosData(i).Item("DiaDescanso") = False = False Then
                filaNueva.Item("ToleranciaEntrada") = String.Empty
            End If

            filaNueva.Item("ToleranciaSalida") = _ctrlHorariosData(i).Item("ToleranciaSalida").ToString.Trim
            filaNueva.Item("DescansoPaga") = _ctrlHorariosData(i).Item("DescansoPaga").ToString.Trim
            filaNueva.Item("DiaPaga") = _ctrlHorariosData(i).Item("DiaPaga").ToString.Trim
            filaNueva.Item("SueldoEspecial") = _ctrlHorariosData(i).Item("SueldoEspecial")
            filaNueva.Item("Vigencia") = _ctrlHorariosData(i).Item("Vigencia")
            ' Every loaded row is marked "Activo", whatever the source row's Estatus holds.
            filaNueva.Item("Estatus") = "Activo"
            _localDataTable.Rows.Add(filaNueva)
        Next
        ' Marks the loaded rows as unchanged, so the table's change tracking only reports edits
        ' made after this load.
        _localDataTable.AcceptChanges()

        ' filaNueva holds the last row added, so this shows the final day's id. With an empty view
        ' no row was added and the label keeps its text.
        If filaNueva IsNot Nothing Then lblID.Text = filaNueva.Item("IdHorarioDetalle").ToString

        ' The totals are computed only after every row is in the table and the table is bound to
        ' the grid.
        RelacionarTablaConDGV()
        CalcularSumaHorasLaborales()


    End Sub
End Class
End Namespace
