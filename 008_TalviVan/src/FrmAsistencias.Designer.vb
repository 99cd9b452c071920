Namespace TalviVan
Partial Class FrmAsistencias
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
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
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCantidadEmpleados = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCantidadAsistenciasMostradas = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslColumna = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslRenglon = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbAsistenciasManuales = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbInactivar = New System.Windows.Forms.ToolStripButton()
        Me.tsbActivar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFiltroEmpleados = New System.Windows.Forms.ToolStripButton()
        Me.tsbFiltroAistencias = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiFiltroHuella = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroRostro = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroAutomatica = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroTarjeta = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroPalma = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroCompuesto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFiltroAccMovil = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFiltroActivas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFiltroInactivas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExtraerAsistencias = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiExtraerTerminales = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiExtraerUSB = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsistenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbReporte = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.gbAsistencias = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgvAsistencias1 = New System.Windows.Forms.DataGridView()
        Me.lblAsistencias9 = New System.Windows.Forms.Label()
        Me.lblAsistencias8 = New System.Windows.Forms.Label()
        Me.lblAsistencias7 = New System.Windows.Forms.Label()
        Me.lblAsistencias6 = New System.Windows.Forms.Label()
        Me.lblAsistencias5 = New System.Windows.Forms.Label()
        Me.lblAsistencias4 = New System.Windows.Forms.Label()
        Me.lblAsistencias3 = New System.Windows.Forms.Label()
        Me.lblAsistencias2 = New System.Windows.Forms.Label()
        Me.dtpFecha5 = New System.Windows.Forms.DateTimePicker()
        Me.lblRetroceder = New System.Windows.Forms.Label()
        Me.lblAvanzar = New System.Windows.Forms.Label()
        Me.lblEncabezadoAsistencias = New System.Windows.Forms.Label()
        Me.lblFecha9 = New System.Windows.Forms.Label()
        Me.lblDia9 = New System.Windows.Forms.Label()
        Me.dgvAsistencias9 = New System.Windows.Forms.DataGridView()
        Me.lblFecha8 = New System.Windows.Forms.Label()
        Me.lblDia8 = New System.Windows.Forms.Label()
        Me.dgvAsistencias8 = New System.Windows.Forms.DataGridView()
        Me.lblFecha7 = New System.Windows.Forms.Label()
        Me.lblDia7 = New System.Windows.Forms.Label()
        Me.dgvAsistencias7 = New System.Windows.Forms.DataGridView()
        Me.lblFecha6 = New System.Windows.Forms.Label()
        Me.lblDia6 = New System.Windows.Forms.Label()
        Me.dgvAsistencias6 = New System.Windows.Forms.DataGridView()
        Me.lblDia5 = New System.Windows.Forms.Label()
        Me.dgvAsistencias5 = New System.Windows.Forms.DataGridView()
        Me.lblFecha4 = New System.Windows.Forms.Label()
        Me.lblDia4 = New System.Windows.Forms.Label()
        Me.dgvAsistencias4 = New System.Windows.Forms.DataGridView()
        Me.lblFecha3 = New System.Windows.Forms.Label()
        Me.lblDia3 = New System.Windows.Forms.Label()
        Me.dgvAsistencias3 = New System.Windows.Forms.DataGridView()
        Me.lblFecha2 = New System.Windows.Forms.Label()
        Me.lblDia2 = New System.Windows.Forms.Label()
        Me.dgvAsistencias2 = New System.Windows.Forms.DataGridView()
        Me.lblFecha1 = New System.Windows.Forms.Label()
        Me.lblDia1 = New System.Windows.Forms.Label()
        Me.lblAsistencias1 = New System.Windows.Forms.Label()
        Me.cmsAsistencias = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.NuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InactivarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.ttEmpleados = New System.Windows.Forms.ToolTip(Me._components)
        Me.tsmiFiltroWhatsApp = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.gbAsistencias.SuspendLayout()
        CType(Me.dgvAsistencias1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAsistencias2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsAsistencias.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblCantidadEmpleados, Me.ToolStripStatusLabel2, Me.lblCantidadAsistenciasMostradas, Me.ToolStripStatusLabel3, Me.tsslColumna, Me.ToolStripStatusLabel5, Me.tsslRenglon})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = ResourceStringDecoder5.DecodeResource(837384763, 1095403413, 1254668288)
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1355, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = ResourceStringDecoder5.DecodeResource(532398408, 1095403405, 1254668288)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = ResourceStringDecoder5.DecodeResource(1782221175, 1095403479, 1254668338)
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(86, 20)
        Me.ToolStripStatusLabel1.Text = ResourceStringDecoder5.DecodeResource(2122806778, 1095403459, 1254668300)
        '
        'lblCantidadEmpleados
        '
        Me.lblCantidadEmpleados.Name = ResourceStringDecoder5.DecodeResource(652624571, 1095403499, 1254668336)
        Me.lblCantidadEmpleados.Size = New System.Drawing.Size(17, 20)
        Me.lblCantidadEmpleados.Text = ResourceStringDecoder5.DecodeResource(1008828868, 1095403285, 1254668314)
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = ResourceStringDecoder5.DecodeResource(54124227, 1095403327, 1254668338)
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(165, 20)
        Me.ToolStripStatusLabel2.Text = ResourceStringDecoder5.DecodeResource(2052526434, 1095403343, 1254668328)
        '
        'lblCantidadAsistenciasMostradas
        '
        Me.lblCantidadAsistenciasMostradas.Name = ResourceStringDecoder5.DecodeResource(633892882, 1095403149, 1254668326)
        Me.lblCantidadAsistenciasMostradas.Size = New System.Drawing.Size(17, 20)
        Me.lblCantidadAsistenciasMostradas.Text = ResourceStringDecoder5.DecodeResource(1531162842, 1095403151, 1254668314)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = ResourceStringDecoder5.DecodeResource(510430604, 1095403217, 1254668338)
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(79, 20)
        Me.ToolStripStatusLabel3.Text = ResourceStringDecoder5.DecodeResource(2083712145, 1095403213, 1254668300)
        Me.ToolStripStatusLabel3.Visible = False
        '
        'tsslColumna
        '
        Me.tsslColumna.Name = ResourceStringDecoder5.DecodeResource(89961034, 1095403259, 1254668302)
        Me.tsslColumna.Size = New System.Drawing.Size(17, 20)
        Me.tsslColumna.Text = ResourceStringDecoder5.DecodeResource(359373661, 1095403237, 1254668314)
        Me.tsslColumna.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = ResourceStringDecoder5.DecodeResource(1167276771, 1095403023, 1254668338)
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(75, 20)
        Me.ToolStripStatusLabel5.Text = ResourceStringDecoder5.DecodeResource(116310071, 1095403067, 1254668300)
        Me.ToolStripStatusLabel5.Visible = False
        '
        'tsslRenglon
        '
        Me.tsslRenglon.Name = ResourceStringDecoder5.DecodeResource(1632334291, 1095403089, 1254668302)
        Me.tsslRenglon.Size = New System.Drawing.Size(17, 20)
        Me.tsslRenglon.Text = ResourceStringDecoder5.DecodeResource(1417382077, 1095403091, 1254668314)
        Me.tsslRenglon.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAsistenciasManuales, Me.tsbModificar, Me.tsbInactivar, Me.tsbActivar, Me.ToolStripSeparator1, Me.tsbFiltroEmpleados, Me.tsbFiltroAistencias, Me.ToolStripSeparator2, Me.tsbExtraerAsistencias, Me.ToolStripSeparator3, Me.tsbReporte, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = ResourceStringDecoder5.DecodeResource(1007570867, 1095403087, 1254668300)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1355, 27)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = ResourceStringDecoder5.DecodeResource(579738696, 1095403131, 1254668300)
        '
        'tsbAsistenciasManuales
        '
        Me.tsbAsistenciasManuales.Image = My.Resources.book_edit
        Me.tsbAsistenciasManuales.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAsistenciasManuales.Name = ResourceStringDecoder5.DecodeResource(98744462, 1095402895, 1254668340)
        Me.tsbAsistenciasManuales.Size = New System.Drawing.Size(172, 24)
        Me.tsbAsistenciasManuales.Text = ResourceStringDecoder5.DecodeResource(1569786530, 1095402961, 1254668338)
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.book_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = ResourceStringDecoder5.DecodeResource(556901642, 1095402953, 1254668288)
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = ResourceStringDecoder5.DecodeResource(792991425, 1095402981, 1254668300)
        Me.tsbModificar.Visible = False
        '
        'tsbInactivar
        '
        Me.tsbInactivar.Image = My.Resources.book_delete
        Me.tsbInactivar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInactivar.Name = ResourceStringDecoder5.DecodeResource(201562046, 1095402781, 1254668288)
        Me.tsbInactivar.Size = New System.Drawing.Size(89, 24)
        Me.tsbInactivar.Text = ResourceStringDecoder5.DecodeResource(1671387539, 1095402761, 1254668300)
        '
        'tsbActivar
        '
        Me.tsbActivar.Image = My.Resources.book_link
        Me.tsbActivar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbActivar.Name = ResourceStringDecoder5.DecodeResource(2113779074, 1095402789, 1254668300)
        Me.tsbActivar.Size = New System.Drawing.Size(79, 24)
        Me.tsbActivar.Text = ResourceStringDecoder5.DecodeResource(599810315, 1095402795, 1254668310)
        Me.tsbActivar.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = ResourceStringDecoder5.DecodeResource(1915262079, 1095402865, 1254668350)
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbFiltroEmpleados
        '
        Me.tsbFiltroEmpleados.Image = My.Resources.FiltroGris
        Me.tsbFiltroEmpleados.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltroEmpleados.Name = ResourceStringDecoder5.DecodeResource(279187355, 1095402653, 1254668348)
        Me.tsbFiltroEmpleados.Size = New System.Drawing.Size(166, 24)
        Me.tsbFiltroEmpleados.Text = ResourceStringDecoder5.DecodeResource(1754527064, 1095402661, 1254668336)
        '
        'tsbFiltroAistencias
        '
        Me.tsbFiltroAistencias.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFiltroHuella, Me.tsmiFiltroRostro, Me.tsmiFiltroPassword, Me.tsmiFiltroManual, Me.tsmiFiltroAutomatica, Me.tsmiFiltroTarjeta, Me.tsmiFiltroPalma, Me.tsmiFiltroCompuesto, Me.tsmiFiltroWhatsApp, Me.ToolStripSeparator8, Me.tsmiFiltroAccMovil, Me.ToolStripSeparator7, Me.tsmiFiltroActivas, Me.tsmiFiltroInactivas})
        Me.tsbFiltroAistencias.Image = My.Resources.FiltroGris
        Me.tsbFiltroAistencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltroAistencias.Name = ResourceStringDecoder5.DecodeResource(1487608802, 1095402691, 1254668350)
        Me.tsbFiltroAistencias.Size = New System.Drawing.Size(172, 24)
        Me.tsbFiltroAistencias.Text = ResourceStringDecoder5.DecodeResource(1300009354, 1095402519, 1254668340)
        '
        'tsmiFiltroHuella
        '
        Me.tsmiFiltroHuella.Checked = True
        Me.tsmiFiltroHuella.CheckOnClick = True
        Me.tsmiFiltroHuella.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroHuella.Name = ResourceStringDecoder5.DecodeResource(188532272, 1095402551, 1254668344)
        Me.tsmiFiltroHuella.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroHuella.Text = ResourceStringDecoder5.DecodeResource(1535429874, 1095402533, 1254668310)
        '
        'tsmiFiltroRostro
        '
        Me.tsmiFiltroRostro.Checked = True
        Me.tsmiFiltroRostro.CheckOnClick = True
        Me.tsmiFiltroRostro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroRostro.Name = ResourceStringDecoder5.DecodeResource(23429001, 1095402565, 1254668344)
        Me.tsmiFiltroRostro.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroRostro.Text = ResourceStringDecoder5.DecodeResource(859140267, 1095402571, 1254668310)
        '
        'tsmiFiltroPassword
        '
        Me.tsmiFiltroPassword.Checked = True
        Me.tsmiFiltroPassword.CheckOnClick = True
        Me.tsmiFiltroPassword.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroPassword.Name = ResourceStringDecoder5.DecodeResource(2113056232, 1095402391, 1254668348)
        Me.tsmiFiltroPassword.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroPassword.Text = ResourceStringDecoder5.DecodeResource(5514168, 1095402369, 1254668298)
        '
        'tsmiFiltroManual
        '
        Me.tsmiFiltroManual.Checked = True
        Me.tsmiFiltroManual.CheckOnClick = True
        Me.tsmiFiltroManual.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroManual.Name = ResourceStringDecoder5.DecodeResource(1065846094, 1095402401, 1254668344)
        Me.tsmiFiltroManual.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroManual.Text = ResourceStringDecoder5.DecodeResource(1277768611, 1095402455, 1254668310)
        '
        'tsmiFiltroAutomatica
        '
        Me.tsmiFiltroAutomatica.Checked = True
        Me.tsmiFiltroAutomatica.CheckOnClick = True
        Me.tsmiFiltroAutomatica.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroAutomatica.Name = ResourceStringDecoder5.DecodeResource(941805636, 1095402495, 1254668336)
        Me.tsmiFiltroAutomatica.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroAutomatica.Text = ResourceStringDecoder5.DecodeResource(1351596099, 1095402261, 1254668302)
        '
        'tsmiFiltroTarjeta
        '
        Me.tsmiFiltroTarjeta.Checked = True
        Me.tsmiFiltroTarjeta.CheckOnClick = True
        Me.tsmiFiltroTarjeta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroTarjeta.Name = ResourceStringDecoder5.DecodeResource(1218951156, 1095402295, 1254668346)
        Me.tsmiFiltroTarjeta.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroTarjeta.Text = ResourceStringDecoder5.DecodeResource(139528640, 1095402279, 1254668296)
        '
        'tsmiFiltroPalma
        '
        Me.tsmiFiltroPalma.Checked = True
        Me.tsmiFiltroPalma.CheckOnClick = True
        Me.tsmiFiltroPalma.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroPalma.Name = ResourceStringDecoder5.DecodeResource(1554080156, 1095402309, 1254668294)
        Me.tsmiFiltroPalma.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroPalma.Text = ResourceStringDecoder5.DecodeResource(391645210, 1095402313, 1254668308)
        '
        'tsmiFiltroCompuesto
        '
        Me.tsmiFiltroCompuesto.Checked = True
        Me.tsmiFiltroCompuesto.CheckOnClick = True
        Me.tsmiFiltroCompuesto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroCompuesto.Name = ResourceStringDecoder5.DecodeResource(1448372601, 1095402135, 1254668350)
        Me.tsmiFiltroCompuesto.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroCompuesto.Text = ResourceStringDecoder5.DecodeResource(532414331, 1095402115, 1254668300)
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = ResourceStringDecoder5.DecodeResource(490942697, 1095402153, 1254668350)
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(221, 6)
        '
        'tsmiFiltroAccMovil
        '
        Me.tsmiFiltroAccMovil.Checked = True
        Me.tsmiFiltroAccMovil.CheckOnClick = True
        Me.tsmiFiltroAccMovil.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroAccMovil.Name = ResourceStringDecoder5.DecodeResource(1807871799, 1095402229, 1254668348)
        Me.tsmiFiltroAccMovil.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroAccMovil.Text = ResourceStringDecoder5.DecodeResource(1147222482, 1095402209, 1254668300)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = ResourceStringDecoder5.DecodeResource(309903454, 1095401999, 1254668350)
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(221, 6)
        '
        'tsmiFiltroActivas
        '
        Me.tsmiFiltroActivas.Checked = True
        Me.tsmiFiltroActivas.CheckOnClick = True
        Me.tsmiFiltroActivas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroActivas.Name = ResourceStringDecoder5.DecodeResource(1566049513, 1095402025, 1254668346)
        Me.tsmiFiltroActivas.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroActivas.Text = ResourceStringDecoder5.DecodeResource(1974143046, 1095402073, 1254668296)
        '
        'tsmiFiltroInactivas
        '
        Me.tsmiFiltroInactivas.CheckOnClick = True
        Me.tsmiFiltroInactivas.Name = ResourceStringDecoder5.DecodeResource(226618630, 1095402087, 1254668350)
        Me.tsmiFiltroInactivas.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroInactivas.Text = ResourceStringDecoder5.DecodeResource(554474217, 1095401875, 1254668300)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = ResourceStringDecoder5.DecodeResource(490972171, 1095401913, 1254668350)
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbExtraerAsistencias
        '
        Me.tsbExtraerAsistencias.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExtraerTerminales, Me.ToolStripSeparator6, Me.tsmiExtraerUSB})
        Me.tsbExtraerAsistencias.Image = My.Resources.application_get
        Me.tsbExtraerAsistencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExtraerAsistencias.Name = ResourceStringDecoder5.DecodeResource(2087091707, 1095401923, 1254668338)
        Me.tsbExtraerAsistencias.Size = New System.Drawing.Size(163, 24)
        Me.tsbExtraerAsistencias.Text = ResourceStringDecoder5.DecodeResource(657377355, 1095401963, 1254668336)
        '
        'tsmiExtraerTerminales
        '
        Me.tsmiExtraerTerminales.Image = My.Resources.arrow_join
        Me.tsmiExtraerTerminales.Name = ResourceStringDecoder5.DecodeResource(2077614394, 1095401789, 1254668338)
        Me.tsmiExtraerTerminales.Size = New System.Drawing.Size(244, 26)
        Me.tsmiExtraerTerminales.Text = ResourceStringDecoder5.DecodeResource(1333179550, 1095401797, 1254668336)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = ResourceStringDecoder5.DecodeResource(845516767, 1095401827, 1254668350)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(241, 6)
        '
        'tsmiExtraerUSB
        '
        Me.tsmiExtraerUSB.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsistenciasToolStripMenuItem, Me.ComedorToolStripMenuItem})
        Me.tsmiExtraerUSB.Image = My.Resources.UsbGreen
        Me.tsmiExtraerUSB.Name = ResourceStringDecoder5.DecodeResource(1986287181, 1095401607, 1254668292)
        Me.tsmiExtraerUSB.Size = New System.Drawing.Size(244, 26)
        Me.tsmiExtraerUSB.Text = ResourceStringDecoder5.DecodeResource(605520551, 1095401641, 1254668338)
        '
        'AsistenciasToolStripMenuItem
        '
        Me.AsistenciasToolStripMenuItem.Image = My.Resources.application
        Me.AsistenciasToolStripMenuItem.Name = ResourceStringDecoder5.DecodeResource(651325796, 1095401697, 1254668320)
        Me.AsistenciasToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Me.AsistenciasToolStripMenuItem.Text = ResourceStringDecoder5.DecodeResource(1489479686, 1095401503, 1254668302)
        '
        'ComedorToolStripMenuItem
        '
        Me.ComedorToolStripMenuItem.Image = My.Resources.comedor_ico
        Me.ComedorToolStripMenuItem.Name = ResourceStringDecoder5.DecodeResource(478765180, 1095401519, 1254668328)
        Me.ComedorToolStripMenuItem.Size = New System.Drawing.Size(164, 26)
        Me.ComedorToolStripMenuItem.Text = ResourceStringDecoder5.DecodeResource(1809034926, 1095401565, 1254668310)
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = ResourceStringDecoder5.DecodeResource(1698389110, 1095401595, 1254668350)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbReporte
        '
        Me.tsbReporte.Image = My.Resources.report
        Me.tsbReporte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReporte.Name = ResourceStringDecoder5.DecodeResource(610164488, 1095409559, 1254668300)
        Me.tsbReporte.Size = New System.Drawing.Size(86, 24)
        Me.tsbReporte.Tag = ResourceStringDecoder5.DecodeResource(1295563507, 1095409625, 1254668370)
        Me.tsbReporte.Text = ResourceStringDecoder5.DecodeResource(415853688, 1095409609, 1254668296)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = ResourceStringDecoder5.DecodeResource(1318778361, 1095409431, 1254668350)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = ResourceStringDecoder5.DecodeResource(2147155785, 1095409415, 1254668296)
        Me.tsbAyuda.Size = New System.Drawing.Size(75, 24)
        Me.tsbAyuda.Text = ResourceStringDecoder5.DecodeResource(2075815676, 1095409419, 1254668308)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = ResourceStringDecoder5.DecodeResource(1795644880, 1095409489, 1254668350)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.door
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = ResourceStringDecoder5.DecodeResource(1112709643, 1095409473, 1254668296)
        Me.tsbSalir.Size = New System.Drawing.Size(62, 24)
        Me.tsbSalir.Text = ResourceStringDecoder5.DecodeResource(1286869220, 1095409525, 1254668308)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 47)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = ResourceStringDecoder5.DecodeResource(144027522, 1095409529, 1254668308)
        Me.Label4.Size = New System.Drawing.Size(153, 17)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = ResourceStringDecoder5.DecodeResource(182046711, 1095409283, 1254668338)
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(397, 71)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = ResourceStringDecoder5.DecodeResource(2041049301, 1095409335, 1254668308)
        Me.Label3.Size = New System.Drawing.Size(67, 21)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = ResourceStringDecoder5.DecodeResource(1932227505, 1095409341, 1254668318)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(91, 71)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = ResourceStringDecoder5.DecodeResource(614661671, 1095409313, 1254668308)
        Me.Label2.Size = New System.Drawing.Size(307, 21)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = ResourceStringDecoder5.DecodeResource(121388017, 1095409365, 1254668308)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(23, 71)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = ResourceStringDecoder5.DecodeResource(211279336, 1095409369, 1254668308)
        Me.Label1.Size = New System.Drawing.Size(68, 21)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = ResourceStringDecoder5.DecodeResource(2137601918, 1095409357, 1254668308)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPIN
        '
        Me.txtPIN.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPIN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPIN.Location = New System.Drawing.Point(397, 92)
        Me.txtPIN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPIN.Name = ResourceStringDecoder5.DecodeResource(642836409, 1095409393, 1254668308)
        Me.txtPIN.Size = New System.Drawing.Size(65, 22)
        Me.txtPIN.TabIndex = 3
        '
        'txtNombre
        '
        Me.txtNombre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtNombre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(91, 92)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNombre.Name = ResourceStringDecoder5.DecodeResource(668568708, 1095409379, 1254668298)
        Me.txtNombre.Size = New System.Drawing.Size(305, 22)
        Me.txtNombre.TabIndex = 2
        '
        'txtCodigo
        '
        Me.txtCodigo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCodigo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Location = New System.Drawing.Point(23, 92)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCodigo.Name = ResourceStringDecoder5.DecodeResource(1195692425, 1095409181, 1254668298)
        Me.txtCodigo.Size = New System.Drawing.Size(65, 22)
        Me.txtCodigo.TabIndex = 1
        '
        'gbAsistencias
        '
        Me.gbAsistencias.Controls.Add(Me.Button3)
        Me.gbAsistencias.Controls.Add(Me.Button4)
        Me.gbAsistencias.Controls.Add(Me.Button2)
        Me.gbAsistencias.Controls.Add(Me.Button1)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias1)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias9)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias8)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias7)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias6)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias5)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias4)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias3)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias2)
        Me.gbAsistencias.Controls.Add(Me.dtpFecha5)
        Me.gbAsistencias.Controls.Add(Me.lblRetroceder)
        Me.gbAsistencias.Controls.Add(Me.lblAvanzar)
        Me.gbAsistencias.Controls.Add(Me.lblEncabezadoAsistencias)
        Me.gbAsistencias.Controls.Add(Me.lblFecha9)
        Me.gbAsistencias.Controls.Add(Me.lblDia9)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias9)
        Me.gbAsistencias.Controls.Add(Me.lblFecha8)
        Me.gbAsistencias.Controls.Add(Me.lblDia8)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias8)
        Me.gbAsistencias.Controls.Add(Me.lblFecha7)
        Me.gbAsistencias.Controls.Add(Me.lblDia7)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias7)
        Me.gbAsistencias.Controls.Add(Me.lblFecha6)
        Me.gbAsistencias.Controls.Add(Me.lblDia6)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias6)
        Me.gbAsistencias.Controls.Add(Me.lblDia5)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias5)
        Me.gbAsistencias.Controls.Add(Me.lblFecha4)
        Me.gbAsistencias.Controls.Add(Me.lblDia4)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias4)
        Me.gbAsistencias.Controls.Add(Me.lblFecha3)
        Me.gbAsistencias.Controls.Add(Me.lblDia3)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias3)
        Me.gbAsistencias.Controls.Add(Me.lblFecha2)
        Me.gbAsistencias.Controls.Add(Me.lblDia2)
        Me.gbAsistencias.Controls.Add(Me.dgvAsistencias2)
        Me.gbAsistencias.Controls.Add(Me.lblFecha1)
        Me.gbAsistencias.Controls.Add(Me.lblDia1)
        Me.gbAsistencias.Controls.Add(Me.lblAsistencias1)
        Me.gbAsistencias.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1720481303, 1095409189, 1254668336), 8.25!)
        Me.gbAsistencias.Location = New System.Drawing.Point(488, 47)
        Me.gbAsistencias.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbAsistencias.Name = ResourceStringDecoder5.DecodeResource(1466398155, 1095409247, 1254668290)
        Me.gbAsistencias.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbAsistencias.Size = New System.Drawing.Size(843, 607)
        Me.gbAsistencias.TabIndex = 40
        Me.gbAsistencias.TabStop = False
        Me.gbAsistencias.Text = ResourceStringDecoder5.DecodeResource(1260356340, 1095409243, 1254668316)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(268, 167)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button3.Name = ResourceStringDecoder5.DecodeResource(422701576, 1095409225, 1254668310)
        Me.Button3.Size = New System.Drawing.Size(28, 28)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = ResourceStringDecoder5.DecodeResource(235853136, 1095409227, 1254668314)
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(268, 132)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button4.Name = ResourceStringDecoder5.DecodeResource(1278235909, 1095409273, 1254668310)
        Me.Button4.Size = New System.Drawing.Size(28, 28)
        Me.Button4.TabIndex = 54
        Me.Button4.Text = ResourceStringDecoder5.DecodeResource(868803881, 1095409275, 1254668314)
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(268, 96)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button2.Name = ResourceStringDecoder5.DecodeResource(1000517644, 1095409257, 1254668310)
        Me.Button2.Size = New System.Drawing.Size(28, 28)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = ResourceStringDecoder5.DecodeResource(182908904, 1095409259, 1254668314)
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(268, 60)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = ResourceStringDecoder5.DecodeResource(1425655004, 1095409049, 1254668310)
        Me.Button1.Size = New System.Drawing.Size(28, 28)
        Me.Button1.TabIndex = 52
        Me.Button1.Text = ResourceStringDecoder5.DecodeResource(1697344310, 1095409051, 1254668314)
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'dgvAsistencias1
        '
        Me.dgvAsistencias1.AllowUserToAddRows = False
        Me.dgvAsistencias1.AllowUserToDeleteRows = False
        Me.dgvAsistencias1.AllowUserToResizeColumns = False
        Me.dgvAsistencias1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvAsistencias1.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(570801657, 1095409059, 1254668336), 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvAsistencias1.ColumnHeadersHeight = 17
        Me.dgvAsistencias1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAsistencias1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias1.EnableHeadersVisualStyles = False
        Me.dgvAsistencias1.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias1.Location = New System.Drawing.Point(25, 60)
        Me.dgvAsistencias1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias1.MultiSelect = False
        Me.dgvAsistencias1.Name = ResourceStringDecoder5.DecodeResource(1341096999, 1095409089, 1254668294)
        Me.dgvAsistencias1.RowHeadersVisible = False
        Me.dgvAsistencias1.RowHeadersWidth = 51
        Me.dgvAsistencias1.RowTemplate.Height = 21
        Me.dgvAsistencias1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias1.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias1.TabIndex = 51
        '
        'lblAsistencias9
        '
        Me.lblAsistencias9.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(317887749, 1095409129, 1254668336), 7.0!)
        Me.lblAsistencias9.Location = New System.Drawing.Point(584, 586)
        Me.lblAsistencias9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias9.Name = ResourceStringDecoder5.DecodeResource(1108497720, 1095408911, 1254668294)
        Me.lblAsistencias9.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias9.TabIndex = 50
        Me.lblAsistencias9.Text = ResourceStringDecoder5.DecodeResource(1930579216, 1095408929, 1254668290)
        Me.lblAsistencias9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias8
        '
        Me.lblAsistencias8.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1357165010, 1095408969, 1254668336), 7.0!)
        Me.lblAsistencias8.Location = New System.Drawing.Point(304, 586)
        Me.lblAsistencias8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias8.Name = ResourceStringDecoder5.DecodeResource(301358501, 1095409007, 1254668294)
        Me.lblAsistencias8.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias8.TabIndex = 49
        Me.lblAsistencias8.Text = ResourceStringDecoder5.DecodeResource(60638907, 1095408769, 1254668290)
        Me.lblAsistencias8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias7
        '
        Me.lblAsistencias7.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(496071411, 1095408809, 1254668336), 7.0!)
        Me.lblAsistencias7.Location = New System.Drawing.Point(25, 586)
        Me.lblAsistencias7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias7.Name = ResourceStringDecoder5.DecodeResource(1425676455, 1095408847, 1254668294)
        Me.lblAsistencias7.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias7.TabIndex = 48
        Me.lblAsistencias7.Text = ResourceStringDecoder5.DecodeResource(128759529, 1095408865, 1254668290)
        Me.lblAsistencias7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias6
        '
        Me.lblAsistencias6.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1960277998, 1095408649, 1254668336), 7.0!)
        Me.lblAsistencias6.Location = New System.Drawing.Point(584, 386)
        Me.lblAsistencias6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias6.Name = ResourceStringDecoder5.DecodeResource(1200773848, 1095408687, 1254668294)
        Me.lblAsistencias6.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias6.TabIndex = 47
        Me.lblAsistencias6.Text = ResourceStringDecoder5.DecodeResource(1078728811, 1095408705, 1254668290)
        Me.lblAsistencias6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias5
        '
        Me.lblAsistencias5.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(166727779, 1095408745, 1254668336), 7.0!)
        Me.lblAsistencias5.Location = New System.Drawing.Point(304, 386)
        Me.lblAsistencias5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias5.Name = ResourceStringDecoder5.DecodeResource(463120268, 1095408527, 1254668294)
        Me.lblAsistencias5.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias5.TabIndex = 46
        Me.lblAsistencias5.Text = ResourceStringDecoder5.DecodeResource(1715654416, 1095408545, 1254668290)
        Me.lblAsistencias5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias4
        '
        Me.lblAsistencias4.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(842706018, 1095408585, 1254668336), 7.0!)
        Me.lblAsistencias4.Location = New System.Drawing.Point(25, 386)
        Me.lblAsistencias4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias4.Name = ResourceStringDecoder5.DecodeResource(787143847, 1095408623, 1254668294)
        Me.lblAsistencias4.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias4.TabIndex = 45
        Me.lblAsistencias4.Text = ResourceStringDecoder5.DecodeResource(2076151848, 1095408385, 1254668290)
        Me.lblAsistencias4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias3
        '
        Me.lblAsistencias3.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1042250021, 1095408425, 1254668336), 7.0!)
        Me.lblAsistencias3.Location = New System.Drawing.Point(584, 194)
        Me.lblAsistencias3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias3.Name = ResourceStringDecoder5.DecodeResource(1050900557, 1095408463, 1254668294)
        Me.lblAsistencias3.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias3.TabIndex = 44
        Me.lblAsistencias3.Text = ResourceStringDecoder5.DecodeResource(1001359614, 1095408481, 1254668290)
        Me.lblAsistencias3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAsistencias2
        '
        Me.lblAsistencias2.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(2014941027, 1095408265, 1254668336), 7.0!)
        Me.lblAsistencias2.Location = New System.Drawing.Point(304, 194)
        Me.lblAsistencias2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias2.Name = ResourceStringDecoder5.DecodeResource(1717325400, 1095408303, 1254668294)
        Me.lblAsistencias2.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias2.TabIndex = 43
        Me.lblAsistencias2.Text = ResourceStringDecoder5.DecodeResource(1077849596, 1095408321, 1254668290)
        Me.lblAsistencias2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpFecha5
        '
        Me.dtpFecha5.CustomFormat = ResourceStringDecoder5.DecodeResource(1774352418, 1095408383, 1254668302)
        Me.dtpFecha5.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpFecha5.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1618800054, 1095408135, 1254668336), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFecha5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha5.Location = New System.Drawing.Point(383, 224)
        Me.dtpFecha5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFecha5.Name = ResourceStringDecoder5.DecodeResource(57382941, 1095408177, 1254668298)
        Me.dtpFecha5.Size = New System.Drawing.Size(155, 23)
        Me.dtpFecha5.TabIndex = 7
        Me.dtpFecha5.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'lblRetroceder
        '
        Me.lblRetroceder.AutoSize = True
        Me.lblRetroceder.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblRetroceder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRetroceder.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(423561176, 1095408217, 1254668336), 12.0!, System.Drawing.FontStyle.Underline)
        Me.lblRetroceder.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblRetroceder.Location = New System.Drawing.Point(0, 0)
        Me.lblRetroceder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRetroceder.Name = ResourceStringDecoder5.DecodeResource(1072500832, 1095408243, 1254668290)
        Me.lblRetroceder.Size = New System.Drawing.Size(136, 25)
        Me.lblRetroceder.TabIndex = 5
        Me.lblRetroceder.Text = ResourceStringDecoder5.DecodeResource(1242822412, 1095408021, 1254668290)
        Me.lblRetroceder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAvanzar
        '
        Me.lblAvanzar.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblAvanzar.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblAvanzar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAvanzar.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1098851067, 1095408061, 1254668336), 12.0!, System.Drawing.FontStyle.Underline)
        Me.lblAvanzar.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblAvanzar.Location = New System.Drawing.Point(715, 0)
        Me.lblAvanzar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAvanzar.Name = ResourceStringDecoder5.DecodeResource(1343990898, 1095408041, 1254668300)
        Me.lblAvanzar.Size = New System.Drawing.Size(128, 25)
        Me.lblAvanzar.TabIndex = 6
        Me.lblAvanzar.Text = ResourceStringDecoder5.DecodeResource(1262060106, 1095408069, 1254668300)
        Me.lblAvanzar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEncabezadoAsistencias
        '
        Me.lblEncabezadoAsistencias.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEncabezadoAsistencias.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(59485985, 1095408109, 1254668336), 12.0!)
        Me.lblEncabezadoAsistencias.Location = New System.Drawing.Point(0, 0)
        Me.lblEncabezadoAsistencias.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEncabezadoAsistencias.Name = ResourceStringDecoder5.DecodeResource(248675670, 1095407933, 1254668328)
        Me.lblEncabezadoAsistencias.Size = New System.Drawing.Size(843, 28)
        Me.lblEncabezadoAsistencias.TabIndex = 41
        Me.lblEncabezadoAsistencias.Text = ResourceStringDecoder5.DecodeResource(185688864, 1095407915, 1254668302)
        Me.lblEncabezadoAsistencias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFecha9
        '
        Me.lblFecha9.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(961217099, 1095407965, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha9.Location = New System.Drawing.Point(667, 430)
        Me.lblFecha9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha9.Name = ResourceStringDecoder5.DecodeResource(997086375, 1095407951, 1254668298)
        Me.lblFecha9.Size = New System.Drawing.Size(152, 16)
        Me.lblFecha9.TabIndex = 26
        Me.lblFecha9.Text = ResourceStringDecoder5.DecodeResource(2067099071, 1095407981, 1254668294)
        Me.lblFecha9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia9
        '
        Me.lblDia9.AutoSize = True
        Me.lblDia9.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1682160374, 1095407767, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia9.Location = New System.Drawing.Point(580, 430)
        Me.lblDia9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia9.Name = ResourceStringDecoder5.DecodeResource(1718133497, 1095407749, 1254668310)
        Me.lblDia9.Size = New System.Drawing.Size(70, 16)
        Me.lblDia9.TabIndex = 25
        Me.lblDia9.Text = ResourceStringDecoder5.DecodeResource(50332816, 1095407799, 1254668298)
        '
        'dgvAsistencias9
        '
        Me.dgvAsistencias9.AllowUserToAddRows = False
        Me.dgvAsistencias9.AllowUserToDeleteRows = False
        Me.dgvAsistencias9.AllowUserToResizeColumns = False
        Me.dgvAsistencias9.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias9.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAsistencias9.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias9.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias9.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1589271395, 1095407839, 1254668336), 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias9.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAsistencias9.ColumnHeadersHeight = 17
        Me.dgvAsistencias9.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1037508156, 1095407847, 1254668336), 8.25!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias9.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvAsistencias9.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias9.EnableHeadersVisualStyles = False
        Me.dgvAsistencias9.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias9.Location = New System.Drawing.Point(584, 452)
        Me.dgvAsistencias9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias9.MultiSelect = False
        Me.dgvAsistencias9.Name = ResourceStringDecoder5.DecodeResource(187337433, 1095407621, 1254668294)
        Me.dgvAsistencias9.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias9.RowHeadersVisible = False
        Me.dgvAsistencias9.RowHeadersWidth = 17
        Me.dgvAsistencias9.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias9.RowTemplate.Height = 21
        Me.dgvAsistencias9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias9.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias9.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias9.TabIndex = 16
        '
        'lblFecha8
        '
        Me.lblFecha8.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(48728131, 1095407631, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha8.Location = New System.Drawing.Point(387, 430)
        Me.lblFecha8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha8.Name = ResourceStringDecoder5.DecodeResource(1855921406, 1095407673, 1254668298)
        Me.lblFecha8.Size = New System.Drawing.Size(152, 16)
        Me.lblFecha8.TabIndex = 23
        Me.lblFecha8.Text = ResourceStringDecoder5.DecodeResource(1334807306, 1095407711, 1254668294)
        Me.lblFecha8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia8
        '
        Me.lblDia8.AutoSize = True
        Me.lblDia8.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1293174553, 1095407681, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia8.Location = New System.Drawing.Point(300, 430)
        Me.lblDia8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia8.Name = ResourceStringDecoder5.DecodeResource(2075946628, 1095407735, 1254668310)
        Me.lblDia8.Size = New System.Drawing.Size(70, 16)
        Me.lblDia8.TabIndex = 22
        Me.lblDia8.Text = ResourceStringDecoder5.DecodeResource(1424359692, 1095407713, 1254668298)
        '
        'dgvAsistencias8
        '
        Me.dgvAsistencias8.AllowUserToAddRows = False
        Me.dgvAsistencias8.AllowUserToDeleteRows = False
        Me.dgvAsistencias8.AllowUserToResizeColumns = False
        Me.dgvAsistencias8.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias8.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvAsistencias8.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias8.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias8.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(373640608, 1095407497, 1254668336), 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvAsistencias8.ColumnHeadersHeight = 17
        Me.dgvAsistencias8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(894664081, 1095407569, 1254668336), 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias8.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvAsistencias8.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias8.EnableHeadersVisualStyles = False
        Me.dgvAsistencias8.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias8.Location = New System.Drawing.Point(304, 452)
        Me.dgvAsistencias8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias8.MultiSelect = False
        Me.dgvAsistencias8.Name = ResourceStringDecoder5.DecodeResource(1834195547, 1095407607, 1254668294)
        Me.dgvAsistencias8.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias8.RowHeadersVisible = False
        Me.dgvAsistencias8.RowHeadersWidth = 17
        Me.dgvAsistencias8.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias8.RowTemplate.Height = 21
        Me.dgvAsistencias8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias8.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias8.TabIndex = 15
        '
        'lblFecha7
        '
        Me.lblFecha7.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1401391472, 1095407609, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha7.Location = New System.Drawing.Point(116, 430)
        Me.lblFecha7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha7.Name = ResourceStringDecoder5.DecodeResource(565226563, 1095407595, 1254668298)
        Me.lblFecha7.Size = New System.Drawing.Size(144, 16)
        Me.lblFecha7.TabIndex = 20
        Me.lblFecha7.Text = ResourceStringDecoder5.DecodeResource(1293357680, 1095407369, 1254668294)
        Me.lblFecha7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia7
        '
        Me.lblDia7.AutoSize = True
        Me.lblDia7.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(742995316, 1095407411, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia7.Location = New System.Drawing.Point(21, 430)
        Me.lblDia7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia7.Name = ResourceStringDecoder5.DecodeResource(208052322, 1095407393, 1254668310)
        Me.lblDia7.Size = New System.Drawing.Size(70, 16)
        Me.lblDia7.TabIndex = 19
        Me.lblDia7.Text = ResourceStringDecoder5.DecodeResource(220161357, 1095407443, 1254668298)
        '
        'dgvAsistencias7
        '
        Me.dgvAsistencias7.AllowUserToAddRows = False
        Me.dgvAsistencias7.AllowUserToDeleteRows = False
        Me.dgvAsistencias7.AllowUserToResizeColumns = False
        Me.dgvAsistencias7.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvAsistencias7.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias7.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias7.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1741465497, 1095407483, 1254668336), 8.25!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvAsistencias7.ColumnHeadersHeight = 17
        Me.dgvAsistencias7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(65960901, 1095407235, 1254668336), 8.25!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias7.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvAsistencias7.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias7.EnableHeadersVisualStyles = False
        Me.dgvAsistencias7.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias7.Location = New System.Drawing.Point(25, 452)
        Me.dgvAsistencias7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias7.MultiSelect = False
        Me.dgvAsistencias7.Name = ResourceStringDecoder5.DecodeResource(1475279663, 1095407265, 1254668294)
        Me.dgvAsistencias7.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias7.RowHeadersVisible = False
        Me.dgvAsistencias7.RowHeadersWidth = 17
        Me.dgvAsistencias7.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias7.RowTemplate.Height = 21
        Me.dgvAsistencias7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias7.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias7.TabIndex = 14
        '
        'lblFecha6
        '
        Me.lblFecha6.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1719317604, 1095407275, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha6.Location = New System.Drawing.Point(667, 230)
        Me.lblFecha6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha6.Name = ResourceStringDecoder5.DecodeResource(848963635, 1095407301, 1254668298)
        Me.lblFecha6.Size = New System.Drawing.Size(152, 16)
        Me.lblFecha6.TabIndex = 17
        Me.lblFecha6.Text = ResourceStringDecoder5.DecodeResource(1386777481, 1095407355, 1254668294)
        Me.lblFecha6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia6
        '
        Me.lblDia6.AutoSize = True
        Me.lblDia6.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1128287942, 1095407341, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia6.Location = New System.Drawing.Point(580, 230)
        Me.lblDia6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia6.Name = ResourceStringDecoder5.DecodeResource(2019806025, 1095407123, 1254668310)
        Me.lblDia6.Size = New System.Drawing.Size(70, 16)
        Me.lblDia6.TabIndex = 16
        Me.lblDia6.Text = ResourceStringDecoder5.DecodeResource(1798739118, 1095407117, 1254668298)
        '
        'dgvAsistencias6
        '
        Me.dgvAsistencias6.AllowUserToAddRows = False
        Me.dgvAsistencias6.AllowUserToDeleteRows = False
        Me.dgvAsistencias6.AllowUserToResizeColumns = False
        Me.dgvAsistencias6.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvAsistencias6.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias6.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias6.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle13.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(860547074, 1095407189, 1254668336), 8.25!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias6.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvAsistencias6.ColumnHeadersHeight = 17
        Me.dgvAsistencias6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(768307487, 1095407229, 1254668336), 8.25!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias6.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgvAsistencias6.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias6.EnableHeadersVisualStyles = False
        Me.dgvAsistencias6.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias6.Location = New System.Drawing.Point(584, 252)
        Me.dgvAsistencias6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias6.MultiSelect = False
        Me.dgvAsistencias6.Name = ResourceStringDecoder5.DecodeResource(66894812, 1095406995, 1254668294)
        Me.dgvAsistencias6.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias6.RowHeadersVisible = False
        Me.dgvAsistencias6.RowHeadersWidth = 17
        Me.dgvAsistencias6.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias6.RowTemplate.Height = 21
        Me.dgvAsistencias6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias6.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias6.TabIndex = 13
        '
        'lblDia5
        '
        Me.lblDia5.AutoSize = True
        Me.lblDia5.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(303086561, 1095406981, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia5.Location = New System.Drawing.Point(300, 230)
        Me.lblDia5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia5.Name = ResourceStringDecoder5.DecodeResource(1935544494, 1095406987, 1254668310)
        Me.lblDia5.Size = New System.Drawing.Size(70, 16)
        Me.lblDia5.TabIndex = 13
        Me.lblDia5.Text = ResourceStringDecoder5.DecodeResource(736278705, 1095407013, 1254668298)
        '
        'dgvAsistencias5
        '
        Me.dgvAsistencias5.AllowUserToAddRows = False
        Me.dgvAsistencias5.AllowUserToDeleteRows = False
        Me.dgvAsistencias5.AllowUserToResizeColumns = False
        Me.dgvAsistencias5.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.dgvAsistencias5.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias5.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias5.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle16.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(256113735, 1095407053, 1254668336), 8.25!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias5.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dgvAsistencias5.ColumnHeadersHeight = 17
        Me.dgvAsistencias5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(431919583, 1095406869, 1254668336), 8.25!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias5.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgvAsistencias5.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias5.EnableHeadersVisualStyles = False
        Me.dgvAsistencias5.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias5.Location = New System.Drawing.Point(304, 252)
        Me.dgvAsistencias5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias5.MultiSelect = False
        Me.dgvAsistencias5.Name = ResourceStringDecoder5.DecodeResource(860292769, 1095406859, 1254668294)
        Me.dgvAsistencias5.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias5.RowHeadersVisible = False
        Me.dgvAsistencias5.RowHeadersWidth = 17
        Me.dgvAsistencias5.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias5.RowTemplate.Height = 21
        Me.dgvAsistencias5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias5.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias5.TabIndex = 12
        '
        'lblFecha4
        '
        Me.lblFecha4.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1821654360, 1095406909, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha4.Location = New System.Drawing.Point(112, 230)
        Me.lblFecha4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha4.Name = ResourceStringDecoder5.DecodeResource(1985300156, 1095406895, 1254668298)
        Me.lblFecha4.Size = New System.Drawing.Size(148, 16)
        Me.lblFecha4.TabIndex = 11
        Me.lblFecha4.Text = ResourceStringDecoder5.DecodeResource(1836035307, 1095406925, 1254668294)
        Me.lblFecha4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia4
        '
        Me.lblDia4.AutoSize = True
        Me.lblDia4.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1799677326, 1095406967, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia4.Location = New System.Drawing.Point(21, 230)
        Me.lblDia4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia4.Name = ResourceStringDecoder5.DecodeResource(490284469, 1095406949, 1254668310)
        Me.lblDia4.Size = New System.Drawing.Size(70, 16)
        Me.lblDia4.TabIndex = 10
        Me.lblDia4.Text = ResourceStringDecoder5.DecodeResource(401584568, 1095406743, 1254668298)
        '
        'dgvAsistencias4
        '
        Me.dgvAsistencias4.AllowUserToAddRows = False
        Me.dgvAsistencias4.AllowUserToDeleteRows = False
        Me.dgvAsistencias4.AllowUserToResizeColumns = False
        Me.dgvAsistencias4.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.dgvAsistencias4.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias4.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias4.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle19.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(813351321, 1095406783, 1254668336), 8.25!)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.dgvAsistencias4.ColumnHeadersHeight = 17
        Me.dgvAsistencias4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1944432902, 1095406791, 1254668336), 8.25!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias4.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgvAsistencias4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias4.EnableHeadersVisualStyles = False
        Me.dgvAsistencias4.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias4.Location = New System.Drawing.Point(25, 252)
        Me.dgvAsistencias4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias4.MultiSelect = False
        Me.dgvAsistencias4.Name = ResourceStringDecoder5.DecodeResource(584094228, 1095406821, 1254668294)
        Me.dgvAsistencias4.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias4.RowHeadersVisible = False
        Me.dgvAsistencias4.RowHeadersWidth = 17
        Me.dgvAsistencias4.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias4.RowTemplate.Height = 21
        Me.dgvAsistencias4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias4.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias4.TabIndex = 11
        '
        'lblFecha3
        '
        Me.lblFecha3.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(242071353, 1095406831, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha3.Location = New System.Drawing.Point(663, 38)
        Me.lblFecha3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha3.Name = ResourceStringDecoder5.DecodeResource(2082200706, 1095406617, 1254668298)
        Me.lblFecha3.Size = New System.Drawing.Size(156, 16)
        Me.lblFecha3.TabIndex = 8
        Me.lblFecha3.Text = ResourceStringDecoder5.DecodeResource(2046078956, 1095406655, 1254668294)
        Me.lblFecha3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia3
        '
        Me.lblDia3.AutoSize = True
        Me.lblDia3.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1045410138, 1095406625, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia3.Location = New System.Drawing.Point(580, 38)
        Me.lblDia3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia3.Name = ResourceStringDecoder5.DecodeResource(1730337138, 1095406679, 1254668310)
        Me.lblDia3.Size = New System.Drawing.Size(70, 16)
        Me.lblDia3.TabIndex = 7
        Me.lblDia3.Text = ResourceStringDecoder5.DecodeResource(1065265771, 1095406657, 1254668298)
        '
        'dgvAsistencias3
        '
        Me.dgvAsistencias3.AllowUserToAddRows = False
        Me.dgvAsistencias3.AllowUserToDeleteRows = False
        Me.dgvAsistencias3.AllowUserToResizeColumns = False
        Me.dgvAsistencias3.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.dgvAsistencias3.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias3.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle22.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(221922185, 1095406697, 1254668336), 8.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.dgvAsistencias3.ColumnHeadersHeight = 17
        Me.dgvAsistencias3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1468952973, 1095406513, 1254668336), 8.25!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias3.DefaultCellStyle = DataGridViewCellStyle23
        Me.dgvAsistencias3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias3.EnableHeadersVisualStyles = False
        Me.dgvAsistencias3.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias3.Location = New System.Drawing.Point(584, 60)
        Me.dgvAsistencias3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias3.MultiSelect = False
        Me.dgvAsistencias3.Name = ResourceStringDecoder5.DecodeResource(310346115, 1095406551, 1254668294)
        Me.dgvAsistencias3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias3.RowHeadersVisible = False
        Me.dgvAsistencias3.RowHeadersWidth = 17
        Me.dgvAsistencias3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias3.RowTemplate.Height = 21
        Me.dgvAsistencias3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias3.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias3.TabIndex = 10
        '
        'lblFecha2
        '
        Me.lblFecha2.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(309354191, 1095406553, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha2.Location = New System.Drawing.Point(383, 38)
        Me.lblFecha2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha2.Name = ResourceStringDecoder5.DecodeResource(2017761066, 1095406539, 1254668298)
        Me.lblFecha2.Size = New System.Drawing.Size(156, 16)
        Me.lblFecha2.TabIndex = 5
        Me.lblFecha2.Text = ResourceStringDecoder5.DecodeResource(1896545013, 1095406569, 1254668294)
        Me.lblFecha2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia2
        '
        Me.lblDia2.AutoSize = True
        Me.lblDia2.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(2010341897, 1095406355, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia2.Location = New System.Drawing.Point(300, 38)
        Me.lblDia2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia2.Name = ResourceStringDecoder5.DecodeResource(2032710935, 1095406337, 1254668310)
        Me.lblDia2.Size = New System.Drawing.Size(70, 16)
        Me.lblDia2.TabIndex = 4
        Me.lblDia2.Text = ResourceStringDecoder5.DecodeResource(1545299954, 1095406387, 1254668298)
        '
        'dgvAsistencias2
        '
        Me.dgvAsistencias2.AllowUserToAddRows = False
        Me.dgvAsistencias2.AllowUserToDeleteRows = False
        Me.dgvAsistencias2.AllowUserToResizeColumns = False
        Me.dgvAsistencias2.AllowUserToResizeRows = False
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Lavender
        Me.dgvAsistencias2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle24
        Me.dgvAsistencias2.BackgroundColor = System.Drawing.Color.White
        Me.dgvAsistencias2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAsistencias2.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAsistencias2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle25.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(987810465, 1095406427, 1254668336), 8.25!)
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvAsistencias2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dgvAsistencias2.ColumnHeadersHeight = 17
        Me.dgvAsistencias2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1780598438, 1095406435, 1254668336), 8.25!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAsistencias2.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgvAsistencias2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvAsistencias2.EnableHeadersVisualStyles = False
        Me.dgvAsistencias2.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvAsistencias2.Location = New System.Drawing.Point(304, 60)
        Me.dgvAsistencias2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvAsistencias2.MultiSelect = False
        Me.dgvAsistencias2.Name = ResourceStringDecoder5.DecodeResource(330857045, 1095406209, 1254668294)
        Me.dgvAsistencias2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAsistencias2.RowHeadersVisible = False
        Me.dgvAsistencias2.RowHeadersWidth = 17
        Me.dgvAsistencias2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAsistencias2.RowTemplate.Height = 21
        Me.dgvAsistencias2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvAsistencias2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAsistencias2.Size = New System.Drawing.Size(235, 130)
        Me.dgvAsistencias2.TabIndex = 9
        '
        'lblFecha1
        '
        Me.lblFecha1.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(88911038, 1095406219, 1254668306), 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblFecha1.Location = New System.Drawing.Point(108, 38)
        Me.lblFecha1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFecha1.Name = ResourceStringDecoder5.DecodeResource(174020831, 1095406245, 1254668298)
        Me.lblFecha1.Size = New System.Drawing.Size(152, 16)
        Me.lblFecha1.TabIndex = 2
        Me.lblFecha1.Text = ResourceStringDecoder5.DecodeResource(1477948829, 1095406299, 1254668294)
        Me.lblFecha1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDia1
        '
        Me.lblDia1.AutoSize = True
        Me.lblDia1.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(2074998636, 1095406285, 1254668306), 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblDia1.Location = New System.Drawing.Point(21, 38)
        Me.lblDia1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDia1.Name = ResourceStringDecoder5.DecodeResource(1334772715, 1095406323, 1254668310)
        Me.lblDia1.Size = New System.Drawing.Size(70, 16)
        Me.lblDia1.TabIndex = 1
        Me.lblDia1.Text = ResourceStringDecoder5.DecodeResource(463058520, 1095406317, 1254668298)
        '
        'lblAsistencias1
        '
        Me.lblAsistencias1.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(192113059, 1095406133, 1254668336), 7.0!)
        Me.lblAsistencias1.Location = New System.Drawing.Point(25, 194)
        Me.lblAsistencias1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAsistencias1.Name = ResourceStringDecoder5.DecodeResource(329230559, 1095406123, 1254668294)
        Me.lblAsistencias1.Size = New System.Drawing.Size(235, 16)
        Me.lblAsistencias1.TabIndex = 42
        Me.lblAsistencias1.Text = ResourceStringDecoder5.DecodeResource(1274130661, 1095406157, 1254668290)
        Me.lblAsistencias1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmsAsistencias
        '
        Me.cmsAsistencias.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsAsistencias.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem, Me.ModificarToolStripMenuItem, Me.InactivarToolStripMenuItem})
        Me.cmsAsistencias.Name = ResourceStringDecoder5.DecodeResource(438633198, 1095406177, 1254668292)
        Me.cmsAsistencias.Size = New System.Drawing.Size(178, 82)
        '
        'NuevoToolStripMenuItem
        '
        Me.NuevoToolStripMenuItem.Image = My.Resources.book_add
        Me.NuevoToolStripMenuItem.Name = ResourceStringDecoder5.DecodeResource(1064268607, 1095406005, 1254668340)
        Me.NuevoToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.NuevoToolStripMenuItem.Size = New System.Drawing.Size(177, 26)
        Me.NuevoToolStripMenuItem.Text = ResourceStringDecoder5.DecodeResource(377071472, 1095406009, 1254668308)
        '
        'ModificarToolStripMenuItem
        '
        Me.ModificarToolStripMenuItem.Image = My.Resources.book_edit
        Me.ModificarToolStripMenuItem.Name = ResourceStringDecoder5.DecodeResource(1785920518, 1095406069, 1254668332)
        Me.ModificarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.ModificarToolStripMenuItem.Size = New System.Drawing.Size(177, 26)
        Me.ModificarToolStripMenuItem.Text = ResourceStringDecoder5.DecodeResource(1590944167, 1095406049, 1254668300)
        '
        'InactivarToolStripMenuItem
        '
        Me.InactivarToolStripMenuItem.Image = My.Resources.book_delete
        Me.InactivarToolStripMenuItem.Name = ResourceStringDecoder5.DecodeResource(598821137, 1095405885, 1254668332)
        Me.InactivarToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.InactivarToolStripMenuItem.Size = New System.Drawing.Size(177, 26)
        Me.InactivarToolStripMenuItem.Text = ResourceStringDecoder5.DecodeResource(1248351147, 1095405865, 1254668300)
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AccessibleDescription = ResourceStringDecoder5.DecodeResource(1016945094, 1095405891, 1254668290)
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToOrderColumns = True
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.dgvEmpleados.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgvEmpleados.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle28.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1416271188, 1095405931, 1254668336), 8.25!)
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEmpleados.ColumnHeadersVisible = False
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(638256504, 1095405747, 1254668336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.DefaultCellStyle = DataGridViewCellStyle29
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(23, 124)
        Me.dgvEmpleados.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = ResourceStringDecoder5.DecodeResource(496506065, 1095405739, 1254668288)
        Me.dgvEmpleados.ReadOnly = True
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle30.Font = New System.Drawing.Font(ResourceStringDecoder5.DecodeResource(1100419420, 1095405811, 1254668336), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.ShowCellToolTips = False
        Me.dgvEmpleados.Size = New System.Drawing.Size(441, 529)
        Me.dgvEmpleados.StandardTab = True
        Me.dgvEmpleados.TabIndex = 4
        '
        'ttEmpleados
        '
        Me.ttEmpleados.IsBalloon = True
        Me.ttEmpleados.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttEmpleados.ToolTipTitle = ResourceStringDecoder5.DecodeResource(157123170, 1095405589, 1254668290)
        '
        'tsmiFiltroWhatsApp
        '
        Me.tsmiFiltroWhatsApp.Checked = True
        Me.tsmiFiltroWhatsApp.CheckOnClick = True
        Me.tsmiFiltroWhatsApp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiFiltroWhatsApp.Name = ResourceStringDecoder5.DecodeResource(474201768, 1095405617, 1254668348)
        Me.tsmiFiltroWhatsApp.Size = New System.Drawing.Size(224, 26)
        Me.tsmiFiltroWhatsApp.Text = ResourceStringDecoder5.DecodeResource(1262641236, 1095405601, 1254668296)
        '
        'FrmAsistencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1355, 704)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.gbAsistencias)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPIN)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = ResourceStringDecoder5.DecodeResource(666683958, 1095405637, 1254668292)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ResourceStringDecoder5.DecodeResource(1593793114, 1095405675, 1254668342)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.gbAsistencias.ResumeLayout(False)
        Me.gbAsistencias.PerformLayout()
        CType(Me.dgvAsistencias1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAsistencias2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsAsistencias.ResumeLayout(False)
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace
