Namespace TalviVan
Partial Class FrmPermutarHorarios
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dtpFechaPermuta = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHorarioEmpleado1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTurnoEmpleado1 = New System.Windows.Forms.TextBox()
        Me.gbTipoDePermuta = New System.Windows.Forms.GroupBox()
        Me.rbConOtroEmpleado = New System.Windows.Forms.RadioButton()
        Me.rbSimple = New System.Windows.Forms.RadioButton()
        Me.gbFecha = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tslLeyendaPermutas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslCantidadDePermutas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslLeyenda = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.gbEmpleado1 = New System.Windows.Forms.GroupBox()
        Me.dgvEmpleado1 = New System.Windows.Forms.DataGridView()
        Me.gbEmpleado2 = New System.Windows.Forms.GroupBox()
        Me.lblPerfilRotativo = New System.Windows.Forms.Label()
        Me.nupPerfilRotativo = New System.Windows.Forms.NumericUpDown()
        Me.lblSeleccioneHorario = New System.Windows.Forms.Label()
        Me.cbHorarios = New System.Windows.Forms.ComboBox()
        Me.dgvEmpleado2 = New System.Windows.Forms.DataGridView()
        Me.txtLeyenda2 = New System.Windows.Forms.TextBox()
        Me.txtTurnoEmpleado2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtHorarioEmpleado2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bAgregarPermuta = New System.Windows.Forms.Button()
        Me.dgvPermutas = New System.Windows.Forms.DataGridView()
        Me.bBorrarPermuta = New System.Windows.Forms.Button()
        Me.dgvAsistencias = New System.Windows.Forms.DataGridView()
        Me.rbExtension = New System.Windows.Forms.RadioButton()
        Me.gbTipoDePermuta.SuspendLayout()
        Me.gbFecha.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.gbEmpleado1.SuspendLayout()
        CType(Me.dgvEmpleado1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEmpleado2.SuspendLayout()
        CType(Me.nupPerfilRotativo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEmpleado2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPermutas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dtpFechaPermuta
        '
        Me.dtpFechaPermuta.AccessibleName = ResourceDecoder11.DecryptResource11(769705866, 1710957935, 1355178370)
        Me.dtpFechaPermuta.CustomFormat = ResourceDecoder11.DecryptResource11(572617710, 1710957891, 1355178368)
        Me.dtpFechaPermuta.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaPermuta.Location = New System.Drawing.Point(152, 28)
        Me.dtpFechaPermuta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFechaPermuta.Name = ResourceDecoder11.DecryptResource11(1926405514, 1710957885, 1355178378)
        Me.dtpFechaPermuta.Size = New System.Drawing.Size(132, 22)
        Me.dtpFechaPermuta.TabIndex = 1
        Me.dtpFechaPermuta.Value = New Date(1753, 1, 1, 0, 0, 0, 0)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(473, 36)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = ResourceDecoder11.DecryptResource11(1062952633, 1710957865, 1355178392)
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = ResourceDecoder11.DecryptResource11(201385351, 1710957851, 1355178394)
        '
        'txtHorarioEmpleado1
        '
        Me.txtHorarioEmpleado1.Location = New System.Drawing.Point(477, 68)
        Me.txtHorarioEmpleado1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtHorarioEmpleado1.Name = ResourceDecoder11.DecryptResource11(1285320723, 1710958077, 1355178418)
        Me.txtHorarioEmpleado1.ReadOnly = True
        Me.txtHorarioEmpleado1.Size = New System.Drawing.Size(337, 22)
        Me.txtHorarioEmpleado1.TabIndex = 8
        Me.txtHorarioEmpleado1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(473, 133)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = ResourceDecoder11.DecryptResource11(1911583204, 1710958057, 1355178392)
        Me.Label4.Size = New System.Drawing.Size(46, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = ResourceDecoder11.DecryptResource11(553655312, 1710958039, 1355178398)
        '
        'txtTurnoEmpleado1
        '
        Me.txtTurnoEmpleado1.Location = New System.Drawing.Point(477, 158)
        Me.txtTurnoEmpleado1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtTurnoEmpleado1.Name = ResourceDecoder11.DecryptResource11(1466306497, 1710958005, 1355178422)
        Me.txtTurnoEmpleado1.ReadOnly = True
        Me.txtTurnoEmpleado1.Size = New System.Drawing.Size(337, 22)
        Me.txtTurnoEmpleado1.TabIndex = 13
        Me.txtTurnoEmpleado1.TabStop = False
        '
        'gbTipoDePermuta
        '
        Me.gbTipoDePermuta.Controls.Add(Me.rbExtension)
        Me.gbTipoDePermuta.Controls.Add(Me.rbConOtroEmpleado)
        Me.gbTipoDePermuta.Controls.Add(Me.rbSimple)
        Me.gbTipoDePermuta.Enabled = False
        Me.gbTipoDePermuta.Location = New System.Drawing.Point(464, 43)
        Me.gbTipoDePermuta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbTipoDePermuta.Name = ResourceDecoder11.DecryptResource11(1377544088, 1710957975, 1355178378)
        Me.gbTipoDePermuta.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbTipoDePermuta.Size = New System.Drawing.Size(388, 66)
        Me.gbTipoDePermuta.TabIndex = 2
        Me.gbTipoDePermuta.TabStop = False
        Me.gbTipoDePermuta.Text = ResourceDecoder11.DecryptResource11(635769377, 1710957689, 1355178418)
        '
        'rbConOtroEmpleado
        '
        Me.rbConOtroEmpleado.AutoSize = True
        Me.rbConOtroEmpleado.Location = New System.Drawing.Point(113, 28)
        Me.rbConOtroEmpleado.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbConOtroEmpleado.Name = ResourceDecoder11.DecryptResource11(857283893, 1710957663, 1355178422)
        Me.rbConOtroEmpleado.Size = New System.Drawing.Size(149, 21)
        Me.rbConOtroEmpleado.TabIndex = 3
        Me.rbConOtroEmpleado.TabStop = True
        Me.rbConOtroEmpleado.Text = ResourceDecoder11.DecryptResource11(1518871125, 1710957629, 1355178422)
        Me.rbConOtroEmpleado.UseVisualStyleBackColor = True
        '
        'rbSimple
        '
        Me.rbSimple.AutoSize = True
        Me.rbSimple.Location = New System.Drawing.Point(34, 28)
        Me.rbSimple.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbSimple.Name = ResourceDecoder11.DecryptResource11(1221241796, 1710957613, 1355178372)
        Me.rbSimple.Size = New System.Drawing.Size(71, 21)
        Me.rbSimple.TabIndex = 2
        Me.rbSimple.TabStop = True
        Me.rbSimple.Text = ResourceDecoder11.DecryptResource11(1774060729, 1710957593, 1355178392)
        Me.rbSimple.UseVisualStyleBackColor = True
        '
        'gbFecha
        '
        Me.gbFecha.Controls.Add(Me.dtpFechaPermuta)
        Me.gbFecha.Location = New System.Drawing.Point(11, 43)
        Me.gbFecha.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbFecha.Name = ResourceDecoder11.DecryptResource11(1400095369, 1710957579, 1355178394)
        Me.gbFecha.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbFecha.Size = New System.Drawing.Size(445, 66)
        Me.gbFecha.TabIndex = 1
        Me.gbFecha.TabStop = False
        Me.gbFecha.Text = ResourceDecoder11.DecryptResource11(3948758, 1710957809, 1355178398)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbModificar, Me.ToolStripSeparator2, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = ResourceDecoder11.DecryptResource11(186763825, 1710957797, 1355178368)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(865, 27)
        Me.ToolStrip1.TabIndex = 18
        Me.ToolStrip1.Text = ResourceDecoder11.DecryptResource11(1748768800, 1710957785, 1355178368)
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.pencil1
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = ResourceDecoder11.DecryptResource11(882365660, 1710957745, 1355178380)
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = ResourceDecoder11.DecryptResource11(327496480, 1710957733, 1355178368)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ResourceDecoder11.DecryptResource11(304982785, 1710957711, 1355178418)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Enabled = False
        Me.tsbGrabar.Image = My.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = ResourceDecoder11.DecryptResource11(911610388, 1710959485, 1355178374)
        Me.tsbGrabar.Size = New System.Drawing.Size(78, 24)
        Me.tsbGrabar.Text = ResourceDecoder11.DecryptResource11(2087877788, 1710959471, 1355178394)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Enabled = False
        Me.tsbCancelar.Image = My.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = ResourceDecoder11.DecryptResource11(732834813, 1710959425, 1355178370)
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = ResourceDecoder11.DecryptResource11(1833902770, 1710959415, 1355178374)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceDecoder11.DecryptResource11(694933360, 1710959385, 1355178418)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = ResourceDecoder11.DecryptResource11(1511345969, 1710959369, 1355178372)
        Me.tsbAyuda.Size = New System.Drawing.Size(75, 24)
        Me.tsbAyuda.Text = ResourceDecoder11.DecryptResource11(207594197, 1710959605, 1355178392)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslLeyendaPermutas, Me.tslCantidadDePermutas, Me.ToolStripSeparator4, Me.tslLeyenda})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 725)
        Me.StatusStrip1.Name = ResourceDecoder11.DecryptResource11(410264144, 1710959597, 1355178380)
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(865, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 19
        Me.StatusStrip1.Text = ResourceDecoder11.DecryptResource11(638149576, 1710959557, 1355178380)
        '
        'tslLeyendaPermutas
        '
        Me.tslLeyendaPermutas.Name = ResourceDecoder11.DecryptResource11(1995551861, 1710959529, 1355178416)
        Me.tslLeyendaPermutas.Size = New System.Drawing.Size(72, 20)
        Me.tslLeyendaPermutas.Text = ResourceDecoder11.DecryptResource11(1460180120, 1710959519, 1355178374)
        '
        'tslCantidadDePermutas
        '
        Me.tslCantidadDePermutas.Name = ResourceDecoder11.DecryptResource11(212937110, 1710959205, 1355178430)
        Me.tslCantidadDePermutas.Size = New System.Drawing.Size(17, 20)
        Me.tslCantidadDePermutas.Text = ResourceDecoder11.DecryptResource11(458839095, 1710959211, 1355178390)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceDecoder11.DecryptResource11(101013437, 1710959181, 1355178418)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 26)
        '
        'tslLeyenda
        '
        Me.tslLeyenda.Name = ResourceDecoder11.DecryptResource11(1961894515, 1710959137, 1355178368)
        Me.tslLeyenda.Size = New System.Drawing.Size(18, 20)
        Me.tslLeyenda.Text = ResourceDecoder11.DecryptResource11(2080272272, 1710959147, 1355178386)
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox5.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1102017300, 1710959347, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(11, 39)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox5.Name = ResourceDecoder11.DecryptResource11(2000414756, 1710959331, 1355178372)
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(444, 23)
        Me.TextBox5.TabIndex = 209
        Me.TextBox5.TabStop = False
        Me.TextBox5.Text = ResourceDecoder11.DecryptResource11(1801094415, 1710959337, 1355178398)
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox6.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1791126253, 1710959281, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(464, 38)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox6.Name = ResourceDecoder11.DecryptResource11(1104243556, 1710959265, 1355178372)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(387, 23)
        Me.TextBox6.TabIndex = 210
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = ResourceDecoder11.DecryptResource11(1354286131, 1710959235, 1355178378)
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox7.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1037277142, 1710958955, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.ForeColor = System.Drawing.Color.Black
        Me.TextBox7.Location = New System.Drawing.Point(0, 1)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox7.Name = ResourceDecoder11.DecryptResource11(492966404, 1710958939, 1355178372)
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(840, 23)
        Me.TextBox7.TabIndex = 211
        Me.TextBox7.TabStop = False
        Me.TextBox7.Text = ResourceDecoder11.DecryptResource11(1008997502, 1710958881, 1355178430)
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbEmpleado1
        '
        Me.gbEmpleado1.Controls.Add(Me.dgvEmpleado1)
        Me.gbEmpleado1.Controls.Add(Me.TextBox7)
        Me.gbEmpleado1.Controls.Add(Me.Label3)
        Me.gbEmpleado1.Controls.Add(Me.txtHorarioEmpleado1)
        Me.gbEmpleado1.Controls.Add(Me.Label4)
        Me.gbEmpleado1.Controls.Add(Me.txtTurnoEmpleado1)
        Me.gbEmpleado1.Enabled = False
        Me.gbEmpleado1.Location = New System.Drawing.Point(11, 114)
        Me.gbEmpleado1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbEmpleado1.Name = ResourceDecoder11.DecryptResource11(92110029, 1710958875, 1355178370)
        Me.gbEmpleado1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbEmpleado1.Size = New System.Drawing.Size(841, 201)
        Me.gbEmpleado1.TabIndex = 3
        Me.gbEmpleado1.TabStop = False
        Me.gbEmpleado1.Text = ResourceDecoder11.DecryptResource11(643806436, 1710958857, 1355178374)
        '
        'dgvEmpleado1
        '
        Me.dgvEmpleado1.AccessibleDescription = ResourceDecoder11.DecryptResource11(1389850287, 1710959075, 1355178370)
        Me.dgvEmpleado1.AllowUserToAddRows = False
        Me.dgvEmpleado1.AllowUserToDeleteRows = False
        Me.dgvEmpleado1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleado1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleado1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleado1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleado1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleado1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1667214378, 1710959051, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleado1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleado1.ColumnHeadersHeight = 17
        Me.dgvEmpleado1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(60717744, 1710958995, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleado1.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleado1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleado1.EnableHeadersVisualStyles = False
        Me.dgvEmpleado1.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleado1.Location = New System.Drawing.Point(8, 33)
        Me.dgvEmpleado1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvEmpleado1.MultiSelect = False
        Me.dgvEmpleado1.Name = ResourceDecoder11.DecryptResource11(364033113, 1710958987, 1355178380)
        Me.dgvEmpleado1.ReadOnly = True
        Me.dgvEmpleado1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleado1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(713371238, 1710958675, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleado1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleado1.RowHeadersVisible = False
        Me.dgvEmpleado1.RowHeadersWidth = 20
        Me.dgvEmpleado1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleado1.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleado1.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleado1.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1882156851, 1710958651, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleado1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleado1.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleado1.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleado1.RowTemplate.Height = 17
        Me.dgvEmpleado1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleado1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleado1.ShowCellToolTips = False
        Me.dgvEmpleado1.Size = New System.Drawing.Size(436, 145)
        Me.dgvEmpleado1.StandardTab = True
        Me.dgvEmpleado1.TabIndex = 4
        '
        'gbEmpleado2
        '
        Me.gbEmpleado2.Controls.Add(Me.lblPerfilRotativo)
        Me.gbEmpleado2.Controls.Add(Me.nupPerfilRotativo)
        Me.gbEmpleado2.Controls.Add(Me.lblSeleccioneHorario)
        Me.gbEmpleado2.Controls.Add(Me.cbHorarios)
        Me.gbEmpleado2.Controls.Add(Me.dgvEmpleado2)
        Me.gbEmpleado2.Controls.Add(Me.txtLeyenda2)
        Me.gbEmpleado2.Controls.Add(Me.txtTurnoEmpleado2)
        Me.gbEmpleado2.Controls.Add(Me.Label6)
        Me.gbEmpleado2.Controls.Add(Me.Label5)
        Me.gbEmpleado2.Controls.Add(Me.txtHorarioEmpleado2)
        Me.gbEmpleado2.Enabled = False
        Me.gbEmpleado2.Location = New System.Drawing.Point(11, 321)
        Me.gbEmpleado2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbEmpleado2.Name = ResourceDecoder11.DecryptResource11(1293688717, 1710958637, 1355178370)
        Me.gbEmpleado2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbEmpleado2.Size = New System.Drawing.Size(841, 201)
        Me.gbEmpleado2.TabIndex = 4
        Me.gbEmpleado2.TabStop = False
        Me.gbEmpleado2.Text = ResourceDecoder11.DecryptResource11(738772831, 1710958595, 1355178374)
        '
        'lblPerfilRotativo
        '
        Me.lblPerfilRotativo.AutoSize = True
        Me.lblPerfilRotativo.Location = New System.Drawing.Point(660, 127)
        Me.lblPerfilRotativo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPerfilRotativo.Name = ResourceDecoder11.DecryptResource11(1675674570, 1710958817, 1355178422)
        Me.lblPerfilRotativo.Size = New System.Drawing.Size(95, 17)
        Me.lblPerfilRotativo.TabIndex = 214
        Me.lblPerfilRotativo.Text = ResourceDecoder11.DecryptResource11(1064815134, 1710958785, 1355178420)
        '
        'nupPerfilRotativo
        '
        Me.nupPerfilRotativo.AccessibleName = ResourceDecoder11.DecryptResource11(1234326767, 1710958779, 1355178370)
        Me.nupPerfilRotativo.Location = New System.Drawing.Point(763, 124)
        Me.nupPerfilRotativo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.nupPerfilRotativo.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nupPerfilRotativo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupPerfilRotativo.Name = ResourceDecoder11.DecryptResource11(1073372164, 1710958745, 1355178422)
        Me.nupPerfilRotativo.Size = New System.Drawing.Size(53, 22)
        Me.nupPerfilRotativo.TabIndex = 7
        Me.nupPerfilRotativo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nupPerfilRotativo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSeleccioneHorario
        '
        Me.lblSeleccioneHorario.Location = New System.Drawing.Point(8, 32)
        Me.lblSeleccioneHorario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSeleccioneHorario.Name = ResourceDecoder11.DecryptResource11(1634269984, 1710960481, 1355178428)
        Me.lblSeleccioneHorario.Size = New System.Drawing.Size(436, 145)
        Me.lblSeleccioneHorario.TabIndex = 100
        Me.lblSeleccioneHorario.Text = ResourceDecoder11.DecryptResource11(270568242, 1710960461, 1355178424)
        Me.lblSeleccioneHorario.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbHorarios
        '
        Me.cbHorarios.AccessibleName = ResourceDecoder11.DecryptResource11(487946106, 1710960423, 1355178370)
        Me.cbHorarios.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHorarios.FormattingEnabled = True
        Me.cbHorarios.Location = New System.Drawing.Point(477, 68)
        Me.cbHorarios.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cbHorarios.Name = ResourceDecoder11.DecryptResource11(787902360, 1710960411, 1355178368)
        Me.cbHorarios.Size = New System.Drawing.Size(337, 24)
        Me.cbHorarios.TabIndex = 6
        '
        'dgvEmpleado2
        '
        Me.dgvEmpleado2.AccessibleDescription = ResourceDecoder11.DecryptResource11(1603970507, 1710960397, 1355178370)
        Me.dgvEmpleado2.AllowUserToAddRows = False
        Me.dgvEmpleado2.AllowUserToDeleteRows = False
        Me.dgvEmpleado2.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleado2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEmpleado2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleado2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleado2.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleado2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1415131917, 1710960597, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleado2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEmpleado2.ColumnHeadersHeight = 17
        Me.dgvEmpleado2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(311573120, 1710960573, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleado2.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEmpleado2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleado2.EnableHeadersVisualStyles = False
        Me.dgvEmpleado2.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleado2.Location = New System.Drawing.Point(8, 32)
        Me.dgvEmpleado2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvEmpleado2.MultiSelect = False
        Me.dgvEmpleado2.Name = ResourceDecoder11.DecryptResource11(1248470213, 1710960533, 1355178380)
        Me.dgvEmpleado2.ReadOnly = True
        Me.dgvEmpleado2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleado2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(339459410, 1710960253, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleado2.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEmpleado2.RowHeadersVisible = False
        Me.dgvEmpleado2.RowHeadersWidth = 20
        Me.dgvEmpleado2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleado2.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvEmpleado2.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleado2.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(711273829, 1710960197, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleado2.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleado2.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleado2.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleado2.RowTemplate.Height = 17
        Me.dgvEmpleado2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleado2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleado2.ShowCellToolTips = False
        Me.dgvEmpleado2.Size = New System.Drawing.Size(436, 145)
        Me.dgvEmpleado2.StandardTab = True
        Me.dgvEmpleado2.TabIndex = 5
        '
        'txtLeyenda2
        '
        Me.txtLeyenda2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txtLeyenda2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtLeyenda2.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1874456780, 1710960173, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeyenda2.ForeColor = System.Drawing.Color.Black
        Me.txtLeyenda2.Location = New System.Drawing.Point(0, 0)
        Me.txtLeyenda2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLeyenda2.Name = ResourceDecoder11.DecryptResource11(316817589, 1710960135, 1355178370)
        Me.txtLeyenda2.ReadOnly = True
        Me.txtLeyenda2.Size = New System.Drawing.Size(840, 23)
        Me.txtLeyenda2.TabIndex = 212
        Me.txtLeyenda2.TabStop = False
        Me.txtLeyenda2.Text = ResourceDecoder11.DecryptResource11(2039271501, 1710960365, 1355178430)
        Me.txtLeyenda2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTurnoEmpleado2
        '
        Me.txtTurnoEmpleado2.Location = New System.Drawing.Point(477, 153)
        Me.txtTurnoEmpleado2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtTurnoEmpleado2.Name = ResourceDecoder11.DecryptResource11(1535051638, 1710960307, 1355178422)
        Me.txtTurnoEmpleado2.ReadOnly = True
        Me.txtTurnoEmpleado2.Size = New System.Drawing.Size(337, 22)
        Me.txtTurnoEmpleado2.TabIndex = 19
        Me.txtTurnoEmpleado2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(473, 127)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = ResourceDecoder11.DecryptResource11(261529120, 1710960319, 1355178392)
        Me.Label6.Size = New System.Drawing.Size(46, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = ResourceDecoder11.DecryptResource11(1534052034, 1710960293, 1355178398)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(473, 32)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = ResourceDecoder11.DecryptResource11(1589433767, 1710960273, 1355178392)
        Me.Label5.Size = New System.Drawing.Size(55, 17)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = ResourceDecoder11.DecryptResource11(1680948379, 1710960259, 1355178394)
        '
        'txtHorarioEmpleado2
        '
        Me.txtHorarioEmpleado2.Location = New System.Drawing.Point(477, 68)
        Me.txtHorarioEmpleado2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtHorarioEmpleado2.Name = ResourceDecoder11.DecryptResource11(1858335183, 1710959973, 1355178418)
        Me.txtHorarioEmpleado2.ReadOnly = True
        Me.txtHorarioEmpleado2.Size = New System.Drawing.Size(337, 22)
        Me.txtHorarioEmpleado2.TabIndex = 16
        Me.txtHorarioEmpleado2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(859798382, 1710959955, 1355178398), 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 537)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = ResourceDecoder11.DecryptResource11(1828730696, 1710959967, 1355178392)
        Me.Label1.Size = New System.Drawing.Size(154, 19)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = ResourceDecoder11.DecryptResource11(1201686054, 1710959933, 1355178422)
        '
        'bAgregarPermuta
        '
        Me.bAgregarPermuta.BackColor = System.Drawing.Color.LightSteelBlue
        Me.bAgregarPermuta.Enabled = False
        Me.bAgregarPermuta.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.bAgregarPermuta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAgregarPermuta.Image = My.Resources.add
        Me.bAgregarPermuta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bAgregarPermuta.Location = New System.Drawing.Point(681, 533)
        Me.bAgregarPermuta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.bAgregarPermuta.Name = ResourceDecoder11.DecryptResource11(413280731, 1710959903, 1355178378)
        Me.bAgregarPermuta.Size = New System.Drawing.Size(91, 28)
        Me.bAgregarPermuta.TabIndex = 8
        Me.bAgregarPermuta.Text = ResourceDecoder11.DecryptResource11(833590686, 1710959881, 1355178394)
        Me.bAgregarPermuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bAgregarPermuta.UseVisualStyleBackColor = False
        '
        'dgvPermutas
        '
        Me.dgvPermutas.AccessibleDescription = ResourceDecoder11.DecryptResource11(1222496148, 1710960099, 1355178370)
        Me.dgvPermutas.AllowUserToAddRows = False
        Me.dgvPermutas.AllowUserToDeleteRows = False
        Me.dgvPermutas.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvPermutas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvPermutas.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvPermutas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPermutas.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvPermutas.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1252941325, 1710960075, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermutas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvPermutas.ColumnHeadersHeight = 17
        Me.dgvPermutas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle13.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(663210970, 1710960019, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPermutas.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvPermutas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvPermutas.EnableHeadersVisualStyles = False
        Me.dgvPermutas.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvPermutas.Location = New System.Drawing.Point(11, 561)
        Me.dgvPermutas.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvPermutas.MultiSelect = False
        Me.dgvPermutas.Name = ResourceDecoder11.DecryptResource11(459366506, 1710960005, 1355178370)
        Me.dgvPermutas.ReadOnly = True
        Me.dgvPermutas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvPermutas.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(1776385224, 1710959725, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermutas.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvPermutas.RowHeadersVisible = False
        Me.dgvPermutas.RowHeadersWidth = 20
        Me.dgvPermutas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvPermutas.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvPermutas.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvPermutas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceDecoder11.DecryptResource11(375591107, 1710959669, 1355178428), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvPermutas.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvPermutas.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvPermutas.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvPermutas.RowTemplate.Height = 17
        Me.dgvPermutas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPermutas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPermutas.ShowCellToolTips = False
        Me.dgvPermutas.Size = New System.Drawing.Size(841, 153)
        Me.dgvPermutas.StandardTab = True
        Me.dgvPermutas.TabIndex = 9
        '
        'bBorrarPermuta
        '
        Me.bBorrarPermuta.BackColor = System.Drawing.Color.LightSteelBlue
        Me.bBorrarPermuta.Enabled = False
        Me.bBorrarPermuta.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.bBorrarPermuta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bBorrarPermuta.Image = My.Resources.delete
        Me.bBorrarPermuta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bBorrarPermuta.Location = New System.Drawing.Point(773, 533)
        Me.bBorrarPermuta.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.bBorrarPermuta.Name = ResourceDecoder11.DecryptResource11(456872869, 1710959633, 1355178376)
        Me.bBorrarPermuta.Size = New System.Drawing.Size(79, 28)
        Me.bBorrarPermuta.TabIndex = 10
        Me.bBorrarPermuta.Text = ResourceDecoder11.DecryptResource11(1868192913, 1710959645, 1355178392)
        Me.bBorrarPermuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bBorrarPermuta.UseVisualStyleBackColor = False
        '
        'dgvAsistencias
        '
        Me.dgvAsistencias.AllowUserToAddRows = False
        Me.dgvAsistencias.AllowUserToDeleteRows = False
        Me.dgvAsistencias.AllowUserToResizeColumns = False
        Me.dgvAsistencias.AllowUserToResizeRows = False
        Me.dgvAsistencias.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAsistencias.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAsistencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAsistencias.GridColor = System.Drawing.SystemColors.Window
        Me.dgvAsistencias.Location = New System.Drawing.Point(560, 533)
        Me.dgvAsistencias.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias.Name = ResourceDecoder11.DecryptResource11(1483716509, 1710959865, 1355178376)
        Me.dgvAsistencias.RowHeadersWidth = 51
        Me.dgvAsistencias.Size = New System.Drawing.Size(99, 20)
        Me.dgvAsistencias.TabIndex = 215
        Me.dgvAsistencias.Visible = False
        '
        'rbExtension
        '
        Me.rbExtension.AutoSize = True
        Me.rbExtension.Location = New System.Drawing.Point(273, 28)
        Me.rbExtension.Margin = New System.Windows.Forms.Padding(4)
        Me.rbExtension.Name = ResourceDecoder11.DecryptResource11(1961540774, 1710959827, 1355178370)
        Me.rbExtension.Size = New System.Drawing.Size(90, 21)
        Me.rbExtension.TabIndex = 4
        Me.rbExtension.TabStop = True
        Me.rbExtension.Text = ResourceDecoder11.DecryptResource11(1257736370, 1710959809, 1355178374)
        Me.rbExtension.UseVisualStyleBackColor = True
        '
        'FrmPermutarHorarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(865, 751)
        Me.Controls.Add(Me.dgvAsistencias)
        Me.Controls.Add(Me.bBorrarPermuta)
        Me.Controls.Add(Me.dgvPermutas)
        Me.Controls.Add(Me.bAgregarPermuta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.gbEmpleado2)
        Me.Controls.Add(Me.gbEmpleado1)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.gbFecha)
        Me.Controls.Add(Me.gbTipoDePermuta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceDecoder11.DecryptResource11(2125923521, 1710959787, 1355178418)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceDecoder11.DecryptResource11(560148091, 1710959757, 1355178418)
        Me.gbTipoDePermuta.ResumeLayout(False)
        Me.gbTipoDePermuta.PerformLayout()
        Me.gbFecha.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.gbEmpleado1.ResumeLayout(False)
        Me.gbEmpleado1.PerformLayout()
        CType(Me.dgvEmpleado1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEmpleado2.ResumeLayout(False)
        Me.gbEmpleado2.PerformLayout()
        CType(Me.nupPerfilRotativo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEmpleado2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPermutas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dtpFechaPermuta As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtHorarioEmpleado1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTurnoEmpleado1 As TextBox
    Friend WithEvents gbTipoDePermuta As GroupBox
    Friend WithEvents rbConOtroEmpleado As RadioButton
    Friend WithEvents rbSimple As RadioButton
    Friend WithEvents gbFecha As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents tslLeyendaPermutas As ToolStripStatusLabel
    Friend WithEvents tslCantidadDePermutas As ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tslLeyenda As ToolStripStatusLabel
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents gbEmpleado1 As GroupBox
    Friend WithEvents gbEmpleado2 As GroupBox
    Friend WithEvents lblSeleccioneHorario As Label
    Friend WithEvents cbHorarios As ComboBox
    Friend WithEvents txtLeyenda2 As TextBox
    Friend WithEvents txtTurnoEmpleado2 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents txtHorarioEmpleado2 As TextBox
    Friend WithEvents dgvEmpleado1 As DataGridView
    Friend WithEvents dgvEmpleado2 As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents bAgregarPermuta As Button
    Friend WithEvents dgvPermutas As DataGridView
    Friend WithEvents bBorrarPermuta As Button
    Friend WithEvents dgvAsistencias As DataGridView
    Friend WithEvents nupPerfilRotativo As NumericUpDown
    Friend WithEvents lblPerfilRotativo As Label
    Friend WithEvents rbExtension As RadioButton
End Class
End Namespace
