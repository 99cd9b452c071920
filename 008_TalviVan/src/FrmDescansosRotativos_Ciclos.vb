' Lets the user lay out a rotating rest-day pattern of up to five weekly cycles in a grid of
' Monday-to-Sunday checkboxes, then expands that pattern over a chosen date range into rest-day
' rows for one employee. IniciarForma must run before the form is shown, because Load derives the
' date-picker bounds from the start date it sets and then opens the range dialog. Applying turns
' each grid row into a seven-character 0/1 mask in pLunesSabado. DescansosValidos checks the
' masks, and Generar_Ciclo walks the dates, adding one row per marked day to the caller's dtFechas
' through AgregarFilaEnTablaTemporal.
Namespace TalviVan
Public Class FrmDescansosRotativos_Ciclos
    Dim mRangoDeFechas As FrmRangoDeFechas
    Dim dtSemana As New DataTable
    Dim dFechaDesde As DateTime
    Dim dFechaHasta As DateTime
    ''' <summary>
    ''' One mask per cycle row, built in tsbAplicar_Click: character 1 is Monday (column 1_L)
    ''' through character 7, Sunday (column 1_D); "1" means a rest day.
    ''' </summary>
    Dim pLunesSabado(4) As String
    ''' <summary>
    ''' Supplied by the caller and changed in place, so rows added here are visible to the caller
    ''' after the form closes with OK.
    ''' </summary>
    Public dtFechas As DataTable
    Dim _idEmpleadoRegistrado As Integer

#Region "Rutinas generales"

    Public Sub IniciarForma(ByVal pDT As DataTable,
                            ByVal pIdEmpleadoRegistrado As Integer,
                            ByVal pFechaServidor As String)
        ' Both ends of the range start at the server date; the range dialog opened from Load can
        ' then widen it.
        dtFechas = pDT
        _idEmpleadoRegistrado = pIdEmpleadoRegistrado
        EstablecerFechas(pFechaServidor, pFechaServidor)
        CrearEstructura_ComponentesDias()

    End Sub

    Private Sub FrmDescansosRotativos_Ciclos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Top = ((My.Computer.Screen.WorkingArea.Height + 27 - Me.Height + 27) / 2)
        Me.Left = (My.Computer.Screen.WorkingArea.Width - Me.Width) / 2
    End Sub
    Private Sub FrmDescansosRotativos_Ciclos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tsbSalir.Visible = False
        Me.DialogResult = Windows.Forms.DialogResult.None

        pLunesSabado(0) = "00000"
        pLunesSabado(1) = "00000"
        pLunesSabado(2) = "00000"
        pLunesSabado(3) = "00000"
        pLunesSabado(4) = "00000"

        dgvCiclos.Focus()

        ' ******************************************************************************************************************************
        ' DateTimePicker  ******************************************************************************************************************************
        ' ******************************************************************************************************************************
        dtpFechasIniciaTermina.MinDate = "1900"
        ' Widening the bounds first means the narrower assignments below never leave MinDate above
        ' MaxDate, which the DateTimePicker would reject.
        dtpFechasIniciaTermina.MaxDate = "2199"

        ' Dates are bounded by dFechaDesde's year: the minimum is December of the previous year, and the
        ' maximum is one year after January of that year.
        dtpFechasIniciaTermina.MinDate = Format(DateAdd(DateInterval.Year, -1, dFechaDesde), "yyyy") + "-12" 'pone el mes en 12 de quien sabe que año

        ' The maximum is January of the start year plus one year, so a start year Y allows dates
        ' up to the start of Y+1.
        dtpFechasIniciaTermina.MaxDate = DateAdd(DateInterval.Year, 1, CDate(Format(dFechaDesde, "yyyy") + "-01"))

        ' The range dialog opens as soon as the form loads, so the user picks dates before editing
        ' the cycles.
        LanzarRangoDeFechas()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's backing table each time: a read-only cycle-number column followed by
    ''' seven Boolean day columns, with five unmarked rows numbered 1 to 5.
    ''' </summary>
    Public Sub CrearEstructura_ComponentesDias()

        dtSemana.Columns.Clear()
        dtSemana.Columns.Add(New DataColumn("Ciclos", GetType(String)))

        dtSemana.Columns.Add(New DataColumn("1_L", GetType(Boolean)))
        dtSemana.Columns.Add(New DataColumn("1_M", GetType(Boolean)))
        dtSemana.Columns.Add(New DataColumn("1_Mi", GetType(Boolean)))
        dtSemana.Columns.Add(New DataColumn("1_J", GetType(Boolean)))
        dtSemana.Columns.Add(New DataColumn("1_V", GetType(Boolean)))
        dtSemana.Columns.Add(New DataColumn("1_S", GetType(Boolean)))
        dtSemana.Columns.Add(New DataColumn("1_D", GetType(Boolean)))

        dtSemana.Rows.Clear()
        For x As Integer = 1 To 5 'Total de semanas
            Dim NuevaFila As DataRow = dtSemana.NewRow

            NuevaFila("Ciclos") = x.ToString.Trim
            NuevaFila("1_L") = False
            NuevaFila("1_M") = False
            NuevaFila("1_Mi") = False
            NuevaFila("1_J") = False
            NuevaFila("1_V") = False
            NuevaFila("1_S") = False
            NuevaFila("1_D") = False

            dtSemana.Rows.Add(NuevaFila)
        Next
        ' Accepting the changes marks the seeded rows as unchanged, so only the user's later
        ' checkbox edits count as modifications.
        dtSemana.AcceptChanges()

        dgvCiclos.DataSource = dtSemana
        dgvCiclos.Columns("Ciclos").ReadOnly = True

        dgvCiclos.Columns("Ciclos").Width = 75
        dgvCiclos.Columns("1_L").Width = 40
        dgvCiclos.Columns("1_M").Width = 40
        dgvCiclos.Columns("1_Mi").Width = 40
        dgvCiclos.Columns("1_J").Width = 40
        dgvCiclos.Columns("1_V").Width = 40
        dgvCiclos.Columns("1_S").Width = 40
        dgvCiclos.Columns("1_D").Width = 40

        dgvCiclos.Columns("Ciclos").DefaultCellStyle.BackColor = Color.LightSteelBlue

    End Sub

#End Region

    Private Sub tsbAplicar_Click(sender As Object, e As EventArgs) Handles tsbAplicar.Click

        ' Moving the current cell to the read-only column ends any pending checkbox edit, so the
        ' Values read below include the user's last click.
        dgvCiclos.CurrentCell = dgvCiclos.Item("Ciclos", 0)

        ' Grid columns 1 to 7 are the day columns, since column 0 is Ciclos; each row becomes a
        ' 7-character string, so a row with only Sunday marked gives "0000001".
        pLunesSabado(0) = IIf(dgvCiclos.Item(1, 0).Value = False, 0, 1).ToString() +
                      IIf(dgvCiclos.Item(2, 0).Value = False, 0, 1).ToString() +
                      IIf(dgvCiclos.Item(3, 0).Value = False, 0, 1).ToString() +
                      IIf(dgvCiclos.Item(4, 0).Value = False, 0, 1).ToString() +
                      IIf(dgvCiclos.Item(5, 0).Value = False, 0, 1).ToString() +
                      IIf(dgvCiclos.Item(6, 0).Value = False, 0, 1).ToString() +
                      IIf(dgvCiclos.Item(7, 0).Value = False, 0, 1).ToString()

        pLunesSabado(1) = IIf(dgvCiclos.Item(1, 1).Value = False, 0, 1).ToString() +
                         IIf(dgvCiclos.Item(2, 1).Value = False, 0, 1).ToString() +
                         IIf(dgvCiclos.Item(3, 1).Value = False, 0, 1).ToString() +
                         IIf(dgvCiclos.Item(4, 1).Value = False, 0, 1).ToString() +
                         IIf(dgvCiclos.Item(5, 1).Value = False, 0, 1).ToString() +
                         IIf(dgvCiclos.Item(6, 1).Value = False, 0, 1).ToString() +
                         IIf(dgvCiclos.Item(7, 1).Value = False, 0, 1).ToString()

        pLunesSabado(2) = IIf(dgvCiclos.Item(1, 2).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(2, 2).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(3, 2).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(4, 2).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(5, 2).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(6, 2).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(7, 2).Value = False, 0, 1).ToString()

        pLunesSabado(3) = IIf(dgvCiclos.Item(1, 3).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(2, 3).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(3, 3).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(4, 3).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(5, 3).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(6, 3).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(7, 3).Value = False, 0, 1).ToString()

        pLunesSabado(4) = IIf(dgvCiclos.Item(1, 4).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(2, 4).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(3, 4).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(4, 4).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(5, 4).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(6, 4).Value = False, 0, 1).ToString() +
                       IIf(dgvCiclos.Item(7, 4).Value = False, 0, 1).ToString()

        If DescansosValidos() Then

            ' Runs only after the masks pass validation; a range whose start and end fall on the
            ' same day is refused and the form stays open.
            If DateDiff(DateInterval.Day, dFechaDesde, dFechaHasta) = 0 Then

                MsgBox("El rango de fechas no puede ser en el mismo dia.", vbInformation, "ATENCION")

            Else
                Generar_Ciclo()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Each mask string is converted to a number, so a row is empty exactly when it converts to 0.
    ''' The first row must have a mark, and no row may be marked after an empty one. For example,
    ''' masks "0000001", "0000000", "0000011" are rejected by the third-cycle check. Whatever the
    ''' messages say, any marked day satisfies these checks.
    ''' </summary>
    Public Function DescansosValidos() As Boolean

        Dim sonValidos As Boolean = False
        Dim TotaldeDiasMarcados As Int64 = 0

        For n As Integer = 0 To 4
            TotaldeDiasMarcados += pLunesSabado(n)
        Next

        If TotaldeDiasMarcados = 0 Then
            MsgBox("Al menos debe de marcar el DOMINGO del primer ciclo.", vbInformation, "ERROR DE INFORMACION")

        ElseIf CLng(pLunesSabado(0)) = 0 Then
            MsgBox("Debe de marcar el DOMINGO del primer ciclo.", vbInformation, "ERROR DE INFORMACION")

        ElseIf CLng(pLunesSabado(1)) = 0 And CLng(pLunesSabado(2)) > 0 Then
            MsgBox("Debe de marcar el DOMINGO del Segundo ciclo.", vbInformation, "ERROR DE INFORMACION")

        ElseIf CLng(pLunesSabado(2)) = 0 And CLng(pLunesSabado(3)) > 0 Then
            MsgBox("Debe de marcar el DOMINGO del Tercer ciclo.", vbInformation, "ERROR DE INFORMACION")

        ElseIf CLng(pLunesSabado(3)) = 0 And CLng(pLunesSabado(4)) > 0 Then
            MsgBox("Debe de marcar el DOMINGO del cuarto ciclo.", vbInformation, "ERROR DE INFORMACION")

        Else
            sonValidos = True
        End If

        Return sonValidos

    End Function
    ''' <summary>
    ''' Steps one day at a time from dFechaDesde while cycling through the non-empty masks in order.
    ''' Empty masks are skipped without using up any days, so the loop depends on DescansosValidos
    ''' having ensured at least one marked row. The first mask starts at the position returned for
    ''' the start date's weekday, so the first week can be partial.
    ''' </summary>
    Public Sub Generar_Ciclo()

        Dim dFecha As DateTime
        Dim primerDiaUbicado As Boolean = False

        dFecha = dFechaDesde

        For a As Int32 = 0 To 4
            If CLng(pLunesSabado(a)) > 0 Then
                For y As Int32 = 1 To 7
                    If Not primerDiaUbicado Then
                        ' Assigning the loop variable moves the first pass to the start date's
                        ' position. If that position is 3, the first mask covers positions 3 to 7
                        ' (five days), and the next mask begins again at position 1.
                        y = ObtenerDiaDeLaSemanaNumerico_DesdeDateTime(dFecha)
                        primerDiaUbicado = True
                    End If

                    If Mid(pLunesSabado(a), y, 1) = "1" Then
                        AgregarFilaEnTablaTemporal(dFecha)
                    End If

                    dFecha = DateAdd(DateInterval.Day, 1, dFecha)
                    ' Exiting here is the only way out: the outer loop restarts at cycle 0
                    ' indefinitely, so generation ends only once the date passes dFechaHasta.
                    If dFecha > dFechaHasta Then Exit Sub
                Next
            End If
            ' Setting a to -1 lets Next raise it to 0, repeating the rotation. With masks
            ' "0000001" and "0000011", the result is one Sunday rest, then a Saturday-and-Sunday
            ' rest, alternating.
            If a = 4 Then a = -1
        Next


    End Sub
    ''' <summary>
    ''' Adds a rest-day row for the registered employee only if none exists for that date, so
    ''' regenerating over overlapping ranges never duplicates a date. Existing rows are left
    ''' unchanged.
    ''' </summary>
    Public Sub AgregarFilaEnTablaTemporal(pFechaDescanso As DateTime)

        ' The filter matches the date as dd/MM/yyyy text: day 5 of month 3 becomes "05/03/"
        ' followed by the four-digit year. The sort order does not change the count checked below.
        Dim DtConsulta As DataView = New DataView(dtFechas, "IdEmpleado = " + CStr(_idEmpleadoRegistrado) + " and CalendarioFormat = '" +
                                                Format(pFechaDescanso.Day, "00").ToString + "/" + Format(pFechaDescanso.Month, "00").ToString + "/" + Format(pFechaDescanso.Year, "0000").ToString + "' ",
                                                "FechaCalendarOrdenIngresado DESC", DataViewRowState.CurrentRows)

        If DtConsulta.Count = 0 Then 'Si arroja = 0 es por que no encontro ningun registro con ese dato

            Dim drnewrow As DataRow = dtFechas.NewRow
            drnewrow("IdEmpleado") = _idEmpleadoRegistrado
            drnewrow("CalendarioFormat") = Format(pFechaDescanso.Day, "00").ToString + "/" + Format(pFechaDescanso.Month, "00").ToString + "/" + Format(pFechaDescanso.Year, "0000").ToString
            ' yyyyMMdd text, so sorting this column as a string gives chronological order.
            drnewrow("FechaCalendarOrdenIngresado") = Format(pFechaDescanso.Year, "0000").ToString + Format(pFechaDescanso.Month, "00").ToString + Format(pFechaDescanso.Day, "00").ToString

            drnewrow("TextoDiaOriginal") = DiaDeNumeroHaciaLetra(pFechaDescanso)
            drnewrow("TextoDiaModificado") = ""
            ' NuevoRegistro is set to the current user's id from gl_Ad, not to a Boolean flag.
            drnewrow("NuevoRegistro") = gl_Ad.idUsuario
            dtFechas.Rows.Add(drnewrow)

        End If
    End Sub


#Region "Fechas de generación"

    Private Sub tsbRangosFecha_Click(sender As Object, e As EventArgs) Handles tsbRangosFecha.Click
        LanzarRangoDeFechas()
    End Sub
    ''' <summary>
    ''' Reuses the range dialog while it is still alive, copies this form's picker bounds to it
    ''' (widening first, for the same Min/Max reason as in Load), and seeds it with the current
    ''' range. The dates change only when the dialog returns OK; cancelling keeps the previous
    ''' range.
    ''' </summary>
    Public Sub LanzarRangoDeFechas()
        Me.Cursor = Cursors.WaitCursor
        If mRangoDeFechas Is Nothing OrElse mRangoDeFechas.IsDisposed Then
            mRangoDeFechas = New FrmRangoDeFechas()
        Else
            mRangoDeFechas.BringToFront()
        End If
        Me.Cursor = Cursors.Default

        '*********************************************************************************
        'Aqui podemos programar restringciones para  el DateTimePicker
        '*********************************************************************************

        mRangoDeFechas.dtpDesde.MinDate = "1900"
        mRangoDeFechas.dtpHasta.MaxDate = "2199"

        mRangoDeFechas.dtpDesde.MinDate = dtpFechasIniciaTermina.MinDate
        mRangoDeFechas.dtpHasta.MaxDate = dtpFechasIniciaTermina.MaxDate

        mRangoDeFechas.IniciarForma(dFechaDesde, dFechaHasta)
        mRangoDeFechas.Text = "Documentos de carga para confirmar"
        mRangoDeFechas.ShowDialog(Me)

        If mRangoDeFechas.DialogResult = Windows.Forms.DialogResult.OK Then EstablecerFechas(mRangoDeFechas.dtpDesde.Value, mRangoDeFechas.dtpHasta.Value)
    End Sub
    ''' <summary>
    ''' The label shows each end of the range with its weekday name and the default date format, so
    ''' it reflects whatever range Generar_Ciclo will use.
    ''' </summary>
    Public Sub EstablecerFechas(pFechaDesde As DateTime, pFechaHasta As DateTime)
        dFechaDesde = pFechaDesde
        dFechaHasta = pFechaHasta
        lblLeyendaFechas.Text = "Confirmar carga del: " + DiaDeNumeroHaciaLetra(pFechaDesde) + " " + Format$(pFechaDesde) + " al: " + DiaDeNumeroHaciaLetra(pFechaHasta) + " " + Format$(pFechaHasta)
    End Sub


#End Region

#Region "Toolstrip"

    Private Sub tsbAyuda_Click(sender As Object, e As EventArgs) Handles tsbAyuda.Click
        Dim frmAyu As RutasTempoAyuda = New RutasTempoAyuda()
        ' Opens the help page for this screen from the nominas help section.
        frmAyu.ruta_tempoayuda("nominas/descansosrotativos_ciclos.html", "nominas")
    End Sub

    Private Sub TsbSalir_Click(sender As Object, e As EventArgs) Handles tsbSalir.Click
        Me.Close()
    End Sub

    Private Sub TsbSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles tsbSalir.MouseMove
        ' Swaps the exit button's icon on hover; MouseLeave below restores it. The button itself
        ' is hidden on Load.
        Me.tsbSalir.Image = My.Resources.door_open
    End Sub

    Private Sub TsbSalir_MouseLeave(sender As Object, e As EventArgs) Handles tsbSalir.MouseLeave
        Me.tsbSalir.Image = My.Resources.door
    End Sub

#End Region

    Private Sub dgvCiclos_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCiclos.CellContentClick

    End Sub
End Class
End Namespace
