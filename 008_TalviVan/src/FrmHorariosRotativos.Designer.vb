Namespace TalviVan
Partial Class FrmHorariosRotativos
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Style16 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As New System.Windows.Forms.DataGridViewCellStyle

        Me.tsHorarios = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbConfigurarHorario = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.txt0 = New System.Windows.Forms.TextBox()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.cmbDiaEntradaTurno = New System.Windows.Forms.ComboBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.dtpEntradaTurno = New System.Windows.Forms.DateTimePicker()
        Me.cmbDiaSalidaComida = New System.Windows.Forms.ComboBox()
        Me.cmbDiaEntradaComida = New System.Windows.Forms.ComboBox()
        Me.txt8 = New System.Windows.Forms.TextBox()
        Me.txtHorasMinutosDuraComida = New System.Windows.Forms.TextBox()
        Me.txtHorasLaboralesDelDia = New System.Windows.Forms.TextBox()
        Me.cmbAplicaTurno = New System.Windows.Forms.ComboBox()
        Me.Text29 = New System.Windows.Forms.TextBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.dtpEntradaComida = New System.Windows.Forms.DateTimePicker()
        Me.cmbDiaSalidaTurno = New System.Windows.Forms.ComboBox()
        Me.dtpSalidaComida = New System.Windows.Forms.DateTimePicker()
        Me.cmbAplicaComida = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpSalidaTurno = New System.Windows.Forms.DateTimePicker()
        Me.txtSumaHorasLaborales = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LblStatusHorarioMaestroPic = New System.Windows.Forms.Label()
        Me.LblStatusHorarioMaestro = New System.Windows.Forms.Label()
        Me.dgvHorariosRotativos = New System.Windows.Forms.DataGridView()
        Me.txtHorario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusHorarios = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeElementos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sepFechaRegistro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslFechaRegistro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sepFechaModificacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslFechaModificacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.septsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.nupHorariosRotar = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bHorarioSeleccionado = New System.Windows.Forms.TrackBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelEight = New System.Windows.Forms.Label()
        Me.LabelTwo = New System.Windows.Forms.Label()
        Me.LabelThree = New System.Windows.Forms.Label()
        Me.LabelFour = New System.Windows.Forms.Label()
        Me.LabelFive = New System.Windows.Forms.Label()
        Me.LabelSix = New System.Windows.Forms.Label()
        Me.LabelSeven = New System.Windows.Forms.Label()
        Me.lblACHorariosARotar = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelNine = New System.Windows.Forms.Label()
        Me.LabelTen = New System.Windows.Forms.Label()
        Me.LabelEleven = New System.Windows.Forms.Label()
        Me.LabelTwelve = New System.Windows.Forms.Label()
        Me.LabelThirteen = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblTXTID = New System.Windows.Forms.Label()
        Me.tsHorarios.SuspendLayout()
        CType(Me.dgvHorariosRotativos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusHorarios.SuspendLayout()
        CType(Me.nupHorariosRotar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bHorarioSeleccionado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tsHorarios
        '
        Me.tsHorarios.AllowMerge = False
        Me.tsHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsHorarios.CanOverflow = False
        Me.tsHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator4, Me.tsbConfigurarHorario, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator6, Me.tsbSalir})
        Me.tsHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsHorarios.Location = New System.Drawing.Point(0, 0)
        Me.tsHorarios.Name = "tsHorarios"
        Me.tsHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsHorarios.Size = New System.Drawing.Size(1133, 27)
        Me.tsHorarios.Stretch = True
        Me.tsHorarios.TabIndex = 1
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'tsbConfigurarHorario
        '
        Me.tsbConfigurarHorario.Image = My.Resources.Resources.wrench
        Me.tsbConfigurarHorario.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbConfigurarHorario.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbConfigurarHorario.Name = "tsbConfigurarHorario"
        Me.tsbConfigurarHorario.Size = New System.Drawing.Size(144, 24)
        Me.tsbConfigurarHorario.Text = "Configurar Horario"
        Me.tsbConfigurarHorario.ToolTipText = "Ir a configurar horario"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir (Esc)"
        '
        'txt0
        '
        Me.txt0.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt0.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt0.ForeColor = System.Drawing.Color.Black
        Me.txt0.Location = New System.Drawing.Point(5, 172)
        Me.txt0.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt0.Multiline = True
        Me.txt0.Name = "txt0"
        Me.txt0.ReadOnly = True
        Me.txt0.Size = New System.Drawing.Size(28, 47)
        Me.txt0.TabIndex = 306
        Me.txt0.TabStop = False
        Me.txt0.Text = "No."
        Me.txt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt3
        '
        Me.txt3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3.ForeColor = System.Drawing.Color.Black
        Me.txt3.Location = New System.Drawing.Point(33, 172)
        Me.txt3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt3.Name = "txt3"
        Me.txt3.ReadOnly = True
        Me.txt3.Size = New System.Drawing.Size(197, 23)
        Me.txt3.TabIndex = 311
        Me.txt3.TabStop = False
        Me.txt3.Text = "Entrada de Turno Normal"
        Me.txt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDiaEntradaTurno
        '
        Me.cmbDiaEntradaTurno.AccessibleDescription = "txt3"
        Me.cmbDiaEntradaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaEntradaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaEntradaTurno.FormattingEnabled = True
        Me.cmbDiaEntradaTurno.Items.AddRange(New Object() {"Mismo Día", "Día Siguiente"})
        Me.cmbDiaEntradaTurno.Location = New System.Drawing.Point(33, 194)
        Me.cmbDiaEntradaTurno.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbDiaEntradaTurno.Name = "cmbDiaEntradaTurno"
        Me.cmbDiaEntradaTurno.Size = New System.Drawing.Size(101, 24)
        Me.cmbDiaEntradaTurno.TabIndex = 313
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(428, 172)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(252, 23)
        Me.TextBox4.TabIndex = 305
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Entrada de Comida"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(680, 172)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(197, 23)
        Me.TextBox2.TabIndex = 309
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Salida definitiva del Turno"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6
        '
        Me.txt6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6.ForeColor = System.Drawing.Color.Black
        Me.txt6.Location = New System.Drawing.Point(231, 172)
        Me.txt6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt6.Name = "txt6"
        Me.txt6.ReadOnly = True
        Me.txt6.Size = New System.Drawing.Size(197, 23)
        Me.txt6.TabIndex = 312
        Me.txt6.TabStop = False
        Me.txt6.Text = "Salida de Turno para Comer"
        Me.txt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpEntradaTurno
        '
        Me.dtpEntradaTurno.AccessibleDescription = "txt3"
        Me.dtpEntradaTurno.CustomFormat = "HH:mm"
        Me.dtpEntradaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEntradaTurno.Location = New System.Drawing.Point(135, 196)
        Me.dtpEntradaTurno.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpEntradaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpEntradaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEntradaTurno.Name = "dtpEntradaTurno"
        Me.dtpEntradaTurno.ShowUpDown = True
        Me.dtpEntradaTurno.Size = New System.Drawing.Size(96, 22)
        Me.dtpEntradaTurno.TabIndex = 314
        Me.dtpEntradaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'cmbDiaSalidaComida
        '
        Me.cmbDiaSalidaComida.AccessibleDescription = "txt8"
        Me.cmbDiaSalidaComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaSalidaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaSalidaComida.FormattingEnabled = True
        Me.cmbDiaSalidaComida.Items.AddRange(New Object() {"Mismo Día", "Día Siguiente"})
        Me.cmbDiaSalidaComida.Location = New System.Drawing.Point(680, 194)
        Me.cmbDiaSalidaComida.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbDiaSalidaComida.Name = "cmbDiaSalidaComida"
        Me.cmbDiaSalidaComida.Size = New System.Drawing.Size(100, 24)
        Me.cmbDiaSalidaComida.TabIndex = 320
        '
        'cmbDiaEntradaComida
        '
        Me.cmbDiaEntradaComida.AccessibleDescription = "TextBox4"
        Me.cmbDiaEntradaComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaEntradaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaEntradaComida.FormattingEnabled = True
        Me.cmbDiaEntradaComida.Items.AddRange(New Object() {"Mismo Día", "Día Siguiente"})
        Me.cmbDiaEntradaComida.Location = New System.Drawing.Point(481, 194)
        Me.cmbDiaEntradaComida.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbDiaEntradaComida.Name = "cmbDiaEntradaComida"
        Me.cmbDiaEntradaComida.Size = New System.Drawing.Size(101, 24)
        Me.cmbDiaEntradaComida.TabIndex = 318
        '
        'txt8
        '
        Me.txt8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8.ForeColor = System.Drawing.Color.Black
        Me.txt8.Location = New System.Drawing.Point(1029, 172)
        Me.txt8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt8.Multiline = True
        Me.txt8.Name = "txt8"
        Me.txt8.ReadOnly = True
        Me.txt8.Size = New System.Drawing.Size(97, 24)
        Me.txt8.TabIndex = 301
        Me.txt8.TabStop = False
        Me.txt8.Text = "Aplica Horario"
        '
        'txtHorasMinutosDuraComida
        '
        Me.txtHorasMinutosDuraComida.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtHorasMinutosDuraComida.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtHorasMinutosDuraComida.ForeColor = System.Drawing.Color.Black
        Me.txtHorasMinutosDuraComida.Location = New System.Drawing.Point(877, 196)
        Me.txtHorasMinutosDuraComida.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtHorasMinutosDuraComida.Multiline = True
        Me.txtHorasMinutosDuraComida.Name = "txtHorasMinutosDuraComida"
        Me.txtHorasMinutosDuraComida.ReadOnly = True
        Me.txtHorasMinutosDuraComida.Size = New System.Drawing.Size(68, 24)
        Me.txtHorasMinutosDuraComida.TabIndex = 322
        Me.txtHorasMinutosDuraComida.TabStop = False
        Me.txtHorasMinutosDuraComida.Text = "00:00"
        '
        'txtHorasLaboralesDelDia
        '
        Me.txtHorasLaboralesDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtHorasLaboralesDelDia.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtHorasLaboralesDelDia.ForeColor = System.Drawing.Color.Black
        Me.txtHorasLaboralesDelDia.Location = New System.Drawing.Point(945, 196)
        Me.txtHorasLaboralesDelDia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtHorasLaboralesDelDia.Multiline = True
        Me.txtHorasLaboralesDelDia.Name = "txtHorasLaboralesDelDia"
        Me.txtHorasLaboralesDelDia.ReadOnly = True
        Me.txtHorasLaboralesDelDia.Size = New System.Drawing.Size(84, 24)
        Me.txtHorasLaboralesDelDia.TabIndex = 323
        Me.txtHorasLaboralesDelDia.TabStop = False
        Me.txtHorasLaboralesDelDia.Text = "00:00"
        '
        'cmbAplicaTurno
        '
        Me.cmbAplicaTurno.AccessibleDescription = "txt0"
        Me.cmbAplicaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplicaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicaTurno.FormattingEnabled = True
        Me.cmbAplicaTurno.Location = New System.Drawing.Point(1029, 194)
        Me.cmbAplicaTurno.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbAplicaTurno.Name = "cmbAplicaTurno"
        Me.cmbAplicaTurno.Size = New System.Drawing.Size(97, 24)
        Me.cmbAplicaTurno.TabIndex = 324
        '
        'Text29
        '
        Me.Text29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Text29.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Text29.ForeColor = System.Drawing.Color.Black
        Me.Text29.Location = New System.Drawing.Point(945, 172)
        Me.Text29.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text29.Multiline = True
        Me.Text29.Name = "Text29"
        Me.Text29.ReadOnly = True
        Me.Text29.Size = New System.Drawing.Size(84, 24)
        Me.Text29.TabIndex = 304
        Me.Text29.TabStop = False
        Me.Text29.Text = "Laborales"
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Text7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Text7.ForeColor = System.Drawing.Color.Black
        Me.Text7.Location = New System.Drawing.Point(877, 172)
        Me.Text7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Text7.Multiline = True
        Me.Text7.Name = "Text7"
        Me.Text7.ReadOnly = True
        Me.Text7.Size = New System.Drawing.Size(68, 24)
        Me.Text7.TabIndex = 310
        Me.Text7.TabStop = False
        Me.Text7.Text = "Duración"
        Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpEntradaComida
        '
        Me.dtpEntradaComida.AccessibleDescription = "TextBox4"
        Me.dtpEntradaComida.CustomFormat = "HH:mm"
        Me.dtpEntradaComida.Enabled = False
        Me.dtpEntradaComida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEntradaComida.Location = New System.Drawing.Point(583, 196)
        Me.dtpEntradaComida.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpEntradaComida.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpEntradaComida.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEntradaComida.Name = "dtpEntradaComida"
        Me.dtpEntradaComida.ShowUpDown = True
        Me.dtpEntradaComida.Size = New System.Drawing.Size(97, 22)
        Me.dtpEntradaComida.TabIndex = 319
        Me.dtpEntradaComida.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'cmbDiaSalidaTurno
        '
        Me.cmbDiaSalidaTurno.AccessibleDescription = "txt6"
        Me.cmbDiaSalidaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaSalidaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaSalidaTurno.FormattingEnabled = True
        Me.cmbDiaSalidaTurno.Items.AddRange(New Object() {"Mismo Día", "Día Siguiente"})
        Me.cmbDiaSalidaTurno.Location = New System.Drawing.Point(231, 194)
        Me.cmbDiaSalidaTurno.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbDiaSalidaTurno.Name = "cmbDiaSalidaTurno"
        Me.cmbDiaSalidaTurno.Size = New System.Drawing.Size(100, 24)
        Me.cmbDiaSalidaTurno.TabIndex = 315
        '
        'dtpSalidaComida
        '
        Me.dtpSalidaComida.AccessibleDescription = "txt8"
        Me.dtpSalidaComida.CustomFormat = "HH:mm"
        Me.dtpSalidaComida.Enabled = False
        Me.dtpSalidaComida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalidaComida.Location = New System.Drawing.Point(780, 196)
        Me.dtpSalidaComida.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpSalidaComida.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpSalidaComida.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSalidaComida.Name = "dtpSalidaComida"
        Me.dtpSalidaComida.ShowUpDown = True
        Me.dtpSalidaComida.Size = New System.Drawing.Size(97, 22)
        Me.dtpSalidaComida.TabIndex = 321
        Me.dtpSalidaComida.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'cmbAplicaComida
        '
        Me.cmbAplicaComida.AccessibleDescription = "TextBox4"
        Me.cmbAplicaComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplicaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicaComida.FormattingEnabled = True
        Me.cmbAplicaComida.Items.AddRange(New Object() {"Siempre", "Solo los domingos"})
        Me.cmbAplicaComida.Location = New System.Drawing.Point(428, 194)
        Me.cmbAplicaComida.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbAplicaComida.Name = "cmbAplicaComida"
        Me.cmbAplicaComida.Size = New System.Drawing.Size(53, 24)
        Me.cmbAplicaComida.TabIndex = 317
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 186)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 21)
        Me.Label2.TabIndex = 328
        Me.Label2.Text = "S."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpSalidaTurno
        '
        Me.dtpSalidaTurno.AccessibleDescription = "txt3"
        Me.dtpSalidaTurno.CustomFormat = "HH:mm"
        Me.dtpSalidaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalidaTurno.Location = New System.Drawing.Point(331, 196)
        Me.dtpSalidaTurno.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpSalidaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpSalidaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSalidaTurno.Name = "dtpSalidaTurno"
        Me.dtpSalidaTurno.ShowUpDown = True
        Me.dtpSalidaTurno.Size = New System.Drawing.Size(97, 22)
        Me.dtpSalidaTurno.TabIndex = 316
        Me.dtpSalidaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'txtSumaHorasLaborales
        '
        Me.txtSumaHorasLaborales.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtSumaHorasLaborales.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtSumaHorasLaborales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumaHorasLaborales.ForeColor = System.Drawing.Color.Black
        Me.txtSumaHorasLaborales.Location = New System.Drawing.Point(951, 412)
        Me.txtSumaHorasLaborales.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtSumaHorasLaborales.Name = "txtSumaHorasLaborales"
        Me.txtSumaHorasLaborales.ReadOnly = True
        Me.txtSumaHorasLaborales.Size = New System.Drawing.Size(84, 23)
        Me.txtSumaHorasLaborales.TabIndex = 326
        Me.txtSumaHorasLaborales.TabStop = False
        Me.txtSumaHorasLaborales.Text = "00:00"
        Me.txtSumaHorasLaborales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(796, 416)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 17)
        Me.Label11.TabIndex = 331
        Me.Label11.Text = "VIGENCIA DEL HORARIO"
        '
        'LblStatusHorarioMaestroPic
        '
        Me.LblStatusHorarioMaestroPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusHorarioMaestroPic.Image = My.Resources.Resources.accept
        Me.LblStatusHorarioMaestroPic.Location = New System.Drawing.Point(1101, 28)
        Me.LblStatusHorarioMaestroPic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusHorarioMaestroPic.Name = "LblStatusHorarioMaestroPic"
        Me.LblStatusHorarioMaestroPic.Size = New System.Drawing.Size(27, 20)
        Me.LblStatusHorarioMaestroPic.TabIndex = 330
        Me.LblStatusHorarioMaestroPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatusHorarioMaestro
        '
        Me.LblStatusHorarioMaestro.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusHorarioMaestro.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusHorarioMaestro.Location = New System.Drawing.Point(1000, 28)
        Me.LblStatusHorarioMaestro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusHorarioMaestro.Name = "LblStatusHorarioMaestro"
        Me.LblStatusHorarioMaestro.Size = New System.Drawing.Size(99, 18)
        Me.LblStatusHorarioMaestro.TabIndex = 329
        Me.LblStatusHorarioMaestro.Text = "Inactivo"
        Me.LblStatusHorarioMaestro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgvHorariosRotativos
        '
        Me.dgvHorariosRotativos.AccessibleDescription = "GroupBox1"
        Me.dgvHorariosRotativos.AllowUserToAddRows = False
        Me.dgvHorariosRotativos.AllowUserToDeleteRows = False
        Me.dgvHorariosRotativos.AllowUserToOrderColumns = True
        Me.dgvHorariosRotativos.AllowUserToResizeColumns = False
        Me.dgvHorariosRotativos.AllowUserToResizeRows = False
        Style16.BackColor = System.Drawing.Color.Red
        Me.dgvHorariosRotativos.AlternatingRowsDefaultCellStyle = Style16
        Me.dgvHorariosRotativos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosRotativos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosRotativos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorariosRotativos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosRotativos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorariosRotativos.ColumnHeadersHeight = 19
        Me.dgvHorariosRotativos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHorariosRotativos.ColumnHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosRotativos.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgvHorariosRotativos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorariosRotativos.EnableHeadersVisualStyles = False
        Me.dgvHorariosRotativos.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvHorariosRotativos.Location = New System.Drawing.Point(5, 228)
        Me.dgvHorariosRotativos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvHorariosRotativos.MultiSelect = False
        Me.dgvHorariosRotativos.Name = "dgvHorariosRotativos"
        Me.dgvHorariosRotativos.ReadOnly = True
        Me.dgvHorariosRotativos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosRotativos.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvHorariosRotativos.RowHeadersVisible = False
        Me.dgvHorariosRotativos.RowHeadersWidth = 20
        Me.dgvHorariosRotativos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHorariosRotativos.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvHorariosRotativos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosRotativos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvHorariosRotativos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosRotativos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosRotativos.RowTemplate.Height = 20
        Me.dgvHorariosRotativos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvHorariosRotativos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosRotativos.Size = New System.Drawing.Size(1123, 176)
        Me.dgvHorariosRotativos.StandardTab = True
        Me.dgvHorariosRotativos.TabIndex = 325
        '
        'txtHorario
        '
        Me.txtHorario.BackColor = System.Drawing.SystemColors.Window
        Me.txtHorario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHorario.ForeColor = System.Drawing.Color.Black
        Me.txtHorario.Location = New System.Drawing.Point(5, 74)
        Me.txtHorario.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtHorario.MaxLength = 100
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.Size = New System.Drawing.Size(385, 22)
        Me.txtHorario.TabIndex = 302
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 54)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 17)
        Me.Label1.TabIndex = 300
        Me.Label1.Text = "ID, nombre o descripción"
        '
        'StatusHorarios
        '
        Me.StatusHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeElementos, Me.sepFechaRegistro, Me.tsslFechaRegistro, Me.sepFechaModificacion, Me.tsslFechaModificacion, Me.septsslMensaje, Me.tsslMensaje})
        Me.StatusHorarios.Location = New System.Drawing.Point(0, 465)
        Me.StatusHorarios.Name = "StatusHorarios"
        Me.StatusHorarios.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHorarios.Size = New System.Drawing.Size(1133, 26)
        Me.StatusHorarios.SizingGrip = False
        Me.StatusHorarios.TabIndex = 327
        Me.StatusHorarios.Text = "StatusHorariosRotativos"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripStatusLabel2.Text = "Estado:"
        '
        'tsslNumeroDeElementos
        '
        Me.tsslNumeroDeElementos.Name = "tsslNumeroDeElementos"
        Me.tsslNumeroDeElementos.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeElementos.Text = "-"
        '
        'sepFechaRegistro
        '
        Me.sepFechaRegistro.Name = "sepFechaRegistro"
        Me.sepFechaRegistro.Size = New System.Drawing.Size(13, 20)
        Me.sepFechaRegistro.Text = "/"
        '
        'tsslFechaRegistro
        '
        Me.tsslFechaRegistro.ActiveLinkColor = System.Drawing.Color.Black
        Me.tsslFechaRegistro.AutoToolTip = True
        Me.tsslFechaRegistro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslFechaRegistro.DoubleClickEnabled = True
        Me.tsslFechaRegistro.ForeColor = System.Drawing.Color.Black
        Me.tsslFechaRegistro.LinkColor = System.Drawing.Color.Black
        Me.tsslFechaRegistro.Name = "tsslFechaRegistro"
        Me.tsslFechaRegistro.Size = New System.Drawing.Size(90, 20)
        Me.tsslFechaRegistro.Text = "dd/mm/aaaa"
        Me.tsslFechaRegistro.VisitedLinkColor = System.Drawing.Color.Black
        '
        'sepFechaModificacion
        '
        Me.sepFechaModificacion.Name = "sepFechaModificacion"
        Me.sepFechaModificacion.Size = New System.Drawing.Size(13, 20)
        Me.sepFechaModificacion.Text = "/"
        '
        'tsslFechaModificacion
        '
        Me.tsslFechaModificacion.DoubleClickEnabled = True
        Me.tsslFechaModificacion.ForeColor = System.Drawing.Color.Red
        Me.tsslFechaModificacion.LinkColor = System.Drawing.Color.Red
        Me.tsslFechaModificacion.Name = "tsslFechaModificacion"
        Me.tsslFechaModificacion.Size = New System.Drawing.Size(109, 20)
        Me.tsslFechaModificacion.Text = "01/1900 12:00"
        Me.tsslFechaModificacion.VisitedLinkColor = System.Drawing.Color.Red
        '
        'septsslMensaje
        '
        Me.septsslMensaje.Name = "septsslMensaje"
        Me.septsslMensaje.Size = New System.Drawing.Size(13, 20)
        Me.septsslMensaje.Text = "/"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(12, 20)
        Me.tsslMensaje.Text = "-"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(3, 162)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(1128, 60)
        Me.GroupBox1.TabIndex = 308
        Me.GroupBox1.TabStop = False
        '
        'nupHorariosRotar
        '
        Me.nupHorariosRotar.Location = New System.Drawing.Point(5, 132)
        Me.nupHorariosRotar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.nupHorariosRotar.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.nupHorariosRotar.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nupHorariosRotar.Name = "nupHorariosRotar"
        Me.nupHorariosRotar.Size = New System.Drawing.Size(105, 22)
        Me.nupHorariosRotar.TabIndex = 332
        Me.nupHorariosRotar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nupHorariosRotar.Value = New Decimal(New Integer() {13, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 112)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(117, 17)
        Me.Label3.TabIndex = 333
        Me.Label3.Text = "No. DE HORARIOS"
        '
        'bHorarioSeleccionado
        '
        Me.bHorarioSeleccionado.AutoSize = False
        Me.bHorarioSeleccionado.LargeChange = 1
        Me.bHorarioSeleccionado.Location = New System.Drawing.Point(507, 114)
        Me.bHorarioSeleccionado.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.bHorarioSeleccionado.Maximum = 12
        Me.bHorarioSeleccionado.Minimum = 1
        Me.bHorarioSeleccionado.Name = "bHorarioSeleccionado"
        Me.bHorarioSeleccionado.Size = New System.Drawing.Size(477, 42)
        Me.bHorarioSeleccionado.TabIndex = 334
        Me.bHorarioSeleccionado.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.bHorarioSeleccionado.Value = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(400, 96)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 18)
        Me.Label4.TabIndex = 335
        Me.Label4.Text = "VISTA PREVIA DEL"
        '
        'LabelEight
        '
        Me.LabelEight.AutoSize = True
        Me.LabelEight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEight.Location = New System.Drawing.Point(843, 97)
        Me.LabelEight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEight.Name = "l8"
        Me.LabelEight.Size = New System.Drawing.Size(16, 18)
        Me.LabelEight.TabIndex = 336
        Me.LabelEight.Text = "L:"
        '
        'LabelTwo
        '
        Me.LabelTwo.AutoSize = True
        Me.LabelTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTwo.Location = New System.Drawing.Point(559, 96)
        Me.LabelTwo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTwo.Name = "l2"
        Me.LabelTwo.Size = New System.Drawing.Size(16, 18)
        Me.LabelTwo.TabIndex = 337
        Me.LabelTwo.Text = "X:"
        '
        'LabelThree
        '
        Me.LabelThree.AutoSize = True
        Me.LabelThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThree.Location = New System.Drawing.Point(605, 97)
        Me.LabelThree.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelThree.Name = "l3"
        Me.LabelThree.Size = New System.Drawing.Size(16, 18)
        Me.LabelThree.TabIndex = 338
        Me.LabelThree.Text = "M:"
        '
        'LabelFour
        '
        Me.LabelFour.AutoSize = True
        Me.LabelFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFour.Location = New System.Drawing.Point(655, 97)
        Me.LabelFour.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFour.Name = "l4"
        Me.LabelFour.Size = New System.Drawing.Size(16, 18)
        Me.LabelFour.TabIndex = 339
        Me.LabelFour.Text = "J:"
        '
        'LabelFive
        '
        Me.LabelFive.AutoSize = True
        Me.LabelFive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFive.Location = New System.Drawing.Point(704, 96)
        Me.LabelFive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFive.Name = "l5"
        Me.LabelFive.Size = New System.Drawing.Size(16, 18)
        Me.LabelFive.TabIndex = 340
        Me.LabelFive.Text = "V:"
        '
        'LabelSix
        '
        Me.LabelSix.AutoSize = True
        Me.LabelSix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSix.Location = New System.Drawing.Point(753, 96)
        Me.LabelSix.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSix.Name = "l6"
        Me.LabelSix.Size = New System.Drawing.Size(16, 18)
        Me.LabelSix.TabIndex = 341
        Me.LabelSix.Text = "S:"
        '
        'LabelSeven
        '
        Me.LabelSeven.AutoSize = True
        Me.LabelSeven.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeven.Location = New System.Drawing.Point(801, 96)
        Me.LabelSeven.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSeven.Name = "l7"
        Me.LabelSeven.Size = New System.Drawing.Size(16, 18)
        Me.LabelSeven.TabIndex = 342
        Me.LabelSeven.Text = "D:"
        '
        'lblACHorariosARotar
        '
        Me.lblACHorariosARotar.AutoSize = True
        Me.lblACHorariosARotar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblACHorariosARotar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACHorariosARotar.ForeColor = System.Drawing.Color.Blue
        Me.lblACHorariosARotar.Location = New System.Drawing.Point(119, 113)
        Me.lblACHorariosARotar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblACHorariosARotar.Name = "lblACHorariosARotar"
        Me.lblACHorariosARotar.Size = New System.Drawing.Size(14, 15)
        Me.lblACHorariosARotar.TabIndex = 343
        Me.lblACHorariosARotar.Text = "tv"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(1017, 100)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 15)
        Me.Label5.TabIndex = 344
        Me.Label5.Text = "tv"
        '
        'LabelNine
        '
        Me.LabelNine.AutoSize = True
        Me.LabelNine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNine.Location = New System.Drawing.Point(873, 97)
        Me.LabelNine.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNine.Name = "l9"
        Me.LabelNine.Size = New System.Drawing.Size(16, 18)
        Me.LabelNine.TabIndex = 345
        Me.LabelNine.Text = "L:"
        '
        'LabelTen
        '
        Me.LabelTen.AutoSize = True
        Me.LabelTen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTen.Location = New System.Drawing.Point(900, 98)
        Me.LabelTen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTen.Name = "l10"
        Me.LabelTen.Size = New System.Drawing.Size(24, 16)
        Me.LabelTen.TabIndex = 346
        Me.LabelTen.Text = "DC:"
        '
        'LabelEleven
        '
        Me.LabelEleven.AutoSize = True
        Me.LabelEleven.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEleven.Location = New System.Drawing.Point(933, 98)
        Me.LabelEleven.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelEleven.Name = "l11"
        Me.LabelEleven.Size = New System.Drawing.Size(23, 16)
        Me.LabelEleven.TabIndex = 347
        Me.LabelEleven.Text = "HJ:"
        '
        'LabelTwelve
        '
        Me.LabelTwelve.AutoSize = True
        Me.LabelTwelve.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTwelve.Location = New System.Drawing.Point(959, 98)
        Me.LabelTwelve.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTwelve.Name = "l12"
        Me.LabelTwelve.Size = New System.Drawing.Size(24, 16)
        Me.LabelTwelve.TabIndex = 348
        Me.LabelTwelve.Text = "DL:"
        '
        'LabelThirteen
        '
        Me.LabelThirteen.AutoSize = True
        Me.LabelThirteen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelThirteen.Location = New System.Drawing.Point(984, 98)
        Me.LabelThirteen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelThirteen.Name = "l13"
        Me.LabelThirteen.Size = New System.Drawing.Size(24, 16)
        Me.LabelThirteen.TabIndex = 349
        Me.LabelThirteen.Text = "HL:"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(1100, 79)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 17)
        Me.lblID.TabIndex = 351
        '
        'lblTXTID
        '
        Me.lblTXTID.AutoSize = True
        Me.lblTXTID.Location = New System.Drawing.Point(1060, 79)
        Me.lblTXTID.Name = "lblTXTID"
        Me.lblTXTID.Size = New System.Drawing.Size(21, 17)
        Me.lblTXTID.TabIndex = 350
        Me.lblTXTID.Text = "ID:"
        '
        'FrmHorariosRotativos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1133, 491)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblTXTID)
        Me.Controls.Add(Me.LabelThirteen)
        Me.Controls.Add(Me.LabelTwelve)
        Me.Controls.Add(Me.LabelEleven)
        Me.Controls.Add(Me.LabelTen)
        Me.Controls.Add(Me.LabelNine)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblACHorariosARotar)
        Me.Controls.Add(Me.LabelSeven)
        Me.Controls.Add(Me.LabelSix)
        Me.Controls.Add(Me.LabelFive)
        Me.Controls.Add(Me.LabelFour)
        Me.Controls.Add(Me.LabelThree)
        Me.Controls.Add(Me.LabelTwo)
        Me.Controls.Add(Me.LabelEight)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.bHorarioSeleccionado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nupHorariosRotar)
        Me.Controls.Add(Me.txt0)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.cmbDiaEntradaTurno)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.dtpEntradaTurno)
        Me.Controls.Add(Me.cmbDiaSalidaComida)
        Me.Controls.Add(Me.cmbDiaEntradaComida)
        Me.Controls.Add(Me.txt8)
        Me.Controls.Add(Me.txtHorasMinutosDuraComida)
        Me.Controls.Add(Me.txtHorasLaboralesDelDia)
        Me.Controls.Add(Me.cmbAplicaTurno)
        Me.Controls.Add(Me.Text29)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.dtpEntradaComida)
        Me.Controls.Add(Me.cmbDiaSalidaTurno)
        Me.Controls.Add(Me.dtpSalidaComida)
        Me.Controls.Add(Me.cmbAplicaComida)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpSalidaTurno)
        Me.Controls.Add(Me.txtSumaHorasLaborales)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LblStatusHorarioMaestroPic)
        Me.Controls.Add(Me.LblStatusHorarioMaestro)
        Me.Controls.Add(Me.dgvHorariosRotativos)
        Me.Controls.Add(Me.txtHorario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusHorarios)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsHorarios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorariosRotativos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administración de Horarios Rotativos"
        Me.tsHorarios.ResumeLayout(False)
        Me.tsHorarios.PerformLayout()
        CType(Me.dgvHorariosRotativos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusHorarios.ResumeLayout(False)
        Me.StatusHorarios.PerformLayout()
        CType(Me.nupHorariosRotar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bHorarioSeleccionado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
