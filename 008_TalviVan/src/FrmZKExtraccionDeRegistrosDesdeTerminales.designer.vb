Namespace TalviVan
Partial Class FrmZKExtraccionDeRegistrosDesdeTerminales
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
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel10 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegistrosTodasTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumRegistrosNoSincronizados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbExtraer = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiRangoDeFechas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFechasSegunPeriodo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSeleccionarTodas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVolver = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.dgvRegistros = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRegistrosDeLasTerminales = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFechaInicial = New System.Windows.Forms.Label()
        Me.lblFechaFinal = New System.Windows.Forms.Label()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeTerminales, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel10, Me.tsslNumRegistrosTodasTerminales, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel7, Me.tsslNumRegistrosNoSincronizados})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 459)
        Me.StatusTerminales_ZK.Name = ResourceStringBank.ResolveText(1978946554, 1694175830, 1081720568)
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(817, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 149
        Me.StatusTerminales_ZK.Text = ResourceStringBank.ResolveText(1692532377, 1694175806, 1081720518)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = ResourceStringBank.ResolveText(1746005989, 1694175760, 1081720564)
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(69, 15)
        Me.ToolStripStatusLabel2.Text = ResourceStringBank.ResolveText(1611880916, 1694176248, 1081720518)
        '
        'tsslNumeroDeTerminales
        '
        Me.tsslNumeroDeTerminales.Name = ResourceStringBank.ResolveText(1183777012, 1694176204, 1081720562)
        Me.tsslNumeroDeTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumeroDeTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeTerminales.Text = ResourceStringBank.ResolveText(130348024, 1694176206, 1081720540)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = ResourceStringBank.ResolveText(2107808448, 1694176160, 1081720564)
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel3.Text = ResourceStringBank.ResolveText(2112461742, 1694176158, 1081720536)
        '
        'ToolStripStatusLabel10
        '
        Me.ToolStripStatusLabel10.Name = ResourceStringBank.ResolveText(698875834, 1694176114, 1081720562)
        Me.ToolStripStatusLabel10.Size = New System.Drawing.Size(163, 15)
        Me.ToolStripStatusLabel10.Text = ResourceStringBank.ResolveText(1893498926, 1694176050, 1081720478)
        '
        'tsslNumRegistrosTodasTerminales
        '
        Me.tsslNumRegistrosTodasTerminales.Name = ResourceStringBank.ResolveText(1447858235, 1694175472, 1081720544)
        Me.tsslNumRegistrosTodasTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistrosTodasTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistrosTodasTerminales.Text = ResourceStringBank.ResolveText(581867114, 1694175474, 1081720540)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = ResourceStringBank.ResolveText(1829461580, 1694175428, 1081720564)
        Me.ToolStripStatusLabel4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(16, 15)
        Me.ToolStripStatusLabel4.Text = ResourceStringBank.ResolveText(1422994897, 1694175426, 1081720536)
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = ResourceStringBank.ResolveText(393464275, 1694175380, 1081720564)
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(163, 15)
        Me.ToolStripStatusLabel7.Text = ResourceStringBank.ResolveText(2036570152, 1694175320, 1081720546)
        '
        'tsslNumRegistrosNoSincronizados
        '
        Me.tsslNumRegistrosNoSincronizados.Name = ResourceStringBank.ResolveText(461936378, 1694175262, 1081720544)
        Me.tsslNumRegistrosNoSincronizados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumRegistrosNoSincronizados.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumRegistrosNoSincronizados.Text = ResourceStringBank.ResolveText(1558029253, 1694175256, 1081720540)
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExtraer, Me.ToolStripSeparator7, Me.tsbSeleccionarTodas, Me.ToolStripSeparator3, Me.tsbGrabar, Me.ToolStripSeparator6, Me.tsbVolver, Me.ToolStripSeparator4, Me.tsbEliminar, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = ResourceStringBank.ResolveText(727582812, 1694175724, 1081720562)
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(817, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 148
        '
        'tsbExtraer
        '
        Me.tsbExtraer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRangoDeFechas, Me.tsmiFechasSegunPeriodo})
        Me.tsbExtraer.Image = My.Resources.application_get
        Me.tsbExtraer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExtraer.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbExtraer.Name = ResourceStringBank.ResolveText(752402014, 1694175704, 1081720522)
        Me.tsbExtraer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbExtraer.Size = New System.Drawing.Size(72, 22)
        Me.tsbExtraer.Text = ResourceStringBank.ResolveText(516997245, 1694175688, 1081720526)
        Me.tsbExtraer.ToolTipText = ResourceStringBank.ResolveText(653317492, 1694175566, 1081720480)
        '
        'tsmiRangoDeFechas
        '
        Me.tsmiRangoDeFechas.Image = My.Resources.calendar_select_week
        Me.tsmiRangoDeFechas.Name = ResourceStringBank.ResolveText(888078657, 1694175528, 1081720572)
        Me.tsmiRangoDeFechas.Size = New System.Drawing.Size(189, 22)
        Me.tsmiRangoDeFechas.Text = ResourceStringBank.ResolveText(2146625580, 1694175496, 1081720574)
        '
        'tsmiFechasSegunPeriodo
        '
        Me.tsmiFechasSegunPeriodo.Image = My.Resources.date_magnify
        Me.tsmiFechasSegunPeriodo.Name = ResourceStringBank.ResolveText(2145170235, 1694179036, 1081720562)
        Me.tsmiFechasSegunPeriodo.Size = New System.Drawing.Size(189, 22)
        Me.tsmiFechasSegunPeriodo.Text = ResourceStringBank.ResolveText(709937871, 1694178998, 1081720564)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = ResourceStringBank.ResolveText(1120880656, 1694178956, 1081720568)
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSeleccionarTodas
        '
        Me.tsbSeleccionarTodas.Image = My.Resources.application_side_boxes
        Me.tsbSeleccionarTodas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodas.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodas.Name = ResourceStringBank.ResolveText(284023467, 1694178922, 1081720568)
        Me.tsbSeleccionarTodas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodas.Size = New System.Drawing.Size(119, 22)
        Me.tsbSeleccionarTodas.Text = ResourceStringBank.ResolveText(1779351193, 1694178886, 1081720570)
        Me.tsbSeleccionarTodas.ToolTipText = ResourceStringBank.ResolveText(1886791549, 1694178820, 1081720544)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = ResourceStringBank.ResolveText(260473859, 1694179298, 1081720568)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.disk_multiple
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = ResourceStringBank.ResolveText(1199251375, 1694179276, 1081720524)
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(158, 22)
        Me.tsbGrabar.Text = ResourceStringBank.ResolveText(936466012, 1694179230, 1081720556)
        Me.tsbGrabar.ToolTipText = ResourceStringBank.ResolveText(1503778305, 1694178546, 1081720434)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = ResourceStringBank.ResolveText(930297433, 1694178504, 1081720568)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbVolver
        '
        Me.tsbVolver.Image = My.Resources.arrow_rotate_clockwise
        Me.tsbVolver.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbVolver.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbVolver.Name = ResourceStringBank.ResolveText(1439562061, 1694178490, 1081720524)
        Me.tsbVolver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbVolver.Size = New System.Drawing.Size(59, 22)
        Me.tsbVolver.Text = ResourceStringBank.ResolveText(943663217, 1694178472, 1081720528)
        Me.tsbVolver.ToolTipText = ResourceStringBank.ResolveText(781526052, 1694178352, 1081720486)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceStringBank.ResolveText(1372855949, 1694178318, 1081720568)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.delete
        Me.tsbEliminar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEliminar.Name = ResourceStringBank.ResolveText(2053579366, 1694178804, 1081720520)
        Me.tsbEliminar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = ResourceStringBank.ResolveText(1431765632, 1694178790, 1081720524)
        Me.tsbEliminar.ToolTipText = ResourceStringBank.ResolveText(885393847, 1694178644, 1081720400)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = ResourceStringBank.ResolveText(422811271, 1694178610, 1081720568)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = ResourceStringBank.ResolveText(29587128, 1694178594, 1081720526)
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = ResourceStringBank.ResolveText(1241877006, 1694178582, 1081720530)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ResourceStringBank.ResolveText(1477320681, 1694178028, 1081720568)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = ResourceStringBank.ResolveText(540995599, 1694178012, 1081720526)
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = ResourceStringBank.ResolveText(635085245, 1694178000, 1081720530)
        Me.tsbSalir.ToolTipText = ResourceStringBank.ResolveText(328567734, 1694177966, 1081720568)
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AccessibleDescription = ResourceStringBank.ResolveText(1337757720, 1694177940, 1081720520)
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.AllowUserToOrderColumns = True
        Me.dgvTerminales.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvTerminales.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTerminales.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTerminales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(406049909, 1694177900, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTerminales.ColumnHeadersHeight = 17
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(169014385, 1694177860, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTerminales.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvTerminales.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTerminales.EnableHeadersVisualStyles = False
        Me.dgvTerminales.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvTerminales.Location = New System.Drawing.Point(9, 36)
        Me.dgvTerminales.Name = ResourceStringBank.ResolveText(1935901808, 1694177838, 1081720516)
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvTerminales.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(849931138, 1694177798, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminales.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTerminales.RowHeadersVisible = False
        Me.dgvTerminales.RowHeadersWidth = 20
        Me.dgvTerminales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTerminales.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(1009428449, 1694178270, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTerminales.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.RowTemplate.Height = 17
        Me.dgvTerminales.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(260, 414)
        Me.dgvTerminales.StandardTab = True
        Me.dgvTerminales.TabIndex = 0
        '
        'dgvRegistros
        '
        Me.dgvRegistros.AccessibleDescription = ResourceStringBank.ResolveText(411658730, 1694178244, 1081720520)
        Me.dgvRegistros.AllowUserToAddRows = False
        Me.dgvRegistros.AllowUserToDeleteRows = False
        Me.dgvRegistros.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvRegistros.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvRegistros.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvRegistros.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgvRegistros.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(772659133, 1694178204, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvRegistros.ColumnHeadersHeight = 17
        Me.dgvRegistros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(888092557, 1694178164, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistros.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvRegistros.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvRegistros.EnableHeadersVisualStyles = False
        Me.dgvRegistros.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvRegistros.Location = New System.Drawing.Point(275, 78)
        Me.dgvRegistros.MultiSelect = False
        Me.dgvRegistros.Name = ResourceStringBank.ResolveText(591830435, 1694178140, 1081720518)
        Me.dgvRegistros.ReadOnly = True
        Me.dgvRegistros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvRegistros.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(67452712, 1694178100, 1081720566), 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvRegistros.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvRegistros.RowHeadersVisible = False
        Me.dgvRegistros.RowHeadersWidth = 15
        Me.dgvRegistros.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvRegistros.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(1837774216, 1694178060, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvRegistros.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvRegistros.RowTemplate.Height = 17
        Me.dgvRegistros.RowTemplate.ReadOnly = True
        Me.dgvRegistros.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvRegistros.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRegistros.ShowCellToolTips = False
        Me.dgvRegistros.Size = New System.Drawing.Size(532, 344)
        Me.dgvRegistros.StandardTab = True
        Me.dgvRegistros.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Location = New System.Drawing.Point(275, 60)
        Me.Label2.Name = ResourceStringBank.ResolveText(660323643, 1694178048, 1081720530)
        Me.Label2.Size = New System.Drawing.Size(532, 17)
        Me.Label2.TabIndex = 169
        Me.Label2.Text = ResourceStringBank.ResolveText(101811596, 1694177518, 1081720520)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRegistrosDeLasTerminales
        '
        Me.lblRegistrosDeLasTerminales.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblRegistrosDeLasTerminales.Font = New System.Drawing.Font(ResourceStringBank.ResolveText(1463383787, 1694177478, 1081720566), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegistrosDeLasTerminales.ForeColor = System.Drawing.Color.Black
        Me.lblRegistrosDeLasTerminales.Location = New System.Drawing.Point(275, 431)
        Me.lblRegistrosDeLasTerminales.Name = ResourceStringBank.ResolveText(1719539504, 1694177420, 1081720552)
        Me.lblRegistrosDeLasTerminales.Size = New System.Drawing.Size(532, 19)
        Me.lblRegistrosDeLasTerminales.TabIndex = 173
        Me.lblRegistrosDeLasTerminales.Text = ResourceStringBank.ResolveText(204487312, 1694177368, 1081720554)
        Me.lblRegistrosDeLasTerminales.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(293, 36)
        Me.Label1.Name = ResourceStringBank.ResolveText(1864275373, 1694177356, 1081720530)
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 174
        Me.Label1.Text = ResourceStringBank.ResolveText(568864290, 1694177328, 1081720514)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(448, 36)
        Me.Label3.Name = ResourceStringBank.ResolveText(1850601252, 1694177316, 1081720530)
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 175
        Me.Label3.Text = ResourceStringBank.ResolveText(380073267, 1694177292, 1081720518)
        '
        'lblFechaInicial
        '
        Me.lblFechaInicial.AutoSize = True
        Me.lblFechaInicial.Location = New System.Drawing.Point(368, 36)
        Me.lblFechaInicial.Name = ResourceStringBank.ResolveText(1434323099, 1694177778, 1081720512)
        Me.lblFechaInicial.Size = New System.Drawing.Size(41, 13)
        Me.lblFechaInicial.TabIndex = 176
        Me.lblFechaInicial.Text = ResourceStringBank.ResolveText(1723033, 1694177758, 1081720522)
        '
        'lblFechaFinal
        '
        Me.lblFechaFinal.AutoSize = True
        Me.lblFechaFinal.Location = New System.Drawing.Point(516, 36)
        Me.lblFechaFinal.Name = ResourceStringBank.ResolveText(2056173548, 1694177728, 1081720516)
        Me.lblFechaFinal.Size = New System.Drawing.Size(41, 13)
        Me.lblFechaFinal.TabIndex = 177
        Me.lblFechaFinal.Text = ResourceStringBank.ResolveText(174304359, 1694177708, 1081720522)
        '
        'FrmZKExtraccionDeRegistrosDesdeTerminales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(817, 479)
        Me.Controls.Add(Me.lblFechaFinal)
        Me.Controls.Add(Me.lblFechaInicial)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblRegistrosDeLasTerminales)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvTerminales)
        Me.Controls.Add(Me.dgvRegistros)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringBank.ResolveText(1931708810, 1694177630, 1081720460)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringBank.ResolveText(794658740, 1694177538, 1081720450)
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegistrosTodasTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumRegistrosNoSincronizados As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbExtraer As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiRangoDeFechas As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFechasSegunPeriodo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSeleccionarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVolver As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvTerminales As System.Windows.Forms.DataGridView
    Friend WithEvents dgvRegistros As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRegistrosDeLasTerminales As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblFechaInicial As System.Windows.Forms.Label
    Friend WithEvents lblFechaFinal As System.Windows.Forms.Label
End Class
End Namespace
