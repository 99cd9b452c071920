Namespace TalviVan
Partial Class FrmHorariosPorHoras
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.txtHorario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDiaEntradaTurno = New System.Windows.Forms.ComboBox()
        Me.dtpEntradaTurno = New System.Windows.Forms.DateTimePicker()
        Me.dtpSalidaTurno = New System.Windows.Forms.DateTimePicker()
        Me.dgvHorariosPorHoras = New System.Windows.Forms.DataGridView()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.txt6 = New System.Windows.Forms.TextBox()
        Me.txt7 = New System.Windows.Forms.TextBox()
        Me.txtHorasLaboralesDelDia = New System.Windows.Forms.TextBox()
        Me.txt8 = New System.Windows.Forms.TextBox()
        Me.cmbAplicaTurno = New System.Windows.Forms.ComboBox()
        Me.txt9 = New System.Windows.Forms.TextBox()
        Me.txtReferencia = New System.Windows.Forms.TextBox()
        Me.txt0 = New System.Windows.Forms.TextBox()
        Me.LblStatusHorarioMaestroPic = New System.Windows.Forms.Label()
        Me.LblStatusHorarioMaestro = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbDiaSalidaTurno = New System.Windows.Forms.ComboBox()
        Me.txtSumaHorasLaborales = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbTipoTurno = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbTipoPeriodo = New System.Windows.Forms.ComboBox()
        Me.lblBETA = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblTXTID = New System.Windows.Forms.Label()
        Me.StatusHorarios.SuspendLayout()
        Me.tsHorarios.SuspendLayout()
        CType(Me.dgvHorariosPorHoras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusHorarios
        '
        Me.StatusHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeElementos, Me.sepFechaRegistro, Me.tsslFechaRegistro, Me.sepFechaModificacion, Me.tsslFechaModificacion, Me.septsslMensaje, Me.tsslMensaje})
        Me.StatusHorarios.Location = New System.Drawing.Point(0, 518)
        Me.StatusHorarios.Name = "StatusHorarios"
        Me.StatusHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHorarios.Size = New System.Drawing.Size(708, 22)
        Me.StatusHorarios.SizingGrip = False
        Me.StatusHorarios.TabIndex = 22
        Me.StatusHorarios.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(46, 17)
        Me.ToolStripStatusLabel2.Text = "Mensaje"
        '
        'tsslNumeroDeElementos
        '
        Me.tsslNumeroDeElementos.Name = "tsslNumeroDeElementos"
        Me.tsslNumeroDeElementos.Size = New System.Drawing.Size(10, 17)
        Me.tsslNumeroDeElementos.Text = "-"
        '
        'sepFechaRegistro
        '
        Me.sepFechaRegistro.Name = "sepFechaRegistro"
        Me.sepFechaRegistro.Size = New System.Drawing.Size(10, 17)
        Me.sepFechaRegistro.Text = "-"
        '
        'tsslFechaRegistro
        '
        Me.tsslFechaRegistro.ActiveLinkColor = System.Drawing.Color.Black
        Me.tsslFechaRegistro.DoubleClickEnabled = True
        Me.tsslFechaRegistro.ForeColor = System.Drawing.Color.Black
        Me.tsslFechaRegistro.LinkColor = System.Drawing.Color.Black
        Me.tsslFechaRegistro.Name = "tsslFechaRegistro"
        Me.tsslFechaRegistro.Size = New System.Drawing.Size(70, 17)
        Me.tsslFechaRegistro.Text = "Registrado:"
        Me.tsslFechaRegistro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsslFechaRegistro.VisitedLinkColor = System.Drawing.Color.Black
        '
        'sepFechaModificacion
        '
        Me.sepFechaModificacion.Name = "sepFechaModificacion"
        Me.sepFechaModificacion.Size = New System.Drawing.Size(10, 17)
        Me.sepFechaModificacion.Text = "-"
        '
        'tsslFechaModificacion
        '
        Me.tsslFechaModificacion.DoubleClickEnabled = True
        Me.tsslFechaModificacion.ForeColor = System.Drawing.Color.Red
        Me.tsslFechaModificacion.LinkColor = System.Drawing.Color.Red
        Me.tsslFechaModificacion.Name = "tsslFechaModificacion"
        Me.tsslFechaModificacion.Size = New System.Drawing.Size(86, 17)
        Me.tsslFechaModificacion.Text = "Modificado: --"
        Me.tsslFechaModificacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsslFechaModificacion.VisitedLinkColor = System.Drawing.Color.Red
        '
        'septsslMensaje
        '
        Me.septsslMensaje.Name = "septsslMensaje"
        Me.septsslMensaje.Size = New System.Drawing.Size(10, 17)
        Me.septsslMensaje.Text = "-"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(10, 17)
        Me.tsslMensaje.Text = "-"
        '
        'tsHorarios
        '
        Me.tsHorarios.AllowMerge = False
        Me.tsHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsHorarios.CanOverflow = False
        Me.tsHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator4, Me.tsbConfigurarHorario, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator6, Me.tsbSalir})
        Me.tsHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsHorarios.Location = New System.Drawing.Point(0, 0)
        Me.tsHorarios.Name = "tsHorarios"
        Me.tsHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsHorarios.Size = New System.Drawing.Size(708, 27)
        Me.tsHorarios.Stretch = True
        Me.tsHorarios.TabIndex = 0
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 20)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(77, 24)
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
        Me.tsbConfigurarHorario.Size = New System.Drawing.Size(118, 20)
        Me.tsbConfigurarHorario.Text = "Config. de Horario"
        Me.tsbConfigurarHorario.ToolTipText = "Agregar, Editar o Eliminar Horario (CTRL + G, CTRL + E, CTRL + Q)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 20)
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
        Me.tsbSalir.Size = New System.Drawing.Size(49, 20)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'txtHorario
        '
        Me.txtHorario.BackColor = System.Drawing.SystemColors.Window
        Me.txtHorario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtHorario.ForeColor = System.Drawing.Color.Black
        Me.txtHorario.Location = New System.Drawing.Point(6, 62)
        Me.txtHorario.MaxLength = 100
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.Size = New System.Drawing.Size(353, 20)
        Me.txtHorario.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Descripción del Horario Maestro:"
        '
        'cmbDiaEntradaTurno
        '
        Me.cmbDiaEntradaTurno.AccessibleDescription = "1"
        Me.cmbDiaEntradaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaEntradaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaEntradaTurno.FormattingEnabled = True
        Me.cmbDiaEntradaTurno.Items.AddRange(New Object() {"D-1", "D"})
        Me.cmbDiaEntradaTurno.Location = New System.Drawing.Point(27, 156)
        Me.cmbDiaEntradaTurno.Name = "cmbDiaEntradaTurno"
        Me.cmbDiaEntradaTurno.Size = New System.Drawing.Size(71, 21)
        Me.cmbDiaEntradaTurno.TabIndex = 11
        '
        'dtpEntradaTurno
        '
        Me.dtpEntradaTurno.AccessibleDescription = "-1"
        Me.dtpEntradaTurno.CustomFormat = "HH:mm"
        Me.dtpEntradaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEntradaTurno.Location = New System.Drawing.Point(97, 157)
        Me.dtpEntradaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpEntradaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpEntradaTurno.Name = "dtpEntradaTurno"
        Me.dtpEntradaTurno.ShowUpDown = True
        Me.dtpEntradaTurno.Size = New System.Drawing.Size(74, 20)
        Me.dtpEntradaTurno.TabIndex = 12
        Me.dtpEntradaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'dtpSalidaTurno
        '
        Me.dtpSalidaTurno.AccessibleDescription = "-1"
        Me.dtpSalidaTurno.CustomFormat = "HH:mm"
        Me.dtpSalidaTurno.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSalidaTurno.Location = New System.Drawing.Point(240, 157)
        Me.dtpSalidaTurno.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpSalidaTurno.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSalidaTurno.Name = "dtpSalidaTurno"
        Me.dtpSalidaTurno.ShowUpDown = True
        Me.dtpSalidaTurno.Size = New System.Drawing.Size(74, 20)
        Me.dtpSalidaTurno.TabIndex = 14
        Me.dtpSalidaTurno.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'dgvHorariosPorHoras
        '
        Me.dgvHorariosPorHoras.AccessibleDescription = "255"
        Me.dgvHorariosPorHoras.AllowUserToAddRows = False
        Me.dgvHorariosPorHoras.AllowUserToDeleteRows = False
        Me.dgvHorariosPorHoras.AllowUserToOrderColumns = True
        Me.dgvHorariosPorHoras.AllowUserToResizeColumns = False
        Me.dgvHorariosPorHoras.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        Me.dgvHorariosPorHoras.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHorariosPorHoras.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosPorHoras.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvHorariosPorHoras.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorariosPorHoras.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosPorHoras.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHorariosPorHoras.ColumnHeadersHeight = 19
        Me.dgvHorariosPorHoras.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHorariosPorHoras.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorariosPorHoras.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHorariosPorHoras.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorariosPorHoras.EnableHeadersVisualStyles = False
        Me.dgvHorariosPorHoras.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvHorariosPorHoras.Location = New System.Drawing.Point(6, 187)
        Me.dgvHorariosPorHoras.MultiSelect = False
        Me.dgvHorariosPorHoras.Name = "dgvHorariosPorHoras"
        Me.dgvHorariosPorHoras.ReadOnly = True
        Me.dgvHorariosPorHoras.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorariosPorHoras.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvHorariosPorHoras.RowHeadersVisible = False
        Me.dgvHorariosPorHoras.RowHeadersWidth = 20
        Me.dgvHorariosPorHoras.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHorariosPorHoras.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvHorariosPorHoras.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosPorHoras.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvHorariosPorHoras.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorariosPorHoras.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvHorariosPorHoras.RowTemplate.Height = 20
        Me.dgvHorariosPorHoras.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvHorariosPorHoras.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorariosPorHoras.Size = New System.Drawing.Size(696, 284)
        Me.dgvHorariosPorHoras.StandardTab = True
        Me.dgvHorariosPorHoras.TabIndex = 18
        '
        'txt3
        '
        Me.txt3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3.ForeColor = System.Drawing.Color.Black
        Me.txt3.Location = New System.Drawing.Point(27, 138)
        Me.txt3.Name = "txt3"
        Me.txt3.ReadOnly = True
        Me.txt3.Size = New System.Drawing.Size(144, 20)
        Me.txt3.TabIndex = 5
        Me.txt3.TabStop = False
        Me.txt3.Text = "ENTRADA TURNO1"
        Me.txt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt6
        '
        Me.txt6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt6.ForeColor = System.Drawing.Color.Black
        Me.txt6.Location = New System.Drawing.Point(170, 138)
        Me.txt6.Name = "txt6"
        Me.txt6.ReadOnly = True
        Me.txt6.Size = New System.Drawing.Size(144, 20)
        Me.txt6.TabIndex = 7
        Me.txt6.TabStop = False
        Me.txt6.Text = "SALIDA TURNO1"
        Me.txt6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt7
        '
        Me.txt7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt7.ForeColor = System.Drawing.Color.Black
        Me.txt7.Location = New System.Drawing.Point(616, 138)
        Me.txt7.Name = "txt7"
        Me.txt7.ReadOnly = True
        Me.txt7.Size = New System.Drawing.Size(46, 20)
        Me.txt7.TabIndex = 9
        Me.txt7.TabStop = False
        Me.txt7.Text = "HORAS"
        '
        'txtHorasLaboralesDelDia
        '
        Me.txtHorasLaboralesDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtHorasLaboralesDelDia.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtHorasLaboralesDelDia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorasLaboralesDelDia.ForeColor = System.Drawing.Color.Black
        Me.txtHorasLaboralesDelDia.Location = New System.Drawing.Point(616, 157)
        Me.txtHorasLaboralesDelDia.Name = "txtHorasLaboralesDelDia"
        Me.txtHorasLaboralesDelDia.ReadOnly = True
        Me.txtHorasLaboralesDelDia.Size = New System.Drawing.Size(46, 20)
        Me.txtHorasLaboralesDelDia.TabIndex = 16
        Me.txtHorasLaboralesDelDia.TabStop = False
        Me.txtHorasLaboralesDelDia.Text = "8.0"
        '
        'txt8
        '
        Me.txt8.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt8.ForeColor = System.Drawing.Color.Black
        Me.txt8.Location = New System.Drawing.Point(661, 138)
        Me.txt8.Name = "txt8"
        Me.txt8.ReadOnly = True
        Me.txt8.Size = New System.Drawing.Size(41, 20)
        Me.txt8.TabIndex = 10
        Me.txt8.TabStop = False
        Me.txt8.Text = "TIPO"
        Me.txt8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbAplicaTurno
        '
        Me.cmbAplicaTurno.AccessibleDescription = "0"
        Me.cmbAplicaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplicaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicaTurno.FormattingEnabled = True
        Me.cmbAplicaTurno.Items.AddRange(New Object() {"1", "X"})
        Me.cmbAplicaTurno.Location = New System.Drawing.Point(661, 156)
        Me.cmbAplicaTurno.Name = "cmbAplicaTurno"
        Me.cmbAplicaTurno.Size = New System.Drawing.Size(41, 21)
        Me.cmbAplicaTurno.TabIndex = 17
        '
        'txt9
        '
        Me.txt9.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt9.ForeColor = System.Drawing.Color.Black
        Me.txt9.Location = New System.Drawing.Point(313, 138)
        Me.txt9.Name = "txt9"
        Me.txt9.ReadOnly = True
        Me.txt9.Size = New System.Drawing.Size(304, 20)
        Me.txt9.TabIndex = 8
        Me.txt9.TabStop = False
        Me.txt9.Text = "OBSERVACIONES LABORALES O REFERENCIA COMERCIAL"
        Me.txt9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtReferencia
        '
        Me.txtReferencia.BackColor = System.Drawing.SystemColors.Window
        Me.txtReferencia.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReferencia.ForeColor = System.Drawing.Color.Black
        Me.txtReferencia.Location = New System.Drawing.Point(313, 157)
        Me.txtReferencia.MaxLength = 100
        Me.txtReferencia.Name = "txtReferencia"
        Me.txtReferencia.Size = New System.Drawing.Size(304, 20)
        Me.txtReferencia.TabIndex = 15
        '
        'txt0
        '
        Me.txt0.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt0.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt0.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt0.ForeColor = System.Drawing.Color.Black
        Me.txt0.Location = New System.Drawing.Point(6, 138)
        Me.txt0.Multiline = True
        Me.txt0.Name = "txt0"
        Me.txt0.ReadOnly = True
        Me.txt0.Size = New System.Drawing.Size(22, 39)
        Me.txt0.TabIndex = 23
        Me.txt0.TabStop = False
        Me.txt0.Text = "Ln"
        Me.txt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblStatusHorarioMaestroPic
        '
        Me.LblStatusHorarioMaestroPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusHorarioMaestroPic.Image = My.Resources.Resources.accept
        Me.LblStatusHorarioMaestroPic.Location = New System.Drawing.Point(650, 27)
        Me.LblStatusHorarioMaestroPic.Name = "LblStatusHorarioMaestroPic"
        Me.LblStatusHorarioMaestroPic.Size = New System.Drawing.Size(20, 16)
        Me.LblStatusHorarioMaestroPic.TabIndex = 256
        Me.LblStatusHorarioMaestroPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatusHorarioMaestro
        '
        Me.LblStatusHorarioMaestro.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusHorarioMaestro.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusHorarioMaestro.Location = New System.Drawing.Point(574, 27)
        Me.LblStatusHorarioMaestro.Name = "LblStatusHorarioMaestro"
        Me.LblStatusHorarioMaestro.Size = New System.Drawing.Size(74, 15)
        Me.LblStatusHorarioMaestro.TabIndex = 255
        Me.LblStatusHorarioMaestro.Text = "Predefinido:"
        Me.LblStatusHorarioMaestro.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(4, 130)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(700, 49)
        Me.GroupBox1.TabIndex = 267
        Me.GroupBox1.TabStop = False
        '
        'cmbDiaSalidaTurno
        '
        Me.cmbDiaSalidaTurno.AccessibleDescription = "2"
        Me.cmbDiaSalidaTurno.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDiaSalidaTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiaSalidaTurno.FormattingEnabled = True
        Me.cmbDiaSalidaTurno.Items.AddRange(New Object() {"D-1", "D"})
        Me.cmbDiaSalidaTurno.Location = New System.Drawing.Point(170, 156)
        Me.cmbDiaSalidaTurno.Name = "cmbDiaSalidaTurno"
        Me.cmbDiaSalidaTurno.Size = New System.Drawing.Size(71, 21)
        Me.cmbDiaSalidaTurno.TabIndex = 13
        '
        'txtSumaHorasLaborales
        '
        Me.txtSumaHorasLaborales.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtSumaHorasLaborales.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtSumaHorasLaborales.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSumaHorasLaborales.ForeColor = System.Drawing.Color.Black
        Me.txtSumaHorasLaborales.Location = New System.Drawing.Point(616, 486)
        Me.txtSumaHorasLaborales.Name = "txtSumaHorasLaborales"
        Me.txtSumaHorasLaborales.ReadOnly = True
        Me.txtSumaHorasLaborales.Size = New System.Drawing.Size(46, 20)
        Me.txtSumaHorasLaborales.TabIndex = 292
        Me.txtSumaHorasLaborales.TabStop = False
        Me.txtSumaHorasLaborales.Text = "0.0"
        Me.txtSumaHorasLaborales.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(500, 489)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 293
        Me.Label11.Text = "Suma de Horas Total:"
        '
        'cmbTipoTurno
        '
        Me.cmbTipoTurno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoTurno.FormattingEnabled = True
        Me.cmbTipoTurno.Location = New System.Drawing.Point(6, 101)
        Me.cmbTipoTurno.Name = "cmbTipoTurno"
        Me.cmbTipoTurno.Size = New System.Drawing.Size(165, 21)
        Me.cmbTipoTurno.TabIndex = 2
        Me.cmbTipoTurno.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 295
        Me.Label3.Text = "Tipo de Turno:"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(174, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 13)
        Me.Label4.TabIndex = 301
        Me.Label4.Text = "Tipo de Periodo:"
        Me.Label4.Visible = False
        '
        'cmbTipoPeriodo
        '
        Me.cmbTipoPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoPeriodo.FormattingEnabled = True
        Me.cmbTipoPeriodo.Location = New System.Drawing.Point(177, 101)
        Me.cmbTipoPeriodo.Name = "cmbTipoPeriodo"
        Me.cmbTipoPeriodo.Size = New System.Drawing.Size(182, 21)
        Me.cmbTipoPeriodo.TabIndex = 3
        Me.cmbTipoPeriodo.Visible = False
        '
        'lblBETA
        '
        Me.lblBETA.AutoSize = True
        Me.lblBETA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBETA.Font = New System.Drawing.Font("Ravie", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBETA.ForeColor = System.Drawing.Color.Red
        Me.lblBETA.Location = New System.Drawing.Point(463, 66)
        Me.lblBETA.Name = "lblBETA"
        Me.lblBETA.Size = New System.Drawing.Size(0, 37)
        Me.lblBETA.TabIndex = 302
        Me.lblBETA.Visible = False
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(393, 66)
        Me.lblID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(0, 13)
        Me.lblID.TabIndex = 304
        '
        'lblTXTID
        '
        Me.lblTXTID.AutoSize = True
        Me.lblTXTID.Location = New System.Drawing.Point(363, 66)
        Me.lblTXTID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTXTID.Name = "lblTXTID"
        Me.lblTXTID.Size = New System.Drawing.Size(18, 13)
        Me.lblTXTID.TabIndex = 303
        Me.lblTXTID.Text = "ID:"
        '
        'FrmHorariosPorHoras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(708, 540)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblTXTID)
        Me.Controls.Add(Me.lblBETA)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbTipoPeriodo)
        Me.Controls.Add(Me.cmbAplicaTurno)
        Me.Controls.Add(Me.cmbDiaSalidaTurno)
        Me.Controls.Add(Me.cmbDiaEntradaTurno)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbTipoTurno)
        Me.Controls.Add(Me.txtSumaHorasLaborales)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txt6)
        Me.Controls.Add(Me.LblStatusHorarioMaestroPic)
        Me.Controls.Add(Me.LblStatusHorarioMaestro)
        Me.Controls.Add(Me.txt0)
        Me.Controls.Add(Me.txt8)
        Me.Controls.Add(Me.txt9)
        Me.Controls.Add(Me.txtReferencia)
        Me.Controls.Add(Me.dgvHorariosPorHoras)
        Me.Controls.Add(Me.txt7)
        Me.Controls.Add(Me.txtHorasLaboralesDelDia)
        Me.Controls.Add(Me.txt3)
        Me.Controls.Add(Me.dtpSalidaTurno)
        Me.Controls.Add(Me.dtpEntradaTurno)
        Me.Controls.Add(Me.txtHorario)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.StatusHorarios)
        Me.Controls.Add(Me.tsHorarios)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmHorariosPorHoras"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Persona"
        Me.StatusHorarios.ResumeLayout(False)
        Me.StatusHorarios.PerformLayout()
        Me.tsHorarios.ResumeLayout(False)
        Me.tsHorarios.PerformLayout()
        CType(Me.dgvHorariosPorHoras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
