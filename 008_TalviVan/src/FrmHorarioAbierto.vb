' Edits one schedule record in a form: LoadSchedule reads a single row keyed by _currentId into
' the controls and private fields, and SaveSchedule sends them back through a stored procedure.
' _currentId must be set before LoadSchedule runs. _maxWorkHours, _maxOvertimeHours,
' _roundingMinutes and _scheduleNote are filled only by LoadSchedule and sent on save unchanged,
' so a save without a prior load sends their default values. _mode is read by UpdateFormTitle for
' the caption and by SetControlsEnabled to decide whether the inputs can be edited. ValidateInput
' gates every save, and only a positive returned key replaces _currentId.
Imports System.Data.SqlClient

Namespace TalviVan
Partial Public Class FrmHorarioAbierto
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Compared against three values in both UpdateFormTitle and SetControlsEnabled. A value
    ''' matching none of them leaves the title alone but disables every input.
    ''' </summary>
    Dim _mode As String
    ''' <summary>
    ''' Key used by LoadSchedule and sent on save. A successful save replaces it with the
    ''' procedure's result; a failed save leaves it as it was.
    ''' </summary>
    Dim _currentId As Integer
    ''' <summary>
    ''' This and the next three fields are loaded from the row but not shown in any control, so
    ''' SaveSchedule returns them exactly as they were read.
    ''' </summary>
    Dim _maxWorkHours As Integer
    Dim _maxOvertimeHours As Integer
    Dim _roundingMinutes As Integer
    Dim _scheduleNote As String

#End Region

    Friend WithEvents tsMenu As System.Windows.Forms.ToolStrip
    Friend WithEvents txtNombre As System.Windows.Forms.TextBox
    Friend WithEvents gbDuracion As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Hour and minute pairs for each day. ValidateInput reads them in pairs, so both halves of a
    ''' day must change together.
    ''' </summary>
    Friend WithEvents nupHorasLunes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosDomingo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasMartes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosSabado As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasMiercoles As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosViernes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasJueves As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosJueves As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasViernes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosMiercoles As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasSabado As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosMartes As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupHorasDomingo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nupMinutosLunes As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbTurnoDoble As System.Windows.Forms.GroupBox
    Friend WithEvents chkAplicarTurnoDoble As System.Windows.Forms.CheckBox
    Friend WithEvents gbHorasExtra As System.Windows.Forms.GroupBox
    Friend WithEvents chkAplicarHorasExtra As System.Windows.Forms.CheckBox
    Friend WithEvents tpOpcionesGenerales As System.Windows.Forms.TabPage
    Friend WithEvents chkTiempoDescansoIncluido As System.Windows.Forms.CheckBox
    Friend WithEvents nupDescansosSemana As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkIncidenciaHoras As System.Windows.Forms.CheckBox
    Friend WithEvents chkAsistenciaAuto As System.Windows.Forms.CheckBox
    Friend WithEvents nupRetardoMinimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAplicarRetardo As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDiaCorte As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Reads only row 0 of the first returned table, so a query that returns no rows throws at the
    ''' first Rows(0) access. The cell objects are converted implicitly on assignment, so a DBNull
    ''' in a Boolean or numeric column throws a cast exception rather than giving a default.
    ''' </summary>
    Private Sub LoadSchedule()

        Dim parametros As New List(Of SqlParameter)
        parametros.Add(New SqlParameter(StringDecoder06.Decode(1370287358, 1506076653, 1350318451), Me._currentId))
        ' _currentId is the only parameter, so the key must be set before this runs.
        Dim dsConsulta As DataSet = EjecutaConsulta(SeleccionaQuery(StringDecoder06.Decode(12131679, 1506076547, 1350318415)), parametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)
        Dim dt As DataTable = dsConsulta.Tables(0)

        Me.txtNombre.Text = dsConsulta.Tables(0).Rows(0)(StringDecoder06.Decode(1551205974, 1506076591, 1350318453))
        ' The SetDayDuration calls and the check box assignments here follow the same sequence as
        ' the GetDayMinutes calls and flags in SaveSchedule, so adding a duration means adding it
        ' in both places.
        Me.SetDayDuration(StringDecoder06.Decode(1279456809, 1506076497, 1350318427), dt.Rows(0)(StringDecoder06.Decode(76505157, 1506076541, 1350318453)))
        Me.SetDayDuration(StringDecoder06.Decode(482061371, 1506076513, 1350318429), dt.Rows(0)(StringDecoder06.Decode(83354685, 1506076431, 1350318455)))
        Me.SetDayDuration(StringDecoder06.Decode(807322853, 1506076473, 1350318403), dt.Rows(0)(StringDecoder06.Decode(1065513860, 1506076365, 1350318461)))
        Me.SetDayDuration(StringDecoder06.Decode(1927297187, 1506076401, 1350318429), dt.Rows(0)(StringDecoder06.Decode(2031550745, 1506076319, 1350318455)))
        Me.SetDayDuration(StringDecoder06.Decode(940323623, 1506076301, 1350318431), dt.Rows(0)(StringDecoder06.Decode(2055086982, 1506076245, 1350318457)))
        Me.SetDayDuration(StringDecoder06.Decode(1553205946, 1506076249, 1350318429), dt.Rows(0)(StringDecoder06.Decode(2017882157, 1506076263, 1350318455)))
        Me.SetDayDuration(StringDecoder06.Decode(588313464, 1506076181, 1350318431), dt.Rows(0)(StringDecoder06.Decode(253040840, 1506076221, 1350318457)))
        Me.SetDayDuration(StringDecoder06.Decode(1223843971, 1506076113, 1350318413), dt.Rows(0)(StringDecoder06.Decode(2137610090, 1506076133, 1350318461)))
        ' Sets Checked only. Whether the group's inputs are editable is decided by
        ' SetControlsEnabled, which reads this flag, so call it after loading.
        Me.chkAplicarHorasExtra.Checked = dt.Rows(0)(StringDecoder06.Decode(1096518287, 1506076039, 1350318451))
        Me.SetDayDuration(StringDecoder06.Decode(445162399, 1506076079, 1350318457), dt.Rows(0)(StringDecoder06.Decode(1981266028, 1506076023, 1350318457)))
        Me.SetDayDuration(StringDecoder06.Decode(1733201219, 1506075921, 1350318451), dt.Rows(0)(StringDecoder06.Decode(958736409, 1506075967, 1350318455)))
        Me.SetDayDuration(StringDecoder06.Decode(1792361626, 1506075847, 1350318457), dt.Rows(0)(StringDecoder06.Decode(418694300, 1506075797, 1350318463)))
        Me.SetDayDuration(StringDecoder06.Decode(784219289, 1506075835, 1350318463), dt.Rows(0)(StringDecoder06.Decode(1681791707, 1506075723, 1350318433)))
        Me.chkAplicarTurnoDoble.Checked = dt.Rows(0)(StringDecoder06.Decode(894952795, 1506075669, 1350318451))
        Me.SetDayDuration(StringDecoder06.Decode(1884597972, 1506075711, 1350318459), dt.Rows(0)(StringDecoder06.Decode(1409252877, 1506075589, 1350318455)))
        Me.chkAplicarRetardo.Checked = dt.Rows(0)(StringDecoder06.Decode(527035771, 1506075641, 1350318413))
        ' Assigning a NumericUpDown.Value outside the control's Minimum and Maximum throws
        ' ArgumentOutOfRangeException, so the stored values must fit the ranges set on these
        ' controls.
        Me.nupRetardoMinimo.Value = dt.Rows(0)(StringDecoder06.Decode(1557335380, 1506075539, 1350318411))
        Me.nupDescansosSemana.Value = dt.Rows(0)(StringDecoder06.Decode(478976958, 1506075583, 1350318453))
        Me.chkIncidenciaHoras.Checked = dt.Rows(0)(StringDecoder06.Decode(1773079186, 1506075457, 1350318459))
        Me.chkAsistenciaAuto.Checked = dt.Rows(0)(StringDecoder06.Decode(2078999706, 1506075423, 1350318439))
        Me.chkTiempoDescansoIncluido.Checked = dt.Rows(0)(StringDecoder06.Decode(978710087, 1506075427, 1350318461))
        ' Kept in fields instead of controls so SaveSchedule can send them back without the user
        ' editing them.
        Me._maxWorkHours = dt.Rows(0)(StringDecoder06.Decode(1297825172, 1506075343, 1350318453))
        Me._maxOvertimeHours = dt.Rows(0)(StringDecoder06.Decode(1964799792, 1506075285, 1350318455))
        ' The stored day is one-based and the combo index zero-based. A stored 1 selects index 0,
        ' and a stored 0 gives -1, which clears the selection. A value above the item count
        ' throws. SaveSchedule adds the 1 back.
        Me.cmbDiaCorte.SelectedIndex = dt.Rows(0)(StringDecoder06.Decode(467029365, 1506075269, 1350318401)) - 1

        Me._roundingMinutes = dt.Rows(0)(StringDecoder06.Decode(571541709, 1506075327, 1350318411))
        Me._scheduleNote = dt.Rows(0)(StringDecoder06.Decode(274399588, 1506075217, 1350318411))
        ' Only the local reference is dropped. The DataSet itself is left to garbage collection.
        dt = Nothing
    End Sub

    ''' <summary>
    ''' An unrecognised _mode keeps whatever title the form already has.
    ''' </summary>
    Private Sub UpdateFormTitle()

        ' Reads nothing but _mode, so it must run after _mode is assigned.
        Select Case Me._mode
            Case StringDecoder06.Decode(1369235584, 1506076813, 1350318427)
                Me.Text = StringDecoder06.Decode(1431890243, 1506076755, 1350318463)
            Case StringDecoder06.Decode(1468982678, 1506076749, 1350318403)
                Me.Text = StringDecoder06.Decode(409395690, 1506076699, 1350318439)
            Case StringDecoder06.Decode(267638364, 1506076725, 1350318403)
                Me.Text = StringDecoder06.Decode(1756407566, 1506076611, 1350318439)
        End Select

    End Sub

    ''' <summary>
    ''' hab starts False, so any _mode outside the three cases makes the form read-only.
    ''' </summary>
    Private Sub SetControlsEnabled()
        Dim hab As Boolean = False

        Select Case Me._mode
            ' The first two modes make the form editable and the third makes it read-only.
            Case StringDecoder06.Decode(1428630925, 1506076927, 1350318427)
                hab = True
            Case StringDecoder06.Decode(2127929297, 1506076905, 1350318403)
                hab = True
            Case StringDecoder06.Decode(723632945, 1506076827, 1350318403)
                hab = False
        End Select

        For Each item As ToolStripItem In Me.tsMenu.Items
            item.Enabled = hab
        Next
        Me.txtNombre.Enabled = hab

        ' Only the NumericUpDown children are switched, so labels in the group keep their state.
        For Each ctrl As Control In Me.gbDuracion.Controls
            If TypeOf ctrl Is NumericUpDown Then
                ctrl.Enabled = hab
            End If
        Next


        ' A child is enabled only when the form is editable and the group's own check box is
        ' ticked. For example, hab True with the box unticked disables them.
        For Each ctrl As Control In Me.gbHorasExtra.Controls
            If TypeOf ctrl Is CheckBox Or TypeOf ctrl Is NumericUpDown Then
                ctrl.Enabled = hab And Me.chkAplicarHorasExtra.Checked
            End If
        Next
        ' If the check box sits inside its own group, the loop above would disable it whenever it
        ' is unticked. Setting it afterwards to hab keeps it usable, so this line must stay after
        ' the loop.
        Me.chkAplicarHorasExtra.Enabled = hab

        For Each ctrl As Control In Me.gbTurnoDoble.Controls
            If TypeOf ctrl Is CheckBox Or TypeOf ctrl Is NumericUpDown Then
                ctrl.Enabled = hab And Me.chkAplicarTurnoDoble.Checked
            End If
        Next
        ' Same ordering reason as for chkAplicarHorasExtra above.
        Me.chkAplicarTurnoDoble.Enabled = hab

        ' Every control on the tab except LinkLabels follows hab. A container on the tab is
        ' switched as a whole, and in WinForms a disabled container also disables the controls
        ' inside it.
        For Each ctrl As Control In Me.tpOpcionesGenerales.Controls
            If Not TypeOf ctrl Is LinkLabel Then
                ctrl.Enabled = hab
            End If
        Next

    End Sub

    ''' <summary>
    ''' Nothing is sent unless ValidateInput passes. Only a first returned cell greater than 0 is
    ''' reported as success, and only then does it become the new _currentId.
    ''' </summary>
    Private Sub SaveSchedule(sender As Object, e As EventArgs)

        If Me.ValidateInput = True Then

            ' Built in the fixed sequence the procedure call expects: company and user from gl_Ad,
            ' the current key, the name, the durations, the flags, the four hidden fields and a
            ' constant final value.
            Dim parametros As New List(Of SqlParameter)
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1987551284, 1506078591, 1350318457), gl_Ad.IdEmpresaRegistradaSeleccionada))
            ' A failed save leaves this unchanged, so the next save sends the same key again.
            parametros.Add(New SqlParameter(StringDecoder06.Decode(2047608200, 1506078489, 1350318451), Me._currentId))
            ' Trimmed the same way ValidateInput checks it, so a name that passed validation is
            ' never sent as blank.
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1798110254, 1506078513, 1350318409), Me.txtNombre.Text.Trim()))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1185034198, 1506078431, 1350318455), Me.GetDayMinutes(StringDecoder06.Decode(77196327, 1506078401, 1350318427))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(85690598, 1506078441, 1350318457), Me.GetDayMinutes(StringDecoder06.Decode(1160809099, 1506078365, 1350318429))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(268226925, 1506078371, 1350318463), Me.GetDayMinutes(StringDecoder06.Decode(509434260, 1506078301, 1350318403))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1615771192, 1506078309, 1350318457), Me.GetDayMinutes(StringDecoder06.Decode(708470524, 1506078313, 1350318429))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(978085660, 1506078259, 1350318459), Me.GetDayMinutes(StringDecoder06.Decode(212334101, 1506078241, 1350318431))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1420863795, 1506078153, 1350318457), Me.GetDayMinutes(StringDecoder06.Decode(675305243, 1506078205, 1350318429))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1361637541, 1506078087, 1350318459), Me.GetDayMinutes(StringDecoder06.Decode(1885044350, 1506078133, 1350318431))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(851637103, 1506078043, 1350318463), Me.GetDayMinutes(StringDecoder06.Decode(1612723574, 1506078079, 1350318413))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1048021629, 1506077979, 1350318453), Me.chkAplicarHorasExtra.Checked))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(112768770, 1506077997, 1350318459), Me.GetDayMinutes(StringDecoder06.Decode(1147601782, 1506077937, 1350318461))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(839314938, 1506077849, 1350318457), Me.GetDayMinutes(StringDecoder06.Decode(1717845173, 1506077863, 1350318455))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1591444490, 1506077815, 1350318433), Me.GetDayMinutes(StringDecoder06.Decode(1902597099, 1506077701, 1350318463))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(865200238, 1506077655, 1350318435), Me.GetDayMinutes(StringDecoder06.Decode(162736716, 1506077667, 1350318437))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1234622198, 1506077577, 1350318455), Me._maxWorkHours))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(661249245, 1506077521, 1350318457), Me._maxOvertimeHours))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(2097547483, 1506077557, 1350318413), Me._roundingMinutes))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(206224928, 1506077545, 1350318413), Me._scheduleNote))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1345624315, 1506077493, 1350318453), Me.chkAplicarTurnoDoble.Checked))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1708569290, 1506077405, 1350318457), Me.GetDayMinutes(StringDecoder06.Decode(203079140, 1506077421, 1350318433))))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1901487079, 1506077315, 1350318415), Me.chkAplicarRetardo.Checked))
            ' NumericUpDown.Value is Decimal and is passed as it is, so the parameter takes a
            ' decimal type.
            parametros.Add(New SqlParameter(StringDecoder06.Decode(2009289131, 1506077351, 1350318413), Me.nupRetardoMinimo.Value))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1964179389, 1506077261, 1350318455), Me.nupDescansosSemana.Value))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(2014804061, 1506077201, 1350318461), Me.chkIncidenciaHoras.Checked))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(782306547, 1506077225, 1350318441), Me.chkAsistenciaAuto.Checked))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(708932417, 1506077183, 1350318463), Me.chkTiempoDescansoIncluido.Checked))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(289512774, 1506077163, 1350318405), gl_Ad.idUsuario))
            ' Converts the zero-based index back to the stored day. Index 0 is sent as 1, and no
            ' selection (-1) is sent as 0.
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1496157738, 1506077061, 1350318403), Me.cmbDiaCorte.SelectedIndex + 1))
            parametros.Add(New SqlParameter(StringDecoder06.Decode(1332313476, 1506077067, 1350318431), StringDecoder06.Decode(230229435, 1506077111, 1350318421)))
            ' The first cell of the procedure's result is assigned to an Integer, so a non-numeric
            ' result throws here before either message is shown.
            Dim resultado As Integer = EjecutaStoredProcedureDevuelvePrimerCelda(StringDecoder06.Decode(718202179, 1506077019, 1350318461), parametros, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan)

            If resultado > 0 Then
                Me._currentId = resultado
                MessageBox.Show(StringDecoder06.Decode(1608386036, 1506076931, 1350318361), StringDecoder06.Decode(1228085237, 1506076979, 1350318401), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(StringDecoder06.Decode(2110993016, 1506076869, 1350318459), StringDecoder06.Decode(1005042183, 1506076917, 1350318401), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows at most one message and returns False at the first failed check. Only the name and,
    ''' when automatic attendance is ticked, the seven day durations are checked.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim titulo As String = StringDecoder06.Decode(2052145291, 1506071171, 1350318401)
        Dim msg As String = String.Empty
        ' Trimming means a name of only spaces is rejected.
        If Me.txtNombre.Text.Trim().Length = 0 Then
            MessageBox.Show(StringDecoder06.Decode(955701426, 1506071119, 1350318357), titulo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' Day durations are required only when this box is ticked. Without it, every day may be 0
        ' hours and 0 minutes.
        If Me.chkAsistenciaAuto.Checked Then
            Dim validaDuracion As Boolean = True
            ' A day fails only when both hours and minutes are zero or less, so 0 h 30 min passes
            ' and 0 h 0 min fails. The ElseIf chain stops at the first empty day, so msg holds
            ' just that day's text even though later branches use &=. With Monday and Wednesday
            ' empty, only Monday is reported.
            If Me.nupHorasLunes.Value <= 0 And Me.nupMinutosLunes.Value <= 0 Then
                msg = StringDecoder06.Decode(964372871, 1506071153, 1350318427)
                validaDuracion = False
            ElseIf Me.nupHorasMartes.Value <= 0 And Me.nupMinutosMartes.Value <= 0 Then
                msg &= StringDecoder06.Decode(1788716801, 1506071141, 1350318429)
                validaDuracion = False
            ElseIf Me.nupHorasMiercoles.Value <= 0 And Me.nupMinutosMiercoles.Value <= 0 Then
                msg &= StringDecoder06.Decode(119771062, 1506071063, 1350318403)
                validaDuracion = False
            ElseIf Me.nupHorasJueves.Value <= 0 And Me.nupMinutosJueves.Value <= 0 Then
                msg &= StringDecoder06.Decode(491613066, 1506071067, 1350318429)
                validaDuracion = False
            ElseIf Me.nupHorasViernes.Value <= 0 And Me.nupMinutosViernes.Value <= 0 Then
                msg &= StringDecoder06.Decode(1119471914, 1506071049, 1350318431)
                validaDuracion = False
            ElseIf Me.nupHorasSabado.Value <= 0 And Me.nupMinutosSabado.Value <= 0 Then
                msg &= StringDecoder06.Decode(752029552, 1506071101, 1350318429)
                validaDuracion = False
            ElseIf Me.nupHorasDomingo.Value <= 0 And Me.nupMinutosDomingo.Value <= 0 Then
                msg &= StringDecoder06.Decode(1272614026, 1506071075, 1350318431)
                validaDuracion = False
            End If
            If validaDuracion = False Then
                ' The failing day's text is wrapped between a fixed prefix and suffix before it is
                ' shown.
                MessageBox.Show(StringDecoder06.Decode(745259011, 1506070855, 1350318541) & msg & StringDecoder06.Decode(478527219, 1506078551, 1350318241), titulo, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        ' Reached only when the name is non-blank and, if automatic attendance is ticked, every
        ' day from Monday to Sunday has some duration. The other durations loaded by
        ' SetDayDuration are not checked.
        Return True
    End Function

End Class
End Namespace
