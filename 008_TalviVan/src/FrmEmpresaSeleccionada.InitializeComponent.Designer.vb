Namespace TalviVan
Partial Class FrmEmpresaSeleccionada
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StatusStripLicencia = New System.Windows.Forms.StatusStrip()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsConfiguracion = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AsignarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbCambiarIdTalviVan = New System.Windows.Forms.ToolStripButton()
        Me.tsbQuitarCertificado = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtNominaInactivado = New System.Windows.Forms.TextBox()
        Me.cbNominaInactivado = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtTempoInactivado = New System.Windows.Forms.TextBox()
        Me.CbInactivadasTempo = New System.Windows.Forms.ComboBox()
        Me.cbRempNomina = New System.Windows.Forms.ComboBox()
        Me.cbremplazaTempo = New System.Windows.Forms.ComboBox()
        Me.cbNominas = New System.Windows.Forms.ComboBox()
        Me.cbTalvivan = New System.Windows.Forms.ComboBox()
        Me.pbLogotipo = New System.Windows.Forms.PictureBox()
        Me.txtIdEmpresaTalviVan = New System.Windows.Forms.TextBox()
        Me.txtIdEmpresaNominas = New System.Windows.Forms.TextBox()
        Me.txtIdAnteriorNominas = New System.Windows.Forms.TextBox()
        Me.txtIdAnteriorTalviVan = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblLeyendaIdAnteriorTalviVan = New System.Windows.Forms.Label()
        Me.lblLeyendaIdAnteriorNominas = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDiasDesfaseDelPeriodoEnInterfaz = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNombreRepresentante = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtTelefono1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtApMaternoRepresentante = New System.Windows.Forms.TextBox()
        Me.txtRutaEmpresa = New System.Windows.Forms.TextBox()
        Me.txtApPaternoRepresentante = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCodigoPostal = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtLocalidad = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDireccion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtHomoClave = New System.Windows.Forms.TextBox()
        Me.txtRFC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtNombreCorto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNombreEmpresa = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tbCertificado = New System.Windows.Forms.TabPage()
        Me.pnlContpaq = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pnlCertPosterior = New System.Windows.Forms.Panel()
        Me.gbxVigencia = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtVigenciaHasta = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtVigenciaDesde = New System.Windows.Forms.TextBox()
        Me.gvxCertificado2 = New System.Windows.Forms.GroupBox()
        Me.txtNoCertificado = New System.Windows.Forms.TextBox()
        Me.pnlCertPrevio = New System.Windows.Forms.Panel()
        Me.gbxContrasena = New System.Windows.Forms.GroupBox()
        Me.lblConfirmar = New System.Windows.Forms.Label()
        Me.txtConfirmar = New System.Windows.Forms.TextBox()
        Me.lblContrasena = New System.Windows.Forms.Label()
        Me.txtContrasena = New System.Windows.Forms.TextBox()
        Me.gbxCertificado = New System.Windows.Forms.GroupBox()
        Me.txtCer = New System.Windows.Forms.TextBox()
        Me.btnExaminarCer = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.gbxLlaveprivada = New System.Windows.Forms.GroupBox()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.btnExaminarKey = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tpContrato = New System.Windows.Forms.TabPage()
        Me.pnlContpaq2 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblContratoPrueba = New System.Windows.Forms.Label()
        Me.gbxContrato = New System.Windows.Forms.GroupBox()
        Me.txtNoContrato = New System.Windows.Forms.TextBox()
        Me.txtUsuarioContrato = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtPasswordContrato = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtConfirmaPContrato = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.StatusStripLicencia.SuspendLayout()
        Me.tsConfiguracion.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbLogotipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tbCertificado.SuspendLayout()
        Me.pnlContpaq.SuspendLayout()
        Me.pnlCertPosterior.SuspendLayout()
        Me.gbxVigencia.SuspendLayout()
        Me.gvxCertificado2.SuspendLayout()
        Me.pnlCertPrevio.SuspendLayout()
        Me.gbxContrasena.SuspendLayout()
        Me.gbxCertificado.SuspendLayout()
        Me.gbxLlaveprivada.SuspendLayout()
        Me.tpContrato.SuspendLayout()
        Me.pnlContpaq2.SuspendLayout()
        Me.gbxContrato.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStripLicencia
        '
        Me.StatusStripLicencia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStripLicencia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMensaje})
        Me.StatusStripLicencia.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusStripLicencia.Location = New System.Drawing.Point(0, 422)
        Me.StatusStripLicencia.Name = EmbeddedStringCache.ExtractResourceText(1644322119, 1590001240, 1599369897)
        Me.StatusStripLicencia.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStripLicencia.Size = New System.Drawing.Size(935, 20)
        Me.StatusStripLicencia.SizingGrip = False
        Me.StatusStripLicencia.TabIndex = 150
        Me.StatusStripLicencia.Text = EmbeddedStringCache.ExtractResourceText(2099797370, 1590001312, 1599369879)
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = EmbeddedStringCache.ExtractResourceText(1136510916, 1590001334, 1599369881)
        Me.tsslMensaje.Size = New System.Drawing.Size(183, 15)
        Me.tsslMensaje.Text = EmbeddedStringCache.ExtractResourceText(2005723918, 1590001398, 1599369935)
        '
        'tsConfiguracion
        '
        Me.tsConfiguracion.AllowMerge = False
        Me.tsConfiguracion.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsConfiguracion.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsConfiguracion.CanOverflow = False
        Me.tsConfiguracion.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsConfiguracion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.ToolStripSeparator4, Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.tsbCambiarIdTalviVan, Me.tsbQuitarCertificado, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.tsConfiguracion.Location = New System.Drawing.Point(0, 0)
        Me.tsConfiguracion.Name = EmbeddedStringCache.ExtractResourceText(296925955, 1590001364, 1599369873)
        Me.tsConfiguracion.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsConfiguracion.Size = New System.Drawing.Size(935, 25)
        Me.tsConfiguracion.Stretch = True
        Me.tsConfiguracion.TabIndex = 149
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = EmbeddedStringCache.ExtractResourceText(657771129, 1590000934, 1599369885)
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = EmbeddedStringCache.ExtractResourceText(1712681669, 1590000948, 1599369857)
        Me.tsbGrabar.ToolTipText = EmbeddedStringCache.ExtractResourceText(1561067230, 1590000896, 1599369859)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = EmbeddedStringCache.ExtractResourceText(2032298976, 1590000998, 1599369897)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarToolStripMenuItem, Me.EliminarToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = Global.My.Resources.Resources.plugin
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = EmbeddedStringCache.ExtractResourceText(581394711, 1590000982, 1599369919)
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripDropDownButton1.Text = EmbeddedStringCache.ExtractResourceText(518996660, 1590001080, 1599369885)
        '
        'AsignarToolStripMenuItem
        '
        Me.AsignarToolStripMenuItem.Image = Global.My.Resources.Resources.add
        Me.AsignarToolStripMenuItem.Name = EmbeddedStringCache.ExtractResourceText(497447088, 1590001128, 1599369919)
        Me.AsignarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.AsignarToolStripMenuItem.Text = EmbeddedStringCache.ExtractResourceText(651028310, 1590001144, 1599369887)
        '
        'EliminarToolStripMenuItem
        '
        Me.EliminarToolStripMenuItem.Image = Global.My.Resources.Resources.delete
        Me.EliminarToolStripMenuItem.Name = EmbeddedStringCache.ExtractResourceText(1275348548, 1590000682, 1599369917)
        Me.EliminarToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EliminarToolStripMenuItem.Text = EmbeddedStringCache.ExtractResourceText(2141532523, 1590000700, 1599369885)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = EmbeddedStringCache.ExtractResourceText(1045388734, 1590000658, 1599369897)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbCambiarIdTalviVan
        '
        Me.tsbCambiarIdTalviVan.Image = Global.My.Resources.Resources.database_refresh
        Me.tsbCambiarIdTalviVan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCambiarIdTalviVan.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCambiarIdTalviVan.Name = EmbeddedStringCache.ExtractResourceText(1280175366, 1590000706, 1599369919)
        Me.tsbCambiarIdTalviVan.Size = New System.Drawing.Size(104, 22)
        Me.tsbCambiarIdTalviVan.Text = EmbeddedStringCache.ExtractResourceText(1651457751, 1590000800, 1599369873)
        Me.tsbCambiarIdTalviVan.ToolTipText = EmbeddedStringCache.ExtractResourceText(649000906, 1590000886, 1599369945)
        '
        'tsbQuitarCertificado
        '
        Me.tsbQuitarCertificado.Image = Global.My.Resources.Resources.delete
        Me.tsbQuitarCertificado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbQuitarCertificado.Name = EmbeddedStringCache.ExtractResourceText(103641523, 1589998382, 1599369895)
        Me.tsbQuitarCertificado.Size = New System.Drawing.Size(121, 22)
        Me.tsbQuitarCertificado.Text = EmbeddedStringCache.ExtractResourceText(434231593, 1589998340, 1599369897)
        Me.tsbQuitarCertificado.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = EmbeddedStringCache.ExtractResourceText(436608324, 1589998458, 1599369897)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = EmbeddedStringCache.ExtractResourceText(1220743536, 1589998410, 1599369887)
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = EmbeddedStringCache.ExtractResourceText(399701553, 1589998406, 1599369859)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = EmbeddedStringCache.ExtractResourceText(809576052, 1589998524, 1599369897)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = EmbeddedStringCache.ExtractResourceText(156191040, 1589998476, 1599369887)
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = EmbeddedStringCache.ExtractResourceText(1847891345, 1589998488, 1599369859)
        Me.tsbSalir.ToolTipText = EmbeddedStringCache.ExtractResourceText(554484754, 1589998590, 1599369897)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = EmbeddedStringCache.ExtractResourceText(2043321028, 1589998542, 1599369887)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(903, 366)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = EmbeddedStringCache.ExtractResourceText(157590675, 1589998556, 1599369857)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtNominaInactivado)
        Me.GroupBox1.Controls.Add(Me.cbNominaInactivado)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtTempoInactivado)
        Me.GroupBox1.Controls.Add(Me.CbInactivadasTempo)
        Me.GroupBox1.Controls.Add(Me.cbRempNomina)
        Me.GroupBox1.Controls.Add(Me.cbremplazaTempo)
        Me.GroupBox1.Controls.Add(Me.cbNominas)
        Me.GroupBox1.Controls.Add(Me.cbTalvivan)
        Me.GroupBox1.Controls.Add(Me.pbLogotipo)
        Me.GroupBox1.Controls.Add(Me.txtIdEmpresaTalviVan)
        Me.GroupBox1.Controls.Add(Me.txtIdEmpresaNominas)
        Me.GroupBox1.Controls.Add(Me.txtIdAnteriorNominas)
        Me.GroupBox1.Controls.Add(Me.txtIdAnteriorTalviVan)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lblLeyendaIdAnteriorTalviVan)
        Me.GroupBox1.Controls.Add(Me.lblLeyendaIdAnteriorNominas)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDiasDesfaseDelPeriodoEnInterfaz)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtNombreRepresentante)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.txtTelefono1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtApMaternoRepresentante)
        Me.GroupBox1.Controls.Add(Me.txtRutaEmpresa)
        Me.GroupBox1.Controls.Add(Me.txtApPaternoRepresentante)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtCodigoPostal)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtLocalidad)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtDireccion)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtHomoClave)
        Me.GroupBox1.Controls.Add(Me.txtRFC)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtNombreCorto)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtNombreEmpresa)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1779208615, 1589998132, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(-4, -10)
        Me.GroupBox1.Name = EmbeddedStringCache.ExtractResourceText(98983199, 1589998086, 1599369885)
        Me.GroupBox1.Size = New System.Drawing.Size(914, 393)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'TxtNominaInactivado
        '
        Me.TxtNominaInactivado.BackColor = System.Drawing.SystemColors.Window
        Me.TxtNominaInactivado.Enabled = False
        Me.TxtNominaInactivado.Location = New System.Drawing.Point(836, 102)
        Me.TxtNominaInactivado.MaxLength = 3
        Me.TxtNominaInactivado.Name = EmbeddedStringCache.ExtractResourceText(1106633696, 1589998204, 1599369897)
        Me.TxtNominaInactivado.ReadOnly = True
        Me.TxtNominaInactivado.Size = New System.Drawing.Size(44, 22)
        Me.TxtNominaInactivado.TabIndex = 158
        Me.TxtNominaInactivado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNominaInactivado.Visible = False
        '
        'cbNominaInactivado
        '
        Me.cbNominaInactivado.AccessibleName = EmbeddedStringCache.ExtractResourceText(1693128743, 1589998146, 1599369881)
        Me.cbNominaInactivado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNominaInactivado.FormattingEnabled = True
        Me.cbNominaInactivado.Location = New System.Drawing.Point(591, 100)
        Me.cbNominaInactivado.Name = EmbeddedStringCache.ExtractResourceText(1487356611, 1589998246, 1599369899)
        Me.cbNominaInactivado.Size = New System.Drawing.Size(239, 24)
        Me.cbNominaInactivado.TabIndex = 157
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1791324599, 1589998238, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(452, 108)
        Me.Label29.Name = EmbeddedStringCache.ExtractResourceText(780656147, 1589998316, 1599369857)
        Me.Label29.Size = New System.Drawing.Size(133, 17)
        Me.Label29.TabIndex = 156
        Me.Label29.Text = EmbeddedStringCache.ExtractResourceText(174672941, 1589998274, 1599369897)
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label29.Visible = False
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1460870672, 1589997882, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(452, 95)
        Me.Label28.Name = EmbeddedStringCache.ExtractResourceText(13485943, 1589997832, 1599369857)
        Me.Label28.Size = New System.Drawing.Size(133, 17)
        Me.Label28.TabIndex = 155
        Me.Label28.Text = EmbeddedStringCache.ExtractResourceText(1471078603, 1589997926, 1599369889)
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label28.Visible = False
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(474987646, 1589997918, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(452, 66)
        Me.Label26.Name = EmbeddedStringCache.ExtractResourceText(1948948667, 1589997996, 1599369857)
        Me.Label26.Size = New System.Drawing.Size(133, 17)
        Me.Label26.TabIndex = 154
        Me.Label26.Text = EmbeddedStringCache.ExtractResourceText(410394890, 1589997978, 1599369889)
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1010986029, 1589998066, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(452, 79)
        Me.Label27.Name = EmbeddedStringCache.ExtractResourceText(965105332, 1589998016, 1599369857)
        Me.Label27.Size = New System.Drawing.Size(133, 17)
        Me.Label27.TabIndex = 153
        Me.Label27.Text = EmbeddedStringCache.ExtractResourceText(199015484, 1589997616, 1599369919)
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label27.Visible = False
        '
        'txtTempoInactivado
        '
        Me.txtTempoInactivado.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempoInactivado.Enabled = False
        Me.txtTempoInactivado.Location = New System.Drawing.Point(836, 73)
        Me.txtTempoInactivado.MaxLength = 3
        Me.txtTempoInactivado.Name = EmbeddedStringCache.ExtractResourceText(53212823, 1589997588, 1599369899)
        Me.txtTempoInactivado.ReadOnly = True
        Me.txtTempoInactivado.Size = New System.Drawing.Size(44, 22)
        Me.txtTempoInactivado.TabIndex = 151
        Me.txtTempoInactivado.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTempoInactivado.Visible = False
        '
        'CbInactivadasTempo
        '
        Me.CbInactivadasTempo.AccessibleName = EmbeddedStringCache.ExtractResourceText(157655394, 1589997690, 1599369881)
        Me.CbInactivadasTempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbInactivadasTempo.FormattingEnabled = True
        Me.CbInactivadasTempo.Location = New System.Drawing.Point(591, 71)
        Me.CbInactivadasTempo.Name = EmbeddedStringCache.ExtractResourceText(427761016, 1589997662, 1599369899)
        Me.CbInactivadasTempo.Size = New System.Drawing.Size(239, 24)
        Me.CbInactivadasTempo.TabIndex = 150
        '
        'cbRempNomina
        '
        Me.cbRempNomina.AccessibleName = EmbeddedStringCache.ExtractResourceText(928428059, 1589997732, 1599369881)
        Me.cbRempNomina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRempNomina.FormattingEnabled = True
        Me.cbRempNomina.Location = New System.Drawing.Point(592, 43)
        Me.cbRempNomina.Name = EmbeddedStringCache.ExtractResourceText(231137848, 1589997708, 1599369879)
        Me.cbRempNomina.Size = New System.Drawing.Size(239, 24)
        Me.cbRempNomina.TabIndex = 148
        '
        'cbremplazaTempo
        '
        Me.cbremplazaTempo.AccessibleName = EmbeddedStringCache.ExtractResourceText(1168972938, 1589997714, 1599369881)
        Me.cbremplazaTempo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbremplazaTempo.FormattingEnabled = True
        Me.cbremplazaTempo.Location = New System.Drawing.Point(591, 15)
        Me.cbremplazaTempo.Name = EmbeddedStringCache.ExtractResourceText(1616233334, 1589997808, 1599369873)
        Me.cbremplazaTempo.Size = New System.Drawing.Size(239, 24)
        Me.cbremplazaTempo.TabIndex = 147
        '
        'cbNominas
        '
        Me.cbNominas.AccessibleName = EmbeddedStringCache.ExtractResourceText(1469862161, 1589997766, 1599369881)
        Me.cbNominas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNominas.FormattingEnabled = True
        Me.cbNominas.Location = New System.Drawing.Point(159, 43)
        Me.cbNominas.Name = EmbeddedStringCache.ExtractResourceText(1338218083, 1589999400, 1599369885)
        Me.cbNominas.Size = New System.Drawing.Size(239, 24)
        Me.cbNominas.TabIndex = 146
        '
        'cbTalvivan
        '
        Me.cbTalvivan.AccessibleName = EmbeddedStringCache.ExtractResourceText(1528284362, 1589999422, 1599369881)
        Me.cbTalvivan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTalvivan.FormattingEnabled = True
        Me.cbTalvivan.Location = New System.Drawing.Point(159, 15)
        Me.cbTalvivan.Name = EmbeddedStringCache.ExtractResourceText(2103159871, 1589999386, 1599369875)
        Me.cbTalvivan.Size = New System.Drawing.Size(239, 24)
        Me.cbTalvivan.TabIndex = 145
        '
        'pbLogotipo
        '
        Me.pbLogotipo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbLogotipo.Location = New System.Drawing.Point(644, 159)
        Me.pbLogotipo.Name = EmbeddedStringCache.ExtractResourceText(219947284, 1589999470, 1599369883)
        Me.pbLogotipo.Size = New System.Drawing.Size(216, 126)
        Me.pbLogotipo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLogotipo.TabIndex = 144
        Me.pbLogotipo.TabStop = False
        '
        'txtIdEmpresaTalviVan
        '
        Me.txtIdEmpresaTalviVan.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdEmpresaTalviVan.Location = New System.Drawing.Point(404, 16)
        Me.txtIdEmpresaTalviVan.MaxLength = 3
        Me.txtIdEmpresaTalviVan.Name = EmbeddedStringCache.ExtractResourceText(1974453115, 1589999454, 1599369919)
        Me.txtIdEmpresaTalviVan.ReadOnly = True
        Me.txtIdEmpresaTalviVan.Size = New System.Drawing.Size(42, 22)
        Me.txtIdEmpresaTalviVan.TabIndex = 1
        '
        'txtIdEmpresaNominas
        '
        Me.txtIdEmpresaNominas.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdEmpresaNominas.Location = New System.Drawing.Point(404, 46)
        Me.txtIdEmpresaNominas.MaxLength = 3
        Me.txtIdEmpresaNominas.Name = EmbeddedStringCache.ExtractResourceText(991468424, 1589999540, 1599369897)
        Me.txtIdEmpresaNominas.ReadOnly = True
        Me.txtIdEmpresaNominas.Size = New System.Drawing.Size(42, 22)
        Me.txtIdEmpresaNominas.TabIndex = 2
        '
        'txtIdAnteriorNominas
        '
        Me.txtIdAnteriorNominas.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdAnteriorNominas.Enabled = False
        Me.txtIdAnteriorNominas.Location = New System.Drawing.Point(836, 45)
        Me.txtIdAnteriorNominas.MaxLength = 3
        Me.txtIdAnteriorNominas.Name = EmbeddedStringCache.ExtractResourceText(1255828969, 1589999596, 1599369895)
        Me.txtIdAnteriorNominas.ReadOnly = True
        Me.txtIdAnteriorNominas.Size = New System.Drawing.Size(44, 22)
        Me.txtIdAnteriorNominas.TabIndex = 4
        Me.txtIdAnteriorNominas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdAnteriorNominas.Visible = False
        '
        'txtIdAnteriorTalviVan
        '
        Me.txtIdAnteriorTalviVan.BackColor = System.Drawing.SystemColors.Window
        Me.txtIdAnteriorTalviVan.Enabled = False
        Me.txtIdAnteriorTalviVan.Location = New System.Drawing.Point(836, 16)
        Me.txtIdAnteriorTalviVan.MaxLength = 3
        Me.txtIdAnteriorTalviVan.Name = EmbeddedStringCache.ExtractResourceText(1852941684, 1589999582, 1599369917)
        Me.txtIdAnteriorTalviVan.ReadOnly = True
        Me.txtIdAnteriorTalviVan.Size = New System.Drawing.Size(44, 22)
        Me.txtIdAnteriorTalviVan.TabIndex = 3
        Me.txtIdAnteriorTalviVan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtIdAnteriorTalviVan.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1651964484, 1589999158, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(11, 46)
        Me.Label13.Name = EmbeddedStringCache.ExtractResourceText(1312266361, 1589999108, 1599369857)
        Me.Label13.Size = New System.Drawing.Size(107, 13)
        Me.Label13.TabIndex = 143
        Me.Label13.Text = EmbeddedStringCache.ExtractResourceText(1313585337, 1589999224, 1599369899)
        '
        'lblLeyendaIdAnteriorTalviVan
        '
        Me.lblLeyendaIdAnteriorTalviVan.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1246155020, 1589999184, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeyendaIdAnteriorTalviVan.Location = New System.Drawing.Point(452, 18)
        Me.lblLeyendaIdAnteriorTalviVan.Name = EmbeddedStringCache.ExtractResourceText(1031843242, 1589999248, 1599369935)
        Me.lblLeyendaIdAnteriorTalviVan.Size = New System.Drawing.Size(133, 17)
        Me.lblLeyendaIdAnteriorTalviVan.TabIndex = 141
        Me.lblLeyendaIdAnteriorTalviVan.Text = EmbeddedStringCache.ExtractResourceText(1549158195, 1589999310, 1599369889)
        Me.lblLeyendaIdAnteriorTalviVan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLeyendaIdAnteriorTalviVan.Visible = False
        '
        'lblLeyendaIdAnteriorNominas
        '
        Me.lblLeyendaIdAnteriorNominas.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1948313781, 1589998886, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeyendaIdAnteriorNominas.Location = New System.Drawing.Point(452, 46)
        Me.lblLeyendaIdAnteriorNominas.Name = EmbeddedStringCache.ExtractResourceText(1151623390, 1589998956, 1599369913)
        Me.lblLeyendaIdAnteriorNominas.Size = New System.Drawing.Size(133, 17)
        Me.lblLeyendaIdAnteriorNominas.TabIndex = 141
        Me.lblLeyendaIdAnteriorNominas.Text = EmbeddedStringCache.ExtractResourceText(1891276665, 1589998938, 1599369889)
        Me.lblLeyendaIdAnteriorNominas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLeyendaIdAnteriorNominas.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1665936183, 1589999026, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(11, 18)
        Me.Label10.Name = EmbeddedStringCache.ExtractResourceText(2138184380, 1589998976, 1599369857)
        Me.Label10.Size = New System.Drawing.Size(132, 13)
        Me.Label10.TabIndex = 142
        Me.Label10.Text = EmbeddedStringCache.ExtractResourceText(2073643713, 1589999102, 1599369889)
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(2086936674, 1589999062, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(215, 344)
        Me.Label12.Name = EmbeddedStringCache.ExtractResourceText(1457765775, 1589998628, 1599369857)
        Me.Label12.Size = New System.Drawing.Size(211, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = EmbeddedStringCache.ExtractResourceText(284224611, 1589998700, 1599369911)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1354761, 1589998660, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(215, 357)
        Me.Label2.Name = EmbeddedStringCache.ExtractResourceText(843534752, 1589998672, 1599369859)
        Me.Label2.Size = New System.Drawing.Size(288, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = EmbeddedStringCache.ExtractResourceText(1913979619, 1589998796, 1599369955)
        '
        'txtDiasDesfaseDelPeriodoEnInterfaz
        '
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.BackColor = System.Drawing.SystemColors.Window
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(371664706, 1589996324, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.Location = New System.Drawing.Point(159, 344)
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.MaxLength = 2
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.Name = EmbeddedStringCache.ExtractResourceText(2025928739, 1589996408, 1599369931)
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.Size = New System.Drawing.Size(49, 22)
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.TabIndex = 18
        Me.txtDiasDesfaseDelPeriodoEnInterfaz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1528968721, 1589996368, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 349)
        Me.Label1.Name = EmbeddedStringCache.ExtractResourceText(2029365567, 1589996460, 1599369859)
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = EmbeddedStringCache.ExtractResourceText(626664441, 1589996426, 1599369873)
        '
        'txtNombreRepresentante
        '
        Me.txtNombreRepresentante.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreRepresentante.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1195905008, 1589996514, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreRepresentante.Location = New System.Drawing.Point(159, 263)
        Me.txtNombreRepresentante.Name = EmbeddedStringCache.ExtractResourceText(525519573, 1589996510, 1599369891)
        Me.txtNombreRepresentante.ReadOnly = True
        Me.txtNombreRepresentante.Size = New System.Drawing.Size(479, 22)
        Me.txtNombreRepresentante.TabIndex = 14
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(362135466, 1589996086, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(11, 267)
        Me.Label15.Name = EmbeddedStringCache.ExtractResourceText(672633823, 1589996036, 1599369857)
        Me.Label15.Size = New System.Drawing.Size(77, 13)
        Me.Label15.TabIndex = 134
        Me.Label15.Text = EmbeddedStringCache.ExtractResourceText(1376538629, 1589996142, 1599369877)
        '
        'txtFax
        '
        Me.txtFax.BackColor = System.Drawing.SystemColors.Window
        Me.txtFax.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1715620105, 1589996102, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(306, 238)
        Me.txtFax.Name = EmbeddedStringCache.ExtractResourceText(235793743, 1589996114, 1599369859)
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(210, 22)
        Me.txtFax.TabIndex = 13
        '
        'txtTelefono1
        '
        Me.txtTelefono1.BackColor = System.Drawing.SystemColors.Window
        Me.txtTelefono1.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1199125344, 1589996170, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefono1.Location = New System.Drawing.Point(159, 238)
        Me.txtTelefono1.Name = EmbeddedStringCache.ExtractResourceText(1935272907, 1589996178, 1599369879)
        Me.txtTelefono1.ReadOnly = True
        Me.txtTelefono1.Size = New System.Drawing.Size(141, 22)
        Me.txtTelefono1.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1580082677, 1589996234, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(11, 243)
        Me.Label11.Name = EmbeddedStringCache.ExtractResourceText(231593657, 1589996248, 1599369857)
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 133
        Me.Label11.Text = EmbeddedStringCache.ExtractResourceText(1580485731, 1589995818, 1599369885)
        '
        'txtApMaternoRepresentante
        '
        Me.txtApMaternoRepresentante.BackColor = System.Drawing.SystemColors.Window
        Me.txtApMaternoRepresentante.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1010894677, 1589995778, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApMaternoRepresentante.Location = New System.Drawing.Point(306, 289)
        Me.txtApMaternoRepresentante.Name = EmbeddedStringCache.ExtractResourceText(829489694, 1589995892, 1599369917)
        Me.txtApMaternoRepresentante.ReadOnly = True
        Me.txtApMaternoRepresentante.Size = New System.Drawing.Size(332, 22)
        Me.txtApMaternoRepresentante.TabIndex = 16
        '
        'txtRutaEmpresa
        '
        Me.txtRutaEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.txtRutaEmpresa.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(2028453436, 1589995948, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRutaEmpresa.Location = New System.Drawing.Point(159, 317)
        Me.txtRutaEmpresa.Name = EmbeddedStringCache.ExtractResourceText(181127416, 1589995912, 1599369875)
        Me.txtRutaEmpresa.ReadOnly = True
        Me.txtRutaEmpresa.Size = New System.Drawing.Size(357, 22)
        Me.txtRutaEmpresa.TabIndex = 17
        '
        'txtApPaternoRepresentante
        '
        Me.txtApPaternoRepresentante.BackColor = System.Drawing.SystemColors.Window
        Me.txtApPaternoRepresentante.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(644424753, 1589996000, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApPaternoRepresentante.Location = New System.Drawing.Point(159, 289)
        Me.txtApPaternoRepresentante.Name = EmbeddedStringCache.ExtractResourceText(1967969133, 1589995986, 1599369917)
        Me.txtApPaternoRepresentante.ReadOnly = True
        Me.txtApPaternoRepresentante.Size = New System.Drawing.Size(141, 22)
        Me.txtApPaternoRepresentante.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1639669169, 1589995530, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 317)
        Me.Label6.Name = EmbeddedStringCache.ExtractResourceText(589452147, 1589995526, 1599369859)
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = EmbeddedStringCache.ExtractResourceText(641408985, 1589995616, 1599369877)
        '
        'txtCodigoPostal
        '
        Me.txtCodigoPostal.BackColor = System.Drawing.SystemColors.Window
        Me.txtCodigoPostal.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(404689571, 1589995608, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoPostal.Location = New System.Drawing.Point(159, 211)
        Me.txtCodigoPostal.Name = EmbeddedStringCache.ExtractResourceText(210666596, 1589995686, 1599369873)
        Me.txtCodigoPostal.ReadOnly = True
        Me.txtCodigoPostal.Size = New System.Drawing.Size(357, 22)
        Me.txtCodigoPostal.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(2013791971, 1589995678, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(11, 211)
        Me.Label9.Name = EmbeddedStringCache.ExtractResourceText(1693528090, 1589995754, 1599369859)
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 135
        Me.Label9.Text = EmbeddedStringCache.ExtractResourceText(976891688, 1589995746, 1599369863)
        '
        'txtLocalidad
        '
        Me.txtLocalidad.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocalidad.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1351085921, 1589995738, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocalidad.Location = New System.Drawing.Point(159, 185)
        Me.txtLocalidad.Name = EmbeddedStringCache.ExtractResourceText(134218939, 1589997346, 1599369879)
        Me.txtLocalidad.ReadOnly = True
        Me.txtLocalidad.Size = New System.Drawing.Size(479, 22)
        Me.txtLocalidad.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1208945796, 1589997338, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 185)
        Me.Label8.Name = EmbeddedStringCache.ExtractResourceText(995655100, 1589997334, 1599369859)
        Me.Label8.Size = New System.Drawing.Size(53, 13)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = EmbeddedStringCache.ExtractResourceText(367171975, 1589997432, 1599369885)
        '
        'txtDireccion
        '
        Me.txtDireccion.BackColor = System.Drawing.SystemColors.Window
        Me.txtDireccion.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1864730069, 1589997392, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDireccion.Location = New System.Drawing.Point(159, 159)
        Me.txtDireccion.Name = EmbeddedStringCache.ExtractResourceText(1300574336, 1589997496, 1599369879)
        Me.txtDireccion.ReadOnly = True
        Me.txtDireccion.Size = New System.Drawing.Size(479, 22)
        Me.txtDireccion.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(2141104630, 1589997456, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(11, 159)
        Me.Label7.Name = EmbeddedStringCache.ExtractResourceText(211989744, 1589997548, 1599369859)
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = EmbeddedStringCache.ExtractResourceText(910465377, 1589997566, 1599369885)
        '
        'txtHomoClave
        '
        Me.txtHomoClave.BackColor = System.Drawing.SystemColors.Window
        Me.txtHomoClave.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(997354570, 1589997526, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHomoClave.Location = New System.Drawing.Point(291, 73)
        Me.txtHomoClave.Name = EmbeddedStringCache.ExtractResourceText(2010739980, 1589997118, 1599369879)
        Me.txtHomoClave.ReadOnly = True
        Me.txtHomoClave.Size = New System.Drawing.Size(74, 22)
        Me.txtHomoClave.TabIndex = 8
        '
        'txtRFC
        '
        Me.txtRFC.BackColor = System.Drawing.SystemColors.Window
        Me.txtRFC.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(2123871739, 1589997078, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFC.Location = New System.Drawing.Point(159, 73)
        Me.txtRFC.Name = EmbeddedStringCache.ExtractResourceText(964277416, 1589997154, 1599369859)
        Me.txtRFC.ReadOnly = True
        Me.txtRFC.Size = New System.Drawing.Size(126, 22)
        Me.txtRFC.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(549908629, 1589997146, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 73)
        Me.Label5.Name = EmbeddedStringCache.ExtractResourceText(375468329, 1589997142, 1599369859)
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = EmbeddedStringCache.ExtractResourceText(74131256, 1589997228, 1599369865)
        '
        'txtNombreCorto
        '
        Me.txtNombreCorto.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreCorto.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(2063718669, 1589997188, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreCorto.Location = New System.Drawing.Point(159, 97)
        Me.txtNombreCorto.Name = EmbeddedStringCache.ExtractResourceText(1771450670, 1589997280, 1599369875)
        Me.txtNombreCorto.ReadOnly = True
        Me.txtNombreCorto.Size = New System.Drawing.Size(267, 22)
        Me.txtNombreCorto.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1325066178, 1589997272, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 97)
        Me.Label4.Name = EmbeddedStringCache.ExtractResourceText(1578435955, 1589997268, 1599369859)
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 131
        Me.Label4.Text = EmbeddedStringCache.ExtractResourceText(1706198354, 1589996860, 1599369879)
        '
        'txtNombreEmpresa
        '
        Me.txtNombreEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.txtNombreEmpresa.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1331784707, 1589996820, 1599369895), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNombreEmpresa.Location = New System.Drawing.Point(159, 132)
        Me.txtNombreEmpresa.Name = EmbeddedStringCache.ExtractResourceText(1329207616, 1589996916, 1599369903)
        Me.txtNombreEmpresa.ReadOnly = True
        Me.txtNombreEmpresa.Size = New System.Drawing.Size(478, 22)
        Me.txtNombreEmpresa.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1587129126, 1589996972, 1599369895), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 132)
        Me.Label3.Name = EmbeddedStringCache.ExtractResourceText(30264195, 1589996984, 1599369859)
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 137
        Me.Label3.Text = EmbeddedStringCache.ExtractResourceText(929153551, 1589996932, 1599369875)
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tbCertificado)
        Me.TabControl1.Controls.Add(Me.tpContrato)
        Me.TabControl1.Location = New System.Drawing.Point(8, 28)
        Me.TabControl1.Name = EmbeddedStringCache.ExtractResourceText(965792664, 1589997034, 1599369881)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(911, 392)
        Me.TabControl1.TabIndex = 151
        '
        'tbCertificado
        '
        Me.tbCertificado.Controls.Add(Me.pnlContpaq)
        Me.tbCertificado.Controls.Add(Me.pnlCertPosterior)
        Me.tbCertificado.Controls.Add(Me.pnlCertPrevio)
        Me.tbCertificado.Location = New System.Drawing.Point(4, 22)
        Me.tbCertificado.Name = EmbeddedStringCache.ExtractResourceText(299025288, 1589997044, 1599369877)
        Me.tbCertificado.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCertificado.Size = New System.Drawing.Size(903, 366)
        Me.tbCertificado.TabIndex = 1
        Me.tbCertificado.Text = EmbeddedStringCache.ExtractResourceText(1192544904, 1589997018, 1599369881)
        Me.tbCertificado.UseVisualStyleBackColor = True
        '
        'pnlContpaq
        '
        Me.pnlContpaq.Controls.Add(Me.Label24)
        Me.pnlContpaq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContpaq.Location = New System.Drawing.Point(3, 3)
        Me.pnlContpaq.Name = EmbeddedStringCache.ExtractResourceText(1118919198, 1589996590, 1599369883)
        Me.pnlContpaq.Size = New System.Drawing.Size(897, 360)
        Me.pnlContpaq.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(45, 42)
        Me.Label24.Name = EmbeddedStringCache.ExtractResourceText(1575884252, 1589996604, 1599369857)
        Me.Label24.Size = New System.Drawing.Size(371, 26)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = EmbeddedStringCache.ExtractResourceText(752295684, 1589996762, 1599369809)
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCertPosterior
        '
        Me.pnlCertPosterior.Controls.Add(Me.gbxVigencia)
        Me.pnlCertPosterior.Controls.Add(Me.gvxCertificado2)
        Me.pnlCertPosterior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCertPosterior.Location = New System.Drawing.Point(3, 3)
        Me.pnlCertPosterior.Name = EmbeddedStringCache.ExtractResourceText(1572478937, 1589994298, 1599369903)
        Me.pnlCertPosterior.Size = New System.Drawing.Size(897, 360)
        Me.pnlCertPosterior.TabIndex = 153
        Me.pnlCertPosterior.Visible = False
        '
        'gbxVigencia
        '
        Me.gbxVigencia.Controls.Add(Me.Label20)
        Me.gbxVigencia.Controls.Add(Me.txtVigenciaHasta)
        Me.gbxVigencia.Controls.Add(Me.Label19)
        Me.gbxVigencia.Controls.Add(Me.txtVigenciaDesde)
        Me.gbxVigencia.Location = New System.Drawing.Point(3, 126)
        Me.gbxVigencia.Name = EmbeddedStringCache.ExtractResourceText(749074330, 1589994240, 1599369881)
        Me.gbxVigencia.Size = New System.Drawing.Size(420, 78)
        Me.gbxVigencia.TabIndex = 1
        Me.gbxVigencia.TabStop = False
        Me.gbxVigencia.Text = EmbeddedStringCache.ExtractResourceText(602592316, 1589994256, 1599369887)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(204, 32)
        Me.Label20.Name = EmbeddedStringCache.ExtractResourceText(1790999153, 1589994350, 1599369857)
        Me.Label20.Size = New System.Drawing.Size(38, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = EmbeddedStringCache.ExtractResourceText(78321964, 1589994362, 1599369859)
        '
        'txtVigenciaHasta
        '
        Me.txtVigenciaHasta.Location = New System.Drawing.Point(248, 29)
        Me.txtVigenciaHasta.Name = EmbeddedStringCache.ExtractResourceText(1179251931, 1589994330, 1599369903)
        Me.txtVigenciaHasta.ReadOnly = True
        Me.txtVigenciaHasta.Size = New System.Drawing.Size(149, 20)
        Me.txtVigenciaHasta.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 32)
        Me.Label19.Name = EmbeddedStringCache.ExtractResourceText(1786384783, 1589994408, 1599369857)
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = EmbeddedStringCache.ExtractResourceText(403257870, 1589994414, 1599369865)
        '
        'txtVigenciaDesde
        '
        Me.txtVigenciaDesde.Location = New System.Drawing.Point(36, 29)
        Me.txtVigenciaDesde.Name = EmbeddedStringCache.ExtractResourceText(259789537, 1589994382, 1599369903)
        Me.txtVigenciaDesde.ReadOnly = True
        Me.txtVigenciaDesde.Size = New System.Drawing.Size(149, 20)
        Me.txtVigenciaDesde.TabIndex = 0
        '
        'gvxCertificado2
        '
        Me.gvxCertificado2.Controls.Add(Me.txtNoCertificado)
        Me.gvxCertificado2.Location = New System.Drawing.Point(3, 13)
        Me.gvxCertificado2.Name = EmbeddedStringCache.ExtractResourceText(705532297, 1589994476, 1599369873)
        Me.gvxCertificado2.Size = New System.Drawing.Size(420, 102)
        Me.gvxCertificado2.TabIndex = 0
        Me.gvxCertificado2.TabStop = False
        Me.gvxCertificado2.Text = EmbeddedStringCache.ExtractResourceText(997135384, 1589994432, 1599369899)
        '
        'txtNoCertificado
        '
        Me.txtNoCertificado.Location = New System.Drawing.Point(6, 29)
        Me.txtNoCertificado.Name = EmbeddedStringCache.ExtractResourceText(1190123616, 1589994016, 1599369903)
        Me.txtNoCertificado.ReadOnly = True
        Me.txtNoCertificado.Size = New System.Drawing.Size(408, 20)
        Me.txtNoCertificado.TabIndex = 0
        '
        'pnlCertPrevio
        '
        Me.pnlCertPrevio.Controls.Add(Me.gbxContrasena)
        Me.pnlCertPrevio.Controls.Add(Me.gbxCertificado)
        Me.pnlCertPrevio.Controls.Add(Me.gbxLlaveprivada)
        Me.pnlCertPrevio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCertPrevio.Location = New System.Drawing.Point(3, 3)
        Me.pnlCertPrevio.Name = EmbeddedStringCache.ExtractResourceText(1911085375, 1589993994, 1599369877)
        Me.pnlCertPrevio.Size = New System.Drawing.Size(897, 360)
        Me.pnlCertPrevio.TabIndex = 152
        '
        'gbxContrasena
        '
        Me.gbxContrasena.Controls.Add(Me.lblConfirmar)
        Me.gbxContrasena.Controls.Add(Me.txtConfirmar)
        Me.gbxContrasena.Controls.Add(Me.lblContrasena)
        Me.gbxContrasena.Controls.Add(Me.txtContrasena)
        Me.gbxContrasena.Location = New System.Drawing.Point(9, 236)
        Me.gbxContrasena.Name = EmbeddedStringCache.ExtractResourceText(170955977, 1589994004, 1599369877)
        Me.gbxContrasena.Size = New System.Drawing.Size(159, 96)
        Me.gbxContrasena.TabIndex = 181
        Me.gbxContrasena.TabStop = False
        Me.gbxContrasena.Text = EmbeddedStringCache.ExtractResourceText(604187033, 1589994104, 1599369883)
        '
        'lblConfirmar
        '
        Me.lblConfirmar.AutoSize = True
        Me.lblConfirmar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblConfirmar.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1776106803, 1589994064, 1599369895), 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmar.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblConfirmar.Location = New System.Drawing.Point(12, 61)
        Me.lblConfirmar.Name = EmbeddedStringCache.ExtractResourceText(1157097865, 1589994168, 1599369879)
        Me.lblConfirmar.Size = New System.Drawing.Size(107, 13)
        Me.lblConfirmar.TabIndex = 180
        Me.lblConfirmar.Text = EmbeddedStringCache.ExtractResourceText(1812846355, 1589994128, 1599369895)
        '
        'txtConfirmar
        '
        Me.txtConfirmar.Location = New System.Drawing.Point(6, 58)
        Me.txtConfirmar.Name = EmbeddedStringCache.ExtractResourceText(1113188442, 1589994232, 1599369879)
        Me.txtConfirmar.Size = New System.Drawing.Size(145, 20)
        Me.txtConfirmar.TabIndex = 179
        Me.txtConfirmar.UseSystemPasswordChar = True
        '
        'lblContrasena
        '
        Me.lblContrasena.AutoSize = True
        Me.lblContrasena.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblContrasena.Font = New System.Drawing.Font(EmbeddedStringCache.ExtractResourceText(1225794200, 1589994192, 1599369895), 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContrasena.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblContrasena.Location = New System.Drawing.Point(12, 35)
        Me.lblContrasena.Name = EmbeddedStringCache.ExtractResourceText(78534983, 1589993786, 1599369877)
        Me.lblContrasena.Size = New System.Drawing.Size(61, 13)
        Me.lblContrasena.TabIndex = 178
        Me.lblContrasena.Text = EmbeddedStringCache.ExtractResourceText(81671466, 1589993742, 1599369883)
        '
        'txtContrasena
        '
        Me.txtContrasena.Location = New System.Drawing.Point(6, 32)
        Me.txtContrasena.Name = EmbeddedStringCache.ExtractResourceText(1883499811, 1589993832, 1599369877)
        Me.txtContrasena.Size = New System.Drawing.Size(147, 20)
        Me.txtContrasena.TabIndex = 173
        Me.txtContrasena.UseSystemPasswordChar = True
        '
        'gbxCertificado
        '
        Me.gbxCertificado.Controls.Add(Me.txtCer)
        Me.gbxCertificado.Controls.Add(Me.btnExaminarCer)
        Me.gbxCertificado.Controls.Add(Me.Label14)
        Me.gbxCertificado.Location = New System.Drawing.Point(3, 15)
        Me.gbxCertificado.Name = EmbeddedStringCache.ExtractResourceText(1058333343, 1589993844, 1599369875)
        Me.gbxCertificado.Size = New System.Drawing.Size(416, 102)
        Me.gbxCertificado.TabIndex = 176
        Me.gbxCertificado.TabStop = False
        Me.gbxCertificado.Text = EmbeddedStringCache.ExtractResourceText(669610206, 1589993818, 1599369881)
        '
        'txtCer
        '
        Me.txtCer.Location = New System.Drawing.Point(6, 29)
        Me.txtCer.Name = EmbeddedStringCache.ExtractResourceText(1290636416, 1589993814, 1599369859)
        Me.txtCer.ReadOnly = True
        Me.txtCer.Size = New System.Drawing.Size(400, 20)
        Me.txtCer.TabIndex = 171
        '
        'btnExaminarCer
        '
        Me.btnExaminarCer.Location = New System.Drawing.Point(6, 55)
        Me.btnExaminarCer.Name = EmbeddedStringCache.ExtractResourceText(1867678906, 1589993906, 1599369875)
        Me.btnExaminarCer.Size = New System.Drawing.Size(75, 23)
        Me.btnExaminarCer.TabIndex = 169
        Me.btnExaminarCer.Text = EmbeddedStringCache.ExtractResourceText(1186573757, 1589993860, 1599369885)
        Me.btnExaminarCer.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(87, 60)
        Me.Label14.Name = EmbeddedStringCache.ExtractResourceText(1521771766, 1589993874, 1599369857)
        Me.Label14.Size = New System.Drawing.Size(64, 13)
        Me.Label14.TabIndex = 174
        Me.Label14.Text = EmbeddedStringCache.ExtractResourceText(2079634111, 1589993978, 1599369879)
        '
        'gbxLlaveprivada
        '
        Me.gbxLlaveprivada.Controls.Add(Me.txtKey)
        Me.gbxLlaveprivada.Controls.Add(Me.btnExaminarKey)
        Me.gbxLlaveprivada.Controls.Add(Me.Label16)
        Me.gbxLlaveprivada.Location = New System.Drawing.Point(3, 123)
        Me.gbxLlaveprivada.Name = EmbeddedStringCache.ExtractResourceText(735468705, 1589993944, 1599369873)
        Me.gbxLlaveprivada.Size = New System.Drawing.Size(412, 100)
        Me.gbxLlaveprivada.TabIndex = 177
        Me.gbxLlaveprivada.TabStop = False
        Me.gbxLlaveprivada.Text = EmbeddedStringCache.ExtractResourceText(2127407009, 1589993506, 1599369877)
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(6, 29)
        Me.txtKey.Name = EmbeddedStringCache.ExtractResourceText(225984147, 1589993534, 1599369859)
        Me.txtKey.ReadOnly = True
        Me.txtKey.Size = New System.Drawing.Size(400, 20)
        Me.txtKey.TabIndex = 170
        '
        'btnExaminarKey
        '
        Me.btnExaminarKey.Location = New System.Drawing.Point(6, 55)
        Me.btnExaminarKey.Name = EmbeddedStringCache.ExtractResourceText(1957184612, 1589993498, 1599369875)
        Me.btnExaminarKey.Size = New System.Drawing.Size(75, 23)
        Me.btnExaminarKey.TabIndex = 172
        Me.btnExaminarKey.Text = EmbeddedStringCache.ExtractResourceText(1974358252, 1589993580, 1599369885)
        Me.btnExaminarKey.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(87, 60)
        Me.Label16.Name = EmbeddedStringCache.ExtractResourceText(1382208617, 1589993594, 1599369857)
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 175
        Me.Label16.Text = EmbeddedStringCache.ExtractResourceText(498739169, 1589993538, 1599369879)
        '
        'tpContrato
        '
        Me.tpContrato.Controls.Add(Me.pnlContpaq2)
        Me.tpContrato.Controls.Add(Me.lblContratoPrueba)
        Me.tpContrato.Controls.Add(Me.gbxContrato)
        Me.tpContrato.Controls.Add(Me.Label23)
        Me.tpContrato.Location = New System.Drawing.Point(4, 22)
        Me.tpContrato.Name = EmbeddedStringCache.ExtractResourceText(1853821082, 1589993558, 1599369883)
        Me.tpContrato.Padding = New System.Windows.Forms.Padding(3)
        Me.tpContrato.Size = New System.Drawing.Size(903, 366)
        Me.tpContrato.TabIndex = 2
        Me.tpContrato.Text = EmbeddedStringCache.ExtractResourceText(1704920179, 1589993638, 1599369887)
        Me.tpContrato.UseVisualStyleBackColor = True
        '
        'pnlContpaq2
        '
        Me.pnlContpaq2.Controls.Add(Me.Label25)
        Me.pnlContpaq2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContpaq2.Location = New System.Drawing.Point(3, 3)
        Me.pnlContpaq2.Name = EmbeddedStringCache.ExtractResourceText(1245821824, 1589993612, 1599369881)
        Me.pnlContpaq2.Size = New System.Drawing.Size(897, 360)
        Me.pnlContpaq2.TabIndex = 10
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(45, 42)
        Me.Label25.Name = EmbeddedStringCache.ExtractResourceText(662728175, 1589993626, 1599369857)
        Me.Label25.Size = New System.Drawing.Size(371, 26)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = EmbeddedStringCache.ExtractResourceText(1183004513, 1589995448, 1599369809)
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblContratoPrueba
        '
        Me.lblContratoPrueba.AutoSize = True
        Me.lblContratoPrueba.Location = New System.Drawing.Point(8, 237)
        Me.lblContratoPrueba.Name = EmbeddedStringCache.ExtractResourceText(1473069125, 1589995418, 1599369901)
        Me.lblContratoPrueba.Size = New System.Drawing.Size(432, 26)
        Me.lblContratoPrueba.TabIndex = 8
        Me.lblContratoPrueba.Text = EmbeddedStringCache.ExtractResourceText(1763473502, 1589995192, 1599369809)
        '
        'gbxContrato
        '
        Me.gbxContrato.Controls.Add(Me.txtNoContrato)
        Me.gbxContrato.Controls.Add(Me.txtUsuarioContrato)
        Me.gbxContrato.Controls.Add(Me.Label22)
        Me.gbxContrato.Controls.Add(Me.txtPasswordContrato)
        Me.gbxContrato.Controls.Add(Me.Label21)
        Me.gbxContrato.Controls.Add(Me.txtConfirmaPContrato)
        Me.gbxContrato.Controls.Add(Me.Label18)
        Me.gbxContrato.Controls.Add(Me.Label17)
        Me.gbxContrato.Location = New System.Drawing.Point(3, 55)
        Me.gbxContrato.Name = EmbeddedStringCache.ExtractResourceText(2073843962, 1589995150, 1599369881)
        Me.gbxContrato.Size = New System.Drawing.Size(480, 159)
        Me.gbxContrato.TabIndex = 9
        Me.gbxContrato.TabStop = False
        Me.gbxContrato.Text = EmbeddedStringCache.ExtractResourceText(1645051974, 1589995166, 1599369887)
        '
        'txtNoContrato
        '
        Me.txtNoContrato.Location = New System.Drawing.Point(122, 19)
        Me.txtNoContrato.Name = EmbeddedStringCache.ExtractResourceText(510468495, 1589995256, 1599369877)
        Me.txtNoContrato.Size = New System.Drawing.Size(355, 20)
        Me.txtNoContrato.TabIndex = 0
        '
        'txtUsuarioContrato
        '
        Me.txtUsuarioContrato.Location = New System.Drawing.Point(122, 61)
        Me.txtUsuarioContrato.Name = EmbeddedStringCache.ExtractResourceText(2080786021, 1589995228, 1599369899)
        Me.txtUsuarioContrato.Size = New System.Drawing.Size(182, 20)
        Me.txtUsuarioContrato.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(5, 116)
        Me.Label22.Name = EmbeddedStringCache.ExtractResourceText(151091685, 1589994794, 1599369857)
        Me.Label22.Size = New System.Drawing.Size(115, 13)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = EmbeddedStringCache.ExtractResourceText(120540855, 1589994758, 1599369891)
        '
        'txtPasswordContrato
        '
        Me.txtPasswordContrato.Location = New System.Drawing.Point(122, 87)
        Me.txtPasswordContrato.Name = EmbeddedStringCache.ExtractResourceText(413240416, 1589994876, 1599369897)
        Me.txtPasswordContrato.Size = New System.Drawing.Size(182, 20)
        Me.txtPasswordContrato.TabIndex = 2
        Me.txtPasswordContrato.UseSystemPasswordChar = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(5, 90)
        Me.Label21.Name = EmbeddedStringCache.ExtractResourceText(2143621393, 1589994826, 1599369857)
        Me.Label21.Size = New System.Drawing.Size(68, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = EmbeddedStringCache.ExtractResourceText(1281690520, 1589994834, 1599369879)
        '
        'txtConfirmaPContrato
        '
        Me.txtConfirmaPContrato.Location = New System.Drawing.Point(122, 113)
        Me.txtConfirmaPContrato.Name = EmbeddedStringCache.ExtractResourceText(1581275799, 1589994890, 1599369895)
        Me.txtConfirmaPContrato.Size = New System.Drawing.Size(182, 20)
        Me.txtConfirmaPContrato.TabIndex = 3
        Me.txtConfirmaPContrato.UseSystemPasswordChar = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 64)
        Me.Label18.Name = EmbeddedStringCache.ExtractResourceText(345599297, 1589994904, 1599369857)
        Me.Label18.Size = New System.Drawing.Size(43, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = EmbeddedStringCache.ExtractResourceText(1178756846, 1589994902, 1599369857)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(5, 22)
        Me.Label17.Name = EmbeddedStringCache.ExtractResourceText(1915671083, 1589994980, 1599369857)
        Me.Label17.Size = New System.Drawing.Size(82, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = EmbeddedStringCache.ExtractResourceText(1284441541, 1589994946, 1599369873)
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 19)
        Me.Label23.Name = EmbeddedStringCache.ExtractResourceText(1146717492, 1589994960, 1599369857)
        Me.Label23.Size = New System.Drawing.Size(354, 13)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = EmbeddedStringCache.ExtractResourceText(2099255111, 1589994682, 1599369749)
        '
        'FrmEmpresaSeleccionada
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(935, 442)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusStripLicencia)
        Me.Controls.Add(Me.tsConfiguracion)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = EmbeddedStringCache.ExtractResourceText(498181764, 1589994646, 1599369891)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = EmbeddedStringCache.ExtractResourceText(518288727, 1589994710, 1599369935)
        Me.StatusStripLicencia.ResumeLayout(False)
        Me.StatusStripLicencia.PerformLayout()
        Me.tsConfiguracion.ResumeLayout(False)
        Me.tsConfiguracion.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbLogotipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tbCertificado.ResumeLayout(False)
        Me.pnlContpaq.ResumeLayout(False)
        Me.pnlContpaq.PerformLayout()
        Me.pnlCertPosterior.ResumeLayout(False)
        Me.gbxVigencia.ResumeLayout(False)
        Me.gbxVigencia.PerformLayout()
        Me.gvxCertificado2.ResumeLayout(False)
        Me.gvxCertificado2.PerformLayout()
        Me.pnlCertPrevio.ResumeLayout(False)
        Me.gbxContrasena.ResumeLayout(False)
        Me.gbxContrasena.PerformLayout()
        Me.gbxCertificado.ResumeLayout(False)
        Me.gbxCertificado.PerformLayout()
        Me.gbxLlaveprivada.ResumeLayout(False)
        Me.gbxLlaveprivada.PerformLayout()
        Me.tpContrato.ResumeLayout(False)
        Me.tpContrato.PerformLayout()
        Me.pnlContpaq2.ResumeLayout(False)
        Me.pnlContpaq2.PerformLayout()
        Me.gbxContrato.ResumeLayout(False)
        Me.gbxContrato.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
