Namespace TalviVan
Partial Class FrmHorarioAbierto
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tsMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.gbDuracion = New System.Windows.Forms.GroupBox()
        Me.nupMinutosDescansoDiario = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasDescansoDiario = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.llbDuracion = New System.Windows.Forms.LinkLabel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.nupHorasLunes = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosDomingo = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasMartes = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosSabado = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasMiercoles = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosViernes = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasJueves = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosJueves = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasViernes = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosMiercoles = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasSabado = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosMartes = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasDomingo = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosLunes = New System.Windows.Forms.NumericUpDown()
        Me.tcConfiguraciones = New System.Windows.Forms.TabControl()
        Me.tpOpcionesGenerales = New System.Windows.Forms.TabPage()
        Me.llbDiaCorte = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDiaCorte = New System.Windows.Forms.ComboBox()
        Me.llbRetardo = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nupRetardoMinimo = New System.Windows.Forms.NumericUpDown()
        Me.chkAplicarRetardo = New System.Windows.Forms.CheckBox()
        Me.llbTiempoDescansoIncluído = New System.Windows.Forms.LinkLabel()
        Me.chkTiempoDescansoIncluido = New System.Windows.Forms.CheckBox()
        Me.llbGenerarAsistenciaAutom = New System.Windows.Forms.LinkLabel()
        Me.nupDescansosSemana = New System.Windows.Forms.NumericUpDown()
        Me.llbGeneraIncidenciaHTR = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkIncidenciaHoras = New System.Windows.Forms.CheckBox()
        Me.llbDiasDescanso = New System.Windows.Forms.LinkLabel()
        Me.chkAsistenciaAuto = New System.Windows.Forms.CheckBox()
        Me.tpTiempoExtra = New System.Windows.Forms.TabPage()
        Me.gbTurnoDoble = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.llbTurnoDoble = New System.Windows.Forms.LinkLabel()
        Me.chkAplicarTurnoDoble = New System.Windows.Forms.CheckBox()
        Me.nupHorasTurnoDoble = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosTurnoDoble = New System.Windows.Forms.NumericUpDown()
        Me.gbHorasExtra = New System.Windows.Forms.GroupBox()
        Me.nupMinutosLaborados = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasLaboradas = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.llbOpcionesAvanzadas = New System.Windows.Forms.LinkLabel()
        Me.nupHorasTiempoExtraMaximoSemana = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosTiempoExtraMaximoSemana = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.nupMinutosTiempoExtraMinimo = New System.Windows.Forms.NumericUpDown()
        Me.nupHorasTiempoExtraMinimo = New System.Windows.Forms.NumericUpDown()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.llbHorasExtra = New System.Windows.Forms.LinkLabel()
        Me.chkAplicarHorasExtra = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.nupHorasTiempoExtraMaximoDia = New System.Windows.Forms.NumericUpDown()
        Me.nupMinutosTiempoExtraMaximoDia = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.lblBETA = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblTXTID = New System.Windows.Forms.Label()
        Me.tsMenu.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.gbDuracion.SuspendLayout()
        CType(Me.nupMinutosDescansoDiario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasDescansoDiario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasLunes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosDomingo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasMartes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosSabado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasMiercoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosViernes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasJueves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosJueves, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasViernes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosMiercoles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasSabado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosMartes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasDomingo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosLunes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcConfiguraciones.SuspendLayout()
        Me.tpOpcionesGenerales.SuspendLayout()
        CType(Me.nupRetardoMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupDescansosSemana, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpTiempoExtra.SuspendLayout()
        Me.gbTurnoDoble.SuspendLayout()
        CType(Me.nupHorasTurnoDoble, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosTurnoDoble, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHorasExtra.SuspendLayout()
        CType(Me.nupMinutosLaborados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasLaboradas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasTiempoExtraMaximoSemana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosTiempoExtraMaximoSemana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosTiempoExtraMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasTiempoExtraMinimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupHorasTiempoExtraMaximoDia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupMinutosTiempoExtraMaximoDia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsMenu
        '
        Me.tsMenu.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator3})
        Me.tsMenu.Location = New System.Drawing.Point(0, 0)
        Me.tsMenu.Name = "tsMenu"
        Me.tsMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsMenu.Size = New System.Drawing.Size(705, 27)
        Me.tsMenu.TabIndex = 0
        Me.tsMenu.Text = "ToolStrip1"
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(66, 24)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(77, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(65, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 412)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(705, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel1.Text = "..."
        '
        'txtNombre
        '
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(80, 37)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(239, 20)
        Me.txtNombre.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(27, 40)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(47, 13)
        Me.Label55.TabIndex = 48
        Me.Label55.Text = "Nombre:"
        '
        'gbDuracion
        '
        Me.gbDuracion.Controls.Add(Me.nupMinutosDescansoDiario)
        Me.gbDuracion.Controls.Add(Me.nupHorasDescansoDiario)
        Me.gbDuracion.Controls.Add(Me.Label1)
        Me.gbDuracion.Controls.Add(Me.Label26)
        Me.gbDuracion.Controls.Add(Me.Label27)
        Me.gbDuracion.Controls.Add(Me.llbDuracion)
        Me.gbDuracion.Controls.Add(Me.Label28)
        Me.gbDuracion.Controls.Add(Me.Label29)
        Me.gbDuracion.Controls.Add(Me.Label30)
        Me.gbDuracion.Controls.Add(Me.Label31)
        Me.gbDuracion.Controls.Add(Me.Label32)
        Me.gbDuracion.Controls.Add(Me.Label33)
        Me.gbDuracion.Controls.Add(Me.Label34)
        Me.gbDuracion.Controls.Add(Me.Label35)
        Me.gbDuracion.Controls.Add(Me.nupHorasLunes)
        Me.gbDuracion.Controls.Add(Me.nupMinutosDomingo)
        Me.gbDuracion.Controls.Add(Me.nupHorasMartes)
        Me.gbDuracion.Controls.Add(Me.nupMinutosSabado)
        Me.gbDuracion.Controls.Add(Me.nupHorasMiercoles)
        Me.gbDuracion.Controls.Add(Me.nupMinutosViernes)
        Me.gbDuracion.Controls.Add(Me.nupHorasJueves)
        Me.gbDuracion.Controls.Add(Me.nupMinutosJueves)
        Me.gbDuracion.Controls.Add(Me.nupHorasViernes)
        Me.gbDuracion.Controls.Add(Me.nupMinutosMiercoles)
        Me.gbDuracion.Controls.Add(Me.nupHorasSabado)
        Me.gbDuracion.Controls.Add(Me.nupMinutosMartes)
        Me.gbDuracion.Controls.Add(Me.nupHorasDomingo)
        Me.gbDuracion.Controls.Add(Me.nupMinutosLunes)
        Me.gbDuracion.Location = New System.Drawing.Point(12, 68)
        Me.gbDuracion.Name = "gbDuracion"
        Me.gbDuracion.Size = New System.Drawing.Size(252, 332)
        Me.gbDuracion.TabIndex = 55
        Me.gbDuracion.TabStop = False
        Me.gbDuracion.Text = "Duración de Jornada Laboral"
        '
        'nupMinutosDescansoDiario
        '
        Me.nupMinutosDescansoDiario.Location = New System.Drawing.Point(180, 286)
        Me.nupMinutosDescansoDiario.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosDescansoDiario.Name = "nupMinutosDescansoDiario"
        Me.nupMinutosDescansoDiario.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosDescansoDiario.TabIndex = 17
        Me.nupMinutosDescansoDiario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasDescansoDiario
        '
        Me.nupHorasDescansoDiario.Location = New System.Drawing.Point(93, 286)
        Me.nupHorasDescansoDiario.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasDescansoDiario.Name = "nupHorasDescansoDiario"
        Me.nupHorasDescansoDiario.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasDescansoDiario.TabIndex = 16
        Me.nupHorasDescansoDiario.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(23, 288)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 28)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Descanso Diario"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(180, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 15)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "Minutos"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(90, 81)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "Horas"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llbDuracion
        '
        Me.llbDuracion.AutoSize = True
        Me.llbDuracion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbDuracion.Location = New System.Drawing.Point(158, 58)
        Me.llbDuracion.Name = "llbDuracion"
        Me.llbDuracion.Size = New System.Drawing.Size(74, 12)
        Me.llbDuracion.TabIndex = 51
        Me.llbDuracion.TabStop = True
        Me.llbDuracion.Text = "Configuración"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(23, 106)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Lunes"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(-3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(255, 38)
        Me.Label29.TabIndex = 16
        Me.Label29.Text = "Marcar esta opción para habilitar las configuraciones a partir de un determinado " &
    "Dia."
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(23, 132)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(39, 13)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "Martes"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(23, 158)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(52, 13)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Miércoles"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(23, 184)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Jueves"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(23, 210)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(42, 13)
        Me.Label33.TabIndex = 6
        Me.Label33.Text = "Viernes"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(23, 236)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(44, 13)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Sábado"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(23, 262)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "Domingo"
        '
        'nupHorasLunes
        '
        Me.nupHorasLunes.Location = New System.Drawing.Point(93, 104)
        Me.nupHorasLunes.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasLunes.Name = "nupHorasLunes"
        Me.nupHorasLunes.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasLunes.TabIndex = 2
        Me.nupHorasLunes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosDomingo
        '
        Me.nupMinutosDomingo.Location = New System.Drawing.Point(180, 260)
        Me.nupMinutosDomingo.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosDomingo.Name = "nupMinutosDomingo"
        Me.nupMinutosDomingo.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosDomingo.TabIndex = 15
        Me.nupMinutosDomingo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasMartes
        '
        Me.nupHorasMartes.Location = New System.Drawing.Point(93, 130)
        Me.nupHorasMartes.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasMartes.Name = "nupHorasMartes"
        Me.nupHorasMartes.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasMartes.TabIndex = 4
        Me.nupHorasMartes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosSabado
        '
        Me.nupMinutosSabado.Location = New System.Drawing.Point(180, 234)
        Me.nupMinutosSabado.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosSabado.Name = "nupMinutosSabado"
        Me.nupMinutosSabado.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosSabado.TabIndex = 13
        Me.nupMinutosSabado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasMiercoles
        '
        Me.nupHorasMiercoles.Location = New System.Drawing.Point(93, 156)
        Me.nupHorasMiercoles.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasMiercoles.Name = "nupHorasMiercoles"
        Me.nupHorasMiercoles.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasMiercoles.TabIndex = 6
        Me.nupHorasMiercoles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosViernes
        '
        Me.nupMinutosViernes.Location = New System.Drawing.Point(180, 208)
        Me.nupMinutosViernes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosViernes.Name = "nupMinutosViernes"
        Me.nupMinutosViernes.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosViernes.TabIndex = 11
        Me.nupMinutosViernes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasJueves
        '
        Me.nupHorasJueves.Location = New System.Drawing.Point(93, 182)
        Me.nupHorasJueves.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasJueves.Name = "nupHorasJueves"
        Me.nupHorasJueves.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasJueves.TabIndex = 8
        Me.nupHorasJueves.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosJueves
        '
        Me.nupMinutosJueves.Location = New System.Drawing.Point(180, 182)
        Me.nupMinutosJueves.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosJueves.Name = "nupMinutosJueves"
        Me.nupMinutosJueves.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosJueves.TabIndex = 9
        Me.nupMinutosJueves.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasViernes
        '
        Me.nupHorasViernes.Location = New System.Drawing.Point(93, 208)
        Me.nupHorasViernes.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasViernes.Name = "nupHorasViernes"
        Me.nupHorasViernes.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasViernes.TabIndex = 10
        Me.nupHorasViernes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosMiercoles
        '
        Me.nupMinutosMiercoles.Location = New System.Drawing.Point(180, 156)
        Me.nupMinutosMiercoles.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosMiercoles.Name = "nupMinutosMiercoles"
        Me.nupMinutosMiercoles.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosMiercoles.TabIndex = 7
        Me.nupMinutosMiercoles.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasSabado
        '
        Me.nupHorasSabado.Location = New System.Drawing.Point(93, 234)
        Me.nupHorasSabado.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasSabado.Name = "nupHorasSabado"
        Me.nupHorasSabado.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasSabado.TabIndex = 12
        Me.nupHorasSabado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosMartes
        '
        Me.nupMinutosMartes.Location = New System.Drawing.Point(180, 130)
        Me.nupMinutosMartes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosMartes.Name = "nupMinutosMartes"
        Me.nupMinutosMartes.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosMartes.TabIndex = 5
        Me.nupMinutosMartes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasDomingo
        '
        Me.nupHorasDomingo.Location = New System.Drawing.Point(93, 260)
        Me.nupHorasDomingo.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasDomingo.Name = "nupHorasDomingo"
        Me.nupHorasDomingo.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasDomingo.TabIndex = 14
        Me.nupHorasDomingo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosLunes
        '
        Me.nupMinutosLunes.Location = New System.Drawing.Point(180, 104)
        Me.nupMinutosLunes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosLunes.Name = "nupMinutosLunes"
        Me.nupMinutosLunes.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosLunes.TabIndex = 3
        Me.nupMinutosLunes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tcConfiguraciones
        '
        Me.tcConfiguraciones.Controls.Add(Me.tpOpcionesGenerales)
        Me.tcConfiguraciones.Controls.Add(Me.tpTiempoExtra)
        Me.tcConfiguraciones.Location = New System.Drawing.Point(270, 68)
        Me.tcConfiguraciones.Name = "tcConfiguraciones"
        Me.tcConfiguraciones.SelectedIndex = 0
        Me.tcConfiguraciones.Size = New System.Drawing.Size(427, 332)
        Me.tcConfiguraciones.TabIndex = 60
        '
        'tpOpcionesGenerales
        '
        Me.tpOpcionesGenerales.Controls.Add(Me.llbDiaCorte)
        Me.tpOpcionesGenerales.Controls.Add(Me.Label3)
        Me.tpOpcionesGenerales.Controls.Add(Me.cmbDiaCorte)
        Me.tpOpcionesGenerales.Controls.Add(Me.llbRetardo)
        Me.tpOpcionesGenerales.Controls.Add(Me.Label2)
        Me.tpOpcionesGenerales.Controls.Add(Me.nupRetardoMinimo)
        Me.tpOpcionesGenerales.Controls.Add(Me.chkAplicarRetardo)
        Me.tpOpcionesGenerales.Controls.Add(Me.llbTiempoDescansoIncluído)
        Me.tpOpcionesGenerales.Controls.Add(Me.chkTiempoDescansoIncluido)
        Me.tpOpcionesGenerales.Controls.Add(Me.llbGenerarAsistenciaAutom)
        Me.tpOpcionesGenerales.Controls.Add(Me.nupDescansosSemana)
        Me.tpOpcionesGenerales.Controls.Add(Me.llbGeneraIncidenciaHTR)
        Me.tpOpcionesGenerales.Controls.Add(Me.Label16)
        Me.tpOpcionesGenerales.Controls.Add(Me.chkIncidenciaHoras)
        Me.tpOpcionesGenerales.Controls.Add(Me.llbDiasDescanso)
        Me.tpOpcionesGenerales.Controls.Add(Me.chkAsistenciaAuto)
        Me.tpOpcionesGenerales.Location = New System.Drawing.Point(4, 22)
        Me.tpOpcionesGenerales.Name = "tpOpcionesGenerales"
        Me.tpOpcionesGenerales.Size = New System.Drawing.Size(419, 306)
        Me.tpOpcionesGenerales.TabIndex = 2
        Me.tpOpcionesGenerales.Text = "Opciones Generales"
        Me.tpOpcionesGenerales.UseVisualStyleBackColor = True
        '
        'llbDiaCorte
        '
        Me.llbDiaCorte.AutoSize = True
        Me.llbDiaCorte.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbDiaCorte.Location = New System.Drawing.Point(303, 275)
        Me.llbDiaCorte.Name = "llbDiaCorte"
        Me.llbDiaCorte.Size = New System.Drawing.Size(74, 12)
        Me.llbDiaCorte.TabIndex = 76
        Me.llbDiaCorte.TabStop = True
        Me.llbDiaCorte.Text = "Configuración"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(69, 252)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Día de corte de la semana"
        '
        'cmbDiaCorte
        '
        Me.cmbDiaCorte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaCorte.FormattingEnabled = True
        Me.cmbDiaCorte.Items.AddRange(New Object() {"Lunes", "Martes", "Miércoles", "Jueves", "Viernes", "Sábado", "Domingo"})
        Me.cmbDiaCorte.Location = New System.Drawing.Point(211, 249)
        Me.cmbDiaCorte.Name = "cmbDiaCorte"
        Me.cmbDiaCorte.Size = New System.Drawing.Size(139, 21)
        Me.cmbDiaCorte.TabIndex = 74
        '
        'llbRetardo
        '
        Me.llbRetardo.AutoSize = True
        Me.llbRetardo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbRetardo.Location = New System.Drawing.Point(304, 91)
        Me.llbRetardo.Name = "llbRetardo"
        Me.llbRetardo.Size = New System.Drawing.Size(74, 12)
        Me.llbRetardo.TabIndex = 73
        Me.llbRetardo.TabStop = True
        Me.llbRetardo.Text = "Configuración"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(303, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "minutos"
        '
        'nupRetardoMinimo
        '
        Me.nupRetardoMinimo.Location = New System.Drawing.Point(253, 65)
        Me.nupRetardoMinimo.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.nupRetardoMinimo.Name = "nupRetardoMinimo"
        Me.nupRetardoMinimo.Size = New System.Drawing.Size(44, 20)
        Me.nupRetardoMinimo.TabIndex = 71
        Me.nupRetardoMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkAplicarRetardo
        '
        Me.chkAplicarRetardo.AutoSize = True
        Me.chkAplicarRetardo.Location = New System.Drawing.Point(52, 68)
        Me.chkAplicarRetardo.Name = "chkAplicarRetardo"
        Me.chkAplicarRetardo.Size = New System.Drawing.Size(207, 17)
        Me.chkAplicarRetardo.TabIndex = 70
        Me.chkAplicarRetardo.Text = "Retardos a partir de                                :"
        Me.chkAplicarRetardo.UseVisualStyleBackColor = True
        '
        'llbTiempoDescansoIncluído
        '
        Me.llbTiempoDescansoIncluído.AutoSize = True
        Me.llbTiempoDescansoIncluído.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbTiempoDescansoIncluído.Location = New System.Drawing.Point(304, 169)
        Me.llbTiempoDescansoIncluído.Name = "llbTiempoDescansoIncluído"
        Me.llbTiempoDescansoIncluído.Size = New System.Drawing.Size(74, 12)
        Me.llbTiempoDescansoIncluído.TabIndex = 69
        Me.llbTiempoDescansoIncluído.TabStop = True
        Me.llbTiempoDescansoIncluído.Text = "Configuración"
        '
        'chkTiempoDescansoIncluido
        '
        Me.chkTiempoDescansoIncluido.AutoSize = True
        Me.chkTiempoDescansoIncluido.Location = New System.Drawing.Point(52, 149)
        Me.chkTiempoDescansoIncluido.Name = "chkTiempoDescansoIncluido"
        Me.chkTiempoDescansoIncluido.Size = New System.Drawing.Size(311, 17)
        Me.chkTiempoDescansoIncluido.TabIndex = 64
        Me.chkTiempoDescansoIncluido.Text = "Los retardos/salidas anticipadas abarca el descanso (almuerzo)"
        Me.chkTiempoDescansoIncluido.UseVisualStyleBackColor = True
        '
        'llbGenerarAsistenciaAutom
        '
        Me.llbGenerarAsistenciaAutom.AutoSize = True
        Me.llbGenerarAsistenciaAutom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbGenerarAsistenciaAutom.Location = New System.Drawing.Point(303, 126)
        Me.llbGenerarAsistenciaAutom.Name = "llbGenerarAsistenciaAutom"
        Me.llbGenerarAsistenciaAutom.Size = New System.Drawing.Size(74, 12)
        Me.llbGenerarAsistenciaAutom.TabIndex = 68
        Me.llbGenerarAsistenciaAutom.TabStop = True
        Me.llbGenerarAsistenciaAutom.Text = "Configuración"
        '
        'nupDescansosSemana
        '
        Me.nupDescansosSemana.Location = New System.Drawing.Point(277, 203)
        Me.nupDescansosSemana.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.nupDescansosSemana.Name = "nupDescansosSemana"
        Me.nupDescansosSemana.Size = New System.Drawing.Size(49, 20)
        Me.nupDescansosSemana.TabIndex = 61
        Me.nupDescansosSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'llbGeneraIncidenciaHTR
        '
        Me.llbGeneraIncidenciaHTR.AutoSize = True
        Me.llbGeneraIncidenciaHTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbGeneraIncidenciaHTR.Location = New System.Drawing.Point(304, 38)
        Me.llbGeneraIncidenciaHTR.Name = "llbGeneraIncidenciaHTR"
        Me.llbGeneraIncidenciaHTR.Size = New System.Drawing.Size(74, 12)
        Me.llbGeneraIncidenciaHTR.TabIndex = 67
        Me.llbGeneraIncidenciaHTR.TabStop = True
        Me.llbGeneraIncidenciaHTR.Text = "Configuración"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(69, 205)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(202, 13)
        Me.Label16.TabIndex = 65
        Me.Label16.Text = "No. de dias de descanso por semana:"
        '
        'chkIncidenciaHoras
        '
        Me.chkIncidenciaHoras.AutoSize = True
        Me.chkIncidenciaHoras.Checked = True
        Me.chkIncidenciaHoras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncidenciaHoras.Location = New System.Drawing.Point(52, 20)
        Me.chkIncidenciaHoras.Name = "chkIncidenciaHoras"
        Me.chkIncidenciaHoras.Size = New System.Drawing.Size(289, 17)
        Me.chkIncidenciaHoras.TabIndex = 62
        Me.chkIncidenciaHoras.Text = "Generar incidencias de HT (Horas de tolerancia acumuladas)"
        Me.chkIncidenciaHoras.UseVisualStyleBackColor = True
        '
        'llbDiasDescanso
        '
        Me.llbDiasDescanso.AutoSize = True
        Me.llbDiasDescanso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbDiasDescanso.Location = New System.Drawing.Point(303, 230)
        Me.llbDiasDescanso.Name = "llbDiasDescanso"
        Me.llbDiasDescanso.Size = New System.Drawing.Size(74, 12)
        Me.llbDiasDescanso.TabIndex = 66
        Me.llbDiasDescanso.TabStop = True
        Me.llbDiasDescanso.Text = "Configuración"
        '
        'chkAsistenciaAuto
        '
        Me.chkAsistenciaAuto.AutoSize = True
        Me.chkAsistenciaAuto.Location = New System.Drawing.Point(52, 108)
        Me.chkAsistenciaAuto.Name = "chkAsistenciaAuto"
        Me.chkAsistenciaAuto.Size = New System.Drawing.Size(169, 17)
        Me.chkAsistenciaAuto.TabIndex = 63
        Me.chkAsistenciaAuto.Text = "Generar registro de entrada"
        Me.chkAsistenciaAuto.UseVisualStyleBackColor = True
        '
        'tpTiempoExtra
        '
        Me.tpTiempoExtra.Controls.Add(Me.gbTurnoDoble)
        Me.tpTiempoExtra.Controls.Add(Me.gbHorasExtra)
        Me.tpTiempoExtra.Location = New System.Drawing.Point(4, 22)
        Me.tpTiempoExtra.Name = "tpTiempoExtra"
        Me.tpTiempoExtra.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.tpTiempoExtra.Size = New System.Drawing.Size(419, 306)
        Me.tpTiempoExtra.TabIndex = 0
        Me.tpTiempoExtra.Text = "Horas Extra"
        Me.tpTiempoExtra.UseVisualStyleBackColor = True
        '
        'gbTurnoDoble
        '
        Me.gbTurnoDoble.Controls.Add(Me.Label18)
        Me.gbTurnoDoble.Controls.Add(Me.llbTurnoDoble)
        Me.gbTurnoDoble.Controls.Add(Me.chkAplicarTurnoDoble)
        Me.gbTurnoDoble.Controls.Add(Me.nupHorasTurnoDoble)
        Me.gbTurnoDoble.Controls.Add(Me.nupMinutosTurnoDoble)
        Me.gbTurnoDoble.Location = New System.Drawing.Point(12, 198)
        Me.gbTurnoDoble.Name = "gbTurnoDoble"
        Me.gbTurnoDoble.Size = New System.Drawing.Size(394, 95)
        Me.gbTurnoDoble.TabIndex = 58
        Me.gbTurnoDoble.TabStop = False
        Me.gbTurnoDoble.Text = "Turno Doble"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(33, 59)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 13)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Considerar turno doble a las"
        '
        'llbTurnoDoble
        '
        Me.llbTurnoDoble.AutoSize = True
        Me.llbTurnoDoble.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbTurnoDoble.Location = New System.Drawing.Point(288, 30)
        Me.llbTurnoDoble.Name = "llbTurnoDoble"
        Me.llbTurnoDoble.Size = New System.Drawing.Size(74, 12)
        Me.llbTurnoDoble.TabIndex = 53
        Me.llbTurnoDoble.TabStop = True
        Me.llbTurnoDoble.Text = "Configuración"
        '
        'chkAplicarTurnoDoble
        '
        Me.chkAplicarTurnoDoble.BackColor = System.Drawing.Color.White
        Me.chkAplicarTurnoDoble.Location = New System.Drawing.Point(15, 28)
        Me.chkAplicarTurnoDoble.Name = "chkAplicarTurnoDoble"
        Me.chkAplicarTurnoDoble.Size = New System.Drawing.Size(153, 19)
        Me.chkAplicarTurnoDoble.TabIndex = 25
        Me.chkAplicarTurnoDoble.Text = "Activar el Turno Doble"
        Me.chkAplicarTurnoDoble.UseVisualStyleBackColor = False
        '
        'nupHorasTurnoDoble
        '
        Me.nupHorasTurnoDoble.Enabled = False
        Me.nupHorasTurnoDoble.Location = New System.Drawing.Point(229, 57)
        Me.nupHorasTurnoDoble.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasTurnoDoble.Name = "nupHorasTurnoDoble"
        Me.nupHorasTurnoDoble.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasTurnoDoble.TabIndex = 26
        Me.nupHorasTurnoDoble.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosTurnoDoble
        '
        Me.nupMinutosTurnoDoble.Enabled = False
        Me.nupMinutosTurnoDoble.Location = New System.Drawing.Point(313, 57)
        Me.nupMinutosTurnoDoble.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosTurnoDoble.Name = "nupMinutosTurnoDoble"
        Me.nupMinutosTurnoDoble.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosTurnoDoble.TabIndex = 27
        Me.nupMinutosTurnoDoble.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gbHorasExtra
        '
        Me.gbHorasExtra.Controls.Add(Me.nupMinutosLaborados)
        Me.gbHorasExtra.Controls.Add(Me.nupHorasLaboradas)
        Me.gbHorasExtra.Controls.Add(Me.Label4)
        Me.gbHorasExtra.Controls.Add(Me.llbOpcionesAvanzadas)
        Me.gbHorasExtra.Controls.Add(Me.nupHorasTiempoExtraMaximoSemana)
        Me.gbHorasExtra.Controls.Add(Me.nupMinutosTiempoExtraMaximoSemana)
        Me.gbHorasExtra.Controls.Add(Me.Label13)
        Me.gbHorasExtra.Controls.Add(Me.nupMinutosTiempoExtraMinimo)
        Me.gbHorasExtra.Controls.Add(Me.nupHorasTiempoExtraMinimo)
        Me.gbHorasExtra.Controls.Add(Me.Label36)
        Me.gbHorasExtra.Controls.Add(Me.llbHorasExtra)
        Me.gbHorasExtra.Controls.Add(Me.chkAplicarHorasExtra)
        Me.gbHorasExtra.Controls.Add(Me.Label22)
        Me.gbHorasExtra.Controls.Add(Me.nupHorasTiempoExtraMaximoDia)
        Me.gbHorasExtra.Controls.Add(Me.nupMinutosTiempoExtraMaximoDia)
        Me.gbHorasExtra.Controls.Add(Me.Label25)
        Me.gbHorasExtra.Controls.Add(Me.Label54)
        Me.gbHorasExtra.Location = New System.Drawing.Point(12, 5)
        Me.gbHorasExtra.Name = "gbHorasExtra"
        Me.gbHorasExtra.Size = New System.Drawing.Size(394, 187)
        Me.gbHorasExtra.TabIndex = 57
        Me.gbHorasExtra.TabStop = False
        Me.gbHorasExtra.Text = "Tiempo extra"
        '
        'nupMinutosLaborados
        '
        Me.nupMinutosLaborados.Enabled = False
        Me.nupMinutosLaborados.Location = New System.Drawing.Point(119, 155)
        Me.nupMinutosLaborados.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosLaborados.Name = "nupMinutosLaborados"
        Me.nupMinutosLaborados.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosLaborados.TabIndex = 61
        Me.nupMinutosLaborados.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nupMinutosLaborados.Visible = False
        '
        'nupHorasLaboradas
        '
        Me.nupHorasLaboradas.Enabled = False
        Me.nupHorasLaboradas.Location = New System.Drawing.Point(36, 153)
        Me.nupHorasLaboradas.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasLaboradas.Name = "nupHorasLaboradas"
        Me.nupHorasLaboradas.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasLaboradas.TabIndex = 60
        Me.nupHorasLaboradas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nupHorasLaboradas.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 155)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Tiempo extra para horas laboradas "
        Me.Label4.Visible = False
        '
        'llbOpcionesAvanzadas
        '
        Me.llbOpcionesAvanzadas.AutoSize = True
        Me.llbOpcionesAvanzadas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbOpcionesAvanzadas.Location = New System.Drawing.Point(288, 156)
        Me.llbOpcionesAvanzadas.Name = "llbOpcionesAvanzadas"
        Me.llbOpcionesAvanzadas.Size = New System.Drawing.Size(92, 12)
        Me.llbOpcionesAvanzadas.TabIndex = 59
        Me.llbOpcionesAvanzadas.TabStop = True
        Me.llbOpcionesAvanzadas.Text = "Opciones Avanzadas"
        '
        'nupHorasTiempoExtraMaximoSemana
        '
        Me.nupHorasTiempoExtraMaximoSemana.Enabled = False
        Me.nupHorasTiempoExtraMaximoSemana.Location = New System.Drawing.Point(229, 128)
        Me.nupHorasTiempoExtraMaximoSemana.Maximum = New Decimal(New Integer() {48, 0, 0, 0})
        Me.nupHorasTiempoExtraMaximoSemana.Name = "nupHorasTiempoExtraMaximoSemana"
        Me.nupHorasTiempoExtraMaximoSemana.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasTiempoExtraMaximoSemana.TabIndex = 23
        Me.nupHorasTiempoExtraMaximoSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosTiempoExtraMaximoSemana
        '
        Me.nupMinutosTiempoExtraMaximoSemana.Enabled = False
        Me.nupMinutosTiempoExtraMaximoSemana.Location = New System.Drawing.Point(313, 128)
        Me.nupMinutosTiempoExtraMaximoSemana.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosTiempoExtraMaximoSemana.Name = "nupMinutosTiempoExtraMaximoSemana"
        Me.nupMinutosTiempoExtraMaximoSemana.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosTiempoExtraMaximoSemana.TabIndex = 24
        Me.nupMinutosTiempoExtraMaximoSemana.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(33, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(171, 13)
        Me.Label13.TabIndex = 55
        Me.Label13.Text = "Tiempo extra maximo por semana"
        '
        'nupMinutosTiempoExtraMinimo
        '
        Me.nupMinutosTiempoExtraMinimo.Enabled = False
        Me.nupMinutosTiempoExtraMinimo.Location = New System.Drawing.Point(313, 76)
        Me.nupMinutosTiempoExtraMinimo.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosTiempoExtraMinimo.Name = "nupMinutosTiempoExtraMinimo"
        Me.nupMinutosTiempoExtraMinimo.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosTiempoExtraMinimo.TabIndex = 20
        Me.nupMinutosTiempoExtraMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupHorasTiempoExtraMinimo
        '
        Me.nupHorasTiempoExtraMinimo.Enabled = False
        Me.nupHorasTiempoExtraMinimo.Location = New System.Drawing.Point(229, 76)
        Me.nupHorasTiempoExtraMinimo.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasTiempoExtraMinimo.Name = "nupHorasTiempoExtraMinimo"
        Me.nupHorasTiempoExtraMinimo.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasTiempoExtraMinimo.TabIndex = 19
        Me.nupHorasTiempoExtraMinimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(33, 104)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(150, 13)
        Me.Label36.TabIndex = 53
        Me.Label36.Text = "Tiempo extra maximo por dia"
        '
        'llbHorasExtra
        '
        Me.llbHorasExtra.AutoSize = True
        Me.llbHorasExtra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World, CType(0, Byte))
        Me.llbHorasExtra.Location = New System.Drawing.Point(288, 30)
        Me.llbHorasExtra.Name = "llbHorasExtra"
        Me.llbHorasExtra.Size = New System.Drawing.Size(74, 12)
        Me.llbHorasExtra.TabIndex = 52
        Me.llbHorasExtra.TabStop = True
        Me.llbHorasExtra.Text = "Configuración"
        '
        'chkAplicarHorasExtra
        '
        Me.chkAplicarHorasExtra.BackColor = System.Drawing.Color.White
        Me.chkAplicarHorasExtra.Location = New System.Drawing.Point(15, 26)
        Me.chkAplicarHorasExtra.Name = "chkAplicarHorasExtra"
        Me.chkAplicarHorasExtra.Size = New System.Drawing.Size(267, 19)
        Me.chkAplicarHorasExtra.TabIndex = 18
        Me.chkAplicarHorasExtra.Text = "Activar tiempo extra"
        Me.chkAplicarHorasExtra.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(313, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(52, 15)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "Minutos"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nupHorasTiempoExtraMaximoDia
        '
        Me.nupHorasTiempoExtraMaximoDia.Enabled = False
        Me.nupHorasTiempoExtraMaximoDia.Location = New System.Drawing.Point(229, 102)
        Me.nupHorasTiempoExtraMaximoDia.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.nupHorasTiempoExtraMaximoDia.Name = "nupHorasTiempoExtraMaximoDia"
        Me.nupHorasTiempoExtraMaximoDia.Size = New System.Drawing.Size(49, 20)
        Me.nupHorasTiempoExtraMaximoDia.TabIndex = 21
        Me.nupHorasTiempoExtraMaximoDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nupMinutosTiempoExtraMaximoDia
        '
        Me.nupMinutosTiempoExtraMaximoDia.Enabled = False
        Me.nupMinutosTiempoExtraMaximoDia.Location = New System.Drawing.Point(313, 102)
        Me.nupMinutosTiempoExtraMaximoDia.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nupMinutosTiempoExtraMaximoDia.Name = "nupMinutosTiempoExtraMaximoDia"
        Me.nupMinutosTiempoExtraMaximoDia.Size = New System.Drawing.Size(49, 20)
        Me.nupMinutosTiempoExtraMaximoDia.TabIndex = 22
        Me.nupMinutosTiempoExtraMaximoDia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(229, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(49, 13)
        Me.Label25.TabIndex = 17
        Me.Label25.Text = "Horas"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(33, 78)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(149, 13)
        Me.Label54.TabIndex = 46
        Me.Label54.Text = "Tiempo extra mínimo para pago"
        '
        'lblBETA
        '
        Me.lblBETA.AutoSize = True
        Me.lblBETA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBETA.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBETA.ForeColor = System.Drawing.Color.Red
        Me.lblBETA.Location = New System.Drawing.Point(547, 37)
        Me.lblBETA.Name = "lblBETA"
        Me.lblBETA.Size = New System.Drawing.Size(0, 37)
        Me.lblBETA.TabIndex = 61
        Me.lblBETA.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(683, 40)
        Me.lblID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 13)
        Me.lblID.TabIndex = 306
        '
        'lblTXTID
        '
        Me.lblTXTID.AutoSize = True
        Me.lblTXTID.Location = New System.Drawing.Point(653, 40)
        Me.lblTXTID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTXTID.Name = "lblTXTID"
        Me.lblTXTID.Size = New System.Drawing.Size(18, 13)
        Me.lblTXTID.TabIndex = 305
        Me.lblTXTID.Text = "ID:"
        '
        'FrmHorarioAbierto
        '
        Me.AccessibleDescription = "Ventana que nos permite configurar las opciones para un horario de Entrada-Salid" &
    "a Abierta."
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(705, 434)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblTXTID)
        Me.Controls.Add(Me.lblBETA)
        Me.Controls.Add(Me.tcConfiguraciones)
        Me.Controls.Add(Me.gbDuracion)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.tsMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorarioAbierto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Horario de Entrada-Salida Abierta"
        Me.tsMenu.ResumeLayout(False)
        Me.tsMenu.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.gbDuracion.ResumeLayout(False)
        Me.gbDuracion.PerformLayout()
        CType(Me.nupMinutosDescansoDiario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasDescansoDiario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasLunes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosDomingo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasMartes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosSabado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasMiercoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosViernes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasJueves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosJueves, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasViernes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosMiercoles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasSabado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosMartes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasDomingo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosLunes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcConfiguraciones.ResumeLayout(False)
        Me.tpOpcionesGenerales.ResumeLayout(False)
        Me.tpOpcionesGenerales.PerformLayout()
        CType(Me.nupRetardoMinimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupDescansosSemana, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpTiempoExtra.ResumeLayout(False)
        Me.gbTurnoDoble.ResumeLayout(False)
        Me.gbTurnoDoble.PerformLayout()
        CType(Me.nupHorasTurnoDoble, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosTurnoDoble, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHorasExtra.ResumeLayout(False)
        Me.gbHorasExtra.PerformLayout()
        CType(Me.nupMinutosLaborados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasLaboradas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasTiempoExtraMaximoSemana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosTiempoExtraMaximoSemana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosTiempoExtraMinimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasTiempoExtraMinimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupHorasTiempoExtraMaximoDia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupMinutosTiempoExtraMaximoDia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
