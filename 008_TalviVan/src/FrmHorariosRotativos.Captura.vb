Namespace TalviVan
Partial Public Class FrmHorariosRotativos

    ''' <summary>
    ''' Puts the capture line back to its defaults: first day, shift 08:00-17:00 and lunch
    ''' 14:00-15:00 on 1900-01-01, the combos at their first entries and no hours.
    ''' </summary>
    Public Sub LimpiarCaptura()
        cmbDiaEntradaTurno.SelectedIndex = 0
        cmbDiaSalidaTurno.SelectedIndex = 0
        cmbDiaEntradaComida.SelectedIndex = 0
        cmbDiaSalidaComida.SelectedIndex = 0
        dtpEntradaTurno.Value = New DateTime(1900, 1, 1, 8, 0, 0)
        dtpSalidaTurno.Value = New DateTime(1900, 1, 1, 17, 0, 0)
        dtpEntradaComida.Value = New DateTime(1900, 1, 1, 14, 0, 0)
        dtpSalidaComida.Value = New DateTime(1900, 1, 1, 15, 0, 0)
        txtHorasLaboralesDelDia.Text = "00:00"
        txtHorasMinutosDuraComida.Text = "00:00"
    End Sub

    ''' <summary>
    ''' Binds the grid to the days of _localDataTable in NoDia order. While a rotation is being
    ''' applied (_hasUnsavedChanges, pass number in _currentScheduleIndex) every day first moves
    ''' forward one position, the last one becoming the first.
    ''' </summary>
    Public Sub RelacionarTablaConDGV()
        If _hasUnsavedChanges AndAlso _currentScheduleIndex > 0 AndAlso _localDataTable.Columns.Contains("NoDia") Then
            Dim filas As New List(Of DataRow)
            For Each fila As DataRow In _localDataTable.Rows
                If fila.RowState <> DataRowState.Deleted Then filas.Add(fila)
            Next
            Dim total As Integer = filas.Count
            For Each fila As DataRow In filas
                Dim dia As Integer = CInt(Val(fila("NoDia")))
                fila("NoDia") = Format((dia Mod total) + 1, "00")
            Next
        End If

        Dim orden As String = If(_localDataTable.Columns.Contains("NoDia"), "NoDia", "")
        dgvHorariosRotativos.DataSource = New DataView(_localDataTable, "", orden, DataViewRowState.CurrentRows)
        ConfiguraDgv(ini_Ad.NombreDelSistemaChecador, dgvHorariosRotativos, "HorariosRotativos")
        ColorearGRILLA(dgvHorariosRotativos, Color.White, Color.Lavender)
        tsslNumeroDeElementos.Text = Format(dgvHorariosRotativos.RowCount, "00")
    End Sub

    ''' <summary>
    ''' A new schedule shows the next master schedule id (the largest one plus one, 1 for the
    ''' first) in lblID.
    ''' </summary>
    Public Sub AsignarUID()
        Dim ds As DataSet = Obtener_dsDeSQL("SELECT ISNULL(MAX(IdHorarioMaestro), 0) + 1 AS ID FROM HorariosMaestros", "", "", "", ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
            lblID.Text = ds.Tables(0).Rows(0)(0).ToString
        Else
            lblID.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Hours of the day being captured: shift length minus the lunch length (a lunch of zero or
    ''' negative length counts as none). Both are shown as HH:mm; a day of zero or negative length
    ''' leaves "00:00".
    ''' </summary>
    Public Function CalcularHoras() As String
        txtHorasLaboralesDelDia.Text = "00:00"
        txtHorasMinutosDuraComida.Text = "00:00"
        Dim turno As Long = DateDiff(DateInterval.Second, dtpEntradaTurno.Value, dtpSalidaTurno.Value)
        Dim comida As Long = DateDiff(DateInterval.Second, dtpEntradaComida.Value, dtpSalidaComida.Value)
        If comida > 0 Then
            txtHorasMinutosDuraComida.Text = ConvertirSegundosEnHorasMinutosString(comida)
        Else
            comida = 0
        End If
        If turno - comida > 0 Then txtHorasLaboralesDelDia.Text = ConvertirSegundosEnHorasMinutosString(turno - comida)
        Return txtHorasLaboralesDelDia.Text
    End Function

    ''' <summary>
    ''' Total labour time of the cycle in txtSumaHorasLaborales: for every day that is not a rest
    ''' day, entry to exit minus the break.
    ''' </summary>
    Public Sub CalcularSumaHorasLaborales()
        txtSumaHorasLaborales.Text = "00:00"
        Dim total As Long = 0
        For Each fila As DataRow In _localDataTable.Rows
            If fila.RowState = DataRowState.Deleted Then Continue For
            If Not IsDBNull(fila("DiaDescanso")) AndAlso CBool(fila("DiaDescanso")) Then Continue For
            Dim dia As Long = SegundosEntre(fila("HoraEntrada"), fila("HoraSalida"))
            Dim descanso As Long = SegundosEntre(fila("DescansoEntrada"), fila("DescansoSalida"))
            If descanso > 0 Then dia -= descanso
            If dia > 0 Then total += dia
        Next
        If total > 0 Then txtSumaHorasLaborales.Text = ConvertirSegundosEnHorasMinutosString(total)
    End Sub

    Private Shared Function SegundosEntre(ByVal pDesde As Object, ByVal pHasta As Object) As Long
        If IsDBNull(pDesde) OrElse IsDBNull(pHasta) OrElse Not IsDate(pDesde) OrElse Not IsDate(pHasta) Then Return 0
        Return DateDiff(DateInterval.Second, CDate(pDesde), CDate(pHasta))
    End Function

    ''' <summary>
    ''' Checks before a save: a schedule name and at least one day. A failure shows why, focuses
    ''' the field and sets _validationFailed to 1, which makes the save stop.
    ''' </summary>
    Public Function DatosValidos() As Boolean
        If txtHorario.Text.Trim.Length = 0 Then
            MsgBox("Es necesario indicar el nombre del horario.", MsgBoxStyle.Information, "AVISO")
            txtHorario.Focus()
            _validationFailed = 1
            Return False
        End If
        If _localDataTable.Select("", "", DataViewRowState.CurrentRows).Length = 0 Then
            MsgBox("Es necesario capturar al menos un día del horario.", MsgBoxStyle.Information, "AVISO")
            cmbDiaEntradaTurno.Focus()
            _validationFailed = 1
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Script that creates the rotating schedule with its days and returns the new master id as
    ''' its only result.
    ''' </summary>
    Public Function INSERT_HorarioRotativo() As String
        strUltimoScript = "DECLARE @IdHorarioMaestro INT;" & vbNewLine &
                          "INSERT INTO HorariosMaestros (Status, IdEmpresaRegistrada, Horario, FechaHoraCreacion, IdEnrolado, UltimoUsuario, TipoHorarioDinamico) " &
                          "VALUES (1, " & gl_Ad.IdEmpresaRegistradaSeleccionada & ", '" & txtHorario.Text.Trim.ToUpper.Replace("'", "''") & "', GETDATE(), " & gl_Ad.idUsuario & ", 'SIP', 'Rotativo');" & vbNewLine &
                          "SET @IdHorarioMaestro = SCOPE_IDENTITY();" & vbNewLine &
                          DetalleDelHorario() &
                          "SELECT @IdHorarioMaestro;"
        Return strUltimoScript
    End Function

    ''' <summary>
    ''' Script that renames the schedule intIdHorarioMaestro, replaces its days with the ones in
    ''' the grid and returns its id as its only result.
    ''' </summary>
    Public Function UPDATE_HorarioRotativo() As String
        strUltimoScript = "DECLARE @IdHorarioMaestro INT = " & intIdHorarioMaestro & ";" & vbNewLine &
                          "UPDATE HorariosMaestros SET Horario = '" & txtHorario.Text.Trim.ToUpper.Replace("'", "''") & "', UltimoUsuario = 'SIP', IdEnrolado = " & gl_Ad.idUsuario &
                          " WHERE IdHorarioMaestro = @IdHorarioMaestro;" & vbNewLine &
                          "DELETE FROM HorariosDetalle WHERE IdHorarioMaestro = @IdHorarioMaestro;" & vbNewLine &
                          DetalleDelHorario() &
                          "SELECT @IdHorarioMaestro;"
        Return strUltimoScript
    End Function

    Private Function DetalleDelHorario() As String
        Dim script As New System.Text.StringBuilder
        For Each fila As DataRow In New DataView(_localDataTable, "", If(_localDataTable.Columns.Contains("NoDia"), "NoDia", ""), DataViewRowState.CurrentRows).ToTable.Rows
            script.AppendLine("INSERT INTO HorariosDetalle (IdHorarioMaestro, NoDia, TipoDia, DiaDescanso, HoraEntrada, HoraSalida, DescansoEntrada, DescansoSalida, ToleranciaEntrada, ToleranciaSalida) VALUES (@IdHorarioMaestro, " &
                              Val(fila("NoDia")) & ", " & ValorSQL(fila("TipoDia")) & ", " & If(Not IsDBNull(fila("DiaDescanso")) AndAlso CBool(fila("DiaDescanso")), "1", "0") & ", " &
                              ValorSQL(fila("HoraEntrada")) & ", " & ValorSQL(fila("HoraSalida")) & ", " &
                              ValorSQL(fila("DescansoEntrada")) & ", " & ValorSQL(fila("DescansoSalida")) & ", " &
                              ValorSQL(fila("ToleranciaEntrada")) & ", " & ValorSQL(fila("ToleranciaSalida")) & ");")
        Next
        Return script.ToString
    End Function

    Private Shared Function ValorSQL(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) OrElse pValor.ToString.Length = 0 Then Return "NULL"
        If TypeOf pValor Is Date Then Return "'" & Format(CDate(pValor), "yyyyMMdd HH:mm:ss") & "'"
        Return "'" & pValor.ToString.Replace("'", "''") & "'"
    End Function

End Class
End Namespace
