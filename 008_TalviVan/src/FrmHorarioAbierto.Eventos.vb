' Event handlers and helpers for a form that edits durations as paired hour and minute spinners,
' keeping each pair in step with a whole-minute total through SetDayDuration and GetDayMinutes.
' The checkbox handlers turn spinners on or off to match their checkbox. When the form's
' AccessibleDescription matches a marker, they also keep chkIncidenciaHoras from being checked
' together with chkAplicarHorasExtra or chkAplicarTurnoDoble, unchecking one of them after a
' message. OnFormShown assigns AccessibleDescription and then calls LoadNextId, which fills lblID
' with either a queried next number or _currentId. The remaining handlers filter keystrokes,
' select spinner text and show fixed help messages.
Namespace TalviVan
Partial Public Class FrmHorarioAbierto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the DataSet returned by the last LoadNextId query; only its first table's first row is
    ''' read.
    ''' </summary>
    Private _idDataSet As DataSet
    ''' <summary>
    ''' Set of characters FilterDigitKeys lets through to a control; Backspace is accepted
    ''' separately.
    ''' </summary>
    Private ReadOnly _allowedKeyChars As String

    ''' <summary>
    ''' Each duration is split across an hours spinner and a minutes spinner. SetDayDuration writes
    ''' these pairs and GetDayMinutes reads them back.
    ''' </summary>
    Friend WithEvents nupMinutosDescansoDiario As NumericUpDown
    Friend WithEvents nupHorasDescansoDiario As NumericUpDown
    Friend WithEvents nupHorasTurnoDoble As NumericUpDown
    Friend WithEvents nupMinutosTurnoDoble As NumericUpDown
    Friend WithEvents nupHorasTiempoExtraMaximoSemana As NumericUpDown
    Friend WithEvents nupMinutosTiempoExtraMaximoSemana As NumericUpDown
    Friend WithEvents nupMinutosTiempoExtraMinimo As NumericUpDown
    Friend WithEvents nupHorasTiempoExtraMinimo As NumericUpDown
    Friend WithEvents nupHorasTiempoExtraMaximoDia As NumericUpDown
    Friend WithEvents nupMinutosTiempoExtraMaximoDia As NumericUpDown
    Friend WithEvents nupMinutosLaborados As NumericUpDown
    Friend WithEvents nupHorasLaboradas As NumericUpDown
    ''' <summary>
    ''' Shows the record number that LoadNextId computes, or the current record's id.
    ''' </summary>
    Friend WithEvents lblID As Label

    ''' <summary>
    ''' Splits a total of minutes into hours and remainder minutes and writes them to the spinner
    ''' pair chosen by pDia. For example, 135 gives Truncate(2.25) = 2 hours and 135 - 120 = 15
    ''' minutes. A key that matches no case changes nothing. A value outside a spinner's
    ''' Minimum..Maximum makes NumericUpDown.Value throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub SetDayDuration(ByVal pDia As String, ByVal pDuracion As Integer)
        ' Math.Truncate drops the fraction toward zero, so -75 gives -1 hour and -15 minutes
        ' rather than -2 and 45.
        Dim lHoras As Integer = Math.Truncate(pDuracion / 60)
        Dim lMinutos As Integer = pDuracion - (lHoras * 60)

        Select Case pDia
            Case StringDecoder06.Decode(890036142, 1506071515, 1350318427)
                nupHorasLunes.Value = lHoras
                nupMinutosLunes.Value = lMinutos
            Case StringDecoder06.Decode(1256503649, 1506071503, 1350318429)
                nupHorasMartes.Value = lHoras
                nupMinutosMartes.Value = lMinutos
            Case StringDecoder06.Decode(70468667, 1506071545, 1350318403)
                nupHorasMiercoles.Value = lHoras
                nupMinutosMiercoles.Value = lMinutos
            Case StringDecoder06.Decode(73763886, 1506071533, 1350318429)
                nupHorasJueves.Value = lHoras
                nupMinutosJueves.Value = lMinutos
            Case StringDecoder06.Decode(1947309126, 1506071443, 1350318431)
                nupHorasViernes.Value = lHoras
                nupMinutosViernes.Value = lMinutos
            Case StringDecoder06.Decode(1905711243, 1506071431, 1350318429)
                nupHorasSabado.Value = lHoras
                nupMinutosSabado.Value = lMinutos
            Case StringDecoder06.Decode(1371273656, 1506071477, 1350318431)
                nupHorasDomingo.Value = lHoras
                nupMinutosDomingo.Value = lMinutos
            Case StringDecoder06.Decode(441453928, 1506071465, 1350318413)
                nupHorasDescansoDiario.Value = lHoras
                nupMinutosDescansoDiario.Value = lMinutos
            Case StringDecoder06.Decode(427646726, 1506071409, 1350318457)
                nupHorasLaboradas.Value = lHoras
                nupMinutosLaborados.Value = lMinutos
            Case StringDecoder06.Decode(1489854793, 1506071315, 1350318451)
                nupHorasTiempoExtraMinimo.Value = lHoras
                nupMinutosTiempoExtraMinimo.Value = lMinutos
            Case StringDecoder06.Decode(1065708990, 1506071355, 1350318457)
                nupHorasTiempoExtraMaximoDia.Value = lHoras
                nupMinutosTiempoExtraMaximoDia.Value = lMinutos
            Case StringDecoder06.Decode(566887230, 1506071241, 1350318463)
                nupHorasTiempoExtraMaximoSemana.Value = lHoras
                nupMinutosTiempoExtraMaximoSemana.Value = lMinutos
            Case StringDecoder06.Decode(1751517188, 1506071187, 1350318459)
                nupHorasTurnoDoble.Value = lHoras
                nupMinutosTurnoDoble.Value = lMinutos
        End Select
    End Sub

    ''' <summary>
    ''' Inverse of SetDayDuration: returns hours * 60 + minutes for the pair chosen by pDia, so 2
    ''' hours 15 minutes gives 135. The Decimal spinner values are converted implicitly to Integer.
    ''' </summary>
    Private Function GetDayMinutes(ByVal pDia As String) As Integer
        ' Stays 0 when pDia matches no case, so an unknown key reads as a zero duration.
        Dim lValor As Integer

        Select Case pDia
            Case StringDecoder06.Decode(1229529185, 1506071911, 1350318427)
                lValor = (nupHorasLunes.Value * 60) + nupMinutosLunes.Value
            Case StringDecoder06.Decode(1023951348, 1506071915, 1350318429)
                lValor = (nupHorasMartes.Value * 60) + nupMinutosMartes.Value
            Case StringDecoder06.Decode(1429696660, 1506071813, 1350318403)
                lValor = (nupHorasMiercoles.Value * 60) + nupMinutosMiercoles.Value
            Case StringDecoder06.Decode(586406596, 1506071817, 1350318429)
                lValor = (nupHorasJueves.Value * 60) + nupMinutosJueves.Value
            Case StringDecoder06.Decode(1693872119, 1506071871, 1350318431)
                lValor = (nupHorasViernes.Value * 60) + nupMinutosViernes.Value
            Case StringDecoder06.Decode(775665665, 1506071843, 1350318429)
                lValor = (nupHorasSabado.Value * 60) + nupMinutosSabado.Value
            Case StringDecoder06.Decode(724950206, 1506071761, 1350318431)
                lValor = (nupHorasDomingo.Value * 60) + nupMinutosDomingo.Value
            Case StringDecoder06.Decode(432664398, 1506071797, 1350318413)
                lValor = (nupHorasDescansoDiario.Value * 60) + nupMinutosDescansoDiario.Value
            Case StringDecoder06.Decode(1501161229, 1506071705, 1350318461)
                lValor = (nupHorasLaboradas.Value * 60) + nupMinutosLaborados.Value
            Case StringDecoder06.Decode(394143550, 1506071719, 1350318455)
                lValor = (nupHorasTiempoExtraMinimo.Value * 60) + nupMinutosTiempoExtraMinimo.Value
            Case StringDecoder06.Decode(1855356175, 1506071669, 1350318463)
                lValor = (nupHorasTiempoExtraMaximoDia.Value * 60) + nupMinutosTiempoExtraMaximoDia.Value
            Case StringDecoder06.Decode(1946745538, 1506071553, 1350318437)
                lValor = (nupHorasTiempoExtraMaximoSemana.Value * 60) + nupMinutosTiempoExtraMaximoSemana.Value
            Case StringDecoder06.Decode(700176933, 1506071505, 1350318433)
                lValor = (nupHorasTurnoDoble.Value * 60) + nupMinutosTurnoDoble.Value
        End Select

        Return lValor
    End Function

    ''' <summary>
    ''' Enables every NumericUpDown directly inside gbHorasExtra only while the checkbox is both
    ''' checked and enabled. A disabled checkbox therefore keeps the spinners locked even if it is
    ''' ticked. Nested containers inside the group box are not searched.
    ''' </summary>
    Private Sub OnAplicarHorasExtraChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim lControl As Control

        For Each lControl In gbHorasExtra.Controls
            If TypeOf lControl Is NumericUpDown Then
                lControl.Enabled = chkAplicarHorasExtra.Checked And chkAplicarHorasExtra.Enabled
            End If
        Next

        ' The extra-hours and incidence options are exclusive here: turning on extra hours clears
        ' chkIncidenciaHoras after telling the user. This applies only when AccessibleDescription
        ' matches the marker.
        If chkAplicarHorasExtra.Checked And Me.AccessibleDescription = StringDecoder06.Decode(1625230485, 1506072101, 1350318401) Then
            If chkIncidenciaHoras.Checked Then
                MessageBox.Show(StringDecoder06.Decode(1117596873, 1506071885, 1350318585), StringDecoder06.Decode(854813809, 1506071933, 1350318401), MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkIncidenciaHoras.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same enable rule as OnAplicarHorasExtraChanged, applied to the double-shift hour and minute
    ''' spinners.
    ''' </summary>
    Private Sub OnAplicarTurnoDobleChanged(ByVal sender As Object, ByVal e As EventArgs)
        nupHorasTurnoDoble.Enabled = chkAplicarTurnoDoble.Checked And chkAplicarTurnoDoble.Enabled
        nupMinutosTurnoDoble.Enabled = chkAplicarTurnoDoble.Checked And chkAplicarTurnoDoble.Enabled

        If chkAplicarTurnoDoble.Checked Then
            ' Checking double shift while incidence is checked, under the AccessibleDescription
            ' marker, clears incidence after a message.
            If chkIncidenciaHoras.Checked And Me.AccessibleDescription = StringDecoder06.Decode(640173064, 1506072317, 1350318401) Then
                MessageBox.Show(StringDecoder06.Decode(488016308, 1506072069, 1350318585), StringDecoder06.Decode(1948274670, 1506072117, 1350318401), MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkIncidenciaHoras.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the first three characters of the spinner's text on entry, so typing replaces values
    ''' of up to three digits. With longer text, only part of it is selected.
    ''' </summary>
    Private Sub SelectAllOnEnter(ByVal sender As NumericUpDown, ByVal e As EventArgs)
        sender.Select(0, 3)
    End Sub

    ''' <summary>
    ''' Reverse side of the exclusion rules: checking incidence clears extra hours and then double
    ''' shift, each with its own message, when each is checked and the marker matches.
    ''' </summary>
    Private Sub ValidateIncidenciaHoras(sender As Object, e As EventArgs)
        If chkIncidenciaHoras.Checked Then
            If chkAplicarHorasExtra.Checked And Me.AccessibleDescription = StringDecoder06.Decode(1499963847, 1506072575, 1350318401) Then
                MessageBox.Show(StringDecoder06.Decode(595323689, 1506072415, 1350318385), StringDecoder06.Decode(160882384, 1506072399, 1350318401), MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkAplicarHorasExtra.Checked = False
            End If
            If chkAplicarTurnoDoble.Checked And Me.AccessibleDescription = StringDecoder06.Decode(618931646, 1506072447, 1350318401) Then
                MessageBox.Show(StringDecoder06.Decode(484744686, 1506072285, 1350318351), StringDecoder06.Decode(777586404, 1506072269, 1350318401), MessageBoxButtons.OK, MessageBoxIcon.Information)
                chkAplicarTurnoDoble.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The minimum-delay spinner is usable only while its checkbox is both checked and enabled.
    ''' </summary>
    Private Sub OnAplicarRetardoChanged(sender As Object, e As EventArgs)
        nupRetardoMinimo.Enabled = chkAplicarRetardo.Checked And chkAplicarRetardo.Enabled
    End Sub

    ''' <summary>
    ''' Each ShowHelp handler below shows a fixed message and title in an information box with an OK
    ''' button. None of them reads the link or changes form state.
    ''' </summary>
    Private Sub ShowHelpHorasLunes(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(1564829488, 1506072517, 1350320045)
        Dim lTitulo As String = StringDecoder06.Decode(1486532965, 1506072527, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpTurnoDoble(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(1184471832, 1506074335, 1350318781)
        Dim lTitulo As String = StringDecoder06.Decode(1105898899, 1506074305, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpIncidencia(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(487431040, 1506067137, 1350318309)
        Dim lTitulo As String = StringDecoder06.Decode(1392437711, 1506067147, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpRetardo(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(914525991, 1506067587, 1350318527)
        Dim lTitulo As String = StringDecoder06.Decode(727118386, 1506067637, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpDescanso(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(1444654288, 1506067851, 1350318167)
        Dim lTitulo As String = StringDecoder06.Decode(1640641894, 1506067901, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpLaborados(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(1136358912, 1506068123, 1350318879)
        Dim lTitulo As String = StringDecoder06.Decode(967661282, 1506068109, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpExtra(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(549225598, 1506069139, 1350318287)
        Dim lTitulo As String = StringDecoder06.Decode(1286455986, 1506069125, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ShowHelpTiempoExtra(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
        Dim lMensaje As String = StringDecoder06.Decode(1349263498, 1506069579, 1350318187)
        Dim lTitulo As String = StringDecoder06.Decode(2132344844, 1506069629, 1350318427)

        MessageBox.Show(lMensaje, lTitulo, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' With a positive _currentId, this handler reloads the schedule through LoadSchedule instead
    ''' of closing the form. Only a zero or negative id leads to Me.Close.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As EventArgs)
        If Me._currentId > 0 Then
            LoadSchedule()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub HandleEmptyEvent(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub OnFormShown(ByVal sender As Object, ByVal e As EventArgs)
        ' Sets the value that the exclusion checks compare against, before the ID is loaded.
        Me.AccessibleDescription = StringDecoder06.Decode(1406836991, 1506069937, 1350318401)
        LoadNextId(Me._mode)
    End Sub

    Private Sub FilterDigitKeys(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Handled = True drops the key. This happens when the character is not in _allowedKeyChars
        ' and is not Backspace, so a character missing from that set never reaches the control,
        ' while Backspace always does.
        e.Handled = Not (Me._allowedKeyChars.IndexOf(e.KeyChar) > -1) AndAlso Not e.KeyChar = ControlChars.Back
    End Sub

    ''' <summary>
    ''' Fills lblID for the given mode. In the matching mode it queries the store through
    ''' modLMDs.Obtener_dsDeSQL and shows the first row's value plus one. Any other mode shows
    ''' _currentId unchanged.
    ''' </summary>
    Private Sub LoadNextId(ByVal modo As String)
        If modo = StringDecoder06.Decode(1035687032, 1506070181, 1350318427) Then
            Dim lstrSQL As String = StringDecoder06.Decode(572151157, 1506069985, 1350318485)

            Me._idDataSet = modLMDs.Obtener_dsDeSQL(lstrSQL, StringDecoder06.Decode(878778749, 1506069985, 1350318417), StringDecoder06.Decode(1664595738, 1506069985, 1350318417), StringDecoder06.Decode(1321248735, 1506069985, 1350318417), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)

            ' An empty result means no prior records, so numbering starts at 1.
            If Me._idDataSet.Tables(0).Rows.Count > 0 Then
                ' A stored 41 becomes 42. Convert.ToUInt32 throws on DBNull, a negative value or a
                ' non-numeric value, and results above Integer.MaxValue overflow on assignment to
                ' Integer.
                Dim lintID As Integer = Convert.ToUInt32(Me._idDataSet.Tables(0).Rows(0)(StringDecoder06.Decode(894596271, 1506069889, 1350318449))) + 1
                lblID.Text = lintID
            Else
                lblID.Text = 1
            End If
        Else
            lblID.Text = Me._currentId
        End If
    End Sub

    ''' <summary>
    ''' Passes two fixed arguments to RutasTempoAyuda.ruta_tempoayuda on a fresh instance; no form
    ''' state is used.
    ''' </summary>
    Private Sub OpenHelpRoutes(ByVal sender As Object, ByVal e As EventArgs)
        Dim rutasAyuda As New RutasTempoAyuda
        rutasAyuda.ruta_tempoayuda(StringDecoder06.Decode(1515420415, 1506070171, 1350318413), StringDecoder06.Decode(753781970, 1506070195, 1350318409))
    End Sub
End Class
End Namespace
