Namespace TalviVan
Partial Class FrmAsistenciasManuales
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.tsmiAgregar = New System.Windows.Forms.ToolStripButton()
        Me.tsmiBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFiltroAistencias = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiFiltroActivas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroInactivas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.btnBusquedaCodigoF3 = New System.Windows.Forms.Button()
        Me.btnBusquedaNombreF4 = New System.Windows.Forms.Button()
        Me.TxtHora = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCabeceraSuperior = New System.Windows.Forms.TextBox()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.dtpHora = New System.Windows.Forms.DateTimePicker()
        Me.gbLineaDeCaptura = New System.Windows.Forms.GroupBox()
        Me.cmbFiltroEvento = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.dtpFechaInicial = New System.Windows.Forms.DateTimePicker()
        Me.TxtCabeceraObservaciones = New System.Windows.Forms.TextBox()
        Me.txtObservaciones = New System.Windows.Forms.TextBox()
        Me.dgvEventosManualesPorEmpleado = New System.Windows.Forms.DataGridView()
        Me.LblBack = New System.Windows.Forms.Label()
        Me.lblOtorgante = New System.Windows.Forms.Label()
        Me.btnBusquedaPinF5 = New System.Windows.Forms.Button()
        Me.dgvEliminados = New System.Windows.Forms.DataGridView()
        Me.idAsistenciaManual = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idEmpleadoRegistrado = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Consecutivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Observaciones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NombreUsuario = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.dtpFechaFinalAgr = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaInicialAgr = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.dgvEventosManualesPorEmpleadoManuales = New System.Windows.Forms.DataGridView()
        Me.ssPermisos.SuspendLayout()
        Me.tsPermisos.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLineaDeCaptura.SuspendLayout()
        CType(Me.dgvEventosManualesPorEmpleado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEliminados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEventosManualesPorEmpleadoManuales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ssPermisos
        '
        Me.ssPermisos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ssPermisos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumEmpleadosRegs, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel1, Me.tsslNumRegsEmpleadosConPermiso, Me.ToolStripStatusLabel5, Me.tsslMensaje})
        Me.ssPermisos.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ssPermisos.Location = New System.Drawing.Point(0, 576)
        Me.ssPermisos.Name = ResourceStringDecoder9.DecodeResource(654424773, 1993743035, 2101474377)
        Me.ssPermisos.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssPermisos.Size = New System.Drawing.Size(1022, 20)
        Me.ssPermisos.SizingGrip = False
        Me.ssPermisos.TabIndex = 171
        Me.ssPermisos.Text = ResourceStringDecoder9.DecodeResource(2066014822, 1993743059, 2101474373)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = ResourceStringDecoder9.DecodeResource(1420151699, 1993743097, 2101474423)
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(68, 15)
        Me.ToolStripStatusLabel2.Text = ResourceStringDecoder9.DecodeResource(444659298, 1993743125, 2101474377)
        '
        'tsslNumEmpleadosRegs
        '
        Me.tsslNumEmpleadosRegs.Name = ResourceStringDecoder9.DecodeResource(27730322, 1993743165, 2101474421)
        Me.tsslNumEmpleadosRegs.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumEmpleadosRegs.Text = ResourceStringDecoder9.DecodeResource(468229622, 1993743163, 2101474399)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = ResourceStringDecoder9.DecodeResource(698593185, 1993743169, 2101474423)
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel4.Text = ResourceStringDecoder9.DecodeResource(992869295, 1993743179, 2101474395)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = ResourceStringDecoder9.DecodeResource(1686718471, 1993743249, 2101474423)
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(122, 15)
        Me.ToolStripStatusLabel1.Text = ResourceStringDecoder9.DecodeResource(2033330163, 1993743271, 2101474423)
        '
        'tsslNumRegsEmpleadosConPermiso
        '
        Me.tsslNumRegsEmpleadosConPermiso.Name = ResourceStringDecoder9.DecodeResource(1912778390, 1993743355, 2101474401)
        Me.tsslNumRegsEmpleadosConPermiso.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegsEmpleadosConPermiso.Text = ResourceStringDecoder9.DecodeResource(2066192102, 1993743353, 2101474399)
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = ResourceStringDecoder9.DecodeResource(1101816020, 1993742351, 2101474423)
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel5.Text = ResourceStringDecoder9.DecodeResource(2139704639, 1993742345, 2101474395)
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = ResourceStringDecoder9.DecodeResource(399514734, 1993742371, 2101474379)
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = ResourceStringDecoder9.DecodeResource(1616133310, 1993742381, 2101474395)
        '
        'tsPermisos
        '
        Me.tsPermisos.AllowMerge = False
        Me.tsPermisos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsPermisos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsPermisos.CanOverflow = False
        Me.tsPermisos.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPermisos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbModificar, Me.tsmiAgregar, Me.tsmiBorrar, Me.ToolStripSeparator3, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbFiltroAistencias, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.tsPermisos.Location = New System.Drawing.Point(0, 0)
        Me.tsPermisos.Name = ResourceStringDecoder9.DecodeResource(1381511153, 1993742425, 2101474377)
        Me.tsPermisos.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPermisos.Size = New System.Drawing.Size(1022, 25)
        Me.tsPermisos.Stretch = True
        Me.tsPermisos.TabIndex = 170
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.pencil1
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = ResourceStringDecoder9.DecodeResource(248482427, 1993742449, 2101474373)
        Me.tsbModificar.Size = New System.Drawing.Size(78, 22)
        Me.tsbModificar.Text = ResourceStringDecoder9.DecodeResource(754601092, 1993742445, 2101474377)
        Me.tsbModificar.Visible = False
        '
        'tsmiAgregar
        '
        Me.tsmiAgregar.Image = My.Resources.Resources.add
        Me.tsmiAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiAgregar.Name = ResourceStringDecoder9.DecodeResource(611821003, 1993742471, 2101474379)
        Me.tsmiAgregar.Size = New System.Drawing.Size(69, 22)
        Me.tsmiAgregar.Text = ResourceStringDecoder9.DecodeResource(1104610476, 1993742473, 2101474387)
        '
        'tsmiBorrar
        '
        Me.tsmiBorrar.Image = My.Resources.Resources.delete
        Me.tsmiBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsmiBorrar.Name = ResourceStringDecoder9.DecodeResource(1410896932, 1993742501, 2101474377)
        Me.tsmiBorrar.Size = New System.Drawing.Size(72, 22)
        Me.tsmiBorrar.Text = ResourceStringDecoder9.DecodeResource(1314200710, 1993742547, 2101474383)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = ResourceStringDecoder9.DecodeResource(1828616996, 1993742589, 2101474427)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = ResourceStringDecoder9.DecodeResource(338994069, 1993742571, 2101474383)
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = ResourceStringDecoder9.DecodeResource(2074438300, 1993742621, 2101474387)
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = ResourceStringDecoder9.DecodeResource(11427709, 1993742647, 2101474379)
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = ResourceStringDecoder9.DecodeResource(1503880906, 1993742629, 2101474383)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceStringDecoder9.DecodeResource(215742794, 1993742671, 2101474427)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFiltroAistencias
        '
        Me.tsbFiltroAistencias.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFiltroActivas, Me.tsmiFiltroInactivas})
        Me.tsbFiltroAistencias.Image = My.Resources.Resources.FiltroGris
        Me.tsbFiltroAistencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltroAistencias.Name = ResourceStringDecoder9.DecodeResource(546653393, 1993742697, 2101474427)
        Me.tsbFiltroAistencias.Size = New System.Drawing.Size(138, 22)
        Me.tsbFiltroAistencias.Text = ResourceStringDecoder9.DecodeResource(2101504948, 1993742781, 2101474417)
        '
        'tsmiFiltroActivas
        '
        Me.tsmiFiltroActivas.Checked = True
        Me.tsmiFiltroActivas.CheckOnClick = True
        Me.tsmiFiltroActivas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroActivas.Name = ResourceStringDecoder9.DecodeResource(1709693311, 1993742811, 2101474431)
        Me.tsmiFiltroActivas.Size = New System.Drawing.Size(120, 22)
        Me.tsmiFiltroActivas.Text = ResourceStringDecoder9.DecodeResource(789769085, 1993742795, 2101474381)
        '
        'tsmiFiltroInactivas
        '
        Me.tsmiFiltroInactivas.CheckOnClick = True
        Me.tsmiFiltroInactivas.Name = ResourceStringDecoder9.DecodeResource(1490214788, 1993743893, 2101474427)
        Me.tsmiFiltroInactivas.Size = New System.Drawing.Size(120, 22)
        Me.tsmiFiltroInactivas.Text = ResourceStringDecoder9.DecodeResource(338564614, 1993743873, 2101474377)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ResourceStringDecoder9.DecodeResource(2065706552, 1993743915, 2101474427)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = ResourceStringDecoder9.DecodeResource(484239160, 1993743963, 2101474381)
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = ResourceStringDecoder9.DecodeResource(1237871087, 1993743951, 2101474385)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceStringDecoder9.DecodeResource(1742304658, 1993743977, 2101474427)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = ResourceStringDecoder9.DecodeResource(102005964, 1993744025, 2101474381)
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = ResourceStringDecoder9.DecodeResource(239522171, 1993744013, 2101474385)
        Me.tsbSalir.ToolTipText = ResourceStringDecoder9.DecodeResource(2097772093, 1993744087, 2101474427)
        '
        'btnBusquedaCodigoF3
        '
        Me.btnBusquedaCodigoF3.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaCodigoF3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaCodigoF3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaCodigoF3.Location = New System.Drawing.Point(11, 550)
        Me.btnBusquedaCodigoF3.Name = ResourceStringDecoder9.DecodeResource(1916106385, 1993744113, 2101474427)
        Me.btnBusquedaCodigoF3.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaCodigoF3.TabIndex = 8
        Me.btnBusquedaCodigoF3.Text = ResourceStringDecoder9.DecodeResource(1568563077, 1993744107, 2101474379)
        Me.btnBusquedaCodigoF3.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombreF4
        '
        Me.btnBusquedaNombreF4.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombreF4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaNombreF4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombreF4.Location = New System.Drawing.Point(94, 550)
        Me.btnBusquedaNombreF4.Name = ResourceStringDecoder9.DecodeResource(1803283696, 1993744181, 2101474427)
        Me.btnBusquedaNombreF4.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaNombreF4.TabIndex = 9
        Me.btnBusquedaNombreF4.Text = ResourceStringDecoder9.DecodeResource(1836710142, 1993744175, 2101474379)
        Me.btnBusquedaNombreF4.UseVisualStyleBackColor = False
        '
        'TxtHora
        '
        Me.TxtHora.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtHora.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtHora.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(445614296, 1993744247, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtHora.ForeColor = System.Drawing.Color.Black
        Me.TxtHora.Location = New System.Drawing.Point(563, 326)
        Me.TxtHora.Name = ResourceStringDecoder9.DecodeResource(67316915, 1993744255, 2101474389)
        Me.TxtHora.ReadOnly = True
        Me.TxtHora.Size = New System.Drawing.Size(52, 20)
        Me.TxtHora.TabIndex = 182
        Me.TxtHora.TabStop = False
        Me.TxtHora.Text = ResourceStringDecoder9.DecodeResource(203472915, 1993744231, 2101474389)
        Me.TxtHora.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1308917473, 1993744271, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(352, 46)
        Me.Label2.Name = ResourceStringDecoder9.DecodeResource(521571310, 1993744307, 2101474385)
        Me.Label2.Size = New System.Drawing.Size(12, 17)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = ResourceStringDecoder9.DecodeResource(1253609246, 1993744305, 2101474399)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCabeceraSuperior
        '
        Me.TxtCabeceraSuperior.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtCabeceraSuperior.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtCabeceraSuperior.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(820553599, 1993744345, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCabeceraSuperior.ForeColor = System.Drawing.Color.Black
        Me.TxtCabeceraSuperior.Location = New System.Drawing.Point(347, 35)
        Me.TxtCabeceraSuperior.Multiline = True
        Me.TxtCabeceraSuperior.Name = ResourceStringDecoder9.DecodeResource(1692829324, 1993744321, 2101474389)
        Me.TxtCabeceraSuperior.ReadOnly = True
        Me.TxtCabeceraSuperior.Size = New System.Drawing.Size(22, 39)
        Me.TxtCabeceraSuperior.TabIndex = 176
        Me.TxtCabeceraSuperior.TabStop = False
        Me.TxtCabeceraSuperior.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = ResourceStringDecoder9.DecodeResource(680959313, 1993744379, 2101474379)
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(584020498, 1993743363, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1306817384, 1993743403, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(11, 33)
        Me.dgvEmpleados.Name = ResourceStringDecoder9.DecodeResource(1524699522, 1993743427, 2101474373)
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(2112454936, 1993743467, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(518124670, 1993743539, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEmpleados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.ShowCellToolTips = False
        Me.dgvEmpleados.Size = New System.Drawing.Size(327, 506)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 0
        '
        'dtpHora
        '
        Me.dtpHora.CustomFormat = ResourceStringDecoder9.DecodeResource(144554893, 1993743545, 2101474391)
        Me.dtpHora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHora.Location = New System.Drawing.Point(563, 345)
        Me.dtpHora.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtpHora.Name = ResourceStringDecoder9.DecodeResource(1317658579, 1993743531, 2101474387)
        Me.dtpHora.ShowUpDown = True
        Me.dtpHora.Size = New System.Drawing.Size(52, 20)
        Me.dtpHora.TabIndex = 3
        Me.dtpHora.Value = New Date(2009, 9, 6, 21, 18, 0, 0)
        '
        'gbLineaDeCaptura
        '
        Me.gbLineaDeCaptura.Controls.Add(Me.cmbFiltroEvento)
        Me.gbLineaDeCaptura.Controls.Add(Me.TextBox6)
        Me.gbLineaDeCaptura.Controls.Add(Me.TextBox2)
        Me.gbLineaDeCaptura.Controls.Add(Me.dtpFechaFinal)
        Me.gbLineaDeCaptura.Controls.Add(Me.TextBox1)
        Me.gbLineaDeCaptura.Controls.Add(Me.dtpFechaInicial)
        Me.gbLineaDeCaptura.Location = New System.Drawing.Point(346, 27)
        Me.gbLineaDeCaptura.Name = ResourceStringDecoder9.DecodeResource(265785490, 1993743563, 2101474429)
        Me.gbLineaDeCaptura.Size = New System.Drawing.Size(444, 50)
        Me.gbLineaDeCaptura.TabIndex = 1
        Me.gbLineaDeCaptura.TabStop = False
        '
        'cmbFiltroEvento
        '
        Me.cmbFiltroEvento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltroEvento.FormattingEnabled = True
        Me.cmbFiltroEvento.Items.AddRange(New Object() {ResourceStringDecoder9.DecodeResource(1079992814, 1993743601, 2101474391), ResourceStringDecoder9.DecodeResource(756098126, 1993743619, 2101474419), ResourceStringDecoder9.DecodeResource(1948122192, 1993743701, 2101474419), ResourceStringDecoder9.DecodeResource(2130718894, 1993743719, 2101474419), ResourceStringDecoder9.DecodeResource(1977305831, 1993743753, 2101474419)})
        Me.cmbFiltroEvento.Location = New System.Drawing.Point(217, 27)
        Me.cmbFiltroEvento.Name = ResourceStringDecoder9.DecodeResource(1831721145, 1993743787, 2101474371)
        Me.cmbFiltroEvento.Size = New System.Drawing.Size(225, 21)
        Me.cmbFiltroEvento.TabIndex = 215
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox6.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(177323848, 1993743859, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.ForeColor = System.Drawing.Color.Black
        Me.TextBox6.Location = New System.Drawing.Point(217, 8)
        Me.TextBox6.Name = ResourceStringDecoder9.DecodeResource(1509547113, 1993743843, 2101474381)
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(227, 20)
        Me.TextBox6.TabIndex = 216
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = ResourceStringDecoder9.DecodeResource(1489901718, 1993740829, 2101474379)
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox2.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1659369536, 1993740837, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(119, 8)
        Me.TextBox2.Name = ResourceStringDecoder9.DecodeResource(1984058058, 1993740885, 2101474381)
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(96, 20)
        Me.TextBox2.TabIndex = 210
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = ResourceStringDecoder9.DecodeResource(872254849, 1993740879, 2101474379)
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.CustomFormat = ResourceStringDecoder9.DecodeResource(63783735, 1993740923, 2101474377)
        Me.dtpFechaFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFinal.Location = New System.Drawing.Point(119, 27)
        Me.dtpFechaFinal.Name = ResourceStringDecoder9.DecodeResource(1615374593, 1993740945, 2101474375)
        Me.dtpFechaFinal.Size = New System.Drawing.Size(96, 20)
        Me.dtpFechaFinal.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(584724792, 1993740985, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(23, 8)
        Me.TextBox1.Name = ResourceStringDecoder9.DecodeResource(1346382832, 1993740969, 2101474381)
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(96, 20)
        Me.TextBox1.TabIndex = 208
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = ResourceStringDecoder9.DecodeResource(2025685988, 1993741007, 2101474375)
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFechaInicial
        '
        Me.dtpFechaInicial.CustomFormat = ResourceStringDecoder9.DecodeResource(1663533509, 1993741051, 2101474377)
        Me.dtpFechaInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaInicial.Location = New System.Drawing.Point(23, 27)
        Me.dtpFechaInicial.Name = ResourceStringDecoder9.DecodeResource(581744689, 1993741085, 2101474371)
        Me.dtpFechaInicial.Size = New System.Drawing.Size(96, 20)
        Me.dtpFechaInicial.TabIndex = 1
        '
        'TxtCabeceraObservaciones
        '
        Me.TxtCabeceraObservaciones.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TxtCabeceraObservaciones.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtCabeceraObservaciones.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(835577815, 1993741093, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCabeceraObservaciones.ForeColor = System.Drawing.Color.Black
        Me.TxtCabeceraObservaciones.Location = New System.Drawing.Point(616, 326)
        Me.TxtCabeceraObservaciones.Name = ResourceStringDecoder9.DecodeResource(621947671, 1993741101, 2101474389)
        Me.TxtCabeceraObservaciones.ReadOnly = True
        Me.TxtCabeceraObservaciones.Size = New System.Drawing.Size(394, 20)
        Me.TxtCabeceraObservaciones.TabIndex = 178
        Me.TxtCabeceraObservaciones.TabStop = False
        Me.TxtCabeceraObservaciones.Text = ResourceStringDecoder9.DecodeResource(441780105, 1993741123, 2101474375)
        Me.TxtCabeceraObservaciones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtObservaciones
        '
        Me.txtObservaciones.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtObservaciones.Location = New System.Drawing.Point(616, 345)
        Me.txtObservaciones.MaxLength = 100
        Me.txtObservaciones.Name = ResourceStringDecoder9.DecodeResource(838135500, 1993741155, 2101474429)
        Me.txtObservaciones.Size = New System.Drawing.Size(394, 20)
        Me.txtObservaciones.TabIndex = 4
        '
        'dgvEventosManualesPorEmpleado
        '
        Me.dgvEventosManualesPorEmpleado.AccessibleDescription = ResourceStringDecoder9.DecodeResource(1130656921, 1993741213, 2101474379)
        Me.dgvEventosManualesPorEmpleado.AllowUserToAddRows = False
        Me.dgvEventosManualesPorEmpleado.AllowUserToDeleteRows = False
        Me.dgvEventosManualesPorEmpleado.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEventosManualesPorEmpleado.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvEventosManualesPorEmpleado.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEventosManualesPorEmpleado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEventosManualesPorEmpleado.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEventosManualesPorEmpleado.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(900889301, 1993741221, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosManualesPorEmpleado.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvEventosManualesPorEmpleado.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEventosManualesPorEmpleado.ColumnHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(655281077, 1993741261, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventosManualesPorEmpleado.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvEventosManualesPorEmpleado.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEventosManualesPorEmpleado.EnableHeadersVisualStyles = False
        Me.dgvEventosManualesPorEmpleado.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEventosManualesPorEmpleado.Location = New System.Drawing.Point(347, 80)
        Me.dgvEventosManualesPorEmpleado.MultiSelect = False
        Me.dgvEventosManualesPorEmpleado.Name = ResourceStringDecoder9.DecodeResource(1761382902, 1993740291, 2101474407)
        Me.dgvEventosManualesPorEmpleado.ReadOnly = True
        Me.dgvEventosManualesPorEmpleado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEventosManualesPorEmpleado.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(525405370, 1993740331, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosManualesPorEmpleado.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvEventosManualesPorEmpleado.RowHeadersVisible = False
        Me.dgvEventosManualesPorEmpleado.RowHeadersWidth = 20
        Me.dgvEventosManualesPorEmpleado.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEventosManualesPorEmpleado.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvEventosManualesPorEmpleado.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEventosManualesPorEmpleado.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1328898648, 1993740403, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEventosManualesPorEmpleado.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEventosManualesPorEmpleado.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEventosManualesPorEmpleado.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEventosManualesPorEmpleado.RowTemplate.Height = 17
        Me.dgvEventosManualesPorEmpleado.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEventosManualesPorEmpleado.ShowCellToolTips = False
        Me.dgvEventosManualesPorEmpleado.Size = New System.Drawing.Size(663, 240)
        Me.dgvEventosManualesPorEmpleado.StandardTab = True
        Me.dgvEventosManualesPorEmpleado.TabIndex = 5
        '
        'LblBack
        '
        Me.LblBack.ForeColor = System.Drawing.Color.Black
        Me.LblBack.Location = New System.Drawing.Point(17, 35)
        Me.LblBack.Name = ResourceStringDecoder9.DecodeResource(993469263, 1993740389, 2101474387)
        Me.LblBack.Size = New System.Drawing.Size(315, 504)
        Me.LblBack.TabIndex = 198
        Me.LblBack.Text = ResourceStringDecoder9.DecodeResource(1931579180, 1993740469, 2101474413)
        Me.LblBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblBack.Visible = False
        '
        'lblOtorgante
        '
        Me.lblOtorgante.ForeColor = System.Drawing.Color.Black
        Me.lblOtorgante.Location = New System.Drawing.Point(352, 547)
        Me.lblOtorgante.Name = ResourceStringDecoder9.DecodeResource(1744269505, 1993740461, 2101474373)
        Me.lblOtorgante.Size = New System.Drawing.Size(524, 13)
        Me.lblOtorgante.TabIndex = 204
        Me.lblOtorgante.Text = ResourceStringDecoder9.DecodeResource(681786419, 1993740511, 2101474387)
        Me.lblOtorgante.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBusquedaPinF5
        '
        Me.btnBusquedaPinF5.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaPinF5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.btnBusquedaPinF5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaPinF5.Location = New System.Drawing.Point(177, 550)
        Me.btnBusquedaPinF5.Name = ResourceStringDecoder9.DecodeResource(376903738, 1993740543, 2101474429)
        Me.btnBusquedaPinF5.Size = New System.Drawing.Size(77, 23)
        Me.btnBusquedaPinF5.TabIndex = 10
        Me.btnBusquedaPinF5.Text = ResourceStringDecoder9.DecodeResource(1293778664, 1993740527, 2101474381)
        Me.btnBusquedaPinF5.UseVisualStyleBackColor = False
        '
        'dgvEliminados
        '
        Me.dgvEliminados.AccessibleDescription = ResourceStringDecoder9.DecodeResource(381235191, 1993740569, 2101474379)
        Me.dgvEliminados.AllowUserToAddRows = False
        Me.dgvEliminados.AllowUserToDeleteRows = False
        Me.dgvEliminados.AllowUserToOrderColumns = True
        Me.dgvEliminados.AllowUserToResizeColumns = False
        Me.dgvEliminados.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEliminados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvEliminados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEliminados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEliminados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEliminados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1381726650, 1993740577, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEliminados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvEliminados.ColumnHeadersHeight = 18
        Me.dgvEliminados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEliminados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.idAsistenciaManual, Me.idEmpleadoRegistrado, Me.Consecutivo, Me.FechaHora, Me.Observaciones, Me.NombreUsuario, Me.Status})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle13.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(2090261932, 1993740617, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEliminados.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgvEliminados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEliminados.EnableHeadersVisualStyles = False
        Me.dgvEliminados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEliminados.Location = New System.Drawing.Point(912, 545)
        Me.dgvEliminados.Name = ResourceStringDecoder9.DecodeResource(391572439, 1993740655, 2101474375)
        Me.dgvEliminados.ReadOnly = True
        Me.dgvEliminados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEliminados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1347356603, 1993740727, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEliminados.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.dgvEliminados.RowHeadersVisible = False
        Me.dgvEliminados.RowHeadersWidth = 15
        Me.dgvEliminados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEliminados.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvEliminados.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEliminados.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1418529073, 1993740767, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEliminados.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEliminados.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEliminados.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEliminados.RowTemplate.Height = 17
        Me.dgvEliminados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEliminados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEliminados.ShowCellToolTips = False
        Me.dgvEliminados.Size = New System.Drawing.Size(98, 36)
        Me.dgvEliminados.StandardTab = True
        Me.dgvEliminados.TabIndex = 206
        Me.dgvEliminados.Visible = False
        '
        'idAsistenciaManual
        '
        Me.idAsistenciaManual.HeaderText = ResourceStringDecoder9.DecodeResource(448252110, 1993740795, 2101474425)
        Me.idAsistenciaManual.Name = ResourceStringDecoder9.DecodeResource(13332654, 1993741831, 2101474425)
        Me.idAsistenciaManual.ReadOnly = True
        '
        'idEmpleadoRegistrado
        '
        Me.idEmpleadoRegistrado.HeaderText = ResourceStringDecoder9.DecodeResource(353165076, 1993741871, 2101474421)
        Me.idEmpleadoRegistrado.Name = ResourceStringDecoder9.DecodeResource(1793882831, 1993741943, 2101474421)
        Me.idEmpleadoRegistrado.ReadOnly = True
        '
        'Consecutivo
        '
        Me.Consecutivo.HeaderText = ResourceStringDecoder9.DecodeResource(54108843, 1993741921, 2101474379)
        Me.Consecutivo.Name = ResourceStringDecoder9.DecodeResource(2030307293, 1993741979, 2101474379)
        Me.Consecutivo.ReadOnly = True
        '
        'FechaHora
        '
        Me.FechaHora.HeaderText = ResourceStringDecoder9.DecodeResource(606905042, 1993741961, 2101474383)
        Me.FechaHora.Name = ResourceStringDecoder9.DecodeResource(1943461597, 1993741991, 2101474383)
        Me.FechaHora.ReadOnly = True
        '
        'Observaciones
        '
        Me.Observaciones.HeaderText = ResourceStringDecoder9.DecodeResource(817354004, 1993742045, 2101474375)
        Me.Observaciones.Name = ResourceStringDecoder9.DecodeResource(260047761, 1993742067, 2101474375)
        Me.Observaciones.ReadOnly = True
        '
        'NombreUsuario
        '
        Me.NombreUsuario.HeaderText = ResourceStringDecoder9.DecodeResource(2023891541, 1993742057, 2101474375)
        Me.NombreUsuario.Name = ResourceStringDecoder9.DecodeResource(435441028, 1993742095, 2101474375)
        Me.NombreUsuario.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = ResourceStringDecoder9.DecodeResource(13482716, 1993742131, 2101474385)
        Me.Status.Name = ResourceStringDecoder9.DecodeResource(212749191, 1993742119, 2101474385)
        Me.Status.ReadOnly = True
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox3.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(618463616, 1993742159, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(465, 326)
        Me.TextBox3.Name = ResourceStringDecoder9.DecodeResource(757839116, 1993742207, 2101474381)
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(96, 20)
        Me.TextBox3.TabIndex = 212
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = ResourceStringDecoder9.DecodeResource(836342980, 1993742185, 2101474379)
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox4.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1161277188, 1993742257, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(369, 326)
        Me.TextBox4.Name = ResourceStringDecoder9.DecodeResource(1938986885, 1993742241, 2101474381)
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4.TabIndex = 211
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = ResourceStringDecoder9.DecodeResource(1411219754, 1993742279, 2101474375)
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFechaFinalAgr
        '
        Me.dtpFechaFinalAgr.CustomFormat = ResourceStringDecoder9.DecodeResource(1220437936, 1993742323, 2101474377)
        Me.dtpFechaFinalAgr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFinalAgr.Location = New System.Drawing.Point(465, 345)
        Me.dtpFechaFinalAgr.Name = ResourceStringDecoder9.DecodeResource(1292912238, 1993741331, 2101474429)
        Me.dtpFechaFinalAgr.Size = New System.Drawing.Size(96, 20)
        Me.dtpFechaFinalAgr.TabIndex = 212
        '
        'dtpFechaInicialAgr
        '
        Me.dtpFechaInicialAgr.CustomFormat = ResourceStringDecoder9.DecodeResource(1916414479, 1993741327, 2101474377)
        Me.dtpFechaInicialAgr.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaInicialAgr.Location = New System.Drawing.Point(369, 345)
        Me.dtpFechaInicialAgr.Name = ResourceStringDecoder9.DecodeResource(1855157935, 1993741355, 2101474425)
        Me.dtpFechaInicialAgr.Size = New System.Drawing.Size(96, 20)
        Me.dtpFechaInicialAgr.TabIndex = 211
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1271885507, 1993741427, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(352, 337)
        Me.Label1.Name = ResourceStringDecoder9.DecodeResource(764842339, 1993741415, 2101474385)
        Me.Label1.Size = New System.Drawing.Size(12, 17)
        Me.Label1.TabIndex = 214
        Me.Label1.Text = ResourceStringDecoder9.DecodeResource(309471706, 1993741413, 2101474399)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox5.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1058319661, 1993741453, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.ForeColor = System.Drawing.Color.Black
        Me.TextBox5.Location = New System.Drawing.Point(347, 326)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = ResourceStringDecoder9.DecodeResource(252817103, 1993741501, 2101474381)
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(22, 39)
        Me.TextBox5.TabIndex = 213
        Me.TextBox5.TabStop = False
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgvEventosManualesPorEmpleadoManuales
        '
        Me.dgvEventosManualesPorEmpleadoManuales.AccessibleDescription = ResourceStringDecoder9.DecodeResource(2073518047, 1993741527, 2101474379)
        Me.dgvEventosManualesPorEmpleadoManuales.AllowUserToAddRows = False
        Me.dgvEventosManualesPorEmpleadoManuales.AllowUserToDeleteRows = False
        Me.dgvEventosManualesPorEmpleadoManuales.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvEventosManualesPorEmpleadoManuales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvEventosManualesPorEmpleadoManuales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEventosManualesPorEmpleadoManuales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEventosManualesPorEmpleadoManuales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEventosManualesPorEmpleadoManuales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle17.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(299721807, 1993741567, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosManualesPorEmpleadoManuales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgvEventosManualesPorEmpleadoManuales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEventosManualesPorEmpleadoManuales.ColumnHeadersVisible = False
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle18.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1969816928, 1993741575, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEventosManualesPorEmpleadoManuales.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgvEventosManualesPorEmpleadoManuales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEventosManualesPorEmpleadoManuales.EnableHeadersVisualStyles = False
        Me.dgvEventosManualesPorEmpleadoManuales.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEventosManualesPorEmpleadoManuales.Location = New System.Drawing.Point(347, 371)
        Me.dgvEventosManualesPorEmpleadoManuales.MultiSelect = False
        Me.dgvEventosManualesPorEmpleadoManuales.Name = ResourceStringDecoder9.DecodeResource(1426171020, 1993741645, 2101474327)
        Me.dgvEventosManualesPorEmpleadoManuales.ReadOnly = True
        Me.dgvEventosManualesPorEmpleadoManuales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvEventosManualesPorEmpleadoManuales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(725271546, 1993741717, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEventosManualesPorEmpleadoManuales.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvEventosManualesPorEmpleadoManuales.RowHeadersVisible = False
        Me.dgvEventosManualesPorEmpleadoManuales.RowHeadersWidth = 20
        Me.dgvEventosManualesPorEmpleadoManuales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvEventosManualesPorEmpleadoManuales.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.dgvEventosManualesPorEmpleadoManuales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvEventosManualesPorEmpleadoManuales.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringDecoder9.DecodeResource(1528944101, 1993741757, 2101474421), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvEventosManualesPorEmpleadoManuales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvEventosManualesPorEmpleadoManuales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvEventosManualesPorEmpleadoManuales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvEventosManualesPorEmpleadoManuales.RowTemplate.Height = 17
        Me.dgvEventosManualesPorEmpleadoManuales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEventosManualesPorEmpleadoManuales.ShowCellToolTips = False
        Me.dgvEventosManualesPorEmpleadoManuales.Size = New System.Drawing.Size(663, 168)
        Me.dgvEventosManualesPorEmpleadoManuales.StandardTab = True
        Me.dgvEventosManualesPorEmpleadoManuales.TabIndex = 215
        '
        'FrmAsistenciasManuales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1022, 596)
        Me.Controls.Add(Me.dgvEventosManualesPorEmpleadoManuales)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.dtpFechaFinalAgr)
        Me.Controls.Add(Me.dtpFechaInicialAgr)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.dgvEliminados)
        Me.Controls.Add(Me.btnBusquedaPinF5)
        Me.Controls.Add(Me.lblOtorgante)
        Me.Controls.Add(Me.LblBack)
        Me.Controls.Add(Me.TxtCabeceraObservaciones)
        Me.Controls.Add(Me.TxtHora)
        Me.Controls.Add(Me.dgvEventosManualesPorEmpleado)
        Me.Controls.Add(Me.dtpHora)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.txtObservaciones)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCabeceraSuperior)
        Me.Controls.Add(Me.gbLineaDeCaptura)
        Me.Controls.Add(Me.btnBusquedaCodigoF3)
        Me.Controls.Add(Me.btnBusquedaNombreF4)
        Me.Controls.Add(Me.ssPermisos)
        Me.Controls.Add(Me.tsPermisos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringDecoder9.DecodeResource(697558592, 1993741761, 2101474417)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ResourceStringDecoder9.DecodeResource(1975502083, 1993741801, 2101474421)
        Me.ssPermisos.ResumeLayout(False)
        Me.ssPermisos.PerformLayout()
        Me.tsPermisos.ResumeLayout(False)
        Me.tsPermisos.PerformLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLineaDeCaptura.ResumeLayout(False)
        Me.gbLineaDeCaptura.PerformLayout()
        CType(Me.dgvEventosManualesPorEmpleado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEliminados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEventosManualesPorEmpleadoManuales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
