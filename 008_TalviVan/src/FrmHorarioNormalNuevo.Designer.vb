Namespace TalviVan
Partial Class FrmHorarioNormalNuevo
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        ToolStrip1 = New ToolStrip()
        ToolStripButton1 = New ToolStripButton()
        ToolStripButton2 = New ToolStripButton()
        ToolStripSeparator1 = New ToolStripSeparator()
        ToolStripButton4 = New ToolStripButton()
        ToolStripSeparator3 = New ToolStripSeparator()
        ToolStripButton3 = New ToolStripButton()
        ToolStripSeparator2 = New ToolStripSeparator()
        ToolStripButton5 = New ToolStripButton()
        ToolStripSeparator4 = New ToolStripSeparator()
        StatusStrip1 = New StatusStrip()
        ToolStripStatusLabel2 = New ToolStripStatusLabel()
        tsslTotalHorasTrabajar = New ToolStripStatusLabel()
        ToolStripStatusLabel3 = New ToolStripStatusLabel()
        ToolStripStatusLabel5 = New ToolStripStatusLabel()
        ToolStripStatusLabel8 = New ToolStripStatusLabel()
        ToolStripStatusLabel11 = New ToolStripStatusLabel()
        ToolStripStatusLabel6 = New ToolStripStatusLabel()
        ToolStripStatusLabel9 = New ToolStripStatusLabel()
        ToolStripStatusLabel12 = New ToolStripStatusLabel()
        ToolStripStatusLabel4 = New ToolStripStatusLabel()
        ToolStripStatusLabel1 = New ToolStripStatusLabel()
        ToolStripStatusLabel10 = New ToolStripStatusLabel()
        txtHorario = New TextBox()
        Label1 = New Label()
        LblStatusHorarioMaestroPic = New Label()
        LblStatusHorarioMaestro = New Label()
        Label2 = New Label()
        dtpLunesTurnoEntrada = New DateTimePicker()
        Label3 = New Label()
        Label4 = New Label()
        dtpLunesTurnoSalida = New DateTimePicker()
        dtpMartesTurnoSalida = New DateTimePicker()
        dtpMartesTurnoEntrada = New DateTimePicker()
        Label5 = New Label()
        dtpMiercolesTurnoSalida = New DateTimePicker()
        dtpMiercolesTurnoEntrada = New DateTimePicker()
        Label6 = New Label()
        dtpJuevesTurnoSalida = New DateTimePicker()
        dtpJuevesTurnoEntrada = New DateTimePicker()
        Label7 = New Label()
        dtpViernesTurnoSalida = New DateTimePicker()
        dtpViernesTurnoEntrada = New DateTimePicker()
        Label8 = New Label()
        dtpSabadoTurnoSalida = New DateTimePicker()
        dtpSabadoTurnoEntrada = New DateTimePicker()
        Label9 = New Label()
        dtpDomingoTurnoSalida = New DateTimePicker()
        dtpDomingoTurnoEntrada = New DateTimePicker()
        Label10 = New Label()
        Label11 = New Label()
        chkLunesDDD = New CheckBox()
        chkMartesDDD = New CheckBox()
        chkMiercolesDDD = New CheckBox()
        chkJuevesDDD = New CheckBox()
        chkViernesDDD = New CheckBox()
        chkSabadoDDD = New CheckBox()
        chkDomingoDDD = New CheckBox()
        chkDomingoTerminaDiaSiguiente = New CheckBox()
        chkSabadoTerminaDiaSiguiente = New CheckBox()
        chkViernesTerminaDiaSiguiente = New CheckBox()
        chkJuevesTerminaDiaSiguiente = New CheckBox()
        chkMiercolesTerminaDiaSiguiente = New CheckBox()
        chkMartesTerminaDiaSiguiente = New CheckBox()
        chkLunesTerminaDiaSiguiente = New CheckBox()
        Label12 = New Label()
        tabControl = New System.Windows.Forms.TabControl()
        TabPage2 = New TabPage()
        pnlBreak1 = New Panel()
        lblDomingoDuracionBreak1 = New Label()
        lblSabadoDuracionBreak1 = New Label()
        lblViernesDuracionBreak1 = New Label()
        lblJuevesDuracionBreak1 = New Label()
        lblMiercolesDuracionBreak1 = New Label()
        lblMartesDuracionBreak1 = New Label()
        lblLunesDuracionBreak1 = New Label()
        Label47 = New Label()
        chkDomingoAplicarBreak1 = New CheckBox()
        Label48 = New Label()
        chkSabadoAplicarBreak1 = New CheckBox()
        dtpDomingoBreak1Salida = New DateTimePicker()
        chkViernesAplicarBreak1 = New CheckBox()
        Label49 = New Label()
        chkJuevesAplicarBreak1 = New CheckBox()
        dtpDomingoBreak1Entrada = New DateTimePicker()
        chkMiercolesAplicarBreak1 = New CheckBox()
        dtpLunesBreak1Entrada = New DateTimePicker()
        chkMartesAplicarBreak1 = New CheckBox()
        dtpSabadoBreak1Salida = New DateTimePicker()
        chkLunesAplicarBreak1 = New CheckBox()
        dtpLunesBreak1Salida = New DateTimePicker()
        Label50 = New Label()
        dtpSabadoBreak1Entrada = New DateTimePicker()
        dtpMartesBreak1Entrada = New DateTimePicker()
        dtpViernesBreak1Salida = New DateTimePicker()
        dtpMartesBreak1Salida = New DateTimePicker()
        dtpViernesBreak1Entrada = New DateTimePicker()
        dtpMiercolesBreak1Entrada = New DateTimePicker()
        dtpJuevesBreak1Salida = New DateTimePicker()
        dtpMiercolesBreak1Salida = New DateTimePicker()
        dtpJuevesBreak1Entrada = New DateTimePicker()
        TabPage1 = New TabPage()
        pnlComida = New Panel()
        lblDomingoDuracionComida = New Label()
        lblSabadoDuracionComida = New Label()
        lblViernesDuracionComida = New Label()
        lblJuevesDuracionComida = New Label()
        lblMiercolesDuracionComida = New Label()
        lblMartesDuracionComida = New Label()
        lblLunesDuracionComida = New Label()
        Label24 = New Label()
        chkDomingoAplicarComida = New CheckBox()
        Label21 = New Label()
        chkSabadoAplicarComida = New CheckBox()
        dtpDomingoComidaSalida = New DateTimePicker()
        chkViernesAplicarComida = New CheckBox()
        Label22 = New Label()
        chkJuevesAplicarComida = New CheckBox()
        dtpDomingoComidaEntrada = New DateTimePicker()
        chkMiercolesAplicarComida = New CheckBox()
        dtpLunesComidaEntrada = New DateTimePicker()
        chkMartesAplicarComida = New CheckBox()
        dtpSabadoComidaSalida = New DateTimePicker()
        chkLunesAplicarComida = New CheckBox()
        dtpLunesComidaSalida = New DateTimePicker()
        Label23 = New Label()
        dtpSabadoComidaEntrada = New DateTimePicker()
        dtpMartesComidaEntrada = New DateTimePicker()
        dtpViernesComidaSalida = New DateTimePicker()
        dtpMartesComidaSalida = New DateTimePicker()
        dtpViernesComidaEntrada = New DateTimePicker()
        dtpMiercolesComidaEntrada = New DateTimePicker()
        dtpJuevesComidaSalida = New DateTimePicker()
        dtpMiercolesComidaSalida = New DateTimePicker()
        dtpJuevesComidaEntrada = New DateTimePicker()
        TabPage3 = New TabPage()
        pnlBreak2 = New Panel()
        Label58 = New Label()
        Label59 = New Label()
        Label60 = New Label()
        Label61 = New Label()
        lblDomingoDuracionBreak2 = New Label()
        lblSabadoDuracionBreak2 = New Label()
        lblViernesDuracionBreak2 = New Label()
        lblJuevesDuracionBreak2 = New Label()
        lblMiercolesDuracionBreak2 = New Label()
        lblMartesDuracionBreak2 = New Label()
        lblLunesDuracionBreak2 = New Label()
        chkDomingoAplicarBreak2 = New CheckBox()
        chkSabadoAplicarBreak2 = New CheckBox()
        dtpDomingoBreak2Salida = New DateTimePicker()
        chkViernesAplicarBreak2 = New CheckBox()
        chkJuevesAplicarBreak2 = New CheckBox()
        dtpDomingoBreak2Entrada = New DateTimePicker()
        chkMiercolesAplicarBreak2 = New CheckBox()
        dtpLunesBreak2Entrada = New DateTimePicker()
        chkMartesAplicarBreak2 = New CheckBox()
        dtpSabadoBreak2Salida = New DateTimePicker()
        chkLunesAplicarBreak2 = New CheckBox()
        dtpLunesBreak2Salida = New DateTimePicker()
        dtpSabadoBreak2Entrada = New DateTimePicker()
        dtpMartesBreak2Entrada = New DateTimePicker()
        dtpViernesBreak2Salida = New DateTimePicker()
        dtpMartesBreak2Salida = New DateTimePicker()
        dtpViernesBreak2Entrada = New DateTimePicker()
        dtpMiercolesBreak2Entrada = New DateTimePicker()
        dtpJuevesBreak2Salida = New DateTimePicker()
        dtpMiercolesBreak2Salida = New DateTimePicker()
        dtpJuevesBreak2Entrada = New DateTimePicker()
        btnBreak1 = New Button()
        btnBreak2 = New Button()
        btnComida = New Button()
        lblDomingoDuracionTurno = New Label()
        lblSabadoDuracionTurno = New Label()
        lblViernesDuracionTurno = New Label()
        lblJuevesDuracionTurno = New Label()
        lblMiercolesDuracionTurno = New Label()
        lblMartesDuracionTurno = New Label()
        lblLunesDuracionTurno = New Label()
        Label39 = New Label()
        ToolStrip1.SuspendLayout()
        StatusStrip1.SuspendLayout()
        tabControl.SuspendLayout()
        TabPage2.SuspendLayout()
        pnlBreak1.SuspendLayout()
        TabPage1.SuspendLayout()
        pnlComida.SuspendLayout()
        TabPage3.SuspendLayout()
        pnlBreak2.SuspendLayout()
        SuspendLayout()
        '
        'ToolStrip1
        '
        ToolStrip1.BackColor = Color.LightSteelBlue
        ToolStrip1.GripStyle = ToolStripGripStyle.Hidden
        ToolStrip1.Items.AddRange(New ToolStripItem() {ToolStripButton1, ToolStripButton2, ToolStripSeparator1, ToolStripButton4, ToolStripSeparator3, ToolStripButton3, ToolStripSeparator2, ToolStripButton5, ToolStripSeparator4})
        ToolStrip1.Location = New Point(0, 0)
        ToolStrip1.Name = "ToolStrip1"
        ToolStrip1.RenderMode = ToolStripRenderMode.System
        ToolStrip1.Size = New Size(851, 25)
        ToolStrip1.TabIndex = 0
        ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        ToolStripButton1.Image = My.Resources.Resources.disk
        ToolStripButton1.ImageTransparentColor = Color.Magenta
        ToolStripButton1.Name = "ToolStripButton1"
        ToolStripButton1.Size = New Size(62, 22)
        ToolStripButton1.Text = "Guardar"
        '
        'ToolStripButton2
        '
        ToolStripButton2.Image = My.Resources.Resources.arrow_rotate_clockwise
        ToolStripButton2.ImageTransparentColor = Color.Magenta
        ToolStripButton2.Name = "ToolStripButton2"
        ToolStripButton2.Size = New Size(73, 22)
        ToolStripButton2.Text = "Reiniciar"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New Size(6, 25)
        '
        'ToolStripButton4
        '
        ToolStripButton4.Image = My.Resources.Resources.wrench
        ToolStripButton4.ImageTransparentColor = Color.Magenta
        ToolStripButton4.Name = "ToolStripButton4"
        ToolStripButton4.Size = New Size(64, 22)
        ToolStripButton4.Text = "Opciones"
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New Size(6, 25)
        '
        'ToolStripButton3
        '
        ToolStripButton3.Image = My.Resources.Resources.help
        ToolStripButton3.ImageTransparentColor = Color.Magenta
        ToolStripButton3.Name = "ToolStripButton3"
        ToolStripButton3.Size = New Size(61, 22)
        ToolStripButton3.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New Size(6, 25)
        '
        'ToolStripButton5
        '
        ToolStripButton5.Image = My.Resources.Resources.door
        ToolStripButton5.ImageTransparentColor = Color.Magenta
        ToolStripButton5.Name = "ToolStripButton5"
        ToolStripButton5.Size = New Size(49, 22)
        ToolStripButton5.Text = "Salir"
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New Size(6, 25)
        '
        'StatusStrip1
        '
        StatusStrip1.BackColor = Color.LightSteelBlue
        StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel2, tsslTotalHorasTrabajar, ToolStripStatusLabel3, ToolStripStatusLabel5, ToolStripStatusLabel8, ToolStripStatusLabel11, ToolStripStatusLabel6, ToolStripStatusLabel9, ToolStripStatusLabel12, ToolStripStatusLabel4, ToolStripStatusLabel1, ToolStripStatusLabel10})
        StatusStrip1.Location = New Point(0, 349)
        StatusStrip1.Name = "StatusStrip1"
        StatusStrip1.Size = New Size(851, 22)
        StatusStrip1.SizingGrip = False
        StatusStrip1.TabIndex = 1
        StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        ToolStripStatusLabel2.Size = New Size(121, 17)
        ToolStripStatusLabel2.Text = "Total Horas Trabajar:"
        '
        'tsslTotalHorasTrabajar
        '
        tsslTotalHorasTrabajar.Name = "tsslTotalHorasTrabajar"
        tsslTotalHorasTrabajar.Size = New Size(13, 17)
        tsslTotalHorasTrabajar.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        ToolStripStatusLabel3.Size = New Size(10, 17)
        ToolStripStatusLabel3.Text = "/"
        '
        'ToolStripStatusLabel5
        '
        ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        ToolStripStatusLabel5.Size = New Size(117, 17)
        ToolStripStatusLabel5.Text = "Total Horas Turno:"
        '
        'ToolStripStatusLabel8
        '
        ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        ToolStripStatusLabel8.Size = New Size(13, 17)
        ToolStripStatusLabel8.Text = "0"
        '
        'ToolStripStatusLabel11
        '
        ToolStripStatusLabel11.Name = "ToolStripStatusLabel11"
        ToolStripStatusLabel11.Size = New Size(10, 17)
        ToolStripStatusLabel11.Text = "/"
        '
        'ToolStripStatusLabel6
        '
        ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        ToolStripStatusLabel6.Size = New Size(112, 17)
        ToolStripStatusLabel6.Text = "Total Horas Comida:"
        '
        'ToolStripStatusLabel9
        '
        ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        ToolStripStatusLabel9.Size = New Size(13, 17)
        ToolStripStatusLabel9.Text = "0"
        '
        'ToolStripStatusLabel12
        '
        ToolStripStatusLabel12.Name = "ToolStripStatusLabel12"
        ToolStripStatusLabel12.Size = New Size(10, 17)
        ToolStripStatusLabel12.Text = "/"
        '
        'ToolStripStatusLabel4
        '
        ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        ToolStripStatusLabel4.Size = New Size(117, 17)
        ToolStripStatusLabel4.Text = "Total Horas Break 1:"
        '
        'ToolStripStatusLabel1
        '
        ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        ToolStripStatusLabel1.Size = New Size(13, 17)
        ToolStripStatusLabel1.Text = "0"
        '
        'ToolStripStatusLabel10
        '
        ToolStripStatusLabel10.Name = "ToolStripStatusLabel10"
        ToolStripStatusLabel10.Size = New Size(10, 17)
        ToolStripStatusLabel10.Text = "/"
        '
        'txtHorario
        '
        txtHorario.BackColor = SystemColors.Window
        txtHorario.CharacterCasing = CharacterCasing.Upper
        txtHorario.ForeColor = Color.Black
        txtHorario.Location = New Point(43, 64)
        txtHorario.MaxLength = 100
        txtHorario.Name = "txtHorario"
        txtHorario.Size = New Size(358, 20)
        txtHorario.TabIndex = 1
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New Point(40, 45)
        Label1.Name = "Label1"
        Label1.Size = New Size(149, 13)
        Label1.TabIndex = 2
        Label1.Text = "Horario (Máx. 100 caracteres)"
        '
        'LblStatusHorarioMaestroPic
        '
        LblStatusHorarioMaestroPic.BackColor = SystemColors.Window
        LblStatusHorarioMaestroPic.Image = My.Resources.Resources.accept
        LblStatusHorarioMaestroPic.Location = New Point(805, 39)
        LblStatusHorarioMaestroPic.Name = "LblStatusHorarioMaestroPic"
        LblStatusHorarioMaestroPic.Size = New Size(20, 16)
        LblStatusHorarioMaestroPic.TabIndex = 258
        LblStatusHorarioMaestroPic.TextAlign = ContentAlignment.MiddleCenter
        '
        'LblStatusHorarioMaestro
        '
        LblStatusHorarioMaestro.BackColor = SystemColors.Window
        LblStatusHorarioMaestro.ImageAlign = ContentAlignment.MiddleRight
        LblStatusHorarioMaestro.Location = New Point(729, 39)
        LblStatusHorarioMaestro.Name = "LblStatusHorarioMaestro"
        LblStatusHorarioMaestro.Size = New Size(74, 15)
        LblStatusHorarioMaestro.TabIndex = 257
        LblStatusHorarioMaestro.Text = "Vigente :"
        LblStatusHorarioMaestro.TextAlign = ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.Location = New Point(26, 134)
        Label2.Name = "Label2"
        Label2.Size = New Size(65, 19)
        Label2.TabIndex = 259
        Label2.Text = "LUNES"
        Label2.TextAlign = ContentAlignment.MiddleRight
        '
        'dtpLunesTurnoEntrada
        '
        dtpLunesTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpLunesTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpLunesTurnoEntrada.Location = New Point(100, 135)
        dtpLunesTurnoEntrada.Name = "dtpLunesTurnoEntrada"
        dtpLunesTurnoEntrada.ShowUpDown = True
        dtpLunesTurnoEntrada.Size = New Size(64, 20)
        dtpLunesTurnoEntrada.TabIndex = 2
        dtpLunesTurnoEntrada.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Label3.BackColor = Color.LightSteelBlue
        Label3.Location = New Point(99, 107)
        Label3.Name = "Label3"
        Label3.Size = New Size(65, 26)
        Label3.TabIndex = 263
        Label3.Text = "Entrada"
        Label3.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Label4.BackColor = Color.LightSteelBlue
        Label4.Location = New Point(170, 106)
        Label4.Name = "Label4"
        Label4.Size = New Size(65, 26)
        Label4.TabIndex = 264
        Label4.Text = "Salida"
        Label4.TextAlign = ContentAlignment.MiddleCenter
        '
        'dtpLunesTurnoSalida
        '
        dtpLunesTurnoSalida.CustomFormat = "hh:mm tt"
        dtpLunesTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpLunesTurnoSalida.Location = New Point(170, 135)
        dtpLunesTurnoSalida.Name = "dtpLunesTurnoSalida"
        dtpLunesTurnoSalida.ShowUpDown = True
        dtpLunesTurnoSalida.Size = New Size(65, 20)
        dtpLunesTurnoSalida.TabIndex = 3
        dtpLunesTurnoSalida.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'dtpMartesTurnoSalida
        '
        dtpMartesTurnoSalida.CustomFormat = "hh:mm tt"
        dtpMartesTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpMartesTurnoSalida.Location = New Point(170, 160)
        dtpMartesTurnoSalida.Name = "dtpMartesTurnoSalida"
        dtpMartesTurnoSalida.ShowUpDown = True
        dtpMartesTurnoSalida.Size = New Size(65, 20)
        dtpMartesTurnoSalida.TabIndex = 7
        dtpMartesTurnoSalida.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpMartesTurnoEntrada
        '
        dtpMartesTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpMartesTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpMartesTurnoEntrada.Location = New Point(100, 161)
        dtpMartesTurnoEntrada.Name = "dtpMartesTurnoEntrada"
        dtpMartesTurnoEntrada.ShowUpDown = True
        dtpMartesTurnoEntrada.Size = New Size(64, 20)
        dtpMartesTurnoEntrada.TabIndex = 6
        dtpMartesTurnoEntrada.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'Label5
        '
        Label5.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label5.Location = New Point(14, 162)
        Label5.Name = "Label5"
        Label5.Size = New Size(77, 19)
        Label5.TabIndex = 266
        Label5.Text = "MARTES"
        Label5.TextAlign = ContentAlignment.MiddleRight
        '
        'dtpMiercolesTurnoSalida
        '
        dtpMiercolesTurnoSalida.CustomFormat = "hh:mm tt"
        dtpMiercolesTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpMiercolesTurnoSalida.Location = New Point(170, 186)
        dtpMiercolesTurnoSalida.Name = "dtpMiercolesTurnoSalida"
        dtpMiercolesTurnoSalida.ShowUpDown = True
        dtpMiercolesTurnoSalida.Size = New Size(65, 20)
        dtpMiercolesTurnoSalida.TabIndex = 11
        dtpMiercolesTurnoSalida.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpMiercolesTurnoEntrada
        '
        dtpMiercolesTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpMiercolesTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpMiercolesTurnoEntrada.Location = New Point(100, 187)
        dtpMiercolesTurnoEntrada.Name = "dtpMiercolesTurnoEntrada"
        dtpMiercolesTurnoEntrada.ShowUpDown = True
        dtpMiercolesTurnoEntrada.Size = New Size(64, 20)
        dtpMiercolesTurnoEntrada.TabIndex = 10
        dtpMiercolesTurnoEntrada.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'Label6
        '
        Label6.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label6.Location = New Point(8, 186)
        Label6.Name = "Label6"
        Label6.Size = New Size(83, 19)
        Label6.TabIndex = 269
        Label6.Text = "MIERCOLES"
        Label6.TextAlign = ContentAlignment.MiddleRight
        '
        'dtpJuevesTurnoSalida
        '
        dtpJuevesTurnoSalida.CustomFormat = "hh:mm tt"
        dtpJuevesTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpJuevesTurnoSalida.Location = New Point(170, 212)
        dtpJuevesTurnoSalida.Name = "dtpJuevesTurnoSalida"
        dtpJuevesTurnoSalida.ShowUpDown = True
        dtpJuevesTurnoSalida.Size = New Size(65, 20)
        dtpJuevesTurnoSalida.TabIndex = 15
        dtpJuevesTurnoSalida.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'dtpJuevesTurnoEntrada
        '
        dtpJuevesTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpJuevesTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpJuevesTurnoEntrada.Location = New Point(100, 213)
        dtpJuevesTurnoEntrada.Name = "dtpJuevesTurnoEntrada"
        dtpJuevesTurnoEntrada.ShowUpDown = True
        dtpJuevesTurnoEntrada.Size = New Size(64, 20)
        dtpJuevesTurnoEntrada.TabIndex = 14
        dtpJuevesTurnoEntrada.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'Label7
        '
        Label7.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label7.Location = New Point(17, 212)
        Label7.Name = "Label7"
        Label7.Size = New Size(74, 19)
        Label7.TabIndex = 272
        Label7.Text = "JUEVES"
        Label7.TextAlign = ContentAlignment.MiddleRight
        '
        'dtpViernesTurnoSalida
        '
        dtpViernesTurnoSalida.CustomFormat = "hh:mm tt"
        dtpViernesTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpViernesTurnoSalida.Location = New Point(170, 238)
        dtpViernesTurnoSalida.Name = "dtpViernesTurnoSalida"
        dtpViernesTurnoSalida.ShowUpDown = True
        dtpViernesTurnoSalida.Size = New Size(65, 20)
        dtpViernesTurnoSalida.TabIndex = 19
        dtpViernesTurnoSalida.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpViernesTurnoEntrada
        '
        dtpViernesTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpViernesTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpViernesTurnoEntrada.Location = New Point(100, 239)
        dtpViernesTurnoEntrada.Name = "dtpViernesTurnoEntrada"
        dtpViernesTurnoEntrada.ShowUpDown = True
        dtpViernesTurnoEntrada.Size = New Size(64, 20)
        dtpViernesTurnoEntrada.TabIndex = 18
        dtpViernesTurnoEntrada.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'Label8
        '
        Label8.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label8.Location = New Point(10, 238)
        Label8.Name = "Label8"
        Label8.Size = New Size(81, 19)
        Label8.TabIndex = 275
        Label8.Text = "VIERNES"
        Label8.TextAlign = ContentAlignment.MiddleRight
        '
        'dtpSabadoTurnoSalida
        '
        dtpSabadoTurnoSalida.CustomFormat = "hh:mm tt"
        dtpSabadoTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpSabadoTurnoSalida.Location = New Point(170, 264)
        dtpSabadoTurnoSalida.Name = "dtpSabadoTurnoSalida"
        dtpSabadoTurnoSalida.ShowUpDown = True
        dtpSabadoTurnoSalida.Size = New Size(65, 20)
        dtpSabadoTurnoSalida.TabIndex = 23
        dtpSabadoTurnoSalida.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'dtpSabadoTurnoEntrada
        '
        dtpSabadoTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpSabadoTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpSabadoTurnoEntrada.Location = New Point(100, 265)
        dtpSabadoTurnoEntrada.Name = "dtpSabadoTurnoEntrada"
        dtpSabadoTurnoEntrada.ShowUpDown = True
        dtpSabadoTurnoEntrada.Size = New Size(64, 20)
        dtpSabadoTurnoEntrada.TabIndex = 22
        dtpSabadoTurnoEntrada.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'Label9
        '
        Label9.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label9.Location = New Point(13, 265)
        Label9.Name = "Label9"
        Label9.Size = New Size(78, 19)
        Label9.TabIndex = 278
        Label9.Text = "SABADO"
        Label9.TextAlign = ContentAlignment.MiddleRight
        '
        'dtpDomingoTurnoSalida
        '
        dtpDomingoTurnoSalida.CustomFormat = "hh:mm tt"
        dtpDomingoTurnoSalida.Format = DateTimePickerFormat.Custom
        dtpDomingoTurnoSalida.Location = New Point(170, 290)
        dtpDomingoTurnoSalida.Name = "dtpDomingoTurnoSalida"
        dtpDomingoTurnoSalida.ShowUpDown = True
        dtpDomingoTurnoSalida.Size = New Size(65, 20)
        dtpDomingoTurnoSalida.TabIndex = 25
        dtpDomingoTurnoSalida.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'dtpDomingoTurnoEntrada
        '
        dtpDomingoTurnoEntrada.CustomFormat = "hh:mm tt"
        dtpDomingoTurnoEntrada.Format = DateTimePickerFormat.Custom
        dtpDomingoTurnoEntrada.Location = New Point(100, 291)
        dtpDomingoTurnoEntrada.Name = "dtpDomingoTurnoEntrada"
        dtpDomingoTurnoEntrada.ShowUpDown = True
        dtpDomingoTurnoEntrada.Size = New Size(64, 20)
        dtpDomingoTurnoEntrada.TabIndex = 24
        dtpDomingoTurnoEntrada.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'Label10
        '
        Label10.Font = New Font("Microsoft Sans Serif", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label10.Location = New Point(11, 290)
        Label10.Name = "Label10"
        Label10.Size = New Size(80, 19)
        Label10.TabIndex = 281
        Label10.Text = "DOMINGO"
        Label10.TextAlign = ContentAlignment.MiddleRight
        '
        'Label11
        '
        Label11.BackColor = Color.LightSteelBlue
        Label11.Location = New Point(241, 106)
        Label11.Name = "Label11"
        Label11.Size = New Size(57, 26)
        Label11.TabIndex = 284
        Label11.Text = "H. T."
        Label11.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkLunesDDD
        '
        chkLunesDDD.AutoSize = True
        chkLunesDDD.FlatAppearance.BorderColor = Color.Silver
        chkLunesDDD.FlatAppearance.BorderSize = 10
        chkLunesDDD.Location = New Point(263, 139)
        chkLunesDDD.Name = "chkLunesDDD"
        chkLunesDDD.Size = New Size(15, 14)
        chkLunesDDD.TabIndex = 4
        chkLunesDDD.TabStop = False
        chkLunesDDD.UseVisualStyleBackColor = True
        '
        'chkMartesDDD
        '
        chkMartesDDD.AutoSize = True
        chkMartesDDD.Location = New Point(263, 167)
        chkMartesDDD.Name = "chkMartesDDD"
        chkMartesDDD.Size = New Size(15, 14)
        chkMartesDDD.TabIndex = 8
        chkMartesDDD.TabStop = False
        chkMartesDDD.UseVisualStyleBackColor = True
        '
        'chkMiercolesDDD
        '
        chkMiercolesDDD.AutoSize = True
        chkMiercolesDDD.Location = New Point(263, 193)
        chkMiercolesDDD.Name = "chkMiercolesDDD"
        chkMiercolesDDD.Size = New Size(15, 14)
        chkMiercolesDDD.TabIndex = 12
        chkMiercolesDDD.TabStop = False
        chkMiercolesDDD.UseVisualStyleBackColor = True
        '
        'chkJuevesDDD
        '
        chkJuevesDDD.AutoSize = True
        chkJuevesDDD.Location = New Point(263, 217)
        chkJuevesDDD.Name = "chkJuevesDDD"
        chkJuevesDDD.Size = New Size(15, 14)
        chkJuevesDDD.TabIndex = 16
        chkJuevesDDD.TabStop = False
        chkJuevesDDD.UseVisualStyleBackColor = True
        '
        'chkViernesDDD
        '
        chkViernesDDD.AutoSize = True
        chkViernesDDD.Location = New Point(263, 243)
        chkViernesDDD.Name = "chkViernesDDD"
        chkViernesDDD.Size = New Size(15, 14)
        chkViernesDDD.TabIndex = 289
        chkViernesDDD.TabStop = False
        chkViernesDDD.UseVisualStyleBackColor = True
        '
        'chkSabadoDDD
        '
        chkSabadoDDD.AutoSize = True
        chkSabadoDDD.Location = New Point(263, 270)
        chkSabadoDDD.Name = "chkSabadoDDD"
        chkSabadoDDD.Size = New Size(15, 14)
        chkSabadoDDD.TabIndex = 290
        chkSabadoDDD.TabStop = False
        chkSabadoDDD.UseVisualStyleBackColor = True
        '
        'chkDomingoDDD
        '
        chkDomingoDDD.AutoSize = True
        chkDomingoDDD.Location = New Point(263, 295)
        chkDomingoDDD.Name = "chkDomingoDDD"
        chkDomingoDDD.Size = New Size(15, 14)
        chkDomingoDDD.TabIndex = 291
        chkDomingoDDD.TabStop = False
        chkDomingoDDD.UseVisualStyleBackColor = True
        '
        'chkDomingoTerminaDiaSiguiente
        '
        chkDomingoTerminaDiaSiguiente.AutoSize = True
        chkDomingoTerminaDiaSiguiente.Location = New Point(333, 295)
        chkDomingoTerminaDiaSiguiente.Name = "chkDomingoTerminaDiaSiguiente"
        chkDomingoTerminaDiaSiguiente.Size = New Size(15, 14)
        chkDomingoTerminaDiaSiguiente.TabIndex = 299
        chkDomingoTerminaDiaSiguiente.TabStop = False
        chkDomingoTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'chkSabadoTerminaDiaSiguiente
        '
        chkSabadoTerminaDiaSiguiente.AutoSize = True
        chkSabadoTerminaDiaSiguiente.Location = New Point(333, 270)
        chkSabadoTerminaDiaSiguiente.Name = "chkSabadoTerminaDiaSiguiente"
        chkSabadoTerminaDiaSiguiente.Size = New Size(15, 14)
        chkSabadoTerminaDiaSiguiente.TabIndex = 298
        chkSabadoTerminaDiaSiguiente.TabStop = False
        chkSabadoTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'chkViernesTerminaDiaSiguiente
        '
        chkViernesTerminaDiaSiguiente.AutoSize = True
        chkViernesTerminaDiaSiguiente.Location = New Point(333, 243)
        chkViernesTerminaDiaSiguiente.Name = "chkViernesTerminaDiaSiguiente"
        chkViernesTerminaDiaSiguiente.Size = New Size(15, 14)
        chkViernesTerminaDiaSiguiente.TabIndex = 297
        chkViernesTerminaDiaSiguiente.TabStop = False
        chkViernesTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'chkJuevesTerminaDiaSiguiente
        '
        chkJuevesTerminaDiaSiguiente.AutoSize = True
        chkJuevesTerminaDiaSiguiente.Location = New Point(333, 217)
        chkJuevesTerminaDiaSiguiente.Name = "chkJuevesTerminaDiaSiguiente"
        chkJuevesTerminaDiaSiguiente.Size = New Size(15, 14)
        chkJuevesTerminaDiaSiguiente.TabIndex = 17
        chkJuevesTerminaDiaSiguiente.TabStop = False
        chkJuevesTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'chkMiercolesTerminaDiaSiguiente
        '
        chkMiercolesTerminaDiaSiguiente.AutoSize = True
        chkMiercolesTerminaDiaSiguiente.Location = New Point(333, 193)
        chkMiercolesTerminaDiaSiguiente.Name = "chkMiercolesTerminaDiaSiguiente"
        chkMiercolesTerminaDiaSiguiente.Size = New Size(15, 14)
        chkMiercolesTerminaDiaSiguiente.TabIndex = 13
        chkMiercolesTerminaDiaSiguiente.TabStop = False
        chkMiercolesTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'chkMartesTerminaDiaSiguiente
        '
        chkMartesTerminaDiaSiguiente.AutoSize = True
        chkMartesTerminaDiaSiguiente.Location = New Point(333, 167)
        chkMartesTerminaDiaSiguiente.Name = "chkMartesTerminaDiaSiguiente"
        chkMartesTerminaDiaSiguiente.Size = New Size(15, 14)
        chkMartesTerminaDiaSiguiente.TabIndex = 9
        chkMartesTerminaDiaSiguiente.TabStop = False
        chkMartesTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'chkLunesTerminaDiaSiguiente
        '
        chkLunesTerminaDiaSiguiente.AutoSize = True
        chkLunesTerminaDiaSiguiente.Location = New Point(333, 139)
        chkLunesTerminaDiaSiguiente.Name = "chkLunesTerminaDiaSiguiente"
        chkLunesTerminaDiaSiguiente.Size = New Size(15, 14)
        chkLunesTerminaDiaSiguiente.TabIndex = 5
        chkLunesTerminaDiaSiguiente.TabStop = False
        chkLunesTerminaDiaSiguiente.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Label12.BackColor = Color.LightSteelBlue
        Label12.Location = New Point(304, 106)
        Label12.Name = "Label12"
        Label12.Size = New Size(79, 26)
        Label12.TabIndex = 292
        Label12.Text = "Salida"
        Label12.TextAlign = ContentAlignment.MiddleCenter
        '
        'tabControl
        '
        tabControl.Controls.Add(TabPage2)
        tabControl.Controls.Add(TabPage1)
        tabControl.Controls.Add(TabPage3)
        tabControl.Location = New Point(462, 64)
        tabControl.Name = "tabControl"
        tabControl.SelectedIndex = 0
        tabControl.Size = New Size(356, 261)
        tabControl.TabIndex = 29
        '
        'TabPage2
        '
        TabPage2.Controls.Add(pnlBreak1)
        TabPage2.Location = New Point(4, 22)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(348, 235)
        TabPage2.TabIndex = 1
        TabPage2.Text = "BREAK 1"
        TabPage2.UseVisualStyleBackColor = True
        '
        'pnlBreak1
        '
        pnlBreak1.Controls.Add(lblDomingoDuracionBreak1)
        pnlBreak1.Controls.Add(lblSabadoDuracionBreak1)
        pnlBreak1.Controls.Add(lblViernesDuracionBreak1)
        pnlBreak1.Controls.Add(lblJuevesDuracionBreak1)
        pnlBreak1.Controls.Add(lblMiercolesDuracionBreak1)
        pnlBreak1.Controls.Add(lblMartesDuracionBreak1)
        pnlBreak1.Controls.Add(lblLunesDuracionBreak1)
        pnlBreak1.Controls.Add(Label47)
        pnlBreak1.Controls.Add(chkDomingoAplicarBreak1)
        pnlBreak1.Controls.Add(Label48)
        pnlBreak1.Controls.Add(chkSabadoAplicarBreak1)
        pnlBreak1.Controls.Add(dtpDomingoBreak1Salida)
        pnlBreak1.Controls.Add(chkViernesAplicarBreak1)
        pnlBreak1.Controls.Add(Label49)
        pnlBreak1.Controls.Add(chkJuevesAplicarBreak1)
        pnlBreak1.Controls.Add(dtpDomingoBreak1Entrada)
        pnlBreak1.Controls.Add(chkMiercolesAplicarBreak1)
        pnlBreak1.Controls.Add(dtpLunesBreak1Entrada)
        pnlBreak1.Controls.Add(chkMartesAplicarBreak1)
        pnlBreak1.Controls.Add(dtpSabadoBreak1Salida)
        pnlBreak1.Controls.Add(chkLunesAplicarBreak1)
        pnlBreak1.Controls.Add(dtpLunesBreak1Salida)
        pnlBreak1.Controls.Add(Label50)
        pnlBreak1.Controls.Add(dtpSabadoBreak1Entrada)
        pnlBreak1.Controls.Add(dtpMartesBreak1Entrada)
        pnlBreak1.Controls.Add(dtpViernesBreak1Salida)
        pnlBreak1.Controls.Add(dtpMartesBreak1Salida)
        pnlBreak1.Controls.Add(dtpViernesBreak1Entrada)
        pnlBreak1.Controls.Add(dtpMiercolesBreak1Entrada)
        pnlBreak1.Controls.Add(dtpJuevesBreak1Salida)
        pnlBreak1.Controls.Add(dtpMiercolesBreak1Salida)
        pnlBreak1.Controls.Add(dtpJuevesBreak1Entrada)
        pnlBreak1.Dock = DockStyle.Fill
        pnlBreak1.Enabled = False
        pnlBreak1.Location = New Point(3, 3)
        pnlBreak1.Name = "pnlBreak1"
        pnlBreak1.Size = New Size(342, 229)
        pnlBreak1.TabIndex = 0
        '
        'lblDomingoDuracionBreak1
        '
        lblDomingoDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblDomingoDuracionBreak1.Location = New Point(235, 204)
        lblDomingoDuracionBreak1.Name = "lblDomingoDuracionBreak1"
        lblDomingoDuracionBreak1.Size = New Size(67, 15)
        lblDomingoDuracionBreak1.TabIndex = 365
        lblDomingoDuracionBreak1.Text = "00:00"
        lblDomingoDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblSabadoDuracionBreak1
        '
        lblSabadoDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblSabadoDuracionBreak1.Location = New Point(235, 179)
        lblSabadoDuracionBreak1.Name = "lblSabadoDuracionBreak1"
        lblSabadoDuracionBreak1.Size = New Size(67, 15)
        lblSabadoDuracionBreak1.TabIndex = 364
        lblSabadoDuracionBreak1.Text = "00:00"
        lblSabadoDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblViernesDuracionBreak1
        '
        lblViernesDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblViernesDuracionBreak1.Location = New Point(235, 153)
        lblViernesDuracionBreak1.Name = "lblViernesDuracionBreak1"
        lblViernesDuracionBreak1.Size = New Size(67, 15)
        lblViernesDuracionBreak1.TabIndex = 363
        lblViernesDuracionBreak1.Text = "00:00"
        lblViernesDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblJuevesDuracionBreak1
        '
        lblJuevesDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblJuevesDuracionBreak1.Location = New Point(235, 127)
        lblJuevesDuracionBreak1.Name = "lblJuevesDuracionBreak1"
        lblJuevesDuracionBreak1.Size = New Size(67, 15)
        lblJuevesDuracionBreak1.TabIndex = 362
        lblJuevesDuracionBreak1.Text = "00:00"
        lblJuevesDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMiercolesDuracionBreak1
        '
        lblMiercolesDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMiercolesDuracionBreak1.Location = New Point(235, 100)
        lblMiercolesDuracionBreak1.Name = "lblMiercolesDuracionBreak1"
        lblMiercolesDuracionBreak1.Size = New Size(67, 15)
        lblMiercolesDuracionBreak1.TabIndex = 361
        lblMiercolesDuracionBreak1.Text = "00:00"
        lblMiercolesDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMartesDuracionBreak1
        '
        lblMartesDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMartesDuracionBreak1.Location = New Point(235, 74)
        lblMartesDuracionBreak1.Name = "lblMartesDuracionBreak1"
        lblMartesDuracionBreak1.Size = New Size(67, 15)
        lblMartesDuracionBreak1.TabIndex = 360
        lblMartesDuracionBreak1.Text = "00:00"
        lblMartesDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblLunesDuracionBreak1
        '
        lblLunesDuracionBreak1.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblLunesDuracionBreak1.Location = New Point(235, 48)
        lblLunesDuracionBreak1.Name = "lblLunesDuracionBreak1"
        lblLunesDuracionBreak1.Size = New Size(67, 15)
        lblLunesDuracionBreak1.TabIndex = 359
        lblLunesDuracionBreak1.Text = "00:00"
        lblLunesDuracionBreak1.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Label47.BackColor = Color.LightSteelBlue
        Label47.Location = New Point(232, 17)
        Label47.Name = "Label47"
        Label47.Size = New Size(70, 26)
        Label47.TabIndex = 358
        Label47.Text = "B.S.T."
        Label47.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkDomingoAplicarBreak1
        '
        chkDomingoAplicarBreak1.AutoSize = True
        chkDomingoAplicarBreak1.Location = New Point(34, 206)
        chkDomingoAplicarBreak1.Name = "chkDomingoAplicarBreak1"
        chkDomingoAplicarBreak1.Size = New Size(15, 14)
        chkDomingoAplicarBreak1.TabIndex = 351
        chkDomingoAplicarBreak1.TabStop = False
        chkDomingoAplicarBreak1.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Label48.BackColor = Color.LightSteelBlue
        Label48.Location = New Point(153, 17)
        Label48.Name = "Label48"
        Label48.Size = New Size(73, 26)
        Label48.TabIndex = 338
        Label48.Text = "Break Salida"
        Label48.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkSabadoAplicarBreak1
        '
        chkSabadoAplicarBreak1.AutoSize = True
        chkSabadoAplicarBreak1.Location = New Point(34, 181)
        chkSabadoAplicarBreak1.Name = "chkSabadoAplicarBreak1"
        chkSabadoAplicarBreak1.Size = New Size(15, 14)
        chkSabadoAplicarBreak1.TabIndex = 348
        chkSabadoAplicarBreak1.TabStop = False
        chkSabadoAplicarBreak1.UseVisualStyleBackColor = True
        '
        'dtpDomingoBreak1Salida
        '
        dtpDomingoBreak1Salida.CustomFormat = "hh:mm tt"
        dtpDomingoBreak1Salida.Enabled = False
        dtpDomingoBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpDomingoBreak1Salida.Location = New Point(153, 203)
        dtpDomingoBreak1Salida.Name = "dtpDomingoBreak1Salida"
        dtpDomingoBreak1Salida.ShowUpDown = True
        dtpDomingoBreak1Salida.Size = New Size(73, 20)
        dtpDomingoBreak1Salida.TabIndex = 44
        dtpDomingoBreak1Salida.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'chkViernesAplicarBreak1
        '
        chkViernesAplicarBreak1.AutoSize = True
        chkViernesAplicarBreak1.Location = New Point(34, 154)
        chkViernesAplicarBreak1.Name = "chkViernesAplicarBreak1"
        chkViernesAplicarBreak1.Size = New Size(15, 14)
        chkViernesAplicarBreak1.TabIndex = 347
        chkViernesAplicarBreak1.TabStop = False
        chkViernesAplicarBreak1.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Label49.BackColor = Color.LightSteelBlue
        Label49.Location = New Point(74, 17)
        Label49.Name = "Label49"
        Label49.Size = New Size(73, 26)
        Label49.TabIndex = 336
        Label49.Text = "Break Entrada"
        Label49.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkJuevesAplicarBreak1
        '
        chkJuevesAplicarBreak1.AutoSize = True
        chkJuevesAplicarBreak1.Location = New Point(34, 128)
        chkJuevesAplicarBreak1.Name = "chkJuevesAplicarBreak1"
        chkJuevesAplicarBreak1.Size = New Size(15, 14)
        chkJuevesAplicarBreak1.TabIndex = 345
        chkJuevesAplicarBreak1.TabStop = False
        chkJuevesAplicarBreak1.UseVisualStyleBackColor = True
        '
        'dtpDomingoBreak1Entrada
        '
        dtpDomingoBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpDomingoBreak1Entrada.Enabled = False
        dtpDomingoBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpDomingoBreak1Entrada.Location = New Point(74, 203)
        dtpDomingoBreak1Entrada.Name = "dtpDomingoBreak1Entrada"
        dtpDomingoBreak1Entrada.ShowUpDown = True
        dtpDomingoBreak1Entrada.Size = New Size(73, 20)
        dtpDomingoBreak1Entrada.TabIndex = 43
        dtpDomingoBreak1Entrada.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'chkMiercolesAplicarBreak1
        '
        chkMiercolesAplicarBreak1.AutoSize = True
        chkMiercolesAplicarBreak1.Location = New Point(34, 104)
        chkMiercolesAplicarBreak1.Name = "chkMiercolesAplicarBreak1"
        chkMiercolesAplicarBreak1.Size = New Size(15, 14)
        chkMiercolesAplicarBreak1.TabIndex = 343
        chkMiercolesAplicarBreak1.TabStop = False
        chkMiercolesAplicarBreak1.UseVisualStyleBackColor = True
        '
        'dtpLunesBreak1Entrada
        '
        dtpLunesBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpLunesBreak1Entrada.Enabled = False
        dtpLunesBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpLunesBreak1Entrada.Location = New Point(74, 47)
        dtpLunesBreak1Entrada.Name = "dtpLunesBreak1Entrada"
        dtpLunesBreak1Entrada.ShowUpDown = True
        dtpLunesBreak1Entrada.Size = New Size(73, 20)
        dtpLunesBreak1Entrada.TabIndex = 31
        dtpLunesBreak1Entrada.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'chkMartesAplicarBreak1
        '
        chkMartesAplicarBreak1.AutoSize = True
        chkMartesAplicarBreak1.Location = New Point(34, 78)
        chkMartesAplicarBreak1.Name = "chkMartesAplicarBreak1"
        chkMartesAplicarBreak1.Size = New Size(15, 14)
        chkMartesAplicarBreak1.TabIndex = 340
        chkMartesAplicarBreak1.TabStop = False
        chkMartesAplicarBreak1.UseVisualStyleBackColor = True
        '
        'dtpSabadoBreak1Salida
        '
        dtpSabadoBreak1Salida.CustomFormat = "hh:mm tt"
        dtpSabadoBreak1Salida.Enabled = False
        dtpSabadoBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpSabadoBreak1Salida.Location = New Point(153, 177)
        dtpSabadoBreak1Salida.Name = "dtpSabadoBreak1Salida"
        dtpSabadoBreak1Salida.ShowUpDown = True
        dtpSabadoBreak1Salida.Size = New Size(73, 20)
        dtpSabadoBreak1Salida.TabIndex = 42
        dtpSabadoBreak1Salida.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'chkLunesAplicarBreak1
        '
        chkLunesAplicarBreak1.AutoSize = True
        chkLunesAplicarBreak1.Location = New Point(34, 50)
        chkLunesAplicarBreak1.Name = "chkLunesAplicarBreak1"
        chkLunesAplicarBreak1.Size = New Size(15, 14)
        chkLunesAplicarBreak1.TabIndex = 339
        chkLunesAplicarBreak1.TabStop = False
        chkLunesAplicarBreak1.UseVisualStyleBackColor = True
        '
        'dtpLunesBreak1Salida
        '
        dtpLunesBreak1Salida.CustomFormat = "hh:mm tt"
        dtpLunesBreak1Salida.Enabled = False
        dtpLunesBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpLunesBreak1Salida.Location = New Point(153, 47)
        dtpLunesBreak1Salida.Name = "dtpLunesBreak1Salida"
        dtpLunesBreak1Salida.ShowUpDown = True
        dtpLunesBreak1Salida.Size = New Size(73, 20)
        dtpLunesBreak1Salida.TabIndex = 32
        dtpLunesBreak1Salida.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label50
        '
        Label50.BackColor = Color.LightSteelBlue
        Label50.Location = New Point(12, 17)
        Label50.Name = "Label50"
        Label50.Size = New Size(57, 26)
        Label50.TabIndex = 335
        Label50.Text = "Hábil"
        Label50.TextAlign = ContentAlignment.MiddleCenter
        '
        'dtpSabadoBreak1Entrada
        '
        dtpSabadoBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpSabadoBreak1Entrada.Enabled = False
        dtpSabadoBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpSabadoBreak1Entrada.Location = New Point(74, 177)
        dtpSabadoBreak1Entrada.Name = "dtpSabadoBreak1Entrada"
        dtpSabadoBreak1Entrada.ShowUpDown = True
        dtpSabadoBreak1Entrada.Size = New Size(73, 20)
        dtpSabadoBreak1Entrada.TabIndex = 41
        dtpSabadoBreak1Entrada.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'dtpMartesBreak1Entrada
        '
        dtpMartesBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpMartesBreak1Entrada.Enabled = False
        dtpMartesBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpMartesBreak1Entrada.Location = New Point(74, 73)
        dtpMartesBreak1Entrada.Name = "dtpMartesBreak1Entrada"
        dtpMartesBreak1Entrada.ShowUpDown = True
        dtpMartesBreak1Entrada.Size = New Size(73, 20)
        dtpMartesBreak1Entrada.TabIndex = 33
        dtpMartesBreak1Entrada.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpViernesBreak1Salida
        '
        dtpViernesBreak1Salida.CustomFormat = "hh:mm tt"
        dtpViernesBreak1Salida.Enabled = False
        dtpViernesBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpViernesBreak1Salida.Location = New Point(153, 151)
        dtpViernesBreak1Salida.Name = "dtpViernesBreak1Salida"
        dtpViernesBreak1Salida.ShowUpDown = True
        dtpViernesBreak1Salida.Size = New Size(73, 20)
        dtpViernesBreak1Salida.TabIndex = 40
        dtpViernesBreak1Salida.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpMartesBreak1Salida
        '
        dtpMartesBreak1Salida.CustomFormat = "hh:mm tt"
        dtpMartesBreak1Salida.Enabled = False
        dtpMartesBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpMartesBreak1Salida.Location = New Point(153, 73)
        dtpMartesBreak1Salida.Name = "dtpMartesBreak1Salida"
        dtpMartesBreak1Salida.ShowUpDown = True
        dtpMartesBreak1Salida.Size = New Size(73, 20)
        dtpMartesBreak1Salida.TabIndex = 34
        dtpMartesBreak1Salida.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpViernesBreak1Entrada
        '
        dtpViernesBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpViernesBreak1Entrada.Enabled = False
        dtpViernesBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpViernesBreak1Entrada.Location = New Point(74, 151)
        dtpViernesBreak1Entrada.Name = "dtpViernesBreak1Entrada"
        dtpViernesBreak1Entrada.ShowUpDown = True
        dtpViernesBreak1Entrada.Size = New Size(73, 20)
        dtpViernesBreak1Entrada.TabIndex = 39
        dtpViernesBreak1Entrada.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpMiercolesBreak1Entrada
        '
        dtpMiercolesBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpMiercolesBreak1Entrada.Enabled = False
        dtpMiercolesBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpMiercolesBreak1Entrada.Location = New Point(74, 99)
        dtpMiercolesBreak1Entrada.Name = "dtpMiercolesBreak1Entrada"
        dtpMiercolesBreak1Entrada.ShowUpDown = True
        dtpMiercolesBreak1Entrada.Size = New Size(73, 20)
        dtpMiercolesBreak1Entrada.TabIndex = 35
        dtpMiercolesBreak1Entrada.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpJuevesBreak1Salida
        '
        dtpJuevesBreak1Salida.CustomFormat = "hh:mm tt"
        dtpJuevesBreak1Salida.Enabled = False
        dtpJuevesBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpJuevesBreak1Salida.Location = New Point(153, 125)
        dtpJuevesBreak1Salida.Name = "dtpJuevesBreak1Salida"
        dtpJuevesBreak1Salida.ShowUpDown = True
        dtpJuevesBreak1Salida.Size = New Size(73, 20)
        dtpJuevesBreak1Salida.TabIndex = 38
        dtpJuevesBreak1Salida.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'dtpMiercolesBreak1Salida
        '
        dtpMiercolesBreak1Salida.CustomFormat = "hh:mm tt"
        dtpMiercolesBreak1Salida.Enabled = False
        dtpMiercolesBreak1Salida.Format = DateTimePickerFormat.Custom
        dtpMiercolesBreak1Salida.Location = New Point(153, 99)
        dtpMiercolesBreak1Salida.Name = "dtpMiercolesBreak1Salida"
        dtpMiercolesBreak1Salida.ShowUpDown = True
        dtpMiercolesBreak1Salida.Size = New Size(73, 20)
        dtpMiercolesBreak1Salida.TabIndex = 36
        dtpMiercolesBreak1Salida.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpJuevesBreak1Entrada
        '
        dtpJuevesBreak1Entrada.CustomFormat = "hh:mm tt"
        dtpJuevesBreak1Entrada.Enabled = False
        dtpJuevesBreak1Entrada.Format = DateTimePickerFormat.Custom
        dtpJuevesBreak1Entrada.Location = New Point(74, 125)
        dtpJuevesBreak1Entrada.Name = "dtpJuevesBreak1Entrada"
        dtpJuevesBreak1Entrada.ShowUpDown = True
        dtpJuevesBreak1Entrada.Size = New Size(73, 20)
        dtpJuevesBreak1Entrada.TabIndex = 37
        dtpJuevesBreak1Entrada.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'TabPage1
        '
        TabPage1.Controls.Add(pnlComida)
        TabPage1.Location = New Point(4, 22)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(348, 235)
        TabPage1.TabIndex = 0
        TabPage1.Text = "COMIDA"
        TabPage1.UseVisualStyleBackColor = True
        '
        'pnlComida
        '
        pnlComida.Controls.Add(lblDomingoDuracionComida)
        pnlComida.Controls.Add(lblSabadoDuracionComida)
        pnlComida.Controls.Add(lblViernesDuracionComida)
        pnlComida.Controls.Add(lblJuevesDuracionComida)
        pnlComida.Controls.Add(lblMiercolesDuracionComida)
        pnlComida.Controls.Add(lblMartesDuracionComida)
        pnlComida.Controls.Add(lblLunesDuracionComida)
        pnlComida.Controls.Add(Label24)
        pnlComida.Controls.Add(chkDomingoAplicarComida)
        pnlComida.Controls.Add(Label21)
        pnlComida.Controls.Add(chkSabadoAplicarComida)
        pnlComida.Controls.Add(dtpDomingoComidaSalida)
        pnlComida.Controls.Add(chkViernesAplicarComida)
        pnlComida.Controls.Add(Label22)
        pnlComida.Controls.Add(chkJuevesAplicarComida)
        pnlComida.Controls.Add(dtpDomingoComidaEntrada)
        pnlComida.Controls.Add(chkMiercolesAplicarComida)
        pnlComida.Controls.Add(dtpLunesComidaEntrada)
        pnlComida.Controls.Add(chkMartesAplicarComida)
        pnlComida.Controls.Add(dtpSabadoComidaSalida)
        pnlComida.Controls.Add(chkLunesAplicarComida)
        pnlComida.Controls.Add(dtpLunesComidaSalida)
        pnlComida.Controls.Add(Label23)
        pnlComida.Controls.Add(dtpSabadoComidaEntrada)
        pnlComida.Controls.Add(dtpMartesComidaEntrada)
        pnlComida.Controls.Add(dtpViernesComidaSalida)
        pnlComida.Controls.Add(dtpMartesComidaSalida)
        pnlComida.Controls.Add(dtpViernesComidaEntrada)
        pnlComida.Controls.Add(dtpMiercolesComidaEntrada)
        pnlComida.Controls.Add(dtpJuevesComidaSalida)
        pnlComida.Controls.Add(dtpMiercolesComidaSalida)
        pnlComida.Controls.Add(dtpJuevesComidaEntrada)
        pnlComida.Dock = DockStyle.Fill
        pnlComida.Enabled = False
        pnlComida.Location = New Point(3, 3)
        pnlComida.Name = "pnlComida"
        pnlComida.Size = New Size(342, 229)
        pnlComida.TabIndex = 0
        '
        'lblDomingoDuracionComida
        '
        lblDomingoDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblDomingoDuracionComida.Location = New Point(235, 204)
        lblDomingoDuracionComida.Name = "lblDomingoDuracionComida"
        lblDomingoDuracionComida.Size = New Size(66, 15)
        lblDomingoDuracionComida.TabIndex = 333
        lblDomingoDuracionComida.Text = "00:00"
        lblDomingoDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblSabadoDuracionComida
        '
        lblSabadoDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblSabadoDuracionComida.Location = New Point(235, 179)
        lblSabadoDuracionComida.Name = "lblSabadoDuracionComida"
        lblSabadoDuracionComida.Size = New Size(66, 15)
        lblSabadoDuracionComida.TabIndex = 332
        lblSabadoDuracionComida.Text = "00:00"
        lblSabadoDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblViernesDuracionComida
        '
        lblViernesDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblViernesDuracionComida.Location = New Point(235, 153)
        lblViernesDuracionComida.Name = "lblViernesDuracionComida"
        lblViernesDuracionComida.Size = New Size(66, 15)
        lblViernesDuracionComida.TabIndex = 331
        lblViernesDuracionComida.Text = "00:00"
        lblViernesDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblJuevesDuracionComida
        '
        lblJuevesDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblJuevesDuracionComida.Location = New Point(235, 127)
        lblJuevesDuracionComida.Name = "lblJuevesDuracionComida"
        lblJuevesDuracionComida.Size = New Size(66, 15)
        lblJuevesDuracionComida.TabIndex = 330
        lblJuevesDuracionComida.Text = "00:00"
        lblJuevesDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMiercolesDuracionComida
        '
        lblMiercolesDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMiercolesDuracionComida.Location = New Point(235, 100)
        lblMiercolesDuracionComida.Name = "lblMiercolesDuracionComida"
        lblMiercolesDuracionComida.Size = New Size(66, 15)
        lblMiercolesDuracionComida.TabIndex = 329
        lblMiercolesDuracionComida.Text = "00:00"
        lblMiercolesDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMartesDuracionComida
        '
        lblMartesDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMartesDuracionComida.Location = New Point(235, 74)
        lblMartesDuracionComida.Name = "lblMartesDuracionComida"
        lblMartesDuracionComida.Size = New Size(66, 15)
        lblMartesDuracionComida.TabIndex = 328
        lblMartesDuracionComida.Text = "00:00"
        lblMartesDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblLunesDuracionComida
        '
        lblLunesDuracionComida.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblLunesDuracionComida.Location = New Point(235, 48)
        lblLunesDuracionComida.Name = "lblLunesDuracionComida"
        lblLunesDuracionComida.Size = New Size(66, 15)
        lblLunesDuracionComida.TabIndex = 327
        lblLunesDuracionComida.Text = "00:00"
        lblLunesDuracionComida.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.BackColor = Color.LightSteelBlue
        Label24.Location = New Point(232, 17)
        Label24.Name = "Label24"
        Label24.Size = New Size(70, 26)
        Label24.TabIndex = 326
        Label24.Text = "C.S.T."
        Label24.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkDomingoAplicarComida
        '
        chkDomingoAplicarComida.AutoSize = True
        chkDomingoAplicarComida.Location = New Point(34, 206)
        chkDomingoAplicarComida.Name = "chkDomingoAplicarComida"
        chkDomingoAplicarComida.Size = New Size(15, 14)
        chkDomingoAplicarComida.TabIndex = 319
        chkDomingoAplicarComida.TabStop = False
        chkDomingoAplicarComida.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Label21.BackColor = Color.LightSteelBlue
        Label21.Location = New Point(153, 17)
        Label21.Name = "Label21"
        Label21.Size = New Size(73, 26)
        Label21.TabIndex = 313
        Label21.Text = "Comida Salida"
        Label21.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkSabadoAplicarComida
        '
        chkSabadoAplicarComida.AutoSize = True
        chkSabadoAplicarComida.Location = New Point(34, 181)
        chkSabadoAplicarComida.Name = "chkSabadoAplicarComida"
        chkSabadoAplicarComida.Size = New Size(15, 14)
        chkSabadoAplicarComida.TabIndex = 318
        chkSabadoAplicarComida.TabStop = False
        chkSabadoAplicarComida.UseVisualStyleBackColor = True
        '
        'dtpDomingoComidaSalida
        '
        dtpDomingoComidaSalida.CustomFormat = "hh:mm tt"
        dtpDomingoComidaSalida.Enabled = False
        dtpDomingoComidaSalida.Format = DateTimePickerFormat.Custom
        dtpDomingoComidaSalida.Location = New Point(153, 203)
        dtpDomingoComidaSalida.Name = "dtpDomingoComidaSalida"
        dtpDomingoComidaSalida.ShowUpDown = True
        dtpDomingoComidaSalida.Size = New Size(73, 20)
        dtpDomingoComidaSalida.TabIndex = 64
        dtpDomingoComidaSalida.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'chkViernesAplicarComida
        '
        chkViernesAplicarComida.AutoSize = True
        chkViernesAplicarComida.Location = New Point(34, 154)
        chkViernesAplicarComida.Name = "chkViernesAplicarComida"
        chkViernesAplicarComida.Size = New Size(15, 14)
        chkViernesAplicarComida.TabIndex = 317
        chkViernesAplicarComida.TabStop = False
        chkViernesAplicarComida.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Label22.BackColor = Color.LightSteelBlue
        Label22.Location = New Point(74, 17)
        Label22.Name = "Label22"
        Label22.Size = New Size(73, 26)
        Label22.TabIndex = 312
        Label22.Text = "Comida Entrada"
        Label22.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkJuevesAplicarComida
        '
        chkJuevesAplicarComida.AutoSize = True
        chkJuevesAplicarComida.Location = New Point(34, 128)
        chkJuevesAplicarComida.Name = "chkJuevesAplicarComida"
        chkJuevesAplicarComida.Size = New Size(15, 14)
        chkJuevesAplicarComida.TabIndex = 316
        chkJuevesAplicarComida.TabStop = False
        chkJuevesAplicarComida.UseVisualStyleBackColor = True
        '
        'dtpDomingoComidaEntrada
        '
        dtpDomingoComidaEntrada.CustomFormat = "hh:mm tt"
        dtpDomingoComidaEntrada.Enabled = False
        dtpDomingoComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpDomingoComidaEntrada.Location = New Point(74, 203)
        dtpDomingoComidaEntrada.Name = "dtpDomingoComidaEntrada"
        dtpDomingoComidaEntrada.ShowUpDown = True
        dtpDomingoComidaEntrada.Size = New Size(73, 20)
        dtpDomingoComidaEntrada.TabIndex = 63
        dtpDomingoComidaEntrada.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'chkMiercolesAplicarComida
        '
        chkMiercolesAplicarComida.AutoSize = True
        chkMiercolesAplicarComida.Location = New Point(34, 104)
        chkMiercolesAplicarComida.Name = "chkMiercolesAplicarComida"
        chkMiercolesAplicarComida.Size = New Size(15, 14)
        chkMiercolesAplicarComida.TabIndex = 315
        chkMiercolesAplicarComida.TabStop = False
        chkMiercolesAplicarComida.UseVisualStyleBackColor = True
        '
        'dtpLunesComidaEntrada
        '
        dtpLunesComidaEntrada.CustomFormat = "hh:mm tt"
        dtpLunesComidaEntrada.Enabled = False
        dtpLunesComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpLunesComidaEntrada.Location = New Point(74, 47)
        dtpLunesComidaEntrada.Name = "dtpLunesComidaEntrada"
        dtpLunesComidaEntrada.ShowUpDown = True
        dtpLunesComidaEntrada.Size = New Size(73, 20)
        dtpLunesComidaEntrada.TabIndex = 51
        dtpLunesComidaEntrada.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'chkMartesAplicarComida
        '
        chkMartesAplicarComida.AutoSize = True
        chkMartesAplicarComida.Location = New Point(34, 78)
        chkMartesAplicarComida.Name = "chkMartesAplicarComida"
        chkMartesAplicarComida.Size = New Size(15, 14)
        chkMartesAplicarComida.TabIndex = 314
        chkMartesAplicarComida.TabStop = False
        chkMartesAplicarComida.UseVisualStyleBackColor = True
        '
        'dtpSabadoComidaSalida
        '
        dtpSabadoComidaSalida.CustomFormat = "hh:mm tt"
        dtpSabadoComidaSalida.Enabled = False
        dtpSabadoComidaSalida.Format = DateTimePickerFormat.Custom
        dtpSabadoComidaSalida.Location = New Point(153, 177)
        dtpSabadoComidaSalida.Name = "dtpSabadoComidaSalida"
        dtpSabadoComidaSalida.ShowUpDown = True
        dtpSabadoComidaSalida.Size = New Size(73, 20)
        dtpSabadoComidaSalida.TabIndex = 62
        dtpSabadoComidaSalida.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'chkLunesAplicarComida
        '
        chkLunesAplicarComida.AutoSize = True
        chkLunesAplicarComida.Location = New Point(34, 50)
        chkLunesAplicarComida.Name = "chkLunesAplicarComida"
        chkLunesAplicarComida.Size = New Size(15, 14)
        chkLunesAplicarComida.TabIndex = 313
        chkLunesAplicarComida.TabStop = False
        chkLunesAplicarComida.UseVisualStyleBackColor = True
        '
        'dtpLunesComidaSalida
        '
        dtpLunesComidaSalida.CustomFormat = "hh:mm tt"
        dtpLunesComidaSalida.Enabled = False
        dtpLunesComidaSalida.Format = DateTimePickerFormat.Custom
        dtpLunesComidaSalida.Location = New Point(153, 47)
        dtpLunesComidaSalida.Name = "dtpLunesComidaSalida"
        dtpLunesComidaSalida.ShowUpDown = True
        dtpLunesComidaSalida.Size = New Size(73, 20)
        dtpLunesComidaSalida.TabIndex = 52
        dtpLunesComidaSalida.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label23
        '
        Label23.BackColor = Color.LightSteelBlue
        Label23.Location = New Point(12, 17)
        Label23.Name = "Label23"
        Label23.Size = New Size(57, 26)
        Label23.TabIndex = 312
        Label23.Text = "Hábil"
        Label23.TextAlign = ContentAlignment.MiddleCenter
        '
        'dtpSabadoComidaEntrada
        '
        dtpSabadoComidaEntrada.CustomFormat = "hh:mm tt"
        dtpSabadoComidaEntrada.Enabled = False
        dtpSabadoComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpSabadoComidaEntrada.Location = New Point(74, 177)
        dtpSabadoComidaEntrada.Name = "dtpSabadoComidaEntrada"
        dtpSabadoComidaEntrada.ShowUpDown = True
        dtpSabadoComidaEntrada.Size = New Size(73, 20)
        dtpSabadoComidaEntrada.TabIndex = 61
        dtpSabadoComidaEntrada.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'dtpMartesComidaEntrada
        '
        dtpMartesComidaEntrada.CustomFormat = "hh:mm tt"
        dtpMartesComidaEntrada.Enabled = False
        dtpMartesComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpMartesComidaEntrada.Location = New Point(74, 73)
        dtpMartesComidaEntrada.Name = "dtpMartesComidaEntrada"
        dtpMartesComidaEntrada.ShowUpDown = True
        dtpMartesComidaEntrada.Size = New Size(73, 20)
        dtpMartesComidaEntrada.TabIndex = 53
        dtpMartesComidaEntrada.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpViernesComidaSalida
        '
        dtpViernesComidaSalida.CustomFormat = "hh:mm tt"
        dtpViernesComidaSalida.Enabled = False
        dtpViernesComidaSalida.Format = DateTimePickerFormat.Custom
        dtpViernesComidaSalida.Location = New Point(153, 151)
        dtpViernesComidaSalida.Name = "dtpViernesComidaSalida"
        dtpViernesComidaSalida.ShowUpDown = True
        dtpViernesComidaSalida.Size = New Size(73, 20)
        dtpViernesComidaSalida.TabIndex = 60
        dtpViernesComidaSalida.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpMartesComidaSalida
        '
        dtpMartesComidaSalida.CustomFormat = "hh:mm tt"
        dtpMartesComidaSalida.Enabled = False
        dtpMartesComidaSalida.Format = DateTimePickerFormat.Custom
        dtpMartesComidaSalida.Location = New Point(153, 73)
        dtpMartesComidaSalida.Name = "dtpMartesComidaSalida"
        dtpMartesComidaSalida.ShowUpDown = True
        dtpMartesComidaSalida.Size = New Size(73, 20)
        dtpMartesComidaSalida.TabIndex = 54
        dtpMartesComidaSalida.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpViernesComidaEntrada
        '
        dtpViernesComidaEntrada.CustomFormat = "hh:mm tt"
        dtpViernesComidaEntrada.Enabled = False
        dtpViernesComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpViernesComidaEntrada.Location = New Point(74, 151)
        dtpViernesComidaEntrada.Name = "dtpViernesComidaEntrada"
        dtpViernesComidaEntrada.ShowUpDown = True
        dtpViernesComidaEntrada.Size = New Size(73, 20)
        dtpViernesComidaEntrada.TabIndex = 59
        dtpViernesComidaEntrada.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpMiercolesComidaEntrada
        '
        dtpMiercolesComidaEntrada.CustomFormat = "hh:mm tt"
        dtpMiercolesComidaEntrada.Enabled = False
        dtpMiercolesComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpMiercolesComidaEntrada.Location = New Point(74, 99)
        dtpMiercolesComidaEntrada.Name = "dtpMiercolesComidaEntrada"
        dtpMiercolesComidaEntrada.ShowUpDown = True
        dtpMiercolesComidaEntrada.Size = New Size(73, 20)
        dtpMiercolesComidaEntrada.TabIndex = 55
        dtpMiercolesComidaEntrada.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpJuevesComidaSalida
        '
        dtpJuevesComidaSalida.CustomFormat = "hh:mm tt"
        dtpJuevesComidaSalida.Enabled = False
        dtpJuevesComidaSalida.Format = DateTimePickerFormat.Custom
        dtpJuevesComidaSalida.Location = New Point(153, 125)
        dtpJuevesComidaSalida.Name = "dtpJuevesComidaSalida"
        dtpJuevesComidaSalida.ShowUpDown = True
        dtpJuevesComidaSalida.Size = New Size(73, 20)
        dtpJuevesComidaSalida.TabIndex = 58
        dtpJuevesComidaSalida.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'dtpMiercolesComidaSalida
        '
        dtpMiercolesComidaSalida.CustomFormat = "hh:mm tt"
        dtpMiercolesComidaSalida.Enabled = False
        dtpMiercolesComidaSalida.Format = DateTimePickerFormat.Custom
        dtpMiercolesComidaSalida.Location = New Point(153, 99)
        dtpMiercolesComidaSalida.Name = "dtpMiercolesComidaSalida"
        dtpMiercolesComidaSalida.ShowUpDown = True
        dtpMiercolesComidaSalida.Size = New Size(73, 20)
        dtpMiercolesComidaSalida.TabIndex = 56
        dtpMiercolesComidaSalida.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpJuevesComidaEntrada
        '
        dtpJuevesComidaEntrada.CustomFormat = "hh:mm tt"
        dtpJuevesComidaEntrada.Enabled = False
        dtpJuevesComidaEntrada.Format = DateTimePickerFormat.Custom
        dtpJuevesComidaEntrada.Location = New Point(74, 125)
        dtpJuevesComidaEntrada.Name = "dtpJuevesComidaEntrada"
        dtpJuevesComidaEntrada.ShowUpDown = True
        dtpJuevesComidaEntrada.Size = New Size(73, 20)
        dtpJuevesComidaEntrada.TabIndex = 57
        dtpJuevesComidaEntrada.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'TabPage3
        '
        TabPage3.Controls.Add(pnlBreak2)
        TabPage3.Location = New Point(4, 22)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(348, 235)
        TabPage3.TabIndex = 2
        TabPage3.Text = "BREAK 2"
        TabPage3.UseVisualStyleBackColor = True
        '
        'pnlBreak2
        '
        pnlBreak2.Controls.Add(Label58)
        pnlBreak2.Controls.Add(Label59)
        pnlBreak2.Controls.Add(Label60)
        pnlBreak2.Controls.Add(Label61)
        pnlBreak2.Controls.Add(lblDomingoDuracionBreak2)
        pnlBreak2.Controls.Add(lblSabadoDuracionBreak2)
        pnlBreak2.Controls.Add(lblViernesDuracionBreak2)
        pnlBreak2.Controls.Add(lblJuevesDuracionBreak2)
        pnlBreak2.Controls.Add(lblMiercolesDuracionBreak2)
        pnlBreak2.Controls.Add(lblMartesDuracionBreak2)
        pnlBreak2.Controls.Add(lblLunesDuracionBreak2)
        pnlBreak2.Controls.Add(chkDomingoAplicarBreak2)
        pnlBreak2.Controls.Add(chkSabadoAplicarBreak2)
        pnlBreak2.Controls.Add(dtpDomingoBreak2Salida)
        pnlBreak2.Controls.Add(chkViernesAplicarBreak2)
        pnlBreak2.Controls.Add(chkJuevesAplicarBreak2)
        pnlBreak2.Controls.Add(dtpDomingoBreak2Entrada)
        pnlBreak2.Controls.Add(chkMiercolesAplicarBreak2)
        pnlBreak2.Controls.Add(dtpLunesBreak2Entrada)
        pnlBreak2.Controls.Add(chkMartesAplicarBreak2)
        pnlBreak2.Controls.Add(dtpSabadoBreak2Salida)
        pnlBreak2.Controls.Add(chkLunesAplicarBreak2)
        pnlBreak2.Controls.Add(dtpLunesBreak2Salida)
        pnlBreak2.Controls.Add(dtpSabadoBreak2Entrada)
        pnlBreak2.Controls.Add(dtpMartesBreak2Entrada)
        pnlBreak2.Controls.Add(dtpViernesBreak2Salida)
        pnlBreak2.Controls.Add(dtpMartesBreak2Salida)
        pnlBreak2.Controls.Add(dtpViernesBreak2Entrada)
        pnlBreak2.Controls.Add(dtpMiercolesBreak2Entrada)
        pnlBreak2.Controls.Add(dtpJuevesBreak2Salida)
        pnlBreak2.Controls.Add(dtpMiercolesBreak2Salida)
        pnlBreak2.Controls.Add(dtpJuevesBreak2Entrada)
        pnlBreak2.Dock = DockStyle.Fill
        pnlBreak2.Enabled = False
        pnlBreak2.Location = New Point(0, 0)
        pnlBreak2.Name = "pnlBreak2"
        pnlBreak2.Size = New Size(348, 235)
        pnlBreak2.TabIndex = 0
        '
        'Label58
        '
        Label58.BackColor = Color.LightSteelBlue
        Label58.Location = New Point(235, 20)
        Label58.Name = "Label58"
        Label58.Size = New Size(70, 26)
        Label58.TabIndex = 369
        Label58.Text = "B.S.T."
        Label58.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Label59.BackColor = Color.LightSteelBlue
        Label59.Location = New Point(156, 20)
        Label59.Name = "Label59"
        Label59.Size = New Size(73, 26)
        Label59.TabIndex = 368
        Label59.Text = "Break Salida"
        Label59.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Label60.BackColor = Color.LightSteelBlue
        Label60.Location = New Point(77, 20)
        Label60.Name = "Label60"
        Label60.Size = New Size(73, 26)
        Label60.TabIndex = 367
        Label60.Text = "Break Entrada"
        Label60.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Label61.BackColor = Color.LightSteelBlue
        Label61.Location = New Point(15, 20)
        Label61.Name = "Label61"
        Label61.Size = New Size(57, 26)
        Label61.TabIndex = 366
        Label61.Text = "Hábil"
        Label61.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblDomingoDuracionBreak2
        '
        lblDomingoDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblDomingoDuracionBreak2.Location = New Point(238, 207)
        lblDomingoDuracionBreak2.Name = "lblDomingoDuracionBreak2"
        lblDomingoDuracionBreak2.Size = New Size(67, 15)
        lblDomingoDuracionBreak2.TabIndex = 365
        lblDomingoDuracionBreak2.Text = "00:00"
        lblDomingoDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblSabadoDuracionBreak2
        '
        lblSabadoDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblSabadoDuracionBreak2.Location = New Point(238, 182)
        lblSabadoDuracionBreak2.Name = "lblSabadoDuracionBreak2"
        lblSabadoDuracionBreak2.Size = New Size(67, 15)
        lblSabadoDuracionBreak2.TabIndex = 364
        lblSabadoDuracionBreak2.Text = "00:00"
        lblSabadoDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblViernesDuracionBreak2
        '
        lblViernesDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblViernesDuracionBreak2.Location = New Point(238, 156)
        lblViernesDuracionBreak2.Name = "lblViernesDuracionBreak2"
        lblViernesDuracionBreak2.Size = New Size(67, 15)
        lblViernesDuracionBreak2.TabIndex = 363
        lblViernesDuracionBreak2.Text = "00:00"
        lblViernesDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblJuevesDuracionBreak2
        '
        lblJuevesDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblJuevesDuracionBreak2.Location = New Point(238, 130)
        lblJuevesDuracionBreak2.Name = "lblJuevesDuracionBreak2"
        lblJuevesDuracionBreak2.Size = New Size(67, 15)
        lblJuevesDuracionBreak2.TabIndex = 362
        lblJuevesDuracionBreak2.Text = "00:00"
        lblJuevesDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMiercolesDuracionBreak2
        '
        lblMiercolesDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMiercolesDuracionBreak2.Location = New Point(238, 103)
        lblMiercolesDuracionBreak2.Name = "lblMiercolesDuracionBreak2"
        lblMiercolesDuracionBreak2.Size = New Size(67, 15)
        lblMiercolesDuracionBreak2.TabIndex = 361
        lblMiercolesDuracionBreak2.Text = "00:00"
        lblMiercolesDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMartesDuracionBreak2
        '
        lblMartesDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMartesDuracionBreak2.Location = New Point(238, 77)
        lblMartesDuracionBreak2.Name = "lblMartesDuracionBreak2"
        lblMartesDuracionBreak2.Size = New Size(67, 15)
        lblMartesDuracionBreak2.TabIndex = 360
        lblMartesDuracionBreak2.Text = "00:00"
        lblMartesDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblLunesDuracionBreak2
        '
        lblLunesDuracionBreak2.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblLunesDuracionBreak2.Location = New Point(238, 51)
        lblLunesDuracionBreak2.Name = "lblLunesDuracionBreak2"
        lblLunesDuracionBreak2.Size = New Size(67, 15)
        lblLunesDuracionBreak2.TabIndex = 359
        lblLunesDuracionBreak2.Text = "00:00"
        lblLunesDuracionBreak2.TextAlign = ContentAlignment.MiddleCenter
        '
        'chkDomingoAplicarBreak2
        '
        chkDomingoAplicarBreak2.AutoSize = True
        chkDomingoAplicarBreak2.Location = New Point(37, 209)
        chkDomingoAplicarBreak2.Name = "chkDomingoAplicarBreak2"
        chkDomingoAplicarBreak2.Size = New Size(15, 14)
        chkDomingoAplicarBreak2.TabIndex = 351
        chkDomingoAplicarBreak2.TabStop = False
        chkDomingoAplicarBreak2.UseVisualStyleBackColor = True
        '
        'chkSabadoAplicarBreak2
        '
        chkSabadoAplicarBreak2.AutoSize = True
        chkSabadoAplicarBreak2.Location = New Point(37, 184)
        chkSabadoAplicarBreak2.Name = "chkSabadoAplicarBreak2"
        chkSabadoAplicarBreak2.Size = New Size(15, 14)
        chkSabadoAplicarBreak2.TabIndex = 348
        chkSabadoAplicarBreak2.TabStop = False
        chkSabadoAplicarBreak2.UseVisualStyleBackColor = True
        '
        'dtpDomingoBreak2Salida
        '
        dtpDomingoBreak2Salida.CustomFormat = "hh:mm tt"
        dtpDomingoBreak2Salida.Enabled = False
        dtpDomingoBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpDomingoBreak2Salida.Location = New Point(156, 206)
        dtpDomingoBreak2Salida.Name = "dtpDomingoBreak2Salida"
        dtpDomingoBreak2Salida.ShowUpDown = True
        dtpDomingoBreak2Salida.Size = New Size(73, 20)
        dtpDomingoBreak2Salida.TabIndex = 84
        dtpDomingoBreak2Salida.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'chkViernesAplicarBreak2
        '
        chkViernesAplicarBreak2.AutoSize = True
        chkViernesAplicarBreak2.Location = New Point(37, 157)
        chkViernesAplicarBreak2.Name = "chkViernesAplicarBreak2"
        chkViernesAplicarBreak2.Size = New Size(15, 14)
        chkViernesAplicarBreak2.TabIndex = 347
        chkViernesAplicarBreak2.TabStop = False
        chkViernesAplicarBreak2.UseVisualStyleBackColor = True
        '
        'chkJuevesAplicarBreak2
        '
        chkJuevesAplicarBreak2.AutoSize = True
        chkJuevesAplicarBreak2.Location = New Point(37, 131)
        chkJuevesAplicarBreak2.Name = "chkJuevesAplicarBreak2"
        chkJuevesAplicarBreak2.Size = New Size(15, 14)
        chkJuevesAplicarBreak2.TabIndex = 345
        chkJuevesAplicarBreak2.TabStop = False
        chkJuevesAplicarBreak2.UseVisualStyleBackColor = True
        '
        'dtpDomingoBreak2Entrada
        '
        dtpDomingoBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpDomingoBreak2Entrada.Enabled = False
        dtpDomingoBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpDomingoBreak2Entrada.Location = New Point(77, 206)
        dtpDomingoBreak2Entrada.Name = "dtpDomingoBreak2Entrada"
        dtpDomingoBreak2Entrada.ShowUpDown = True
        dtpDomingoBreak2Entrada.Size = New Size(73, 20)
        dtpDomingoBreak2Entrada.TabIndex = 83
        dtpDomingoBreak2Entrada.Value = New Date(1900, 1, 7, 0, 0, 0, 0)
        '
        'chkMiercolesAplicarBreak2
        '
        chkMiercolesAplicarBreak2.AutoSize = True
        chkMiercolesAplicarBreak2.Location = New Point(37, 107)
        chkMiercolesAplicarBreak2.Name = "chkMiercolesAplicarBreak2"
        chkMiercolesAplicarBreak2.Size = New Size(15, 14)
        chkMiercolesAplicarBreak2.TabIndex = 343
        chkMiercolesAplicarBreak2.TabStop = False
        chkMiercolesAplicarBreak2.UseVisualStyleBackColor = True
        '
        'dtpLunesBreak2Entrada
        '
        dtpLunesBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpLunesBreak2Entrada.Enabled = False
        dtpLunesBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpLunesBreak2Entrada.Location = New Point(77, 50)
        dtpLunesBreak2Entrada.Name = "dtpLunesBreak2Entrada"
        dtpLunesBreak2Entrada.ShowUpDown = True
        dtpLunesBreak2Entrada.Size = New Size(73, 20)
        dtpLunesBreak2Entrada.TabIndex = 71
        dtpLunesBreak2Entrada.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'chkMartesAplicarBreak2
        '
        chkMartesAplicarBreak2.AutoSize = True
        chkMartesAplicarBreak2.Location = New Point(37, 81)
        chkMartesAplicarBreak2.Name = "chkMartesAplicarBreak2"
        chkMartesAplicarBreak2.Size = New Size(15, 14)
        chkMartesAplicarBreak2.TabIndex = 340
        chkMartesAplicarBreak2.TabStop = False
        chkMartesAplicarBreak2.UseVisualStyleBackColor = True
        '
        'dtpSabadoBreak2Salida
        '
        dtpSabadoBreak2Salida.CustomFormat = "hh:mm tt"
        dtpSabadoBreak2Salida.Enabled = False
        dtpSabadoBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpSabadoBreak2Salida.Location = New Point(156, 180)
        dtpSabadoBreak2Salida.Name = "dtpSabadoBreak2Salida"
        dtpSabadoBreak2Salida.ShowUpDown = True
        dtpSabadoBreak2Salida.Size = New Size(73, 20)
        dtpSabadoBreak2Salida.TabIndex = 82
        dtpSabadoBreak2Salida.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'chkLunesAplicarBreak2
        '
        chkLunesAplicarBreak2.AutoSize = True
        chkLunesAplicarBreak2.Location = New Point(37, 53)
        chkLunesAplicarBreak2.Name = "chkLunesAplicarBreak2"
        chkLunesAplicarBreak2.Size = New Size(15, 14)
        chkLunesAplicarBreak2.TabIndex = 339
        chkLunesAplicarBreak2.TabStop = False
        chkLunesAplicarBreak2.UseVisualStyleBackColor = True
        '
        'dtpLunesBreak2Salida
        '
        dtpLunesBreak2Salida.CustomFormat = "hh:mm tt"
        dtpLunesBreak2Salida.Enabled = False
        dtpLunesBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpLunesBreak2Salida.Location = New Point(156, 50)
        dtpLunesBreak2Salida.Name = "dtpLunesBreak2Salida"
        dtpLunesBreak2Salida.ShowUpDown = True
        dtpLunesBreak2Salida.Size = New Size(73, 20)
        dtpLunesBreak2Salida.TabIndex = 72
        dtpLunesBreak2Salida.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'dtpSabadoBreak2Entrada
        '
        dtpSabadoBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpSabadoBreak2Entrada.Enabled = False
        dtpSabadoBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpSabadoBreak2Entrada.Location = New Point(77, 180)
        dtpSabadoBreak2Entrada.Name = "dtpSabadoBreak2Entrada"
        dtpSabadoBreak2Entrada.ShowUpDown = True
        dtpSabadoBreak2Entrada.Size = New Size(73, 20)
        dtpSabadoBreak2Entrada.TabIndex = 81
        dtpSabadoBreak2Entrada.Value = New Date(1900, 1, 6, 0, 0, 0, 0)
        '
        'dtpMartesBreak2Entrada
        '
        dtpMartesBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpMartesBreak2Entrada.Enabled = False
        dtpMartesBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpMartesBreak2Entrada.Location = New Point(77, 76)
        dtpMartesBreak2Entrada.Name = "dtpMartesBreak2Entrada"
        dtpMartesBreak2Entrada.ShowUpDown = True
        dtpMartesBreak2Entrada.Size = New Size(73, 20)
        dtpMartesBreak2Entrada.TabIndex = 73
        dtpMartesBreak2Entrada.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpViernesBreak2Salida
        '
        dtpViernesBreak2Salida.CustomFormat = "hh:mm tt"
        dtpViernesBreak2Salida.Enabled = False
        dtpViernesBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpViernesBreak2Salida.Location = New Point(156, 154)
        dtpViernesBreak2Salida.Name = "dtpViernesBreak2Salida"
        dtpViernesBreak2Salida.ShowUpDown = True
        dtpViernesBreak2Salida.Size = New Size(73, 20)
        dtpViernesBreak2Salida.TabIndex = 80
        dtpViernesBreak2Salida.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpMartesBreak2Salida
        '
        dtpMartesBreak2Salida.CustomFormat = "hh:mm tt"
        dtpMartesBreak2Salida.Enabled = False
        dtpMartesBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpMartesBreak2Salida.Location = New Point(156, 76)
        dtpMartesBreak2Salida.Name = "dtpMartesBreak2Salida"
        dtpMartesBreak2Salida.ShowUpDown = True
        dtpMartesBreak2Salida.Size = New Size(73, 20)
        dtpMartesBreak2Salida.TabIndex = 74
        dtpMartesBreak2Salida.Value = New Date(1900, 1, 2, 0, 0, 0, 0)
        '
        'dtpViernesBreak2Entrada
        '
        dtpViernesBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpViernesBreak2Entrada.Enabled = False
        dtpViernesBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpViernesBreak2Entrada.Location = New Point(77, 154)
        dtpViernesBreak2Entrada.Name = "dtpViernesBreak2Entrada"
        dtpViernesBreak2Entrada.ShowUpDown = True
        dtpViernesBreak2Entrada.Size = New Size(73, 20)
        dtpViernesBreak2Entrada.TabIndex = 79
        dtpViernesBreak2Entrada.Value = New Date(1900, 1, 5, 0, 0, 0, 0)
        '
        'dtpMiercolesBreak2Entrada
        '
        dtpMiercolesBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpMiercolesBreak2Entrada.Enabled = False
        dtpMiercolesBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpMiercolesBreak2Entrada.Location = New Point(77, 102)
        dtpMiercolesBreak2Entrada.Name = "dtpMiercolesBreak2Entrada"
        dtpMiercolesBreak2Entrada.ShowUpDown = True
        dtpMiercolesBreak2Entrada.Size = New Size(73, 20)
        dtpMiercolesBreak2Entrada.TabIndex = 75
        dtpMiercolesBreak2Entrada.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpJuevesBreak2Salida
        '
        dtpJuevesBreak2Salida.CustomFormat = "hh:mm tt"
        dtpJuevesBreak2Salida.Enabled = False
        dtpJuevesBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpJuevesBreak2Salida.Location = New Point(156, 128)
        dtpJuevesBreak2Salida.Name = "dtpJuevesBreak2Salida"
        dtpJuevesBreak2Salida.ShowUpDown = True
        dtpJuevesBreak2Salida.Size = New Size(73, 20)
        dtpJuevesBreak2Salida.TabIndex = 78
        dtpJuevesBreak2Salida.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'dtpMiercolesBreak2Salida
        '
        dtpMiercolesBreak2Salida.CustomFormat = "hh:mm tt"
        dtpMiercolesBreak2Salida.Enabled = False
        dtpMiercolesBreak2Salida.Format = DateTimePickerFormat.Custom
        dtpMiercolesBreak2Salida.Location = New Point(156, 102)
        dtpMiercolesBreak2Salida.Name = "dtpMiercolesBreak2Salida"
        dtpMiercolesBreak2Salida.ShowUpDown = True
        dtpMiercolesBreak2Salida.Size = New Size(73, 20)
        dtpMiercolesBreak2Salida.TabIndex = 76
        dtpMiercolesBreak2Salida.Value = New Date(1900, 1, 3, 0, 0, 0, 0)
        '
        'dtpJuevesBreak2Entrada
        '
        dtpJuevesBreak2Entrada.CustomFormat = "hh:mm tt"
        dtpJuevesBreak2Entrada.Enabled = False
        dtpJuevesBreak2Entrada.Format = DateTimePickerFormat.Custom
        dtpJuevesBreak2Entrada.Location = New Point(77, 128)
        dtpJuevesBreak2Entrada.Name = "dtpJuevesBreak2Entrada"
        dtpJuevesBreak2Entrada.ShowUpDown = True
        dtpJuevesBreak2Entrada.Size = New Size(73, 20)
        dtpJuevesBreak2Entrada.TabIndex = 77
        dtpJuevesBreak2Entrada.Value = New Date(1900, 1, 4, 0, 0, 0, 0)
        '
        'btnBreak1
        '
        btnBreak1.BackColor = Color.White
        btnBreak1.FlatStyle = FlatStyle.Flat
        btnBreak1.Image = My.Resources.Resources.cup
        btnBreak1.ImageAlign = ContentAlignment.MiddleLeft
        btnBreak1.Location = New Point(467, 35)
        btnBreak1.Name = "btnBreak1"
        btnBreak1.Size = New Size(82, 23)
        btnBreak1.TabIndex = 26
        btnBreak1.Text = "Break 1"
        btnBreak1.TextAlign = ContentAlignment.MiddleRight
        btnBreak1.UseVisualStyleBackColor = False
        '
        'btnBreak2
        '
        btnBreak2.BackColor = Color.White
        btnBreak2.FlatStyle = FlatStyle.Flat
        btnBreak2.Image = My.Resources.Resources.cup
        btnBreak2.ImageAlign = ContentAlignment.MiddleLeft
        btnBreak2.Location = New Point(643, 35)
        btnBreak2.Name = "btnBreak2"
        btnBreak2.Size = New Size(82, 23)
        btnBreak2.TabIndex = 28
        btnBreak2.Text = "Break 2"
        btnBreak2.TextAlign = ContentAlignment.MiddleRight
        btnBreak2.UseVisualStyleBackColor = False
        '
        'btnComida
        '
        btnComida.BackColor = Color.White
        btnComida.FlatStyle = FlatStyle.Flat
        btnComida.Image = My.Resources.Resources.timeline_marker
        btnComida.ImageAlign = ContentAlignment.MiddleLeft
        btnComida.Location = New Point(555, 35)
        btnComida.Name = "btnComida"
        btnComida.Size = New Size(82, 23)
        btnComida.TabIndex = 27
        btnComida.Text = "Comida"
        btnComida.TextAlign = ContentAlignment.MiddleRight
        btnComida.UseVisualStyleBackColor = False
        '
        'lblDomingoDuracionTurno
        '
        lblDomingoDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblDomingoDuracionTurno.Location = New Point(386, 297)
        lblDomingoDuracionTurno.Name = "lblDomingoDuracionTurno"
        lblDomingoDuracionTurno.Size = New Size(67, 15)
        lblDomingoDuracionTurno.TabIndex = 341
        lblDomingoDuracionTurno.Text = "00:00"
        lblDomingoDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblSabadoDuracionTurno
        '
        lblSabadoDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblSabadoDuracionTurno.Location = New Point(386, 268)
        lblSabadoDuracionTurno.Name = "lblSabadoDuracionTurno"
        lblSabadoDuracionTurno.Size = New Size(67, 15)
        lblSabadoDuracionTurno.TabIndex = 340
        lblSabadoDuracionTurno.Text = "00:00"
        lblSabadoDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblViernesDuracionTurno
        '
        lblViernesDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblViernesDuracionTurno.Location = New Point(386, 246)
        lblViernesDuracionTurno.Name = "lblViernesDuracionTurno"
        lblViernesDuracionTurno.Size = New Size(67, 15)
        lblViernesDuracionTurno.TabIndex = 339
        lblViernesDuracionTurno.Text = "00:00"
        lblViernesDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblJuevesDuracionTurno
        '
        lblJuevesDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblJuevesDuracionTurno.Location = New Point(386, 218)
        lblJuevesDuracionTurno.Name = "lblJuevesDuracionTurno"
        lblJuevesDuracionTurno.Size = New Size(67, 15)
        lblJuevesDuracionTurno.TabIndex = 338
        lblJuevesDuracionTurno.Text = "00:00"
        lblJuevesDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMiercolesDuracionTurno
        '
        lblMiercolesDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMiercolesDuracionTurno.Location = New Point(386, 193)
        lblMiercolesDuracionTurno.Name = "lblMiercolesDuracionTurno"
        lblMiercolesDuracionTurno.Size = New Size(67, 15)
        lblMiercolesDuracionTurno.TabIndex = 337
        lblMiercolesDuracionTurno.Text = "00:00"
        lblMiercolesDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblMartesDuracionTurno
        '
        lblMartesDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblMartesDuracionTurno.Location = New Point(386, 165)
        lblMartesDuracionTurno.Name = "lblMartesDuracionTurno"
        lblMartesDuracionTurno.Size = New Size(67, 15)
        lblMartesDuracionTurno.TabIndex = 336
        lblMartesDuracionTurno.Text = "00:00"
        lblMartesDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'lblLunesDuracionTurno
        '
        lblLunesDuracionTurno.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblLunesDuracionTurno.Location = New Point(386, 140)
        lblLunesDuracionTurno.Name = "lblLunesDuracionTurno"
        lblLunesDuracionTurno.Size = New Size(67, 15)
        lblLunesDuracionTurno.TabIndex = 335
        lblLunesDuracionTurno.Text = "00:00"
        lblLunesDuracionTurno.TextAlign = ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Label39.BackColor = Color.LightSteelBlue
        Label39.Location = New Point(386, 107)
        Label39.Name = "Label39"
        Label39.Size = New Size(70, 26)
        Label39.TabIndex = 334
        Label39.Text = "T. I."
        Label39.TextAlign = ContentAlignment.MiddleCenter
        '
        'FrmHorarioNormalNuevo
        '
        AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(851, 371)
        Controls.Add(lblDomingoDuracionTurno)
        Controls.Add(lblSabadoDuracionTurno)
        Controls.Add(lblViernesDuracionTurno)
        Controls.Add(lblJuevesDuracionTurno)
        Controls.Add(lblMiercolesDuracionTurno)
        Controls.Add(lblMartesDuracionTurno)
        Controls.Add(lblLunesDuracionTurno)
        Controls.Add(Label39)
        Controls.Add(btnComida)
        Controls.Add(btnBreak2)
        Controls.Add(btnBreak1)
        Controls.Add(tabControl)
        Controls.Add(chkDomingoTerminaDiaSiguiente)
        Controls.Add(chkSabadoTerminaDiaSiguiente)
        Controls.Add(chkViernesTerminaDiaSiguiente)
        Controls.Add(chkJuevesTerminaDiaSiguiente)
        Controls.Add(chkMiercolesTerminaDiaSiguiente)
        Controls.Add(chkMartesTerminaDiaSiguiente)
        Controls.Add(chkLunesTerminaDiaSiguiente)
        Controls.Add(Label12)
        Controls.Add(chkDomingoDDD)
        Controls.Add(chkSabadoDDD)
        Controls.Add(chkViernesDDD)
        Controls.Add(chkJuevesDDD)
        Controls.Add(chkMiercolesDDD)
        Controls.Add(chkMartesDDD)
        Controls.Add(chkLunesDDD)
        Controls.Add(Label11)
        Controls.Add(dtpDomingoTurnoSalida)
        Controls.Add(dtpDomingoTurnoEntrada)
        Controls.Add(Label10)
        Controls.Add(dtpSabadoTurnoSalida)
        Controls.Add(dtpSabadoTurnoEntrada)
        Controls.Add(Label9)
        Controls.Add(dtpViernesTurnoSalida)
        Controls.Add(dtpViernesTurnoEntrada)
        Controls.Add(Label8)
        Controls.Add(dtpJuevesTurnoSalida)
        Controls.Add(dtpJuevesTurnoEntrada)
        Controls.Add(Label7)
        Controls.Add(dtpMiercolesTurnoSalida)
        Controls.Add(dtpMiercolesTurnoEntrada)
        Controls.Add(Label6)
        Controls.Add(dtpMartesTurnoSalida)
        Controls.Add(dtpMartesTurnoEntrada)
        Controls.Add(Label5)
        Controls.Add(dtpLunesTurnoSalida)
        Controls.Add(Label4)
        Controls.Add(Label3)
        Controls.Add(dtpLunesTurnoEntrada)
        Controls.Add(Label2)
        Controls.Add(LblStatusHorarioMaestroPic)
        Controls.Add(LblStatusHorarioMaestro)
        Controls.Add(txtHorario)
        Controls.Add(Label1)
        Controls.Add(StatusStrip1)
        Controls.Add(ToolStrip1)
        ForeColor = Color.Black
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "FrmHorarioNormalNuevo"
        ShowIcon = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Nuevo Horario"
        ToolStrip1.ResumeLayout(False)
        ToolStrip1.PerformLayout()
        StatusStrip1.ResumeLayout(False)
        StatusStrip1.PerformLayout()
        tabControl.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        pnlBreak1.ResumeLayout(False)
        pnlBreak1.PerformLayout()
        TabPage1.ResumeLayout(False)
        pnlComida.ResumeLayout(False)
        pnlComida.PerformLayout()
        TabPage3.ResumeLayout(False)
        pnlBreak2.ResumeLayout(False)
        pnlBreak2.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
End Namespace
