Namespace TalviVan
Partial Class FrmPermisos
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
        Me.txtObservacionLarga = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ssPermisos = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumEmpleadosRegs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegsEmpleadosConPermiso = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsPermisos = New System.Windows.Forms.ToolStrip()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.txt3 = New System.Windows.Forms.TextBox()
        Me.txt1 = New System.Windows.Forms.TextBox()
        Me.txt2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt0 = New System.Windows.Forms.TextBox()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.dtpTermina = New System.Windows.Forms.DateTimePicker()
        Me.cmbEvento = New System.Windows.Forms.ComboBox()
        Me.dtpInicia = New System.Windows.Forms.DateTimePicker()
        Me.gbLineaDeCaptura = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.txt4 = New System.Windows.Forms.TextBox()
        Me.cmbAplicar = New System.Windows.Forms.ComboBox()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.txt5 = New System.Windows.Forms.TextBox()
        Me.dgvPermisosPorEmpleado = New System.Windows.Forms.DataGridView()
        Me.LblBack = New System.Windows.Forms.Label()
        Me.lblOtorgante = New System.Windows.Forms.Label()
        Me.lblPermisosAnterioresPosteriores = New System.Windows.Forms.Label()
        Me.btnBusquedaPinF5 = New System.Windows.Forms.Button()
        Me.ssPermisos.SuspendLayout()
        Me.tsPermisos.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLineaDeCaptura.SuspendLayout()
        CType(Me.dgvPermisosPorEmpleado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtObservacionLarga
        '
        Me.txtObservacionLarga.BackColor = System.Drawing.Color.White
        Me.txtObservacionLarga.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservacionLarga.Location = New System.Drawing.Point(347, 452)
        Me.txtObservacionLarga.MaxLength = 200
        Me.txtObservacionLarga.Multiline = True
        Me.txtObservacionLarga.Name = ResourceStringDecoderFive.Decode(29370069, 101281702, 939171286)
        Me.txtObservacionLarga.ReadOnly = True
        Me.txtObservacionLarga.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacionLarga.Size = New System.Drawing.Size(618, 66)
        Me.txtObservacionLarga.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(344, 436)
        Me.Label6.Name = ResourceStringDecoderFive.Decode(1559373127, 101281754, 939171324)
        Me.Label6.Size = New System.Drawing.Size(252, 13)
        Me.Label6.TabIndex = 165
        Me.Label6.Text = ResourceStringDecoderFive.Decode(991837107, 101280822, 939171220)
        '
        'ssPermisos
        '
        Me.ssPermisos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssPermisos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumEmpleadosRegs, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel1, Me.tsslNumRegsEmpleadosConPermiso, Me.ToolStripStatusLabel5, Me.tsslMensaje})
        Me.ssPermisos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssPermisos.Location = New System.Drawing.Point(0, 558)
        Me.ssPermisos.Name = ResourceStringDecoderFive.Decode(1938816730, 101280802, 939171300)
        Me.ssPermisos.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssPermisos.Size = New System.Drawing.Size(979, 20)
        Me.ssPermisos.SizingGrip = False
        Me.ssPermisos.TabIndex = 171
        Me.ssPermisos.Text = ResourceStringDecoderFive.Decode(1734190775, 101280842, 939171304)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = ResourceStringDecoderFive.Decode(2116094257, 101280864, 939171290)
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(68, 15)
        Me.ToolStripStatusLabel2.Text = ResourceStringDecoderFive.Decode(1174773787, 101280908, 939171300)
        '
        'tsslNumEmpleadosRegs
        '
        Me.tsslNumEmpleadosRegs.Name = ResourceStringDecoderFive.Decode(1223762243, 101280932, 939171288)
        Me.tsslNumEmpleadosRegs.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumEmpleadosRegs.Text = ResourceStringDecoderFive.Decode(1947727348, 101280930, 939171314)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = ResourceStringDecoderFive.Decode(1106518863, 101281016, 939171290)
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel4.Text = ResourceStringDecoderFive.Decode(1612703701, 101281010, 939171318)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = ResourceStringDecoderFive.Decode(1599719912, 101281032, 939171290)
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(58, 15)
        Me.ToolStripStatusLabel1.Text = ResourceStringDecoderFive.Decode(878414385, 101281078, 939171298)
        '
        'tsslNumRegsEmpleadosConPermiso
        '
        Me.tsslNumRegsEmpleadosConPermiso.Name = ResourceStringDecoderFive.Decode(1503694670, 101281146, 939171276)
        Me.tsslNumRegsEmpleadosConPermiso.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegsEmpleadosConPermiso.Text = ResourceStringDecoderFive.Decode(1906531176, 101281144, 939171314)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = ResourceStringDecoderFive.Decode(614270840, 101281166, 939171290)
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel5.Text = ResourceStringDecoderFive.Decode(1963159769, 101281160, 939171318)
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = ResourceStringDecoderFive.Decode(1328423069, 101281202, 939171302)
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = ResourceStringDecoderFive.Decode(1379384644, 101281196, 939171318)
        '
        'tsPermisos
        '
        Me.tsPermisos.AllowMerge = False
        Me.tsPermisos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsPermisos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsPermisos.CanOverflow = False
        Me.tsPermisos.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPermisos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbModificar, Me.ToolStripSeparator3, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.tsPermisos.Location = New System.Drawing.Point(0, 0)
        Me.tsPermisos.Name = ResourceStringDecoderFive.Decode(1106914047, 101281240, 939171300)
        Me.tsPermisos.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPermisos.Size = New System.Drawing.Size(979, 25)
        Me.tsPermisos.Stretch = True
        Me.tsPermisos.TabIndex = 170
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.pencil1
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = ResourceStringDecoderFive.Decode(198001354, 101281216, 939171304)
        Me.tsbModificar.Size = New System.Drawing.Size(78, 22)
        Me.tsbModificar.Text = ResourceStringDecoderFive.Decode(393463414, 101281260, 939171300)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = ResourceStringDecoderFive.Decode(2106129293, 101278214, 939171286)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = ResourceStringDecoderFive.Decode(1701179746, 101278260, 939171298)
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = ResourceStringDecoderFive.Decode(1155660140, 101278246, 939171326)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = ResourceStringDecoderFive.Decode(168100568, 101278288, 939171302)
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = ResourceStringDecoderFive.Decode(2085304651, 101278334, 939171298)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceStringDecoderFive.Decode(1354458192, 101278360, 939171286)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = ResourceStringDecoderFive.Decode(85755425, 101278344, 939171296)
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = ResourceStringDecoderFive.Decode(1551930416, 101278396, 939171324)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceStringDecoderFive.Decode(643606196, 101278422, 939171286)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = ResourceStringDecoderFive.Decode(357049509, 101278406, 939171296)
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = ResourceStringDecoderFive.Decode(1700800604, 101278458, 939171324)
        Me.tsbSalir.ToolTipText = ResourceStringDecoderFive.Decode(1504579008, 101278484, 939171286)
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(11, 524)
        Me.btnBusquedaCodigoF3.Name = ResourceStringDecoderFive.Decode(1167982340, 101278510, 939171286)
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaCodigoF3.TabIndex = 8
        Me.btnBusquedaCodigoF3.Text = ResourceStringDecoderFive.Decode(383209350, 101278552, 939171302)
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(94, 524)
        Me.btnBusquedaNombreF4.Name = ResourceStringDecoderFive.Decode(555740367, 101278578, 939171286)
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaNombreF4.TabIndex = 9
        Me.btnBusquedaNombreF4.Text = ResourceStringDecoderFive.Decode(1303285997, 101278620, 939171302)
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'txt3
        '
        Me.txt3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt3.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1681679970, 101278644, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt3.ForeColor = System.Drawing.Color.Black
        Me.txt3.Location = New System.Drawing.Point(386, 9)
        Me.txt3.Name = ResourceStringDecoderFive.Decode(103534332, 101278636, 939171320)
        Me.txt3.ReadOnly = True
        Me.txt3.Size = New System.Drawing.Size(51, 20)
        Me.txt3.TabIndex = 178
        Me.txt3.TabStop = False
        Me.txt3.Text = ResourceStringDecoderFive.Decode(334298355, 101278686, 939171326)
        Me.txt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt1
        '
        Me.txt1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt1.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(740224601, 101278710, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt1.ForeColor = System.Drawing.Color.Black
        Me.txt1.Location = New System.Drawing.Point(136, 8)
        Me.txt1.Name = ResourceStringDecoderFive.Decode(42084141, 101278702, 939171320)
        Me.txt1.ReadOnly = True
        Me.txt1.Size = New System.Drawing.Size(198, 20)
        Me.txt1.TabIndex = 180
        Me.txt1.TabStop = False
        Me.txt1.Text = ResourceStringDecoderFive.Decode(1155716056, 101278690, 939171324)
        Me.txt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt2
        '
        Me.txt2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt2.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1986184202, 101277754, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt2.ForeColor = System.Drawing.Color.Black
        Me.txt2.Location = New System.Drawing.Point(334, 9)
        Me.txt2.Name = ResourceStringDecoderFive.Decode(66641388, 101277746, 939171320)
        Me.txt2.ReadOnly = True
        Me.txt2.Size = New System.Drawing.Size(51, 20)
        Me.txt2.TabIndex = 182
        Me.txt2.TabStop = False
        Me.txt2.Text = ResourceStringDecoderFive.Decode(1924140782, 101277734, 939171324)
        Me.txt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(268505356, 101277822, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(352, 46)
        Me.Label2.Name = ResourceStringDecoderFive.Decode(192891456, 101277810, 939171324)
        Me.Label2.Size = New System.Drawing.Size(12, 17)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = ResourceStringDecoderFive.Decode(900254607, 101277808, 939171314)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt0
        '
        Me.txt0.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt0.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt0.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1348954790, 101277832, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt0.ForeColor = System.Drawing.Color.Black
        Me.txt0.Location = New System.Drawing.Point(347, 35)
        Me.txt0.Multiline = True
        Me.txt0.Name = ResourceStringDecoderFive.Decode(118186272, 101277824, 939171320)
        Me.txt0.ReadOnly = True
        Me.txt0.Size = New System.Drawing.Size(22, 39)
        Me.txt0.TabIndex = 176
        Me.txt0.TabStop = False
        Me.txt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = ResourceStringDecoderFive.Decode(1520093570, 101277866, 939171302)
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(248280560, 101277890, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(2102883618, 101277978, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(11, 33)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = ResourceStringDecoderFive.Decode(263112633, 101277954, 939171304)
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(731533997, 101278042, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEmpleados.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(611239459, 101278066, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.ShowCellToolTips = False
        Me.dgvEmpleados.Size = New System.Drawing.Size(327, 485)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 0
        '
        'dtpTermina
        '
        Me.dtpTermina.CustomFormat = ResourceStringDecoderFive.Decode(2037231975, 101278056, 939171322)
        Me.dtpTermina.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTermina.Location = New System.Drawing.Point(386, 28)
        Me.dtpTermina.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpTermina.Name = ResourceStringDecoderFive.Decode(55242617, 101278100, 939171300)
        Me.dtpTermina.ShowUpDown = True
        Me.dtpTermina.Size = New System.Drawing.Size(50, 20)
        Me.dtpTermina.TabIndex = 3
        '
        'cmbEvento
        '
        Me.cmbEvento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEvento.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1008481869, 101278124, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEvento.FormattingEnabled = True
        Me.cmbEvento.Items.AddRange(New Object() {ResourceStringDecoderFive.Decode(304185006, 101278194, 939171274), ResourceStringDecoderFive.Decode(1019277692, 101279282, 939171248), ResourceStringDecoderFive.Decode(1055587137, 101279346, 939171248), ResourceStringDecoderFive.Decode(1319621831, 101279416, 939171274)})
        Me.cmbEvento.Location = New System.Drawing.Point(136, 26)
        Me.cmbEvento.Name = ResourceStringDecoderFive.Decode(514952639, 101279398, 939171298)
        Me.cmbEvento.Size = New System.Drawing.Size(198, 21)
        Me.cmbEvento.TabIndex = 1
        '
        'dtpInicia
        '
        Me.dtpInicia.CustomFormat = ResourceStringDecoderFive.Decode(453100852, 101279452, 939171322)
        Me.dtpInicia.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInicia.Location = New System.Drawing.Point(335, 27)
        Me.dtpInicia.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpInicia.Name = ResourceStringDecoderFive.Decode(1859976000, 101279434, 939171298)
        Me.dtpInicia.ShowUpDown = True
        Me.dtpInicia.Size = New System.Drawing.Size(50, 20)
        Me.dtpInicia.TabIndex = 2
        Me.dtpInicia.Value = New Date(2009, 9, 6, 21, 18, 0, 0)
        '
        'gbLineaDeCaptura
        '
        Me.gbLineaDeCaptura.Controls.Add(Me.TextBox1)
        Me.gbLineaDeCaptura.Controls.Add(Me.dtpFecha)
        Me.gbLineaDeCaptura.Controls.Add(Me.txt4)
        Me.gbLineaDeCaptura.Controls.Add(Me.cmbAplicar)
        Me.gbLineaDeCaptura.Controls.Add(Me.txtObservaciones)
        Me.gbLineaDeCaptura.Controls.Add(Me.dtpInicia)
        Me.gbLineaDeCaptura.Controls.Add(Me.cmbEvento)
        Me.gbLineaDeCaptura.Controls.Add(Me.txt3)
        Me.gbLineaDeCaptura.Controls.Add(Me.dtpTermina)
        Me.gbLineaDeCaptura.Controls.Add(Me.txt2)
        Me.gbLineaDeCaptura.Controls.Add(Me.txt1)
        Me.gbLineaDeCaptura.Location = New System.Drawing.Point(342, 27)
        Me.gbLineaDeCaptura.Name = ResourceStringDecoderFive.Decode(838008378, 101279466, 939171280)
        Me.gbLineaDeCaptura.Size = New System.Drawing.Size(623, 50)
        Me.gbLineaDeCaptura.TabIndex = 177
        Me.gbLineaDeCaptura.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1154729737, 101279490, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(27, 8)
        Me.TextBox1.Name = ResourceStringDecoderFive.Decode(309670056, 101279538, 939171296)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(108, 20)
        Me.TextBox1.TabIndex = 208
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = ResourceStringDecoderFive.Decode(230407647, 101279528, 939171322)
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFecha
        '
        Me.dtpFecha.CustomFormat = ResourceStringDecoderFive.Decode(241852445, 101279572, 939171300)
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(27, 26)
        Me.dtpFecha.Name = ResourceStringDecoderFive.Decode(1954653350, 101279556, 939171296)
        Me.dtpFecha.Size = New System.Drawing.Size(108, 20)
        Me.dtpFecha.TabIndex = 207
        '
        'txt4
        '
        Me.txt4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt4.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(150437391, 101279644, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt4.ForeColor = System.Drawing.Color.Black
        Me.txt4.Location = New System.Drawing.Point(436, 8)
        Me.txt4.Name = ResourceStringDecoderFive.Decode(1096128077, 101279636, 939171320)
        Me.txt4.ReadOnly = True
        Me.txt4.Size = New System.Drawing.Size(143, 20)
        Me.txt4.TabIndex = 178
        Me.txt4.TabStop = False
        Me.txt4.Text = ResourceStringDecoderFive.Decode(1590815824, 101279674, 939171306)
        Me.txt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbAplicar
        '
        Me.cmbAplicar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicar.FormattingEnabled = True
        Me.cmbAplicar.Items.AddRange(New Object() {ResourceStringDecoderFive.Decode(1632791707, 101279670, 939171316)})
        Me.cmbAplicar.Location = New System.Drawing.Point(578, 25)
        Me.cmbAplicar.Name = ResourceStringDecoderFive.Decode(1099143654, 101279650, 939171300)
        Me.cmbAplicar.Size = New System.Drawing.Size(45, 21)
        Me.cmbAplicar.TabIndex = 5
        '
        'txtObservaciones
        '
        Me.txtObservaciones.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservaciones.Location = New System.Drawing.Point(436, 26)
        Me.txtObservaciones.MaxLength = 100
        Me.txtObservaciones.Name = ResourceStringDecoderFive.Decode(102647859, 101279682, 939171280)
        Me.txtObservaciones.Size = New System.Drawing.Size(143, 20)
        Me.txtObservaciones.TabIndex = 4
        '
        'txt5
        '
        Me.txt5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.txt5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txt5.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1434506226, 101278746, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt5.ForeColor = System.Drawing.Color.Black
        Me.txt5.Location = New System.Drawing.Point(920, 35)
        Me.txt5.Name = ResourceStringDecoderFive.Decode(1889014137, 101278738, 939171320)
        Me.txt5.ReadOnly = True
        Me.txt5.Size = New System.Drawing.Size(45, 20)
        Me.txt5.TabIndex = 206
        Me.txt5.TabStop = False
        Me.txt5.Text = ResourceStringDecoderFive.Decode(716014942, 101278724, 939171326)
        Me.txt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvPermisosPorEmpleado
        '
        Me.dgvPermisosPorEmpleado.AccessibleDescription = ResourceStringDecoderFive.Decode(2049726974, 101278766, 939171302)
        Me.dgvPermisosPorEmpleado.AllowUserToAddRows = False
        Me.dgvPermisosPorEmpleado.AllowUserToDeleteRows = False
        Me.dgvPermisosPorEmpleado.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvPermisosPorEmpleado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPermisosPorEmpleado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvPermisosPorEmpleado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPermisosPorEmpleado.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvPermisosPorEmpleado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(1404744146, 101278790, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisosPorEmpleado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvPermisosPorEmpleado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPermisosPorEmpleado.ColumnHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(758341083, 101278878, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPermisosPorEmpleado.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvPermisosPorEmpleado.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvPermisosPorEmpleado.EnableHeadersVisualStyles = False
        Me.dgvPermisosPorEmpleado.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvPermisosPorEmpleado.Location = New System.Drawing.Point(347, 80)
        Me.dgvPermisosPorEmpleado.MultiSelect = False
        Me.dgvPermisosPorEmpleado.Name = ResourceStringDecoderFive.Decode(1808437381, 101278898, 939171292)
        Me.dgvPermisosPorEmpleado.ReadOnly = True
        Me.dgvPermisosPorEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvPermisosPorEmpleado.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(951242544, 101278922, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisosPorEmpleado.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvPermisosPorEmpleado.RowHeadersVisible = False
        Me.dgvPermisosPorEmpleado.RowHeadersWidth = 20
        Me.dgvPermisosPorEmpleado.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvPermisosPorEmpleado.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvPermisosPorEmpleado.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvPermisosPorEmpleado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringDecoderFive.Decode(12199648, 101278946, 939171288), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvPermisosPorEmpleado.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvPermisosPorEmpleado.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvPermisosPorEmpleado.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvPermisosPorEmpleado.RowTemplate.Height = 17
        Me.dgvPermisosPorEmpleado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPermisosPorEmpleado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPermisosPorEmpleado.ShowCellToolTips = False
        Me.dgvPermisosPorEmpleado.Size = New System.Drawing.Size(618, 346)
        Me.dgvPermisosPorEmpleado.StandardTab = True
        Me.dgvPermisosPorEmpleado.TabIndex = 6
        '
        'LblBack
        '
        Me.LblBack.ForeColor = System.Drawing.Color.Black
        Me.LblBack.Location = New System.Drawing.Point(17, 272)
        Me.LblBack.Name = ResourceStringDecoderFive.Decode(1063231390, 101278996, 939171326)
        Me.LblBack.Size = New System.Drawing.Size(315, 26)
        Me.LblBack.TabIndex = 198
        Me.LblBack.Text = ResourceStringDecoderFive.Decode(335181167, 101279018, 939171290)
        Me.LblBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblBack.Visible = False
        '
        'lblOtorgante
        '
        Me.lblOtorgante.ForeColor = System.Drawing.Color.Black
        Me.lblOtorgante.Location = New System.Drawing.Point(680, 529)
        Me.lblOtorgante.Name = ResourceStringDecoderFive.Decode(2068185048, 101279058, 939171304)
        Me.lblOtorgante.Size = New System.Drawing.Size(285, 13)
        Me.lblOtorgante.TabIndex = 204
        Me.lblOtorgante.Text = ResourceStringDecoderFive.Decode(320433260, 101279044, 939171326)
        Me.lblOtorgante.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPermisosAnterioresPosteriores
        '
        Me.lblPermisosAnterioresPosteriores.ForeColor = System.Drawing.Color.Black
        Me.lblPermisosAnterioresPosteriores.Location = New System.Drawing.Point(344, 529)
        Me.lblPermisosAnterioresPosteriores.Name = ResourceStringDecoderFive.Decode(710387935, 101279108, 939171248)
        Me.lblPermisosAnterioresPosteriores.Size = New System.Drawing.Size(309, 13)
        Me.lblPermisosAnterioresPosteriores.TabIndex = 204
        Me.lblPermisosAnterioresPosteriores.Text = ResourceStringDecoderFive.Decode(855397826, 101279158, 939171326)
        Me.lblPermisosAnterioresPosteriores.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBusquedaPinF5
        '
        Me.btnBusquedaPinF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPinF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaPinF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPinF5.Location = New System.Drawing.Point(177, 524)
        Me.btnBusquedaPinF5.Name = ResourceStringDecoderFive.Decode(1687362723, 101279190, 939171280)
        Me.btnBusquedaPinF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPinF5.TabIndex = 10
        Me.btnBusquedaPinF5.Text = ResourceStringDecoderFive.Decode(899917382, 101279174, 939171296)
        Me.btnBusquedaPinF5.UseVisualStyleBackColor = False
        '
        'FrmPermisos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(979, 578)
        Me.Controls.Add(Me.btnBusquedaPinF5)
        Me.Controls.Add(Me.txt5)
        Me.Controls.Add(Me.lblPermisosAnterioresPosteriores)
        Me.Controls.Add(Me.lblOtorgante)
        Me.Controls.Add(Me.LblBack)
        Me.Controls.Add(Me.dgvPermisosPorEmpleado)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt0)
        Me.Controls.Add(Me.gbLineaDeCaptura)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.ssPermisos)
        Me.Controls.Add(Me.tsPermisos)
        Me.Controls.Add(Me.txtObservacionLarga)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringDecoderFive.Decode(430241245, 101279216, 939171302)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringDecoderFive.Decode(1845763603, 101279200, 939171296)
        Me.ssPermisos.ResumeLayout(False)
        Me.ssPermisos.PerformLayout()
        Me.tsPermisos.ResumeLayout(False)
        Me.tsPermisos.PerformLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLineaDeCaptura.ResumeLayout(False)
        Me.gbLineaDeCaptura.PerformLayout()
        CType(Me.dgvPermisosPorEmpleado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtObservacionLarga As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ssPermisos As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumEmpleadosRegs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegsEmpleadosConPermiso As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsPermisos As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBusquedaCodigoF3 As System.Windows.Forms.Button
    Friend WithEvents btnBusquedaNombreF4 As System.Windows.Forms.Button
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt0 As System.Windows.Forms.TextBox
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents dtpTermina As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbEvento As System.Windows.Forms.ComboBox
    Friend WithEvents dtpInicia As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbLineaDeCaptura As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents cmbAplicar As System.Windows.Forms.ComboBox
    Friend WithEvents txtObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents txt5 As System.Windows.Forms.TextBox
    Friend WithEvents dgvPermisosPorEmpleado As System.Windows.Forms.DataGridView
    Friend WithEvents LblBack As System.Windows.Forms.Label
    Friend WithEvents lblOtorgante As System.Windows.Forms.Label
    Friend WithEvents lblPermisosAnterioresPosteriores As System.Windows.Forms.Label
    Friend WithEvents btnBusquedaPinF5 As System.Windows.Forms.Button
End Class
End Namespace
