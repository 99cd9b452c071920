Namespace TalviVan
Partial Class FrmHorariosNormales
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusHorarios = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeElementos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sepFechaRegistro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslFechaRegistro = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sepFechaModificacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslFechaModificacion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.septsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsHorarios = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbConfigurarHorario = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.txtHorario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDiaEntradaTurno = New System.Windows.Forms.ComboBox()
        Me.dtpSalidaTurno = New System.Windows.Forms.DateTimePicker()
        Me.dgvHorariosNormales = New System.Windows.Forms.DataGridView()
        Me.TextBoxThree = New System.Windows.Forms.TextBox()
        Me.TextBoxSix = New System.Windows.Forms.TextBox()
        Me.TextBoxZero = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblStatusHorarioMaestroPic = New System.Windows.Forms.Label()
        Me.LblStatusHorarioMaestro = New System.Windows.Forms.Label()
        Me.Text29 = New System.Windows.Forms.TextBox()
        Me.TextBoxEight = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.cmbAplicaComida = New System.Windows.Forms.ComboBox()
        Me.dtpSalidaComida = New System.Windows.Forms.DateTimePicker()
        Me.dtpEntradaComida = New System.Windows.Forms.DateTimePicker()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.cmbDiaSalidaTurno = New System.Windows.Forms.ComboBox()
        Me.cmbAplicaTurno = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtHorasMinutosDuraComida = New System.Windows.Forms.TextBox()
        Me.txtHorasLaboralesDelDia = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSumaHorasLaborales = New System.Windows.Forms.TextBox()
        Me.cmbDiaSalidaComida = New System.Windows.Forms.ComboBox()
        Me.cmbDiaEntradaComida = New System.Windows.Forms.ComboBox()
        Me.dtpEntradaTurno = New System.Windows.Forms.DateTimePicker()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoTurno = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTipoPeriodo = New System.Windows.Forms.ComboBox()
        Me.lblTXTID = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.StatusHorarios.SuspendLayout()
        Me.tsHorarios.SuspendLayout()
        CType(Me.dgvHorariosNormales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusHorarios
        '
        Me.StatusHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeElementos, Me.sepFechaRegistro, Me.tsslFechaRegistro, Me.sepFechaModificacion, Me.tsslFechaModificacion, Me.septsslMensaje, Me.tsslMensaje})
        Me.StatusHorarios.Location = New System.Drawing.Point(0, 428)
        Me.StatusHorarios.Name = "StatusHorarios"
        Me.StatusHorarios.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHorarios.Size = New System.Drawing.Size(1139, 26)
        Me.StatusHorarios.SizingGrip = False
        Me.StatusHorarios.TabIndex = 22
        Me.StatusHorarios.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(56, 20)
        Me.ToolStripStatusLabel2.Text = "Registros"
        '
        'tsslNumeroDeElementos
        '
        Me.tsslNumeroDeElementos.Name = "tsslNumeroDeElementos"
        Me.tsslNumeroDeElementos.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeElementos.Text = "0"
        '
        'sepFechaRegistro
        '
        Me.sepFechaRegistro.Name = "sepFechaRegistro"
        Me.sepFechaRegistro.Size = New System.Drawing.Size(13, 20)
        Me.sepFechaRegistro.Text = "|"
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
        Me.tsslFechaRegistro.Text = "Fecha Registro"
        Me.tsslFechaRegistro.VisitedLinkColor = System.Drawing.Color.Black
        '
        'sepFechaModificacion
        '
        Me.sepFechaModificacion.Name = "sepFechaModificacion"
        Me.sepFechaModificacion.Size = New System.Drawing.Size(13, 20)
        Me.sepFechaModificacion.Text = "|"
        '
        'tsslFechaModificacion
        '
        Me.tsslFechaModificacion.DoubleClickEnabled = True
        Me.tsslFechaModificacion.ForeColor = System.Drawing.Color.Red
        Me.tsslFechaModificacion.LinkColor = System.Drawing.Color.Red
        Me.tsslFechaModificacion.Name = "tsslFechaModificacion"
        Me.tsslFechaModificacion.Size = New System.Drawing.Size(109, 20)
        Me.tsslFechaModificacion.Text = "Fecha Modificacion"
        Me.tsslFechaModificacion.VisitedLinkColor = System.Drawing.Color.Red
        '
        'septsslMensaje
        '
        Me.septsslMensaje.Name = "septsslMensaje"
        Me.septsslMensaje.Size = New System.Drawing.Size(13, 20)
        Me.septsslMensaje.Text = "|"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(12, 20)
        Me.tsslMensaje.Text = "0"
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
        Me.tsHorarios.Size = New System.Drawing.Size(1139, 27)
        Me.tsHorarios.Stretch = True
        Me.tsHorarios.TabIndex = 0
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = "Guardar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Deshacer"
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
        Me.tsbConfigurarHorario.ToolTipText = "Catalogos, actulizar Data grid view"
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
        Me.tsbSalir.ToolTipText = "Cerrar La Forma Actual"
        '
        'txtHorario
        '
        Me.txtHorario.BackColor = System.Drawing.SystemColors.Window
        Me.txtHorario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHorario.ForeColor = System.Drawing.Color.Black
        Me.txtHorario.Location = New System.Drawing.Point(8, 76)
        Me.txtHorario.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHorario.MaxLength = 100
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.Size = New System.Drawing.Size(476, 22)
        Me.txtHorario.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 57)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre del horario normal:"
        '
        'cmbDiaEntradaTurno
        '
        Me.cmbDiaEntradaTurno.AccessibleDescription = "Dia normales de entrada "
        Me.cmbDiaEntradaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaEntradaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaEntradaTurno.FormattingEnabled = True
        Me.cmbDiaEntradaTurno.Items.AddRange(New Object() {"Mismo Dia", "Siguiente Dia"})
        Me.cmbDiaEntradaTurno.Location = New System.Drawing.Point(36, 138)
        Me.cmbDiaEntradaTurno.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDiaEntradaTurno.Name = "cmbDiaEntradaTurno"
        Me.cmbDiaEntradaTurno.Size = New System.Drawing.Size(101, 24)
        Me.cmbDiaEntradaTurno.TabIndex = 7
        '
        'dtpSalidaTurno
        '
        Me.dtpSalidaTurno.AccessibleDescription = "Hora de salida turno"
        Me.dtpSalidaTurno.CustomFormat = "hh:mm tt"
        Me.dtpSalidaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalidaTurno.Location = New System.Drawing.Point(333, 139)
        Me.dtpSalidaTurno.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpSalidaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpSalidaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSalidaTurno.Name = "dtpSalidaTurno"
        Me.dtpSalidaTurno.ShowUpDown = True
        Me.dtpSalidaTurno.Size = New System.Drawing.Size(97, 22)
        Me.dtpSalidaTurno.TabIndex = 10
        Me.dtpSalidaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'dgvHorariosNormales
        '
        Me.dgvHorariosNormales.AccessibleDescription = "Data grid con los horarios normales de trabajo del Estado. En la cabecera encon" &
    "trara la hora de entrada y salida del turno, comida, fecha registro, y usuario q" &
    "ue lo grabo."
        Me.dgvHorariosNormales.AllowUserToAddRows = False
        Me.dgvHorariosNormales.AllowUserToDeleteRows = False
        Me.dgvHorariosNormales.AllowUserToOrderColumns = True
        Me.dgvHorariosNormales.AllowUserToResizeColumns = False
        Me.dgvHorariosNormales.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Red
        Me.dgvHorariosNormales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorariosNormales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosNormales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosNormales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorariosNormales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosNormales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvHorariosNormales.ColumnHeadersHeight = 19
        Me.dgvHorariosNormales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHorariosNormales.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosNormales.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvHorariosNormales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorariosNormales.EnableHeadersVisualStyles = False
        Me.dgvHorariosNormales.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvHorariosNormales.Location = New System.Drawing.Point(8, 176)
        Me.dgvHorariosNormales.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvHorariosNormales.MultiSelect = False
        Me.dgvHorariosNormales.Name = "dgvHorariosNormales"
        Me.dgvHorariosNormales.ReadOnly = True
        Me.dgvHorariosNormales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosNormales.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvHorariosNormales.RowHeadersVisible = False
        Me.dgvHorariosNormales.RowHeadersWidth = 20
        Me.dgvHorariosNormales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHorariosNormales.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosNormales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosNormales.RowTemplate.Height = 20
        Me.dgvHorariosNormales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvHorariosNormales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosNormales.Size = New System.Drawing.Size(1123, 176)
        Me.dgvHorariosNormales.StandardTab = True
        Me.dgvHorariosNormales.TabIndex = 19
        '
        'TextBoxThree
        '
        Me.TextBoxThree.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBoxThree.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxThree.ForeColor = System.Drawing.Color.Black
        Me.TextBoxThree.Location = New System.Drawing.Point(36, 116)
        Me.TextBoxThree.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxThree.Name = "txt3"
        Me.TextBoxThree.ReadOnly = True
        Me.TextBoxThree.Size = New System.Drawing.Size(197, 23)
        Me.TextBoxThree.TabIndex = 5
        Me.TextBoxThree.TabStop = False
        Me.TextBoxThree.Text = "Día entrada turno"
        Me.TextBoxThree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxSix
        '
        Me.TextBoxSix.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBoxSix.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxSix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSix.ForeColor = System.Drawing.Color.Black
        Me.TextBoxSix.Location = New System.Drawing.Point(233, 116)
        Me.TextBoxSix.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSix.Name = "txt6"
        Me.TextBoxSix.ReadOnly = True
        Me.TextBoxSix.Size = New System.Drawing.Size(197, 23)
        Me.TextBoxSix.TabIndex = 6
        Me.TextBoxSix.TabStop = False
        Me.TextBoxSix.Text = "Día salida turno"
        Me.TextBoxSix.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxZero
        '
        Me.TextBoxZero.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBoxZero.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxZero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxZero.ForeColor = System.Drawing.Color.Black
        Me.TextBoxZero.Location = New System.Drawing.Point(8, 116)
        Me.TextBoxZero.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxZero.Multiline = True
        Me.TextBoxZero.Name = "txt0"
        Me.TextBoxZero.ReadOnly = True
        Me.TextBoxZero.Size = New System.Drawing.Size(28, 47)
        Me.TextBoxZero.TabIndex = 3
        Me.TextBoxZero.TabStop = False
        Me.TextBoxZero.Text = "ID"
        Me.TextBoxZero.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 129)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 21)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "*"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatusHorarioMaestroPic
        '
        Me.LblStatusHorarioMaestroPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusHorarioMaestroPic.Image = My.Resources.Resources.accept
        Me.LblStatusHorarioMaestroPic.Location = New System.Drawing.Point(1108, 33)
        Me.LblStatusHorarioMaestroPic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusHorarioMaestroPic.Name = "LblStatusHorarioMaestroPic"
        Me.LblStatusHorarioMaestroPic.Size = New System.Drawing.Size(27, 20)
        Me.LblStatusHorarioMaestroPic.TabIndex = 256
        Me.LblStatusHorarioMaestroPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatusHorarioMaestro
        '
        Me.LblStatusHorarioMaestro.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusHorarioMaestro.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusHorarioMaestro.Location = New System.Drawing.Point(1007, 33)
        Me.LblStatusHorarioMaestro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusHorarioMaestro.Name = "LblStatusHorarioMaestro"
        Me.LblStatusHorarioMaestro.Size = New System.Drawing.Size(99, 18)
        Me.LblStatusHorarioMaestro.TabIndex = 255
        Me.LblStatusHorarioMaestro.Text = "Registro Activo:"
        Me.LblStatusHorarioMaestro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Text29
        '
        Me.Text29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Text29.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Text29.ForeColor = System.Drawing.Color.Black
        Me.Text29.Location = New System.Drawing.Point(948, 116)
        Me.Text29.Margin = New System.Windows.Forms.Padding(4)
        Me.Text29.Multiline = True
        Me.Text29.Name = "Text29"
        Me.Text29.ReadOnly = True
        Me.Text29.Size = New System.Drawing.Size(84, 24)
        Me.Text29.TabIndex = 2
        Me.Text29.TabStop = False
        Me.Text29.Text = "Laboral H/M"
        '
        'TextBoxEight
        '
        Me.TextBoxEight.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBoxEight.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBoxEight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxEight.ForeColor = System.Drawing.Color.Black
        Me.TextBoxEight.Location = New System.Drawing.Point(1032, 116)
        Me.TextBoxEight.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxEight.Multiline = True
        Me.TextBoxEight.Name = "txt8"
        Me.TextBoxEight.ReadOnly = True
        Me.TextBoxEight.Size = New System.Drawing.Size(97, 24)
        Me.TextBoxEight.TabIndex = 0
        Me.TextBoxEight.TabStop = False
        Me.TextBoxEight.Text = "Aplica turno"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(683, 116)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(197, 23)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Día salida comida"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbAplicaComida
        '
        Me.cmbAplicaComida.AccessibleDescription = "Aplica Comida"
        Me.cmbAplicaComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplicaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicaComida.FormattingEnabled = True
        Me.cmbAplicaComida.Items.AddRange(New Object() {"Sí", "No"})
        Me.cmbAplicaComida.Location = New System.Drawing.Point(431, 138)
        Me.cmbAplicaComida.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAplicaComida.Name = "cmbAplicaComida"
        Me.cmbAplicaComida.Size = New System.Drawing.Size(53, 24)
        Me.cmbAplicaComida.TabIndex = 11
        '
        'dtpSalidaComida
        '
        Me.dtpSalidaComida.AccessibleDescription = "Hora de salida comida"
        Me.dtpSalidaComida.CustomFormat = "hh:mm tt"
        Me.dtpSalidaComida.Enabled = False
        Me.dtpSalidaComida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalidaComida.Location = New System.Drawing.Point(783, 139)
        Me.dtpSalidaComida.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpSalidaComida.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpSalidaComida.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSalidaComida.Name = "dtpSalidaComida"
        Me.dtpSalidaComida.ShowUpDown = True
        Me.dtpSalidaComida.Size = New System.Drawing.Size(97, 22)
        Me.dtpSalidaComida.TabIndex = 15
        Me.dtpSalidaComida.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'dtpEntradaComida
        '
        Me.dtpEntradaComida.AccessibleDescription = "Hora de entrada comida"
        Me.dtpEntradaComida.CustomFormat = "hh:mm tt"
        Me.dtpEntradaComida.Enabled = False
        Me.dtpEntradaComida.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEntradaComida.Location = New System.Drawing.Point(585, 139)
        Me.dtpEntradaComida.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpEntradaComida.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpEntradaComida.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEntradaComida.Name = "dtpEntradaComida"
        Me.dtpEntradaComida.ShowUpDown = True
        Me.dtpEntradaComida.Size = New System.Drawing.Size(97, 22)
        Me.dtpEntradaComida.TabIndex = 13
        Me.dtpEntradaComida.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(431, 116)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(252, 23)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Día entrada comida"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDiaSalidaTurno
        '
        Me.cmbDiaSalidaTurno.AccessibleDescription = "Dia normales de salida"
        Me.cmbDiaSalidaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaSalidaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaSalidaTurno.FormattingEnabled = True
        Me.cmbDiaSalidaTurno.Items.AddRange(New Object() {"Mismo Dia", "Siguiente Dia"})
        Me.cmbDiaSalidaTurno.Location = New System.Drawing.Point(233, 138)
        Me.cmbDiaSalidaTurno.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDiaSalidaTurno.Name = "cmbDiaSalidaTurno"
        Me.cmbDiaSalidaTurno.Size = New System.Drawing.Size(100, 24)
        Me.cmbDiaSalidaTurno.TabIndex = 9
        '
        'cmbAplicaTurno
        '
        Me.cmbAplicaTurno.AccessibleDescription = "Aplica turno"
        Me.cmbAplicaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplicaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicaTurno.FormattingEnabled = True
        Me.cmbAplicaTurno.Location = New System.Drawing.Point(1032, 138)
        Me.cmbAplicaTurno.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAplicaTurno.Name = "cmbAplicaTurno"
        Me.cmbAplicaTurno.Size = New System.Drawing.Size(97, 24)
        Me.cmbAplicaTurno.TabIndex = 18
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(5, 106)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(1128, 60)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'txtHorasMinutosDuraComida
        '
        Me.txtHorasMinutosDuraComida.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtHorasMinutosDuraComida.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtHorasMinutosDuraComida.ForeColor = System.Drawing.Color.Black
        Me.txtHorasMinutosDuraComida.Location = New System.Drawing.Point(880, 139)
        Me.txtHorasMinutosDuraComida.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHorasMinutosDuraComida.Multiline = True
        Me.txtHorasMinutosDuraComida.Name = "txtHorasMinutosDuraComida"
        Me.txtHorasMinutosDuraComida.ReadOnly = True
        Me.txtHorasMinutosDuraComida.Size = New System.Drawing.Size(68, 24)
        Me.txtHorasMinutosDuraComida.TabIndex = 16
        Me.txtHorasMinutosDuraComida.TabStop = False
        Me.txtHorasMinutosDuraComida.Text = "Duración"
        '
        'txtHorasLaboralesDelDia
        '
        Me.txtHorasLaboralesDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtHorasLaboralesDelDia.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtHorasLaboralesDelDia.ForeColor = System.Drawing.Color.Black
        Me.txtHorasLaboralesDelDia.Location = New System.Drawing.Point(948, 139)
        Me.txtHorasLaboralesDelDia.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHorasLaboralesDelDia.Multiline = True
        Me.txtHorasLaboralesDelDia.Name = "txtHorasLaboralesDelDia"
        Me.txtHorasLaboralesDelDia.ReadOnly = True
        Me.txtHorasLaboralesDelDia.Size = New System.Drawing.Size(84, 24)
        Me.txtHorasLaboralesDelDia.TabIndex = 17
        Me.txtHorasLaboralesDelDia.TabStop = False
        Me.txtHorasLaboralesDelDia.Text = "Laboral H/M"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(793, 386)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(149, 17)
        Me.Label11.TabIndex = 291
        Me.Label11.Text = "Total horas laborales:"
        '
        'txtSumaHorasLaborales
        '
        Me.txtSumaHorasLaborales.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtSumaHorasLaborales.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtSumaHorasLaborales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumaHorasLaborales.ForeColor = System.Drawing.Color.Black
        Me.txtSumaHorasLaborales.Location = New System.Drawing.Point(948, 383)
        Me.txtSumaHorasLaborales.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSumaHorasLaborales.Name = "txtSumaHorasLaborales"
        Me.txtSumaHorasLaborales.ReadOnly = True
        Me.txtSumaHorasLaborales.Size = New System.Drawing.Size(84, 23)
        Me.txtSumaHorasLaborales.TabIndex = 20
        Me.txtSumaHorasLaborales.TabStop = False
        Me.txtSumaHorasLaborales.Text = "00:00"
        Me.txtSumaHorasLaborales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbDiaSalidaComida
        '
        Me.cmbDiaSalidaComida.AccessibleDescription = "Dia normales de entrada"
        Me.cmbDiaSalidaComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaSalidaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaSalidaComida.FormattingEnabled = True
        Me.cmbDiaSalidaComida.Items.AddRange(New Object() {"Mismo Dia", "Siguiente Dia"})
        Me.cmbDiaSalidaComida.Location = New System.Drawing.Point(683, 138)
        Me.cmbDiaSalidaComida.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDiaSalidaComida.Name = "cmbDiaSalidaComida"
        Me.cmbDiaSalidaComida.Size = New System.Drawing.Size(100, 24)
        Me.cmbDiaSalidaComida.TabIndex = 14
        '
        'cmbDiaEntradaComida
        '
        Me.cmbDiaEntradaComida.AccessibleDescription = "Dia normales de entrada"
        Me.cmbDiaEntradaComida.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaEntradaComida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaEntradaComida.FormattingEnabled = True
        Me.cmbDiaEntradaComida.Items.AddRange(New Object() {"Mismo Dia", "Siguiente Dia"})
        Me.cmbDiaEntradaComida.Location = New System.Drawing.Point(484, 138)
        Me.cmbDiaEntradaComida.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbDiaEntradaComida.Name = "cmbDiaEntradaComida"
        Me.cmbDiaEntradaComida.Size = New System.Drawing.Size(101, 24)
        Me.cmbDiaEntradaComida.TabIndex = 12
        '
        'dtpEntradaTurno
        '
        Me.dtpEntradaTurno.AccessibleDescription = "Hora de entrada turno"
        Me.dtpEntradaTurno.CustomFormat = "hh:mm tt"
        Me.dtpEntradaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEntradaTurno.Location = New System.Drawing.Point(137, 139)
        Me.dtpEntradaTurno.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpEntradaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpEntradaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEntradaTurno.Name = "dtpEntradaTurno"
        Me.dtpEntradaTurno.ShowUpDown = True
        Me.dtpEntradaTurno.Size = New System.Drawing.Size(96, 22)
        Me.dtpEntradaTurno.TabIndex = 8
        Me.dtpEntradaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'Text7
        '
        Me.Text7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Text7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Text7.ForeColor = System.Drawing.Color.Black
        Me.Text7.Location = New System.Drawing.Point(880, 116)
        Me.Text7.Margin = New System.Windows.Forms.Padding(4)
        Me.Text7.Multiline = True
        Me.Text7.Name = "Text7"
        Me.Text7.ReadOnly = True
        Me.Text7.Size = New System.Drawing.Size(68, 24)
        Me.Text7.TabIndex = 5
        Me.Text7.TabStop = False
        Me.Text7.Text = "Duración"
        Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(553, 55)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "Tipo de turno:"
        Me.Label3.Visible = False
        '
        'cmbTipoTurno
        '
        Me.cmbTipoTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoTurno.FormattingEnabled = True
        Me.cmbTipoTurno.Location = New System.Drawing.Point(557, 75)
        Me.cmbTipoTurno.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoTurno.Name = "cmbTipoTurno"
        Me.cmbTipoTurno.Size = New System.Drawing.Size(225, 24)
        Me.cmbTipoTurno.TabIndex = 2
        Me.cmbTipoTurno.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(788, 55)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 17)
        Me.Label4.TabIndex = 299
        Me.Label4.Text = "Tipo de periodo:"
        Me.Label4.Visible = False
        '
        'cmbTipoPeriodo
        '
        Me.cmbTipoPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPeriodo.FormattingEnabled = True
        Me.cmbTipoPeriodo.Location = New System.Drawing.Point(792, 75)
        Me.cmbTipoPeriodo.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTipoPeriodo.Name = "cmbTipoPeriodo"
        Me.cmbTipoPeriodo.Size = New System.Drawing.Size(241, 24)
        Me.cmbTipoPeriodo.TabIndex = 3
        Me.cmbTipoPeriodo.Visible = False
        '
        'lblTXTID
        '
        Me.lblTXTID.AutoSize = True
        Me.lblTXTID.Location = New System.Drawing.Point(1064, 78)
        Me.lblTXTID.Name = "lblTXTID"
        Me.lblTXTID.Size = New System.Drawing.Size(21, 17)
        Me.lblTXTID.TabIndex = 300
        Me.lblTXTID.Text = "ID:"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(1104, 78)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 17)
        Me.lblID.TabIndex = 301
        '
        'FrmHorariosNormales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1139, 454)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblTXTID)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbTipoPeriodo)
        Me.Controls.Add(Me.TextBoxZero)
        Me.Controls.Add(Me.TextBoxThree)
        Me.Controls.Add(Me.cmbDiaEntradaTurno)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBoxSix)
        Me.Controls.Add(Me.dtpEntradaTurno)
        Me.Controls.Add(Me.cmbDiaSalidaComida)
        Me.Controls.Add(Me.cmbDiaEntradaComida)
        Me.Controls.Add(Me.TextBoxEight)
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
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbTipoTurno)
        Me.Controls.Add(Me.txtSumaHorasLaborales)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LblStatusHorarioMaestroPic)
        Me.Controls.Add(Me.LblStatusHorarioMaestro)
        Me.Controls.Add(Me.dgvHorariosNormales)
        Me.Controls.Add(Me.txtHorario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusHorarios)
        Me.Controls.Add(Me.tsHorarios)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorariosNormales"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Catalogo Horarios"
        Me.StatusHorarios.ResumeLayout(False)
        Me.StatusHorarios.PerformLayout()
        Me.tsHorarios.ResumeLayout(False)
        Me.tsHorarios.PerformLayout()
        CType(Me.dgvHorariosNormales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
