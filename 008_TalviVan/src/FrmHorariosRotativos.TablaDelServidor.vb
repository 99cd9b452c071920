Imports System.Data.SqlClient


Namespace TalviVan
Partial Public Class FrmHorariosRotativos
    Inherits System.Windows.Forms.Form

    Sub PoblarTablaDelServidor()

        ' With no rows the status labels keep whatever text they had before.
        If _ctrlHorariosData.Count > 0 Then
            ' VB reads this as (Estatus = "Activo") = True. Only the first row decides the status
            ' shown.
            If _ctrlHorariosData(0)("Estatus") = "Activo" = True Then
                LblStatusHorarioMaestro.Text = "Activo"
                LblStatusHorarioMaestroPic.Image = My.Resources.accept
            ElseIf _ctrlHorariosData(0)("Estatus") = "Activo" = False Then
                LblStatusHorarioMaestro.Text = "Desactivado"
                LblStatusHorarioMaestroPic.Image = My.Resources.decline
            End If


        End If

        Dim POT As DataRow
        For i As Int16 = 0 To _ctrlHorariosData.Count - 1

            POT = _localDataTable.NewRow
            POT.Item("IdHorarioDetalle") = _ctrlHorariosData(i).Item("IdHorarioDetalle")
            POT.Item("idHorarioMaestro") = _ctrlHorariosData(i).Item("idHorarioMaestro")
            ' Days are renumbered by position in the view, not taken from the server: i = 0 gives
            ' "01" and i = 11 gives "12".
            POT.Item("NoDia") = Format(i + 1, "00")
            POT.Item("TipoDia") = _ctrlHorariosData(i).Item("TipoDia")
            POT.Item("DiaDescanso") = _ctrlHorariosData(i).Item("DiaDescanso")
            POT.Item("HoraEntrada") = _ctrlHorariosData(i).Item("HoraEntrada")
            POT.Item("HoraTolerancia") = _ctrlHorariosData(i).Item("HoraTolerancia")
            ' Only the day of month is kept. An entry at 22:00 on day 5 and an exit at 06:00 on
            ' day 6 give DiaEntrada 5 and DiaSalida 6.
            POT.Item("DiaEntrada") = CDate(_ctrlHorariosData(i).Item("HoraEntrada")).Day
            POT.Item("inicioAbsoluto") = _ctrlHorariosData(i).Item("inicioAbsoluto")
            POT.Item("HoraEntradaFormateada") = Format(CDate(_ctrlHorariosData(i).Item("HoraEntrada")), "HH:mm")
            POT.Item("HoraSalida") = _ctrlHorariosData(i).Item("HoraSalida")
            POT.Item("DiaSalida") = CDate(_ctrlHorariosData(i).Item("HoraSalida")).Day
            POT.Item("finAbsoluto") = _ctrlHorariosData(i).Item("finAbsoluto")
            POT.Item("HoraSalidaFormateada") = Format(CDate(_ctrlHorariosData(i).Item("HoraSalida")), "HH:mm")
            If _ctrlHorariosData(i).Item("DiaDescanso") = False Then
                POT.Item("descansoEntrada") = _ctrlHorariosData(i).Item("descansoEntrada")
            ElseIf _ctrlHorariosData(i).Item("DiaDescanso") = False = False Then
                POT.Item("descansoEntrada") = String.Empty
            End If
            If POT("DiaDescanso") = False Then
                POT("DescansoEntrada") = _ctrlHorariosData(i)("DescansoEntrada")
                POT("DiaDescansoEntrada") = CDate(_ctrlHorariosData(i)("DescansoEntrada")).Day
                POT("inicioDescansoAbsoluto") = _ctrlHorariosData(i)("inicioDescansoAbsoluto")
                POT("HoraDescansoEntrada") = Format(CDate(_ctrlHorariosData(i)("DescansoEntrada")), "HH:mm")
                POT("DescansoSalida") = _ctrlHorariosData(i)("DescansoSalida")
                POT("DiaDescansoSalida") = CDate(_ctrlHorariosData(i)("DescansoSalida")).Day
                POT("finDescansoAbsoluto") = _ctrlHorariosData(i)("finDescansoAbsoluto")
                POT("HoraDescansoSalida") = Format(CDate(_ctrlHorariosData(i)("DescansoSalida")), "HH:mm")
                'descansos
            Else
                ' Break times still go through CDate on rest days, so the server must send
                ' parseable values even then.
                POT("DescansoEntrada") = _ctrlHorariosData(i)("DescansoEntrada")
                POT("DiaDescansoEntrada") = CDate(_ctrlHorariosData(i)("DescansoEntrada")).Day
                POT("inicioDescansoAbsoluto") = "00:00"
                POT("HoraDescansoEntrada") = "00:00"
                POT("DescansoSalida") = _ctrlHorariosData(i)("DescansoSalida")
                POT("DiaDescansoSalida") = CDate(_ctrlHorariosData(i)("DescansoSalida")).Day
                POT("finDescansoAbsoluto") = "00:00"
                POT("HoraDescansoSalida") = "00:00"
            End If
            If _ctrlHorariosData(i).Item("DiaDescanso") = False Then
                POT.Item("ToleranciaEntrada") = _ctrlHorariosData(i).Item("ToleranciaEntrada").ToString.Trim
            ElseIf _ctrlHorariosData(i).Item("DiaDescanso") = False = False Then
                POT.Item("ToleranciaEntrada") = String.Empty
            End If

            POT.Item("ToleranciaSalida") = _ctrlHorariosData(i).Item("ToleranciaSalida").ToString.Trim
            POT.Item("DescansoPaga") = _ctrlHorariosData(i).Item("DescansoPaga").ToString.Trim
            POT.Item("DiaPaga") = _ctrlHorariosData(i).Item("DiaPaga").ToString.Trim
            POT.Item("SueldoEspecial") = _ctrlHorariosData(i).Item("SueldoEspecial")
            POT.Item("Vigencia") = _ctrlHorariosData(i).Item("Vigencia")
            ' Every local row is marked Activo, whatever the server's Estatus.
            POT.Item("Estatus") = "Activo"
            _localDataTable.Rows.Add(POT)
        Next
        ' All loaded rows become Unchanged, so later change tracking sees only edits made after
        ' loading.
        _localDataTable.AcceptChanges()

        ' POT holds the last row added, so this shows the final day's id. With an empty view POT
        ' stays Nothing and this line throws.
        lblID.Text = POT.Item("IdHorarioDetalle").ToString

        RelacionarTablaConDGV()
        CalcularSumaHorasLaborales()


    End Sub
End Class
End Namespace
