' Builds the settings dialog for how clock-in punches are adjusted, how late-arrival and absence
' tolerances apply, how overtime is split and paid, and how double shifts are limited. One
' initialisation routine creates every control and its properties. It then nests the controls in
' this order: form, tab control, four tab pages, group boxes, inputs. A toolbar sits at the top
' and a status strip at the bottom. Values are only laid out here with defaults, such as "0" in
' most minute boxes and 7 hours 30 minutes on the double-shift spinners. Loading, validating and
' saving them rests with the form's other members.
Namespace TalviVan
Partial Class FrmConfiguraSistema
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The attribute makes the debugger step over this routine. The routine runs in four phases
    ''' that must stay in order: construct every field, suspend layout and begin spinner
    ''' initialisation, set properties and parent the controls, then resume layout and end
    ''' initialisation. Each phase can use any field because all of them exist by the time
    ''' properties are assigned. A control that is created but never added to a Controls collection
    ''' or Items list gets no place in the window.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeControls()
        ' All constructors run first, so every later Controls.Add or Items.AddRange can refer to
        ' any field no matter where its own property block appears. Moving a property block above
        ' its constructor would raise a NullReferenceException.
        Me.tcConfiguracion = New System.Windows.Forms.TabControl()
        Me.tpAjusteMinutos = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkAplicarComidaAbierta = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblMinsAnterioresHoraComidaEntrada = New System.Windows.Forms.Label()
        Me.txtMinsPosterioresHoraComidaSalida = New System.Windows.Forms.TextBox()
        Me.txtMinsPosterioresHoraComidaEntrada = New System.Windows.Forms.TextBox()
        Me.txtMinsAnterioresHoraComidaEntrada = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtMinsPosterioresHoraTurnoSalida = New System.Windows.Forms.TextBox()
        Me.txtMinsAnterioresHoraTurnoSalida = New System.Windows.Forms.TextBox()
        Me.txtMinsAnterioresHoraTurnoEntrada = New System.Windows.Forms.TextBox()
        Me.tpTolerancias = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.chkRetardoSAT = New System.Windows.Forms.CheckBox()
        Me.lblSiElEmpleadoNoCheca = New System.Windows.Forms.Label()
        Me.gbObligatoriedad = New System.Windows.Forms.GroupBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.lblObligatoriamenteDebeChecar = New System.Windows.Forms.Label()
        Me.chkFaltaSiNoHaySalida = New System.Windows.Forms.CheckBox()
        Me.LblFaltaSiNoChecaUnaVezAlDia = New System.Windows.Forms.Label()
        Me.chkFaltaSiNoChecaUnaVezAlDia = New System.Windows.Forms.CheckBox()
        Me.gbToleranciasComida = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbMinutosDeRetardoDesdeComida = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtMinsMaxToleraRegresaComida_Retardo = New System.Windows.Forms.TextBox()
        Me.gbToleranciasTurno = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbMinutosDeRetardoDesdeTurno = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtMinsMaxToleraEntradaTurno_Falta = New System.Windows.Forms.TextBox()
        Me.txtMinsMaxToleraEntradaTurno_Retardo = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tpHorasExtras = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtMinsHE_Multiplos = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbIncidenciaHorasExtrasExcedentes = New System.Windows.Forms.ComboBox()
        Me.txtMaximoHorasExtrasEnUnPeriodo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMaximoHorasExtrasEnUnDia = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chkCalcularHE2Desde = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtHrExTriDE = New System.Windows.Forms.TextBox()
        Me.txtHrExTriHASTA = New System.Windows.Forms.TextBox()
        Me.txtHrExDobHASTA = New System.Windows.Forms.TextBox()
        Me.txtHrExDobDE = New System.Windows.Forms.TextBox()
        Me.txtHrExSenHASTA = New System.Windows.Forms.TextBox()
        Me.txtHrExSenDE = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chkHrExComidaNoReg = New System.Windows.Forms.CheckBox()
        Me.chkHrExDespuesHST = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkHrExDiasInhabiles = New System.Windows.Forms.CheckBox()
        Me.chkHrExDiasDeDescanso = New System.Windows.Forms.CheckBox()
        Me.chkHrExAntesHET = New System.Windows.Forms.CheckBox()
        Me.chkAplicarCriterios = New System.Windows.Forms.CheckBox()
        Me.tpTurnoDoble = New System.Windows.Forms.TabPage()
        Me.chkAplicarTurnoDoble = New System.Windows.Forms.CheckBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.chkTDenDINH = New System.Windows.Forms.CheckBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.chkTDenDDDT = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.nupMinutosTD = New System.Windows.Forms.NumericUpDown()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.nupHorasTD = New System.Windows.Forms.NumericUpDown()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPublicidad = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripLicencia = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.EmpleadosTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnosTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiposDePeríodoTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.PeríodosTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConceptosTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeIncidenciaTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeAcumuladoTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ControlDeVacacionesTSMI = New System.Windows.Forms.ToolStripMenuItem()
        ' Layout is suspended on every container before any Location, Size or Controls change.
        ' Without this, each assignment could start its own layout pass, and AutoSize children
        ' could be measured against parents that are still half configured. Each SuspendLayout is
        ' paired with a ResumeLayout near the end of the routine.
        Me.tcConfiguracion.SuspendLayout()
        Me.tpAjusteMinutos.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpTolerancias.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.gbObligatoriedad.SuspendLayout()
        Me.gbToleranciasComida.SuspendLayout()
        Me.gbToleranciasTurno.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tpHorasExtras.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tpTurnoDoble.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        ' Both spinners go through ISupportInitialize, so Minimum, Maximum and Value can be
        ' assigned in any order while initialising. The range check on Value is deferred until
        ' EndInit and does not throw halfway through the property block.
        CType(Me.nupMinutosTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasTD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsConfiguracion.SuspendLayout()
        Me.StatusStripLicencia.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcConfiguracion
        '
        Me.tcConfiguracion.Controls.Add(Me.tpAjusteMinutos)
        ' The order of these Add calls fixes the order of the tabs from left to right: punch
        ' adjustments, tolerances, overtime, double shift. The TabIndex numbers on the pages (1,
        ' 7, 6, 9) do not decide which tab comes first.
        Me.tcConfiguracion.Controls.Add(Me.tpTolerancias)
        Me.tcConfiguracion.Controls.Add(Me.tpHorasExtras)
        Me.tcConfiguracion.Controls.Add(Me.tpTurnoDoble)
        ' The fill docking overrides the Location and Size below. The control takes whatever
        ' client area is left after the toolbar docks at the top and the status strip at the
        ' bottom.
        Me.tcConfiguracion.Dock = System.Windows.Forms.DockStyle.Fill
        ' The design-time numbers fit together: the toolbar is 25 high, so the control starts at y
        ' = 25. Its height is 477, and 25 + 477 + 20 for the status strip gives the form's
        ' 522-pixel client height. The width of 419 equals the client width.
        Me.tcConfiguracion.Location = New System.Drawing.Point(0, 25)
        ' With Multiline on, tabs that no longer fit in one row wrap into extra rows instead of
        ' showing scroll arrows. Each added row shrinks the page area available to the group boxes
        ' laid out below.
        Me.tcConfiguracion.Multiline = True
        Me.tcConfiguracion.Name = "tcConfiguracion"
        ' Index 0 is the first tab added, so the dialog opens on the punch-adjustment page unless
        ' other code selects a different one.
        Me.tcConfiguracion.SelectedIndex = 0
        Me.tcConfiguracion.Size = New System.Drawing.Size(419, 477)
        Me.tcConfiguracion.TabIndex = 0
        '
        'tpAjusteMinutos
        '
        Me.tpAjusteMinutos.BackColor = System.Drawing.SystemColors.Window
        ' This page holds only two group boxes stacked vertically. The shift group sits on top at
        ' y = 5 with height 211, ending at 216. The meal group starts at y = 224, leaving an
        ' 8-pixel gap, and ends at 435, inside the 451-pixel page height.
        Me.tpAjusteMinutos.Controls.Add(Me.GroupBox2)
        Me.tpAjusteMinutos.Controls.Add(Me.GroupBox1)
        ' Every tab page uses the same offset (4, 22) and size 411 by 451. That leaves a 4-pixel
        ' border inside the 419-wide tab control and 22 pixels for the tab row. The page size is
        ' recomputed when the tab control lays out.
        Me.tpAjusteMinutos.Location = New System.Drawing.Point(4, 22)
        Me.tpAjusteMinutos.Name = "tpAjusteMinutos"
        Me.tpAjusteMinutos.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAjusteMinutos.Size = New System.Drawing.Size(411, 451)
        Me.tpAjusteMinutos.TabIndex = 1
        Me.tpAjusteMinutos.Text = "Ajustes de checada"
        ' With UseVisualStyleBackColor set, the page paints the themed tab background when visual
        ' styles are active. The Window BackColor assigned above only shows when they are not.
        Me.tpAjusteMinutos.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkAplicarComidaAbierta)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.LblMinsAnterioresHoraComidaEntrada)
        Me.GroupBox2.Controls.Add(Me.txtMinsPosterioresHoraComidaSalida)
        Me.GroupBox2.Controls.Add(Me.txtMinsPosterioresHoraComidaEntrada)
        Me.GroupBox2.Controls.Add(Me.txtMinsAnterioresHoraComidaEntrada)
        ' ForeColor is an ambient property, so every child that does not set its own colour
        ' inherits MediumBlue. That is why each label, check box and text box inside the group
        ' sets ForeColor to Black explicitly. Removing those lines would turn the children blue.
        Me.GroupBox2.ForeColor = System.Drawing.Color.MediumBlue
        ' The group is 394 wide at x = 7 on a 411-wide page, so it leaves 10 pixels on the right.
        ' Every group box on every page uses the same 394 width, so the full-width header labels
        ' inside them line up.
        Me.GroupBox2.Location = New System.Drawing.Point(7, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(394, 211)
        Me.GroupBox2.TabIndex = 3
        ' A group box cannot take focus itself. With TabStop off, the Tab key passes straight into
        ' its child inputs in their TabIndex order.
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tolerancias de retardo en comida"
        '
        'chkAplicarComidaAbierta
        '
        Me.chkAplicarComidaAbierta.AutoSize = True
        ' Set to Black to override the MediumBlue the parent group would otherwise pass down.
        Me.chkAplicarComidaAbierta.ForeColor = System.Drawing.Color.Black
        ' The check box sits at y = 167, below the third input row at y = 129, inside the 211-high
        ' group. AutoSize is on, so its width of 159 is recomputed from the caption when layout
        ' resumes.
        Me.chkAplicarComidaAbierta.Location = New System.Drawing.Point(23, 167)
        Me.chkAplicarComidaAbierta.Name = "chkAplicarComidaAbierta"
        Me.chkAplicarComidaAbierta.Size = New System.Drawing.Size(159, 17)
        Me.chkAplicarComidaAbierta.TabIndex = 165
        Me.chkAplicarComidaAbierta.Text = "Aplicar tolerancia en comida"
        Me.chkAplicarComidaAbierta.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        ' Each section header label uses the same explicit 8.25-point regular font, sized in
        ' points. The last argument is GDI character set 0, the ANSI set. Changing the font here
        ' alone would make this header differ from its siblings.
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        ' Header labels sit at x = 0 with the full group width of 394 and a height of 14. Together
        ' with the LightSteelBlue background they draw a coloured band across the top of the
        ' group, over the group's own caption line.
        Me.Label6.Location = New System.Drawing.Point(0, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(394, 14)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Ajuste de checada de COMIDA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        ' Each caption label is placed 3 pixels lower than its text box (132 against 129) so the
        ' 13-pixel label text lines up with the text inside the 20-pixel box. The same 3-pixel
        ' offset holds for every caption and text box pair on this page.
        Me.Label1.Location = New System.Drawing.Point(20, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Minutos posteriores a la hora comida"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(20, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(196, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Minutos posteriores a la hora de comida"
        '
        'LblMinsAnterioresHoraComidaEntrada
        '
        Me.LblMinsAnterioresHoraComidaEntrada.AutoSize = True
        Me.LblMinsAnterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
        Me.LblMinsAnterioresHoraComidaEntrada.Location = New System.Drawing.Point(20, 55)
        Me.LblMinsAnterioresHoraComidaEntrada.Name = "LblMinsAnterioresHoraComidaEntrada"
        Me.LblMinsAnterioresHoraComidaEntrada.Size = New System.Drawing.Size(177, 13)
        Me.LblMinsAnterioresHoraComidaEntrada.TabIndex = 5
        Me.LblMinsAnterioresHoraComidaEntrada.Text = "Minutos anteriores a la hora comida"
        '
        'txtMinsPosterioresHoraComidaSalida
        '
        Me.txtMinsPosterioresHoraComidaSalida.BackColor = System.Drawing.SystemColors.Window
        ' Upper-casing affects only letters. Digits typed into these minute fields pass through
        ' unchanged, and the setting does not stop non-numeric input, so the value still has to be
        ' parsed and validated wherever it is read.
        Me.txtMinsPosterioresHoraComidaSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsPosterioresHoraComidaSalida.ForeColor = System.Drawing.Color.Black
        Me.txtMinsPosterioresHoraComidaSalida.Location = New System.Drawing.Point(295, 129)
        ' A maximum length of 3 caps typed input at three characters, for example "999". Text
        ' assigned from code is not limited by MaxLength, so a longer stored value can still be
        ' displayed.
        Me.txtMinsPosterioresHoraComidaSalida.MaxLength = 3
        Me.txtMinsPosterioresHoraComidaSalida.Name = "txtMinsPosterioresHoraComidaSalida"
        Me.txtMinsPosterioresHoraComidaSalida.Size = New System.Drawing.Size(50, 20)
        ' The three boxes in this group have TabIndex 0, 1 and 2 from top to bottom (y = 52, 91,
        ' 129), so Tab moves down the column. Any new input needs a number in this sequence to
        ' keep that order.
        Me.txtMinsPosterioresHoraComidaSalida.TabIndex = 2
        ' Each minute field starts as "0", so a field the user never touches holds "0" rather than
        ' empty text.
        Me.txtMinsPosterioresHoraComidaSalida.Text = "0"
        Me.txtMinsPosterioresHoraComidaSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsPosterioresHoraComidaEntrada
        '
        Me.txtMinsPosterioresHoraComidaEntrada.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsPosterioresHoraComidaEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsPosterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
        Me.txtMinsPosterioresHoraComidaEntrada.Location = New System.Drawing.Point(295, 91)
        Me.txtMinsPosterioresHoraComidaEntrada.MaxLength = 3
        Me.txtMinsPosterioresHoraComidaEntrada.Name = "txtMinsPosterioresHoraComidaEntrada"
        Me.txtMinsPosterioresHoraComidaEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsPosterioresHoraComidaEntrada.TabIndex = 1
        Me.txtMinsPosterioresHoraComidaEntrada.Text = "0"
        Me.txtMinsPosterioresHoraComidaEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsAnterioresHoraComidaEntrada
        '
        Me.txtMinsAnterioresHoraComidaEntrada.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsAnterioresHoraComidaEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsAnterioresHoraComidaEntrada.ForeColor = System.Drawing.Color.Black
        Me.txtMinsAnterioresHoraComidaEntrada.Location = New System.Drawing.Point(295, 52)
        Me.txtMinsAnterioresHoraComidaEntrada.MaxLength = 3
        Me.txtMinsAnterioresHoraComidaEntrada.Name = "txtMinsAnterioresHoraComidaEntrada"
        Me.txtMinsAnterioresHoraComidaEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsAnterioresHoraComidaEntrada.TabIndex = 0
        Me.txtMinsAnterioresHoraComidaEntrada.Text = "0"
        Me.txtMinsAnterioresHoraComidaEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtMinsPosterioresHoraTurnoSalida)
        Me.GroupBox1.Controls.Add(Me.txtMinsAnterioresHoraTurnoSalida)
        Me.GroupBox1.Controls.Add(Me.txtMinsAnterioresHoraTurnoEntrada)
        Me.GroupBox1.ForeColor = System.Drawing.Color.MediumBlue
        ' The turn group fills the top of the page. The meal group below was placed at y = 224 to
        ' clear this group's bottom edge at 5 + 211 = 216.
        Me.GroupBox1.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 211)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tolerancias de retardo en turno"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(0, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(394, 14)
        Me.Label34.TabIndex = 159
        Me.Label34.Text = "Ajuste de checada de TURNO"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        ' Rows in this group are 44 pixels apart (y = 62, 106, 150 for the captions). The meal
        ' group uses a tighter spacing of 39 and 38, so the two groups do not line up row for row.
        Me.Label16.Location = New System.Drawing.Point(20, 150)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(187, 13)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "Minutos posteriores a la hora turno"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(20, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(168, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Minutos anteriores a la hora salida"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(20, 62)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(177, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Minutos anteriores a la hora turno"
        '
        'txtMinsPosterioresHoraTurnoSalida
        '
        Me.txtMinsPosterioresHoraTurnoSalida.BackColor = System.Drawing.SystemColors.Window
        ' Same conversion rule as the other minute fields: only letters are affected and digits
        ' are left alone.
        Me.txtMinsPosterioresHoraTurnoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsPosterioresHoraTurnoSalida.ForeColor = System.Drawing.Color.Black
        Me.txtMinsPosterioresHoraTurnoSalida.Location = New System.Drawing.Point(295, 147)
        ' Same three-character cap as the other minute fields on this page.
        Me.txtMinsPosterioresHoraTurnoSalida.MaxLength = 3
        Me.txtMinsPosterioresHoraTurnoSalida.Name = "txtMinsPosterioresHoraTurnoSalida"
        Me.txtMinsPosterioresHoraTurnoSalida.Size = New System.Drawing.Size(50, 20)
        ' TabIndex numbers restart at 0 in each container. These 0 to 2 values order only the
        ' boxes inside this group, independently of the meal group below.
        Me.txtMinsPosterioresHoraTurnoSalida.TabIndex = 2
        Me.txtMinsPosterioresHoraTurnoSalida.Text = "0"
        Me.txtMinsPosterioresHoraTurnoSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsAnterioresHoraTurnoSalida
        '
        Me.txtMinsAnterioresHoraTurnoSalida.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsAnterioresHoraTurnoSalida.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsAnterioresHoraTurnoSalida.ForeColor = System.Drawing.Color.Black
        Me.txtMinsAnterioresHoraTurnoSalida.Location = New System.Drawing.Point(295, 103)
        Me.txtMinsAnterioresHoraTurnoSalida.MaxLength = 3
        Me.txtMinsAnterioresHoraTurnoSalida.Name = "txtMinsAnterioresHoraTurnoSalida"
        Me.txtMinsAnterioresHoraTurnoSalida.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsAnterioresHoraTurnoSalida.TabIndex = 1
        Me.txtMinsAnterioresHoraTurnoSalida.Text = "0"
        Me.txtMinsAnterioresHoraTurnoSalida.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsAnterioresHoraTurnoEntrada
        '
        Me.txtMinsAnterioresHoraTurnoEntrada.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsAnterioresHoraTurnoEntrada.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsAnterioresHoraTurnoEntrada.ForeColor = System.Drawing.Color.Black
        Me.txtMinsAnterioresHoraTurnoEntrada.Location = New System.Drawing.Point(295, 59)
        Me.txtMinsAnterioresHoraTurnoEntrada.MaxLength = 3
        Me.txtMinsAnterioresHoraTurnoEntrada.Name = "txtMinsAnterioresHoraTurnoEntrada"
        Me.txtMinsAnterioresHoraTurnoEntrada.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsAnterioresHoraTurnoEntrada.TabIndex = 0
        ' Starts at "0" like the matching meal fields, so both groups show the same neutral
        ' default before any saved setting is loaded.
        Me.txtMinsAnterioresHoraTurnoEntrada.Text = "0"
        Me.txtMinsAnterioresHoraTurnoEntrada.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpTolerancias
        '
        Me.tpTolerancias.BackColor = System.Drawing.SystemColors.Window
        ' The order of these Add calls only sets child index and z-order. The visual order comes
        ' from the Y coordinates: GroupBox5 at 5, the turn tolerances at 76, the meal tolerances
        ' at 192, GroupBox12 at 286 and the mandatory group at 361.
        Me.tpTolerancias.Controls.Add(Me.GroupBox12)
        Me.tpTolerancias.Controls.Add(Me.gbObligatoriedad)
        Me.tpTolerancias.Controls.Add(Me.gbToleranciasComida)
        Me.tpTolerancias.Controls.Add(Me.gbToleranciasTurno)
        Me.tpTolerancias.Controls.Add(Me.GroupBox5)
        ' Same offset and size as every other page, so the group geometry below is based on a
        ' 451-pixel-high area.
        Me.tpTolerancias.Location = New System.Drawing.Point(4, 22)
        Me.tpTolerancias.Name = "tpTolerancias"
        Me.tpTolerancias.Size = New System.Drawing.Size(411, 451)
        Me.tpTolerancias.TabIndex = 7
        Me.tpTolerancias.Text = "Tolerancias de checada"
        Me.tpTolerancias.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox12.Controls.Add(Me.Label69)
        Me.GroupBox12.Controls.Add(Me.chkRetardoSAT)
        Me.GroupBox12.Controls.Add(Me.lblSiElEmpleadoNoCheca)
        Me.GroupBox12.ForeColor = System.Drawing.Color.MediumBlue
        ' Starts at 286, six pixels below the meal tolerance group's bottom edge at 192 + 88 =
        ' 280, and is 69 high, so it ends at 355.
        Me.GroupBox12.Location = New System.Drawing.Point(7, 286)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(394, 69)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Retardos obligatorios"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.ForeColor = System.Drawing.Color.Black
        ' The explanatory label sits under the check box at y = 46, inside the 69-pixel group
        ' height. AutoSize recomputes its width from the text.
        Me.Label69.Location = New System.Drawing.Point(46, 46)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(302, 13)
        Me.Label69.TabIndex = 160
        Me.Label69.Text = "El checador se configurará con 3 minutos de tolerancia de entrada"
        '
        'chkRetardoSAT
        '
        Me.chkRetardoSAT.AutoSize = True
        Me.chkRetardoSAT.ForeColor = System.Drawing.Color.Black
        ' The check box is centred horizontally: x = 176 plus half of its 42-pixel width gives
        ' 197, which is half of the 394-pixel group width.
        Me.chkRetardoSAT.Location = New System.Drawing.Point(176, 23)
        Me.chkRetardoSAT.Name = "chkRetardoSAT"
        Me.chkRetardoSAT.Size = New System.Drawing.Size(42, 17)
        Me.chkRetardoSAT.TabIndex = 159
        Me.chkRetardoSAT.Text = "SAT"
        Me.chkRetardoSAT.UseVisualStyleBackColor = True
        '
        'lblSiElEmpleadoNoCheca
        '
        Me.lblSiElEmpleadoNoCheca.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSiElEmpleadoNoCheca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiElEmpleadoNoCheca.ForeColor = System.Drawing.Color.Black
        ' Another full-width header band at the top of this group, using the same geometry and
        ' font as the other section headers.
        Me.lblSiElEmpleadoNoCheca.Location = New System.Drawing.Point(0, 2)
        Me.lblSiElEmpleadoNoCheca.Name = "lblSiElEmpleadoNoCheca"
        Me.lblSiElEmpleadoNoCheca.Size = New System.Drawing.Size(394, 14)
        Me.lblSiElEmpleadoNoCheca.TabIndex = 158
        Me.lblSiElEmpleadoNoCheca.Text = "Cuando el empleado NO checa su entrada:"
        '
        'gbObligatoriedad
        '
        Me.gbObligatoriedad.BackColor = System.Drawing.SystemColors.Window
        Me.gbObligatoriedad.Controls.Add(Me.Label67)
        Me.gbObligatoriedad.Controls.Add(Me.lblObligatoriamenteDebeChecar)
        Me.gbObligatoriedad.Controls.Add(Me.chkFaltaSiNoHaySalida)
        Me.gbObligatoriedad.Controls.Add(Me.LblFaltaSiNoChecaUnaVezAlDia)
        Me.gbObligatoriedad.Controls.Add(Me.chkFaltaSiNoChecaUnaVezAlDia)
        Me.gbObligatoriedad.ForeColor = System.Drawing.Color.MediumBlue
        ' Positioned at 361, which leaves a 6-pixel gap after the group above ends at 355. With
        ' height 82 it ends at 443, eight pixels inside the 451-pixel page, so this is the last
        ' group that fits on the page.
        Me.gbObligatoriedad.Location = New System.Drawing.Point(7, 361)
        Me.gbObligatoriedad.Name = "gbObligatoriedad"
        Me.gbObligatoriedad.Size = New System.Drawing.Size(394, 82)
        Me.gbObligatoriedad.TabIndex = 8
        Me.gbObligatoriedad.TabStop = False
        Me.gbObligatoriedad.Text = "Obligatorio y Falta al no checar"
        '
        'Label67
        '
        Me.Label67.ForeColor = System.Drawing.Color.Black
        ' AutoSize is left off and the label is fixed at 126 by 32 pixels. Its text therefore
        ' wraps onto about two lines of 13-pixel text and is centred by TopCenter, instead of
        ' growing into one long line.
        Me.Label67.Location = New System.Drawing.Point(33, 47)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(126, 32)
        Me.Label67.TabIndex = 159
        ' The caption is built from two string literals joined with & across a line continuation.
        ' The result is one sentence; the split falls in the middle of a word and has no effect on
        ' the displayed text.
        Me.Label67.Text = "Aunque se permiten otras checadas, la entrada y salida son obligatorias diariament" & _
            "e."
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblObligatoriamenteDebeChecar
        '
        Me.lblObligatoriamenteDebeChecar.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblObligatoriamenteDebeChecar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObligatoriamenteDebeChecar.ForeColor = System.Drawing.Color.Black
        Me.lblObligatoriamenteDebeChecar.Location = New System.Drawing.Point(0, 2)
        Me.lblObligatoriamenteDebeChecar.Name = "lblObligatoriamenteDebeChecar"
        Me.lblObligatoriamenteDebeChecar.Size = New System.Drawing.Size(394, 14)
        Me.lblObligatoriamenteDebeChecar.TabIndex = 158
        Me.lblObligatoriamenteDebeChecar.Text = "Entrada y salida obligatorio cada día"
        '
        'chkFaltaSiNoHaySalida
        '
        Me.chkFaltaSiNoHaySalida.AutoSize = True
        Me.chkFaltaSiNoHaySalida.ForeColor = System.Drawing.Color.Black
        ' The check box at x = 85 sits above the left explanatory label at x = 33, width 126. The
        ' second check box at x = 284 sits above the right label at x = 225, width 147, giving a
        ' two-column layout of option and explanation.
        Me.chkFaltaSiNoHaySalida.Location = New System.Drawing.Point(85, 26)
        Me.chkFaltaSiNoHaySalida.Name = "chkFaltaSiNoHaySalida"
        Me.chkFaltaSiNoHaySalida.Size = New System.Drawing.Size(42, 17)
        ' Both check boxes in this group share TabIndex 0. When indexes tie, tab order falls back
        ' to the order the controls were added, so the left one (added first) comes before the
        ' right one.
        Me.chkFaltaSiNoHaySalida.TabIndex = 0
        Me.chkFaltaSiNoHaySalida.Text = "SAT"
        Me.chkFaltaSiNoHaySalida.UseVisualStyleBackColor = True
        '
        'LblFaltaSiNoChecaUnaVezAlDia
        '
        Me.LblFaltaSiNoChecaUnaVezAlDia.ForeColor = System.Drawing.Color.Black
        Me.LblFaltaSiNoChecaUnaVezAlDia.Location = New System.Drawing.Point(225, 47)
        Me.LblFaltaSiNoChecaUnaVezAlDia.Name = "LblFaltaSiNoChecaUnaVezAlDia"
        ' Fixed at 147 by 32 pixels with wrapping and centred text, in the same way as the left
        ' explanation label, so both columns have the same shape.
        Me.LblFaltaSiNoChecaUnaVezAlDia.Size = New System.Drawing.Size(147, 32)
        Me.LblFaltaSiNoChecaUnaVezAlDia.TabIndex = 30
        Me.LblFaltaSiNoChecaUnaVezAlDia.Text = "Al no checar por lo menos una vez al día la entrada o salida."
        Me.LblFaltaSiNoChecaUnaVezAlDia.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkFaltaSiNoChecaUnaVezAlDia
        '
        Me.chkFaltaSiNoChecaUnaVezAlDia.AutoSize = True
        Me.chkFaltaSiNoChecaUnaVezAlDia.ForeColor = System.Drawing.Color.Black
        Me.chkFaltaSiNoChecaUnaVezAlDia.Location = New System.Drawing.Point(284, 26)
        Me.chkFaltaSiNoChecaUnaVezAlDia.Name = "chkFaltaSiNoChecaUnaVezAlDia"
        Me.chkFaltaSiNoChecaUnaVezAlDia.Size = New System.Drawing.Size(42, 17)
        Me.chkFaltaSiNoChecaUnaVezAlDia.TabIndex = 0
        Me.chkFaltaSiNoChecaUnaVezAlDia.Text = "SAT"
        Me.chkFaltaSiNoChecaUnaVezAlDia.UseVisualStyleBackColor = True
        '
        'gbToleranciasComida
        '
        Me.gbToleranciasComida.BackColor = System.Drawing.SystemColors.Window
        Me.gbToleranciasComida.Controls.Add(Me.Label15)
        Me.gbToleranciasComida.Controls.Add(Me.cmbMinutosDeRetardoDesdeComida)
        Me.gbToleranciasComida.Controls.Add(Me.Label48)
        Me.gbToleranciasComida.Controls.Add(Me.Label37)
        Me.gbToleranciasComida.Controls.Add(Me.Label20)
        Me.gbToleranciasComida.Controls.Add(Me.Label22)
        Me.gbToleranciasComida.Controls.Add(Me.txtMinsMaxToleraRegresaComida_Retardo)
        Me.gbToleranciasComida.ForeColor = System.Drawing.Color.MediumBlue
        ' Starts at 192, three pixels below the turn tolerance group's bottom edge at 76 + 113 =
        ' 189. Its height of 88 covers one combo row and one text box row.
        Me.gbToleranciasComida.Location = New System.Drawing.Point(7, 192)
        Me.gbToleranciasComida.Name = "gbToleranciasComida"
        Me.gbToleranciasComida.Size = New System.Drawing.Size(394, 88)
        Me.gbToleranciasComida.TabIndex = 7
        Me.gbToleranciasComida.TabStop = False
        Me.gbToleranciasComida.Text = "Tolerancias de comida"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(5, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(164, 13)
        Me.Label15.TabIndex = 264
        Me.Label15.Text = "Considerar retardo de comida, "
        '
        'cmbMinutosDeRetardoDesdeComida
        '
        Me.cmbMinutosDeRetardoDesdeComida.AccessibleDescription = "1"
        Me.cmbMinutosDeRetardoDesdeComida.BackColor = System.Drawing.SystemColors.Window
        ' DropDownList lets the user only pick one of the listed items, never type free text. No
        ' SelectedIndex is set here, so the combo starts with no selection (index -1) until other
        ' code assigns one.
        Me.cmbMinutosDeRetardoDesdeComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutosDeRetardoDesdeComida.FormattingEnabled = True
        ' Code that reads or sets this combo by SelectedIndex depends on this item order: 0 is the
        ' first text, 1 the second, 2 the third. Inserting or reordering items shifts the meaning
        ' of every stored index.
        Me.cmbMinutosDeRetardoDesdeComida.Items.AddRange(New Object() {"DESPUÉS de la tolerancia anterior", "DESPUÉS de la hora de salida", "Cuando no se permite checadas posteriores"})
        Me.cmbMinutosDeRetardoDesdeComida.Location = New System.Drawing.Point(172, 26)
        Me.cmbMinutosDeRetardoDesdeComida.Name = "cmbMinutosDeRetardoDesdeComida"
        Me.cmbMinutosDeRetardoDesdeComida.Size = New System.Drawing.Size(211, 21)
        Me.cmbMinutosDeRetardoDesdeComida.TabIndex = 0
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        ' The bold blue "¿" label at x = 161 sits just left of the combo at x = 172, while the
        ' caption text ends near x = 169. The caption, the mark and the combo therefore read as
        ' one question.
        Me.Label48.Location = New System.Drawing.Point(161, 21)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(13, 15)
        Me.Label48.TabIndex = 265
        Me.Label48.Text = "¿"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(0, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(394, 14)
        Me.Label37.TabIndex = 158
        Me.Label37.Text = "Tolerancias de retardo de comida: "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(42, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 13)
        Me.Label20.TabIndex = 255
        Me.Label20.Text = "Retardo hasta:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(220, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(147, 13)
        Me.Label22.TabIndex = 256
        Me.Label22.Text = "Minutos después de la tolerancia"
        '
        'txtMinsMaxToleraRegresaComida_Retardo
        '
        Me.txtMinsMaxToleraRegresaComida_Retardo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsMaxToleraRegresaComida_Retardo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsMaxToleraRegresaComida_Retardo.ForeColor = System.Drawing.Color.Black
        ' The tolerance text boxes here are 40 wide and sit at x = 172, in line with the combo
        ' above. The punch-adjustment page uses 50-wide boxes at x = 295.
        Me.txtMinsMaxToleraRegresaComida_Retardo.Location = New System.Drawing.Point(172, 55)
        ' Same three-character cap as the other minute fields.
        Me.txtMinsMaxToleraRegresaComida_Retardo.MaxLength = 3
        Me.txtMinsMaxToleraRegresaComida_Retardo.Name = "txtMinsMaxToleraRegresaComida_Retardo"
        Me.txtMinsMaxToleraRegresaComida_Retardo.Size = New System.Drawing.Size(40, 20)
        Me.txtMinsMaxToleraRegresaComida_Retardo.TabIndex = 1
        Me.txtMinsMaxToleraRegresaComida_Retardo.Text = "0"
        Me.txtMinsMaxToleraRegresaComida_Retardo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbToleranciasTurno
        '
        Me.gbToleranciasTurno.BackColor = System.Drawing.SystemColors.Window
        Me.gbToleranciasTurno.Controls.Add(Me.Label24)
        Me.gbToleranciasTurno.Controls.Add(Me.cmbMinutosDeRetardoDesdeTurno)
        Me.gbToleranciasTurno.Controls.Add(Me.Label25)
        Me.gbToleranciasTurno.Controls.Add(Me.Label36)
        Me.gbToleranciasTurno.Controls.Add(Me.Label30)
        Me.gbToleranciasTurno.Controls.Add(Me.Label31)
        Me.gbToleranciasTurno.Controls.Add(Me.Label35)
        Me.gbToleranciasTurno.Controls.Add(Me.Label44)
        Me.gbToleranciasTurno.Controls.Add(Me.txtMinsMaxToleraEntradaTurno_Falta)
        Me.gbToleranciasTurno.Controls.Add(Me.txtMinsMaxToleraEntradaTurno_Retardo)
        Me.gbToleranciasTurno.ForeColor = System.Drawing.Color.MediumBlue
        ' Starts at y = 76, six pixels below GroupBox5, which ends at 5 + 65 = 70. It is the
        ' tallest tolerance group at 113 pixels because it holds two input rows under the combo.
        Me.gbToleranciasTurno.Location = New System.Drawing.Point(7, 76)
        Me.gbToleranciasTurno.Name = "gbToleranciasTurno"
        Me.gbToleranciasTurno.Size = New System.Drawing.Size(394, 113)
        Me.gbToleranciasTurno.TabIndex = 6
        Me.gbToleranciasTurno.TabStop = False
        Me.gbToleranciasTurno.Text = "Tolerancias de turno"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(5, 29)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(164, 13)
        Me.Label24.TabIndex = 261
        Me.Label24.Text = "Considerar retardo de entrada,"
        '
        'cmbMinutosDeRetardoDesdeTurno
        '
        Me.cmbMinutosDeRetardoDesdeTurno.AccessibleDescription = "1"
        Me.cmbMinutosDeRetardoDesdeTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMinutosDeRetardoDesdeTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinutosDeRetardoDesdeTurno.FormattingEnabled = True
        ' This combo lists two items, while the meal combo lists three. The same SelectedIndex
        ' therefore means different things in the two combos: index 1 here is the text that sits
        ' at index 2 in the meal combo.
        Me.cmbMinutosDeRetardoDesdeTurno.Items.AddRange(New Object() {"DESPUÉS de la tolerancia anterior", "Cuando no se permite checadas posteriores"})
        Me.cmbMinutosDeRetardoDesdeTurno.Location = New System.Drawing.Point(172, 26)
        Me.cmbMinutosDeRetardoDesdeTurno.Name = "cmbMinutosDeRetardoDesdeTurno"
        Me.cmbMinutosDeRetardoDesdeTurno.Size = New System.Drawing.Size(211, 21)
        Me.cmbMinutosDeRetardoDesdeTurno.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(161, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(13, 15)
        Me.Label25.TabIndex = 262
        Me.Label25.Text = "¿"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(0, 2)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(394, 14)
        Me.Label36.TabIndex = 158
        Me.Label36.Text = "Tolerancias de retardo de turno: "
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(42, 86)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(67, 13)
        Me.Label30.TabIndex = 257
        Me.Label30.Text = "Falta hasta:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(220, 86)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(134, 13)
        Me.Label31.TabIndex = 259
        Me.Label31.Text = "Minutos después de retardo"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(220, 58)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(134, 13)
        Me.Label35.TabIndex = 258
        Me.Label35.Text = "Minutos después de turno"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(42, 58)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(82, 13)
        Me.Label44.TabIndex = 251
        Me.Label44.Text = "Retardo hasta:"
        '
        'txtMinsMaxToleraEntradaTurno_Falta
        '
        Me.txtMinsMaxToleraEntradaTurno_Falta.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsMaxToleraEntradaTurno_Falta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsMaxToleraEntradaTurno_Falta.ForeColor = System.Drawing.Color.Black
        ' The absence row sits at y = 83, 28 pixels below the late-arrival row at y = 55. Their
        ' TabIndex values 2 and 1 follow the combo's 0, so Tab runs combo, late-arrival limit,
        ' absence limit.
        Me.txtMinsMaxToleraEntradaTurno_Falta.Location = New System.Drawing.Point(172, 83)
        Me.txtMinsMaxToleraEntradaTurno_Falta.MaxLength = 3
        Me.txtMinsMaxToleraEntradaTurno_Falta.Name = "txtMinsMaxToleraEntradaTurno_Falta"
        Me.txtMinsMaxToleraEntradaTurno_Falta.Size = New System.Drawing.Size(40, 20)
        Me.txtMinsMaxToleraEntradaTurno_Falta.TabIndex = 2
        ' Starts at "0" like the other tolerance fields on this page.
        Me.txtMinsMaxToleraEntradaTurno_Falta.Text = "0"
        Me.txtMinsMaxToleraEntradaTurno_Falta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinsMaxToleraEntradaTurno_Retardo
        '
        Me.txtMinsMaxToleraEntradaTurno_Retardo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsMaxToleraEntradaTurno_Retardo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsMaxToleraEntradaTurno_Retardo.ForeColor = System.Drawing.Color.Black
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Location = New System.Drawing.Point(172, 55)
        Me.txtMinsMaxToleraEntradaTurno_Retardo.MaxLength = 3
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Name = "txtMinsMaxToleraEntradaTurno_Retardo"
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Size = New System.Drawing.Size(40, 20)
        Me.txtMinsMaxToleraEntradaTurno_Retardo.TabIndex = 1
        Me.txtMinsMaxToleraEntradaTurno_Retardo.Text = "0"
        Me.txtMinsMaxToleraEntradaTurno_Retardo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.ForeColor = System.Drawing.Color.MediumBlue
        ' The top group on the page. It holds a single numeric input together with its caption and
        ' unit labels.
        Me.GroupBox5.Location = New System.Drawing.Point(7, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(394, 65)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Permitir retardos con tolerancias"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(0, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(394, 14)
        Me.Label11.TabIndex = 160
        Me.Label11.Text = "Retardos con tolerancias aplicables"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(220, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(123, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "en el período de nómina"
        '
        'txtMaxRetardosEnPeriodoParaNoAplicarFalta
        '
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.ForeColor = System.Drawing.Color.Black
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Location = New System.Drawing.Point(172, 31)
        ' Three characters allow counts up to 999 per payroll period.
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.MaxLength = 3
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Name = "txtMaxRetardosEnPeriodoParaNoAplicarFalta"
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Size = New System.Drawing.Size(40, 20)
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.TabIndex = 0
        ' Defaults to "0", matching the other tolerance inputs.
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.Text = "0"
        Me.txtMaxRetardosEnPeriodoParaNoAplicarFalta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        ' The "Hasta:" caption at x = 42, the input at x = 172 and the trailing text at x = 220
        ' read left to right as one sentence.
        Me.Label23.Location = New System.Drawing.Point(42, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "Hasta:"
        '
        'tpHorasExtras
        '
        Me.tpHorasExtras.BackColor = System.Drawing.SystemColors.Window
        Me.tpHorasExtras.Controls.Add(Me.GroupBox14)
        Me.tpHorasExtras.Controls.Add(Me.GroupBox10)
        Me.tpHorasExtras.Controls.Add(Me.GroupBox7)
        Me.tpHorasExtras.Controls.Add(Me.GroupBox6)
        ' The overtime criteria check box is added to the page directly, not inside a group, and
        ' sits at y = 15 above the first group at y = 38.
        Me.tpHorasExtras.Controls.Add(Me.chkAplicarCriterios)
        Me.tpHorasExtras.Location = New System.Drawing.Point(4, 22)
        Me.tpHorasExtras.Name = "tpHorasExtras"
        Me.tpHorasExtras.Size = New System.Drawing.Size(411, 451)
        Me.tpHorasExtras.TabIndex = 6
        Me.tpHorasExtras.Text = "Horas Extras"
        Me.tpHorasExtras.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.txtMinsHE_Multiplos)
        Me.GroupBox14.Controls.Add(Me.Label47)
        Me.GroupBox14.Controls.Add(Me.Label49)
        Me.GroupBox14.Controls.Add(Me.Label51)
        Me.GroupBox14.ForeColor = System.Drawing.Color.MediumBlue
        ' Groups on this page stack at 38 (height 119), 163 (108), 279 (50) and 337 (98). They end
        ' at 157, 271, 329 and 435, each with a gap of 6 to 8 pixels, all inside the 451-pixel
        ' page.
        Me.GroupBox14.Location = New System.Drawing.Point(7, 279)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(394, 50)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Checada para multiplicar el cálculo de horas extras"
        '
        'txtMinsHE_Multiplos
        '
        Me.txtMinsHE_Multiplos.BackColor = System.Drawing.SystemColors.Window
        Me.txtMinsHE_Multiplos.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMinsHE_Multiplos.ForeColor = System.Drawing.Color.Black
        ' x = 246 places this box in the same column as the "HASTA" boxes in the criteria group
        ' above, so the two groups' inputs line up vertically.
        Me.txtMinsHE_Multiplos.Location = New System.Drawing.Point(246, 21)
        Me.txtMinsHE_Multiplos.MaxLength = 3
        Me.txtMinsHE_Multiplos.Name = "txtMinsHE_Multiplos"
        Me.txtMinsHE_Multiplos.Size = New System.Drawing.Size(50, 20)
        Me.txtMinsHE_Multiplos.TabIndex = 1
        ' Unlike the minute fields on the other pages, no initial Text is assigned here, so the
        ' box starts empty until other code fills it.
        Me.txtMinsHE_Multiplos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(307, 24)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 13)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "minutos"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(12, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(137, 13)
        Me.Label49.TabIndex = 159
        Me.Label49.Text = "Multiplos de horas extras"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(0, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(394, 14)
        ' This header sits at y = 0, while the headers on the first two pages sit at y = 2.
        ' Headers at 0 overlap the group's caption line by two more pixels.
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Multiplos de horas extras"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Controls.Add(Me.cmbIncidenciaHorasExtrasExcedentes)
        Me.GroupBox10.Controls.Add(Me.txtMaximoHorasExtrasEnUnPeriodo)
        Me.GroupBox10.Controls.Add(Me.Label5)
        Me.GroupBox10.Controls.Add(Me.Label4)
        Me.GroupBox10.Controls.Add(Me.txtMaximoHorasExtrasEnUnDia)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox10.Location = New System.Drawing.Point(7, 163)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(394, 108)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Configuración de pago de tiempo extra"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(0, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(394, 14)
        Me.Label8.TabIndex = 160
        Me.Label8.Text = "Configuración de pago de tiempo extra"
        '
        'cmbIncidenciaHorasExtrasExcedentes
        '
        Me.cmbIncidenciaHorasExtrasExcedentes.AccessibleDescription = "1"
        Me.cmbIncidenciaHorasExtrasExcedentes.BackColor = System.Drawing.SystemColors.Window
        ' Fixed to the two listed choices. No default selection is set here.
        Me.cmbIncidenciaHorasExtrasExcedentes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncidenciaHorasExtrasExcedentes.FormattingEnabled = True
        ' As with the other combos, the stored meaning is position-based: index 0 is the first
        ' listed text and index 1 the second.
        Me.cmbIncidenciaHorasExtrasExcedentes.Items.AddRange(New Object() {"DOBLE PRECIO", "ACOMODAR EN DÍAS SIGUIENTES SIN FALTAS"})
        Me.cmbIncidenciaHorasExtrasExcedentes.Location = New System.Drawing.Point(310, 77)
        Me.cmbIncidenciaHorasExtrasExcedentes.Name = "cmbIncidenciaHorasExtrasExcedentes"
        ' The combo is 68 pixels wide. A DropDownList shows the selected text clipped to that
        ' width, and the list opens at the combo's width unless DropDownWidth is changed.
        Me.cmbIncidenciaHorasExtrasExcedentes.Size = New System.Drawing.Size(68, 21)
        Me.cmbIncidenciaHorasExtrasExcedentes.TabIndex = 2
        '
        'txtMaximoHorasExtrasEnUnPeriodo
        '
        Me.txtMaximoHorasExtrasEnUnPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaximoHorasExtrasEnUnPeriodo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaximoHorasExtrasEnUnPeriodo.ForeColor = System.Drawing.Color.Black
        Me.txtMaximoHorasExtrasEnUnPeriodo.Location = New System.Drawing.Point(310, 49)
        ' Two characters cap the per-period maximum at 99 when typed.
        Me.txtMaximoHorasExtrasEnUnPeriodo.MaxLength = 2
        Me.txtMaximoHorasExtrasEnUnPeriodo.Name = "txtMaximoHorasExtrasEnUnPeriodo"
        Me.txtMaximoHorasExtrasEnUnPeriodo.Size = New System.Drawing.Size(68, 20)
        Me.txtMaximoHorasExtrasEnUnPeriodo.TabIndex = 1
        ' No initial text is set, so the box starts empty rather than "0".
        Me.txtMaximoHorasExtrasEnUnPeriodo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(12, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(267, 27)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Incidencia para horas extras SOBREPASADAS del período"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(229, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Horas extras máximas para pagar en un período"
        '
        'txtMaximoHorasExtrasEnUnDia
        '
        Me.txtMaximoHorasExtrasEnUnDia.BackColor = System.Drawing.SystemColors.Window
        Me.txtMaximoHorasExtrasEnUnDia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaximoHorasExtrasEnUnDia.ForeColor = System.Drawing.Color.Black
        Me.txtMaximoHorasExtrasEnUnDia.Location = New System.Drawing.Point(310, 21)
        ' A single character limits the daily maximum to one digit, 0 to 9, when typed.
        Me.txtMaximoHorasExtrasEnUnDia.MaxLength = 1
        Me.txtMaximoHorasExtrasEnUnDia.Name = "txtMaximoHorasExtrasEnUnDia"
        Me.txtMaximoHorasExtrasEnUnDia.Size = New System.Drawing.Size(68, 20)
        Me.txtMaximoHorasExtrasEnUnDia.TabIndex = 0
        Me.txtMaximoHorasExtrasEnUnDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(12, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(208, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Horas extras máximas para pagar en un día"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.chkCalcularHE2Desde)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.txtHrExTriDE)
        Me.GroupBox7.Controls.Add(Me.txtHrExTriHASTA)
        Me.GroupBox7.Controls.Add(Me.txtHrExDobHASTA)
        Me.GroupBox7.Controls.Add(Me.txtHrExDobDE)
        Me.GroupBox7.Controls.Add(Me.txtHrExSenHASTA)
        Me.GroupBox7.Controls.Add(Me.txtHrExSenDE)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label27)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Controls.Add(Me.Label29)
        Me.GroupBox7.Controls.Add(Me.Label28)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.ForeColor = System.Drawing.Color.MediumBlue
        Me.GroupBox7.Location = New System.Drawing.Point(7, 38)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(394, 119)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Criterios para el pago de las horas extras"
        '
        'chkCalcularHE2Desde
        '
        Me.chkCalcularHE2Desde.AutoSize = True
        ' UseVisualStyleBackColor is turned off below, so this Window colour is what actually
        ' paints behind the check box. That keeps it matching the page behind it.
        Me.chkCalcularHE2Desde.BackColor = System.Drawing.SystemColors.Window
        Me.chkCalcularHE2Desde.ForeColor = System.Drawing.Color.Black
        Me.chkCalcularHE2Desde.Location = New System.Drawing.Point(15, 96)
        Me.chkCalcularHE2Desde.Name = "chkCalcularHE2Desde"
        Me.chkCalcularHE2Desde.Size = New System.Drawing.Size(354, 17)
        Me.chkCalcularHE2Desde.TabIndex = 161
        ' AutoSize is on, so the check box's width of 354 follows this long caption. At x = 15,
        ' the right edge of 369 stays inside the 394-wide group, and a longer caption could run
        ' past it.
        Me.chkCalcularHE2Desde.Text = "Cuando el empleado no checa salida, se calcularán horas extra  dobles desde:"
        ' MiddleRight aligns the caption text to the right of the control's box, while the check
        ' glyph keeps its own alignment.
        Me.chkCalcularHE2Desde.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCalcularHE2Desde.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(394, 14)
        Me.Label7.TabIndex = 160
        Me.Label7.Text = "Horas extras dobles:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(204, 74)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "horas"
        '
        'txtHrExTriDE
        '
        Me.txtHrExTriDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExTriDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExTriDE.ForeColor = System.Drawing.Color.Black
        Me.txtHrExTriDE.Location = New System.Drawing.Point(144, 71)
        ' Five characters is enough for a value such as "12:30" or "99999". The box itself does
        ' not enforce any format.
        Me.txtHrExTriDE.MaxLength = 5
        Me.txtHrExTriDE.Name = "txtHrExTriDE"
        Me.txtHrExTriDE.Size = New System.Drawing.Size(50, 20)
        ' TabIndex 1 to 6 run by row: single DE 1, single HASTA 2, double DE 3, double HASTA 4,
        ' triple DE 5, triple HASTA 6. Tab therefore moves across each row before going down.
        Me.txtHrExTriDE.TabIndex = 5
        Me.txtHrExTriDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExTriHASTA
        '
        Me.txtHrExTriHASTA.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExTriHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExTriHASTA.ForeColor = System.Drawing.Color.Black
        Me.txtHrExTriHASTA.Location = New System.Drawing.Point(246, 71)
        Me.txtHrExTriHASTA.MaxLength = 5
        Me.txtHrExTriHASTA.Name = "txtHrExTriHASTA"
        Me.txtHrExTriHASTA.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExTriHASTA.TabIndex = 6
        Me.txtHrExTriHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExDobHASTA
        '
        Me.txtHrExDobHASTA.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExDobHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExDobHASTA.ForeColor = System.Drawing.Color.Black
        Me.txtHrExDobHASTA.Location = New System.Drawing.Point(246, 46)
        Me.txtHrExDobHASTA.MaxLength = 5
        Me.txtHrExDobHASTA.Name = "txtHrExDobHASTA"
        Me.txtHrExDobHASTA.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExDobHASTA.TabIndex = 4
        Me.txtHrExDobHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExDobDE
        '
        Me.txtHrExDobDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExDobDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExDobDE.ForeColor = System.Drawing.Color.Black
        Me.txtHrExDobDE.Location = New System.Drawing.Point(144, 46)
        Me.txtHrExDobDE.MaxLength = 5
        Me.txtHrExDobDE.Name = "txtHrExDobDE"
        Me.txtHrExDobDE.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExDobDE.TabIndex = 3
        Me.txtHrExDobDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExSenHASTA
        '
        Me.txtHrExSenHASTA.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExSenHASTA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExSenHASTA.ForeColor = System.Drawing.Color.Black
        Me.txtHrExSenHASTA.Location = New System.Drawing.Point(246, 21)
        Me.txtHrExSenHASTA.MaxLength = 5
        Me.txtHrExSenHASTA.Name = "txtHrExSenHASTA"
        Me.txtHrExSenHASTA.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExSenHASTA.TabIndex = 2
        Me.txtHrExSenHASTA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHrExSenDE
        '
        Me.txtHrExSenDE.BackColor = System.Drawing.SystemColors.Window
        Me.txtHrExSenDE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHrExSenDE.ForeColor = System.Drawing.Color.Black
        ' The first-row "DE" box at x = 144 leaves room for the row caption, which starts at x =
        ' 12 and is 124 wide, ending at 136.
        Me.txtHrExSenDE.Location = New System.Drawing.Point(144, 21)
        Me.txtHrExSenDE.MaxLength = 5
        Me.txtHrExSenDE.Name = "txtHrExSenDE"
        Me.txtHrExSenDE.Size = New System.Drawing.Size(50, 20)
        Me.txtHrExSenDE.TabIndex = 1
        Me.txtHrExSenDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(12, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(124, 13)
        Me.Label12.TabIndex = 1
        ' Row captions sit at x = 12 and three pixels below their text boxes (24 against 21), the
        ' same baseline offset used on the first page.
        Me.Label12.Text = "Horas extras senciollas"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(204, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(33, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "horas"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(204, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(33, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "horas"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(307, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 5
        ' Unit labels in the right column sit at x = 307, just past the right edge of the "HASTA"
        ' boxes (246 + 50 = 296).
        Me.Label29.Text = "segundos extra"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(307, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "segundos extra"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(307, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(79, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "segundos extra"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(12, 74)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Horas extras triples"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(12, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(115, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Horas extras dobles"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkHrExComidaNoReg)
        Me.GroupBox6.Controls.Add(Me.chkHrExDespuesHST)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.chkHrExDiasInhabiles)
        Me.GroupBox6.Controls.Add(Me.chkHrExDiasDeDescanso)
        Me.GroupBox6.Controls.Add(Me.chkHrExAntesHET)
        Me.GroupBox6.ForeColor = System.Drawing.Color.MediumBlue
        ' The last group on the overtime page, ending at 337 + 98 = 435. It holds two columns of
        ' check boxes: x = 15 on the left and x = 262 on the right.
        Me.GroupBox6.Location = New System.Drawing.Point(7, 337)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(394, 98)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Tipos de horas extras (salvo excepciones disponibles en reporte)"
        '
        'chkHrExComidaNoReg
        '
        Me.chkHrExComidaNoReg.ForeColor = System.Drawing.Color.Black
        Me.chkHrExComidaNoReg.Location = New System.Drawing.Point(262, 67)
        Me.chkHrExComidaNoReg.Name = "chkHrExComidaNoReg"
        ' AutoSize is off and the box is 124 by 30, so the long caption wraps onto two lines in
        ' the narrow right column.
        Me.chkHrExComidaNoReg.Size = New System.Drawing.Size(124, 30)
        Me.chkHrExComidaNoReg.TabIndex = 4
        Me.chkHrExComidaNoReg.Text = "Horas antes de Hora de salida de comida NO REGISTRADA"
        Me.chkHrExComidaNoReg.UseVisualStyleBackColor = True
        ' Starts hidden. Of the five option check boxes in this group, only the two left-column
        ' day options are visible when the form opens, unless other code changes Visible.
        Me.chkHrExComidaNoReg.Visible = False
        '
        'chkHrExDespuesHST
        '
        Me.chkHrExDespuesHST.ForeColor = System.Drawing.Color.Black
        Me.chkHrExDespuesHST.Location = New System.Drawing.Point(262, 23)
        Me.chkHrExDespuesHST.Name = "chkHrExDespuesHST"
        Me.chkHrExDespuesHST.Size = New System.Drawing.Size(124, 31)
        Me.chkHrExDespuesHST.TabIndex = 3
        Me.chkHrExDespuesHST.Text = "Horas después del horario de salida en turno"
        Me.chkHrExDespuesHST.UseVisualStyleBackColor = True
        ' Also starts hidden. Its position at the top of the right column mirrors the rest-day
        ' option on the left.
        Me.chkHrExDespuesHST.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(0, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(394, 14)
        Me.Label9.TabIndex = 160
        Me.Label9.Text = "Tipos de horas extras: "
        '
        'chkHrExDiasInhabiles
        '
        Me.chkHrExDiasInhabiles.ForeColor = System.Drawing.Color.Black
        Me.chkHrExDiasInhabiles.Location = New System.Drawing.Point(15, 45)
        Me.chkHrExDiasInhabiles.Name = "chkHrExDiasInhabiles"
        ' Width 273 and height 30 give the long caption room to wrap onto two lines beside the
        ' hidden right column.
        Me.chkHrExDiasInhabiles.Size = New System.Drawing.Size(273, 30)
        Me.chkHrExDiasInhabiles.TabIndex = 1
        ' Two literals are joined across a line continuation, the second being empty, so the
        ' caption is just the first sentence.
        Me.chkHrExDiasInhabiles.Text = "Horas trabajadas en días inhábiles, ya sea el empleado que cheque o no su entrada." & _
            ""
        Me.chkHrExDiasInhabiles.UseVisualStyleBackColor = True
        '
        'chkHrExDiasDeDescanso
        '
        Me.chkHrExDiasDeDescanso.ForeColor = System.Drawing.Color.Black
        Me.chkHrExDiasDeDescanso.Location = New System.Drawing.Point(15, 23)
        Me.chkHrExDiasDeDescanso.Name = "chkHrExDiasDeDescanso"
        Me.chkHrExDiasDeDescanso.Size = New System.Drawing.Size(274, 30)
        Me.chkHrExDiasDeDescanso.TabIndex = 0
        ' The caption is again split mid-word across two literals. The joined text is one
        ' continuous sentence.
        Me.chkHrExDiasDeDescanso.Text = "Horas trabajadas en días de descanso, ya sea el empleado que cheque o no su entrad" & _
            "a."
        Me.chkHrExDiasDeDescanso.UseVisualStyleBackColor = True
        '
        'chkHrExAntesHET
        '
        Me.chkHrExAntesHET.Enabled = False
        Me.chkHrExAntesHET.ForeColor = System.Drawing.Color.Black
        Me.chkHrExAntesHET.Location = New System.Drawing.Point(15, 67)
        Me.chkHrExAntesHET.Name = "chkHrExAntesHET"
        Me.chkHrExAntesHET.Size = New System.Drawing.Size(273, 31)
        Me.chkHrExAntesHET.TabIndex = 2
        ' The third row of the left column, at y = 67, shares its row with the hidden right-column
        ' option at the same y.
        Me.chkHrExAntesHET.Text = "Horas antes de hora de entrada en turno: "
        Me.chkHrExAntesHET.UseVisualStyleBackColor = True
        Me.chkHrExAntesHET.Visible = False
        '
        'chkAplicarCriterios
        '
        Me.chkAplicarCriterios.BackColor = System.Drawing.SystemColors.Window
        Me.chkAplicarCriterios.ForeColor = System.Drawing.Color.Black
        Me.chkAplicarCriterios.Location = New System.Drawing.Point(7, 15)
        Me.chkAplicarCriterios.Name = "chkAplicarCriterios"
        ' AutoSize is off and the width is fixed at 194, so a longer caption would be clipped
        ' rather than widening the control.
        Me.chkAplicarCriterios.Size = New System.Drawing.Size(194, 17)
        Me.chkAplicarCriterios.TabIndex = 0
        Me.chkAplicarCriterios.Text = "Aplicar criterios para horas extras"
        ' Turned off so the Window BackColor above paints behind the check box, matching the page.
        Me.chkAplicarCriterios.UseVisualStyleBackColor = False
        '
        'tpTurnoDoble
        '
        Me.tpTurnoDoble.Controls.Add(Me.chkAplicarTurnoDoble)
        Me.tpTurnoDoble.Controls.Add(Me.GroupBox15)
        Me.tpTurnoDoble.Controls.Add(Me.GroupBox16)
        Me.tpTurnoDoble.Location = New System.Drawing.Point(4, 22)
        Me.tpTurnoDoble.Name = "tpTurnoDoble"
        Me.tpTurnoDoble.Size = New System.Drawing.Size(411, 451)
        Me.tpTurnoDoble.TabIndex = 9
        Me.tpTurnoDoble.Text = "Turno doble"
        Me.tpTurnoDoble.UseVisualStyleBackColor = True
        '
        'chkAplicarTurnoDoble
        '
        Me.chkAplicarTurnoDoble.AutoSize = True
        ' At y = 10 above both groups. AutoSize sizes it to its caption when layout resumes.
        Me.chkAplicarTurnoDoble.Location = New System.Drawing.Point(12, 10)
        Me.chkAplicarTurnoDoble.Name = "chkAplicarTurnoDoble"
        Me.chkAplicarTurnoDoble.Size = New System.Drawing.Size(168, 17)
        ' TabIndex 7 comes before the groups' 8 and 9, so Tab reaches this check box first on the
        ' page.
        Me.chkAplicarTurnoDoble.TabIndex = 7
        Me.chkAplicarTurnoDoble.Text = "Aplicar tolerancias de turno"
        Me.chkAplicarTurnoDoble.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.chkTDenDINH)
        Me.GroupBox15.Controls.Add(Me.Label75)
        Me.GroupBox15.Controls.Add(Me.chkTDenDDDT)
        Me.GroupBox15.ForeColor = System.Drawing.Color.MediumBlue
        ' This group sits below the time group: 33 + 58 = 91, then a six-pixel gap to 97. It
        ' contains the two check boxes for the kinds of day.
        Me.GroupBox15.Location = New System.Drawing.Point(12, 97)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(394, 72)
        Me.GroupBox15.TabIndex = 9
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Aplicación de turno doble "
        '
        'chkTDenDINH
        '
        Me.chkTDenDINH.ForeColor = System.Drawing.Color.Black
        ' The second option row sits at y = 45, 27 pixels below the first at y = 18. Each check
        ' box is a fixed 273 or 274 wide.
        Me.chkTDenDINH.Location = New System.Drawing.Point(15, 45)
        Me.chkTDenDINH.Name = "chkTDenDINH"
        Me.chkTDenDINH.Size = New System.Drawing.Size(273, 20)
        Me.chkTDenDINH.TabIndex = 1
        Me.chkTDenDINH.Text = "Día inhábil"
        Me.chkTDenDINH.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(0, 1)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(394, 14)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Turno doble se aplica en: "
        '
        'chkTDenDDDT
        '
        Me.chkTDenDDDT.ForeColor = System.Drawing.Color.Black
        Me.chkTDenDDDT.Location = New System.Drawing.Point(15, 18)
        Me.chkTDenDDDT.Name = "chkTDenDDDT"
        Me.chkTDenDDDT.Size = New System.Drawing.Size(274, 21)
        Me.chkTDenDDDT.TabIndex = 0
        Me.chkTDenDDDT.Text = "Días de descanso o días trabajados"
        Me.chkTDenDDDT.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label78)
        Me.GroupBox16.Controls.Add(Me.nupMinutosTD)
        Me.GroupBox16.Controls.Add(Me.Label77)
        Me.GroupBox16.Controls.Add(Me.nupHorasTD)
        Me.GroupBox16.Controls.Add(Me.Label70)
        Me.GroupBox16.Controls.Add(Me.Label73)
        Me.GroupBox16.ForeColor = System.Drawing.Color.MediumBlue
        ' The time group comes first on the page at y = 33. Its spinners, at x = 132 and 221, are
        ' each followed by a unit label.
        Me.GroupBox16.Location = New System.Drawing.Point(12, 33)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(394, 58)
        Me.GroupBox16.TabIndex = 8
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Tiempo máximo para turno doble"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(271, 27)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(43, 13)
        Me.Label78.TabIndex = 163
        Me.Label78.Text = "minutos"
        '
        'nupMinutosTD
        '
        Me.nupMinutosTD.Location = New System.Drawing.Point(221, 25)
        ' The Decimal constructor takes the four 32-bit parts of a decimal: low, middle and high
        ' integer bits, then sign and scale flags. {59, 0, 0, 0} is therefore exactly 59 with no
        ' fraction and a positive sign. The minute spinner's range is 0 (the default Minimum) to
        ' 59.
        Me.nupMinutosTD.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosTD.Name = "nupMinutosTD"
        Me.nupMinutosTD.Size = New System.Drawing.Size(44, 20)
        Me.nupMinutosTD.TabIndex = 162
        Me.nupMinutosTD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' Defaults the minutes to 30 in the same four-part form. Because BeginInit is active, the
        ' check against the 0 to 59 range happens at EndInit.
        Me.nupMinutosTD.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(182, 27)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(33, 13)
        Me.Label77.TabIndex = 161
        Me.Label77.Text = "horas"
        '
        'nupHorasTD
        '
        Me.nupHorasTD.Location = New System.Drawing.Point(132, 25)
        ' The hour spinner's range is 0 to 23.
        Me.nupHorasTD.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasTD.Name = "nupHorasTD"
        Me.nupHorasTD.Size = New System.Drawing.Size(44, 20)
        Me.nupHorasTD.TabIndex = 160
        Me.nupHorasTD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        ' Together with the minute spinner the default is 7 hours 30 minutes, that is 7 × 60 + 30
        ' = 450 minutes. Any combination the spinners allow stays within 23 × 60 + 59 = 1439
        ' minutes.
        Me.nupHorasTD.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(18, 27)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(108, 13)
        Me.Label70.TabIndex = 158
        Me.Label70.Text = "Tiempo de turno doble"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.Black
        Me.Label73.Location = New System.Drawing.Point(0, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(394, 14)
        Me.Label73.TabIndex = 157
        Me.Label73.Text = "Tiempo máximo para aplicar turno doble (minutos):"
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        ' With CanOverflow off, items that do not fit the 419-pixel width are simply not shown,
        ' rather than being moved into an overflow drop-down.
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        ' The items appear left to right in this array order: save, undo, separator, update,
        ' separator, help, separator, exit. Reordering the array reorders the buttons.
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbPublicidad, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = "tsConfiguracion"
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(419, 25)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 136
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        ' ImageScaling None draws the image at its native pixel size instead of scaling it to the
        ' toolbar's image size.
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ' Pixels of this colour in the image are drawn transparent. Save, undo and help use Black,
        ' while the update and exit buttons use Magenta.
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Guardar"
        Me.tsbGrabar.ToolTipText = "GRABAR"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "Deshacer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPublicidad
        '
        Me.tsbPublicidad.Enabled = False
        Me.tsbPublicidad.Image = My.Resources.Resources.blockdevice
        Me.tsbPublicidad.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPublicidad.Name = "tsbPublicidad"
        Me.tsbPublicidad.Size = New System.Drawing.Size(119, 22)
        Me.tsbPublicidad.Text = "Actualizar sistema"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "SALIR"
        ' The exit button starts hidden. The form also has no minimize or maximize box and uses a
        ' fixed dialog border.
        Me.tsbSalir.Visible = False
        '
        'StatusStripLicencia
        '
        Me.StatusStripLicencia.BackColor = System.Drawing.Color.LightSteelBlue
        ' Holds a single status label. The strip's name refers to a licence, but this routine only
        ' puts a placeholder text in it.
        Me.StatusStripLicencia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        ' Flow layout places items one after another and wraps them if needed, instead of the
        ' default table-like status strip layout.
        Me.StatusStripLicencia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        ' 522 - 20 = 502 places the strip at the bottom of the client area at design time. At
        ' runtime its default bottom docking decides the position.
        Me.StatusStripLicencia.Location = New System.Drawing.Point(0, 502)
        Me.StatusStripLicencia.Name = "StatusStripLicencia"
        Me.StatusStripLicencia.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripLicencia.Size = New System.Drawing.Size(419, 20)
        ' No resize grip, consistent with the non-resizable fixed dialog border.
        Me.StatusStripLicencia.SizingGrip = False
        Me.StatusStripLicencia.TabIndex = 148
        Me.StatusStripLicencia.Text = "StatusStrip1"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        ' Placeholder text until other code writes a message.
        Me.tsslMensaje.Text = "..."
        '
        'EmpleadosTSMI
        '
        Me.EmpleadosTSMI.Image = My.Resources.Resources.vcard
        Me.EmpleadosTSMI.Name = "EmpleadosTSMI"
        Me.EmpleadosTSMI.Size = New System.Drawing.Size(191, 22)
        Me.EmpleadosTSMI.Text = "Empleados"
        '
        'TurnosTSMI
        '
        Me.TurnosTSMI.Name = "TurnosTSMI"
        Me.TurnosTSMI.Size = New System.Drawing.Size(191, 22)
        Me.TurnosTSMI.Text = "Turnos"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(188, 6)
        '
        'TiposDePeríodoTSMI
        '
        Me.TiposDePeríodoTSMI.Name = "TiposDePeríodoTSMI"
        Me.TiposDePeríodoTSMI.Size = New System.Drawing.Size(191, 22)
        Me.TiposDePeríodoTSMI.Text = "Tipos de período"
        '
        'PeríodosTSMI
        '
        Me.PeríodosTSMI.Name = "PeríodosTSMI"
        Me.PeríodosTSMI.Size = New System.Drawing.Size(191, 22)
        Me.PeríodosTSMI.Text = "Períodos"
        '
        'ConceptosTSMI
        '
        Me.ConceptosTSMI.Name = "ConceptosTSMI"
        Me.ConceptosTSMI.Size = New System.Drawing.Size(191, 22)
        Me.ConceptosTSMI.Text = "Conceptos"
        '
        'TiposDeIncidenciaTSMI
        '
        Me.TiposDeIncidenciaTSMI.Name = "TiposDeIncidenciaTSMI"
        Me.TiposDeIncidenciaTSMI.Size = New System.Drawing.Size(191, 22)
        Me.TiposDeIncidenciaTSMI.Text = "Tipos de incidencia"
        '
        'TiposDeAcumuladoTSMI
        '
        Me.TiposDeAcumuladoTSMI.Name = "TiposDeAcumuladoTSMI"
        Me.TiposDeAcumuladoTSMI.Size = New System.Drawing.Size(191, 22)
        Me.TiposDeAcumuladoTSMI.Text = "Tipos de acumulado"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(188, 6)
        '
        'ControlDeVacacionesTSMI
        '
        Me.ControlDeVacacionesTSMI.Name = "ControlDeVacacionesTSMI"
        Me.ControlDeVacacionesTSMI.Size = New System.Drawing.Size(191, 22)
        Me.ControlDeVacacionesTSMI.Text = "Control de vacaciones"
        '
        'FrmConfiguraSistema
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        ' 419 by 522 is the client area. The toolbar (25), the tab control (477) and the status
        ' strip (20) add up to exactly 522.
        Me.ClientSize = New System.Drawing.Size(419, 522)
        ' Add order matters for docking. Controls later in the collection dock first, so the
        ' status strip (bottom by default) and the toolbar (top by default) take their edges
        ' before the fill-docked tab control claims the remaining space. Adding the tab control
        ' last would let it cover the others.
        Me.Controls.Add(Me.tcConfiguracion)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.Controls.Add(Me.StatusStripLicencia)
        ' A fixed dialog border stops resizing, so the fixed coordinates throughout this routine
        ' stay valid.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        ' KeyPreview lets the form's own key handlers see each keystroke before the focused
        ' control does.
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConfiguraSistema"
        Me.ShowIcon = False
        ' Not shown in the taskbar and centred on screen, as for a dialog opened from another
        ' window.
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configura sistema"
        ' Layout is resumed from the outer container inward without forcing an immediate pass
        ' (argument False). Containers that hold AutoSize children then get an explicit
        ' PerformLayout. The others, such as this tab control and pages with only fixed-size
        ' groups, are laid out later.
        Me.tcConfiguracion.ResumeLayout(False)
        Me.tpAjusteMinutos.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        ' GroupBox2 contains AutoSize labels and a check box, so it gets an explicit layout pass
        ' to measure them now.
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tpTolerancias.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.gbObligatoriedad.ResumeLayout(False)
        Me.gbObligatoriedad.PerformLayout()
        Me.gbToleranciasComida.ResumeLayout(False)
        Me.gbToleranciasComida.PerformLayout()
        Me.gbToleranciasTurno.ResumeLayout(False)
        Me.gbToleranciasTurno.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tpHorasExtras.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        ' Every child of this group has AutoSize off, so resuming without an immediate pass leaves
        ' nothing unmeasured.
        Me.GroupBox6.ResumeLayout(False)
        Me.tpTurnoDoble.ResumeLayout(False)
        ' This page holds an AutoSize check box directly, so unlike the other pages it gets an
        ' explicit layout pass.
        Me.tpTurnoDoble.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        ' GroupBox15's children are all fixed-size, so it only resumes, while GroupBox16 contains
        ' AutoSize unit labels and is laid out now.
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        ' EndInit on each spinner applies the deferred range check. Value 30 must lie within 0 to
        ' 59 and Value 7 within 0 to 23, or an ArgumentOutOfRangeException is raised here.
        ' Changing a Maximum below its Value would therefore fail at this point, not where the
        ' property is set.
        CType(Me.nupMinutosTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasTD, System.ComponentModel.ISupportInitialize).EndInit()
        ' The toolbar and the status strip contain sized items, so each gets an explicit layout
        ' pass after resuming.
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        Me.StatusStripLicencia.ResumeLayout(False)
        Me.StatusStripLicencia.PerformLayout()
        ' The form resumes last, after all its descendants. The final PerformLayout runs the
        ' docking of the toolbar, the status strip and the fill-docked tab control against the 419
        ' by 522 client area.
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
End Namespace
