Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfiguraExportacionIncidencias
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(779325473, 166140614, 1226422020))
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1562177594, 166140610, 1226422028))
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1380406778, 166140656, 1226422022), New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1881499748, 166140646, 1226422022))
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(653844694, 166140440, 1226422034))
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(673823395, 166140426, 1226422042))
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1515529930, 166140456, 1226422038))
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1557391308, 166140510, 1226422022), New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5, TreeNode6, TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(344975708, 166140490, 1226422044), New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode8})
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1551001468, 166140542, 1226422020))
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1791423175, 166135196, 1226422038))
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(635570695, 166135194, 1226422030))
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(133348932, 166135170, 1226422016))
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(870866845, 166135200, 1226422038))
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1820307692, 166135256, 1226422032))
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1119226212, 166135244, 1226422020))
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1784440735, 166135282, 1226422022))
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(438313036, 166135056, 1226422038))
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1276779310, 166135076, 1226422052), New System.Windows.Forms.TreeNode() {TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18})
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(965780030, 166135166, 1226422066), New System.Windows.Forms.TreeNode() {TreeNode19})
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1842885671, 166134968, 1226422090))
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(933910279, 166134978, 1226422050))
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1228709207, 166134806, 1226422052))
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(604332816, 166134822, 1226422072))
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(178526995, 166134908, 1226422078))
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1743383155, 166134906, 1226422030))
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(2085048493, 166134880, 1226422030))
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(2141691682, 166134894, 1226422030))
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(1333059780, 166135706, 1226422044), New System.Windows.Forms.TreeNode() {TreeNode21, TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26, TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceStringDecoder82.Decode(730254571, 166135724, 1226422050), New System.Windows.Forms.TreeNode() {TreeNode29})
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalEtiquetas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbArchivos = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtTitulo = New System.Windows.Forms.TextBox()
        Me.txtEncabezado = New System.Windows.Forms.TextBox()
        Me.txtCuerpo = New System.Windows.Forms.TextBox()
        Me.txtPie = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FooterLabel = New System.Windows.Forms.Label()
        Me.tvEtiquetas = New System.Windows.Forms.TreeView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslTotalEtiquetas, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 428)
        Me.StatusStrip1.Name = ResourceStringDecoder82.Decode(2092795757, 166135748, 1226422032)
        Me.StatusStrip1.Size = New System.Drawing.Size(679, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = ResourceStringDecoder82.Decode(210616673, 166135804, 1226422032)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = ResourceStringDecoder82.Decode(1759405852, 166135558, 1226422050)
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(86, 17)
        Me.ToolStripStatusLabel1.Text = ResourceStringDecoder82.Decode(1134924689, 166135590, 1226422056)
        '
        'tslTotalEtiquetas
        '
        Me.tslTotalEtiquetas.Name = ResourceStringDecoder82.Decode(157694113, 166135616, 1226422058)
        Me.tslTotalEtiquetas.Size = New System.Drawing.Size(13, 17)
        Me.tslTotalEtiquetas.Text = ResourceStringDecoder82.Decode(480822712, 166135618, 1226422026)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = ResourceStringDecoder82.Decode(2028929632, 166135444, 1226422050)
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = ResourceStringDecoder82.Decode(1696823126, 166135446, 1226422026)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbArchivos, Me.tsbGrabar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = ResourceStringDecoder82.Decode(208028530, 166135426, 1226422044)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(679, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = ResourceStringDecoder82.Decode(717942181, 166135486, 1226422044)
        '
        'tsbArchivos
        '
        Me.tsbArchivos.Image = My.Resources.Resources.page_white_text
        Me.tsbArchivos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbArchivos.Name = ResourceStringDecoder82.Decode(2078786916, 166135508, 1226422046)
        Me.tsbArchivos.Size = New System.Drawing.Size(82, 22)
        Me.tsbArchivos.Text = ResourceStringDecoder82.Decode(1917303631, 166135492, 1226422040)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Enabled = False
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = ResourceStringDecoder82.Decode(1098011855, 166135542, 1226422042)
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = ResourceStringDecoder82.Decode(623516440, 166135546, 1226422020)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ResourceStringDecoder82.Decode(1131435062, 166135296, 1226422062)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = ResourceStringDecoder82.Decode(1888275909, 166135344, 1226422040)
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = ResourceStringDecoder82.Decode(1392611927, 166135354, 1226422018)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceStringDecoder82.Decode(1498241932, 166135360, 1226422062)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'txtTitulo
        '
        Me.txtTitulo.AllowDrop = True
        Me.txtTitulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitulo.HideSelection = False
        Me.txtTitulo.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtTitulo.Location = New System.Drawing.Point(269, 95)
        Me.txtTitulo.Multiline = True
        Me.txtTitulo.Name = ResourceStringDecoder82.Decode(1605814064, 166135410, 1226422042)
        Me.txtTitulo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTitulo.Size = New System.Drawing.Size(387, 50)
        Me.txtTitulo.TabIndex = 2
        '
        'txtEncabezado
        '
        Me.txtEncabezado.AllowDrop = True
        Me.txtEncabezado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEncabezado.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEncabezado.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtEncabezado.Location = New System.Drawing.Point(269, 164)
        Me.txtEncabezado.Multiline = True
        Me.txtEncabezado.Name = ResourceStringDecoder82.Decode(415336949, 166134164, 1226422034)
        Me.txtEncabezado.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEncabezado.Size = New System.Drawing.Size(387, 50)
        Me.txtEncabezado.TabIndex = 3
        '
        'txtCuerpo
        '
        Me.txtCuerpo.AllowDrop = True
        Me.txtCuerpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCuerpo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCuerpo.ImeMode = System.Windows.Forms.ImeMode.AlphaFull
        Me.txtCuerpo.Location = New System.Drawing.Point(269, 233)
        Me.txtCuerpo.Multiline = True
        Me.txtCuerpo.Name = ResourceStringDecoder82.Decode(1473993382, 166134150, 1226422042)
        Me.txtCuerpo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCuerpo.Size = New System.Drawing.Size(387, 111)
        Me.txtCuerpo.TabIndex = 4
        '
        'txtPie
        '
        Me.txtPie.AllowDrop = True
        Me.txtPie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPie.ImeMode = System.Windows.Forms.ImeMode.HangulFull
        Me.txtPie.Location = New System.Drawing.Point(269, 363)
        Me.txtPie.Multiline = True
        Me.txtPie.Name = ResourceStringDecoder82.Decode(140676973, 166134154, 1226422020)
        Me.txtPie.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPie.Size = New System.Drawing.Size(387, 50)
        Me.txtPie.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(ResourceStringDecoder82.Decode(1250642771, 166134226, 1226422048), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(276, 79)
        Me.Label1.Name = ResourceStringDecoder82.Decode(284736959, 166134214, 1226422020)
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = ResourceStringDecoder82.Decode(15379172, 166134260, 1226422022)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(ResourceStringDecoder82.Decode(1171922627, 166134044, 1226422048), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(276, 148)
        Me.Label2.Name = ResourceStringDecoder82.Decode(1338313715, 166134016, 1226422020)
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ResourceStringDecoder82.Decode(959851098, 166134078, 1226422046)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(ResourceStringDecoder82.Decode(1263021498, 166134086, 1226422048), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(276, 217)
        Me.Label3.Name = ResourceStringDecoder82.Decode(1096742473, 166134090, 1226422020)
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ResourceStringDecoder82.Decode(1626659401, 166134136, 1226422022)
        '
        'FooterLabel
        '
        Me.FooterLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FooterLabel.AutoSize = True
        Me.FooterLabel.Font = New System.Drawing.Font(ResourceStringDecoder82.Decode(540851758, 166133888, 1226422048), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FooterLabel.Location = New System.Drawing.Point(276, 347)
        Me.FooterLabel.Name = ResourceStringDecoder82.Decode(1025240347, 166133940, 1226422020)
        Me.FooterLabel.Size = New System.Drawing.Size(25, 13)
        Me.FooterLabel.TabIndex = 9
        Me.FooterLabel.Text = ResourceStringDecoder82.Decode(1208086572, 166133948, 1226422016)
        '
        'tvEtiquetas
        '
        Me.tvEtiquetas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvEtiquetas.Location = New System.Drawing.Point(25, 95)
        Me.tvEtiquetas.Name = ResourceStringDecoder82.Decode(396151956, 166133930, 1226422046)
        TreeNode1.Name = ResourceStringDecoder82.Decode(1479972093, 166133980, 1226422018)
        TreeNode1.Tag = ResourceStringDecoder82.Decode(141460940, 166133966, 1226422042)
        TreeNode1.Text = ResourceStringDecoder82.Decode(1156882076, 166134002, 1226422020)
        TreeNode1.ToolTipText = ResourceStringDecoder82.Decode(2134205738, 166133996, 1226422042)
        TreeNode2.Name = ResourceStringDecoder82.Decode(1580648988, 166133776, 1226422020)
        TreeNode2.Tag = ResourceStringDecoder82.Decode(1232618842, 166133768, 1226422032)
        TreeNode2.Text = ResourceStringDecoder82.Decode(741805125, 166133812, 1226422028)
        TreeNode2.ToolTipText = ResourceStringDecoder82.Decode(813923770, 166133804, 1226422032)
        TreeNode3.Name = ResourceStringDecoder82.Decode(614797441, 166133840, 1226422020)
        TreeNode3.Text = ResourceStringDecoder82.Decode(1015655934, 166133830, 1226422022)
        TreeNode4.Name = ResourceStringDecoder82.Decode(12791051, 166133832, 1226422018)
        TreeNode4.Tag = ResourceStringDecoder82.Decode(1870930891, 166133882, 1226422042)
        TreeNode4.Text = ResourceStringDecoder82.Decode(721574730, 166133864, 1226422022)
        TreeNode4.ToolTipText = ResourceStringDecoder82.Decode(1933302635, 166134682, 1226422042)
        TreeNode5.Name = ResourceStringDecoder82.Decode(1676475086, 166134668, 1226422018)
        TreeNode5.Tag = ResourceStringDecoder82.Decode(1531457212, 166134700, 1226422056)
        TreeNode5.Text = ResourceStringDecoder82.Decode(1933310198, 166134726, 1226422034)
        TreeNode5.ToolTipText = ResourceStringDecoder82.Decode(233081680, 166134758, 1226422056)
        TreeNode6.Name = ResourceStringDecoder82.Decode(512754655, 166134760, 1226422018)
        TreeNode6.Tag = ResourceStringDecoder82.Decode(25719575, 166134534, 1226422046)
        TreeNode6.Text = ResourceStringDecoder82.Decode(1717175810, 166134576, 1226422042)
        TreeNode6.ToolTipText = ResourceStringDecoder82.Decode(2059675743, 166134574, 1226422046)
        TreeNode7.Name = ResourceStringDecoder82.Decode(122470120, 166134608, 1226422018)
        TreeNode7.Tag = ResourceStringDecoder82.Decode(983235629, 166134644, 1226422036)
        TreeNode7.Text = ResourceStringDecoder82.Decode(446419915, 166134634, 1226422038)
        TreeNode8.Checked = True
        TreeNode8.Name = ResourceStringDecoder82.Decode(1222598101, 166134428, 1226422018)
        TreeNode8.Text = ResourceStringDecoder82.Decode(1416041914, 166134402, 1226422022)
        TreeNode9.Name = ResourceStringDecoder82.Decode(660222363, 166134452, 1226422018)
        TreeNode9.Text = ResourceStringDecoder82.Decode(1391031085, 166134432, 1226422044)
        TreeNode10.Name = ResourceStringDecoder82.Decode(2104471591, 166134484, 1226422020)
        TreeNode10.Tag = ResourceStringDecoder82.Decode(175187298, 166134468, 1226422040)
        TreeNode10.Text = ResourceStringDecoder82.Decode(1628117595, 166134472, 1226422020)
        TreeNode10.ToolTipText = ResourceStringDecoder82.Decode(1123469978, 166134520, 1226422040)
        TreeNode11.Name = ResourceStringDecoder82.Decode(1647059043, 166134508, 1226422020)
        TreeNode11.Tag = ResourceStringDecoder82.Decode(548142497, 166134300, 1226422040)
        TreeNode11.Text = ResourceStringDecoder82.Decode(1182366355, 166134322, 1226422038)
        TreeNode11.ToolTipText = ResourceStringDecoder82.Decode(407506707, 166134306, 1226422040)
        TreeNode12.Name = ResourceStringDecoder82.Decode(1049134722, 166134358, 1226422020)
        TreeNode12.Tag = ResourceStringDecoder82.Decode(2140871809, 166134362, 1226422020)
        TreeNode12.Text = ResourceStringDecoder82.Decode(89284565, 166134336, 1226422030)
        TreeNode12.ToolTipText = ResourceStringDecoder82.Decode(1264786366, 166134388, 1226422020)
        TreeNode13.Name = ResourceStringDecoder82.Decode(482165615, 166134398, 1226422018)
        TreeNode13.Tag = ResourceStringDecoder82.Decode(1397694898, 166134370, 1226422020)
        TreeNode13.Text = ResourceStringDecoder82.Decode(172338856, 166134378, 1226422016)
        TreeNode13.ToolTipText = ResourceStringDecoder82.Decode(696636690, 166137246, 1226422020)
        TreeNode14.Name = ResourceStringDecoder82.Decode(1920318607, 166137218, 1226422020)
        TreeNode14.Tag = ResourceStringDecoder82.Decode(715398088, 166137254, 1226422036)
        TreeNode14.Text = ResourceStringDecoder82.Decode(1671295509, 166137284, 1226422038)
        TreeNode14.ToolTipText = ResourceStringDecoder82.Decode(480416085, 166137336, 1226422036)
        TreeNode15.Name = ResourceStringDecoder82.Decode(105363318, 166137324, 1226422020)
        TreeNode15.Tag = ResourceStringDecoder82.Decode(1885657200, 166137088, 1226422036)
        TreeNode15.Text = ResourceStringDecoder82.Decode(1487802769, 166137144, 1226422032)
        TreeNode15.ToolTipText = ResourceStringDecoder82.Decode(807843190, 166137180, 1226422036)
        TreeNode16.Name = ResourceStringDecoder82.Decode(955779270, 166137152, 1226422020)
        TreeNode16.Tag = ResourceStringDecoder82.Decode(1741202168, 166137200, 1226422040)
        TreeNode16.Text = ResourceStringDecoder82.Decode(1860355231, 166137188, 1226422020)
        TreeNode16.ToolTipText = ResourceStringDecoder82.Decode(2095559264, 166136980, 1226422040)
        TreeNode17.Name = ResourceStringDecoder82.Decode(1933532080, 166136984, 1226422020)
        TreeNode17.Tag = ResourceStringDecoder82.Decode(196983212, 166136970, 1226422042)
        TreeNode17.Text = ResourceStringDecoder82.Decode(735155357, 166137016, 1226422022)
        TreeNode17.ToolTipText = ResourceStringDecoder82.Decode(1623873328, 166137002, 1226422042)
        TreeNode18.Name = ResourceStringDecoder82.Decode(94034435, 166137054, 1226422020)
        TreeNode18.Tag = ResourceStringDecoder82.Decode(591426346, 166137074, 1226422036)
        TreeNode18.Text = ResourceStringDecoder82.Decode(1710523444, 166136848, 1226422038)
        TreeNode18.ToolTipText = ResourceStringDecoder82.Decode(1422888615, 166136884, 1226422036)
        TreeNode19.Name = ResourceStringDecoder82.Decode(1548268574, 166136888, 1226422020)
        TreeNode19.Text = ResourceStringDecoder82.Decode(1341788762, 166136908, 1226422052)
        TreeNode20.Name = ResourceStringDecoder82.Decode(1671831827, 166136950, 1226422018)
        TreeNode20.Text = ResourceStringDecoder82.Decode(1087970176, 166137736, 1226422066)
        TreeNode21.Name = ResourceStringDecoder82.Decode(311418403, 166137788, 1226422020)
        TreeNode21.Tag = ResourceStringDecoder82.Decode(1334841395, 166137812, 1226422032)
        TreeNode21.Text = ResourceStringDecoder82.Decode(1369442150, 166137622, 1226422090)
        TreeNode21.ToolTipText = ResourceStringDecoder82.Decode(2022928098, 166137614, 1226422032)
        TreeNode22.Name = ResourceStringDecoder82.Decode(1018628950, 166137650, 1226422020)
        TreeNode22.Tag = ResourceStringDecoder82.Decode(746637790, 166137668, 1226422050)
        TreeNode22.Text = ResourceStringDecoder82.Decode(2015590138, 166137710, 1226422050)
        TreeNode22.ToolTipText = ResourceStringDecoder82.Decode(2007409406, 166137520, 1226422050)
        TreeNode23.Name = ResourceStringDecoder82.Decode(372555592, 166137508, 1226422020)
        TreeNode23.Tag = ResourceStringDecoder82.Decode(467240413, 166137544, 1226422052)
        TreeNode23.Text = ResourceStringDecoder82.Decode(811196280, 166137372, 1226422052)
        TreeNode23.ToolTipText = ResourceStringDecoder82.Decode(112239730, 166137376, 1226422052)
        TreeNode24.Name = ResourceStringDecoder82.Decode(724647658, 166137460, 1226422052)
        TreeNode24.Tag = ResourceStringDecoder82.Decode(1593137567, 166136196, 1226422072)
        TreeNode24.Text = ResourceStringDecoder82.Decode(1613312088, 166136276, 1226422072)
        TreeNode24.ToolTipText = ResourceStringDecoder82.Decode(1969523291, 166136292, 1226422072)
        TreeNode25.Name = ResourceStringDecoder82.Decode(1296131594, 166136296, 1226422020)
        TreeNode25.Tag = ResourceStringDecoder82.Decode(1398021241, 166136094, 1226422022)
        TreeNode25.Text = ResourceStringDecoder82.Decode(1022405364, 166136148, 1226422078)
        TreeNode25.ToolTipText = ResourceStringDecoder82.Decode(1943181174, 166136154, 1226422022)
        TreeNode26.Name = ResourceStringDecoder82.Decode(394611489, 166136142, 1226422020)
        TreeNode26.Tag = ResourceStringDecoder82.Decode(1191741111, 166136176, 1226422018)
        TreeNode26.Text = ResourceStringDecoder82.Decode(1977281863, 166136190, 1226422030)
        TreeNode26.ToolTipText = ResourceStringDecoder82.Decode(1646877673, 166136160, 1226422018)
        TreeNode27.Name = ResourceStringDecoder82.Decode(1244543331, 166135956, 1226422020)
        TreeNode27.Tag = ResourceStringDecoder82.Decode(1409881388, 166135966, 1226422018)
        TreeNode27.Text = ResourceStringDecoder82.Decode(98801564, 166135940, 1226422030)
        TreeNode27.ToolTipText = ResourceStringDecoder82.Decode(1793066090, 166135950, 1226422018)
        TreeNode28.Name = ResourceStringDecoder82.Decode(888542896, 166135986, 1226422020)
        TreeNode28.Tag = ResourceStringDecoder82.Decode(242916337, 166135972, 1226422018)
        TreeNode28.Text = ResourceStringDecoder82.Decode(1465855216, 166135970, 1226422030)
        TreeNode28.ToolTipText = ResourceStringDecoder82.Decode(282054151, 166136020, 1226422018)
        TreeNode29.BackColor = System.Drawing.Color.White
        TreeNode29.ForeColor = System.Drawing.Color.Black
        TreeNode29.Name = ResourceStringDecoder82.Decode(1599435323, 166136024, 1226422020)
        TreeNode29.Text = ResourceStringDecoder82.Decode(953122559, 166136052, 1226422044)
        TreeNode30.Name = ResourceStringDecoder82.Decode(1234681077, 166136062, 1226422018)
        TreeNode30.Text = ResourceStringDecoder82.Decode(342963662, 166135808, 1226422050)
        Me.tvEtiquetas.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode20, TreeNode30})
        Me.tvEtiquetas.ShowNodeToolTips = True
        Me.tvEtiquetas.Size = New System.Drawing.Size(232, 318)
        Me.tvEtiquetas.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font(ResourceStringDecoder82.Decode(1539903691, 166135848, 1226422048), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(22, 76)
        Me.Label5.Name = ResourceStringDecoder82.Decode(1005569435, 166135900, 1226422020)
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = ResourceStringDecoder82.Decode(1903888368, 166135886, 1226422042)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(44, 28)
        Me.Label4.Name = ResourceStringDecoder82.Decode(1273586107, 166135922, 1226422020)
        Me.Label4.Size = New System.Drawing.Size(591, 51)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = ResourceStringDecoder82.Decode(1167819886, 166136550, 1226421892)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmConfiguraExportacionIncidencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(679, 450)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tvEtiquetas)
        Me.Controls.Add(Me.FooterLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPie)
        Me.Controls.Add(Me.txtCuerpo)
        Me.Controls.Add(Me.txtEncabezado)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(573, 460)
        Me.Name = ResourceStringDecoder82.Decode(275242432, 166136354, 1226422092)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceStringDecoder82.Decode(1374717719, 166136426, 1226422080)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents txtTitulo As System.Windows.Forms.TextBox
    Friend WithEvents txtEncabezado As System.Windows.Forms.TextBox
    Friend WithEvents txtCuerpo As System.Windows.Forms.TextBox
    Friend WithEvents txtPie As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FooterLabel As System.Windows.Forms.Label
    Friend WithEvents tvEtiquetas As System.Windows.Forms.TreeView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotalEtiquetas As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tsbArchivos As System.Windows.Forms.ToolStripDropDownButton
End Class
End Namespace
