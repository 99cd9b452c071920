Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVisorDeConsultas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVisorDeConsultas))
        Me.StatusConsultaComun = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslSeleccionar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslSeparacionSeleccionar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslAyudaAlContexto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.txtCriterio = New System.Windows.Forms.TextBox()
        Me.txtCampo = New System.Windows.Forms.TextBox()
        Me.cmbOperador = New System.Windows.Forms.ComboBox()
        Me.LblRetornaId = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnImagenConsulta = New System.Windows.Forms.Button()
        Me.chkBusquedaIncremental = New System.Windows.Forms.CheckBox()
        Me.LblAdicionarFiltro = New System.Windows.Forms.Label()
        Me.LblTipoDeDatoDelCampo = New System.Windows.Forms.Label()
        Me.LblCadenaDeFiltros = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStripConsultaComun = New System.Windows.Forms.ToolStrip()
        Me.tsbAgregarFiltro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparatorAumentar = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.dgvConsulta = New System.Windows.Forms.DataGridView()
        Me.lvwFiltros = New System.Windows.Forms.ListView()
        Me.colAplica = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFiltroUsuario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colOperadorYOusuario = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colFiltroSistema = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colOperadorYOsistema = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.StatusConsultaComun.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStripConsultaComun.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvConsulta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusConsultaComun
        '
        Me.StatusConsultaComun.AutoSize = False
        Me.StatusConsultaComun.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusConsultaComun.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.StatusConsultaComun.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusConsultaComun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.tsslSeleccionar, Me.tsslSeparacionSeleccionar, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel4, Me.tsslAyudaAlContexto})
        Me.StatusConsultaComun.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusConsultaComun.Location = New System.Drawing.Point(0, 625)
        Me.StatusConsultaComun.Name = "StatusConsultaComun"
        Me.StatusConsultaComun.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusConsultaComun.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusConsultaComun.Size = New System.Drawing.Size(1488, 25)
        Me.StatusConsultaComun.SizingGrip = False
        Me.StatusConsultaComun.TabIndex = 144
        Me.StatusConsultaComun.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 18)
        Me.ToolStripStatusLabel1.Text = "Registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 18)
        Me.tsslNumeroDeRegistros.Text = "..."
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(14, 18)
        Me.ToolStripStatusLabel3.Text = "..."
        '
        'tsslSeleccionar
        '
        Me.tsslSeleccionar.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.tsslSeleccionar.Name = "tsslSeleccionar"
        Me.tsslSeleccionar.Size = New System.Drawing.Size(212, 18)
        Me.tsslSeleccionar.Text = "[ENTER] para seleccionar un registro. |"
        '
        'tsslSeparacionSeleccionar
        '
        Me.tsslSeparacionSeleccionar.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.tsslSeparacionSeleccionar.Name = "tsslSeparacionSeleccionar"
        Me.tsslSeparacionSeleccionar.Size = New System.Drawing.Size(14, 18)
        Me.tsslSeparacionSeleccionar.Text = "..."
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(125, 18)
        Me.ToolStripStatusLabel6.Text = "Ayuda al Contexto:"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(14, 18)
        Me.ToolStripStatusLabel4.Text = "..."
        '
        'tsslAyudaAlContexto
        '
        Me.tsslAyudaAlContexto.Font = New System.Drawing.Font("Montserrat", 9.0!)
        Me.tsslAyudaAlContexto.Name = "tsslAyudaAlContexto"
        Me.tsslAyudaAlContexto.Size = New System.Drawing.Size(771, 18)
        Me.tsslAyudaAlContexto.Text = "ESC Deshabilita Cualquier Filtro." & Global.Microsoft.VisualBasic.ChrW(9) & "F11 Agrandar Imagen" & Global.Microsoft.VisualBasic.ChrW(9) & "F7 Activar/Desactivar la Búsq" &
    "ueda Incremental"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCriterio)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtCampo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cmbOperador)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblRetornaId)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.chkBusquedaIncremental)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblAdicionarFiltro)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblTipoDeDatoDelCampo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LblCadenaDeFiltros)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStripConsultaComun)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1488, 625)
        Me.SplitContainer1.SplitterDistance = 89
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 145
        Me.SplitContainer1.TabStop = False
        '
        'txtCriterio
        '
        Me.txtCriterio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCriterio.Location = New System.Drawing.Point(421, 66)
        Me.txtCriterio.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCriterio.MaxLength = 30
        Me.txtCriterio.Multiline = True
        Me.txtCriterio.Name = "txtCriterio"
        Me.txtCriterio.Size = New System.Drawing.Size(368, 25)
        Me.txtCriterio.TabIndex = 3
        '
        'txtCampo
        '
        Me.txtCampo.BackColor = System.Drawing.SystemColors.Window
        Me.txtCampo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCampo.Location = New System.Drawing.Point(27, 66)
        Me.txtCampo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCampo.Multiline = True
        Me.txtCampo.Name = "txtCampo"
        Me.txtCampo.ReadOnly = True
        Me.txtCampo.Size = New System.Drawing.Size(248, 25)
        Me.txtCampo.TabIndex = 1
        '
        'cmbOperador
        '
        Me.cmbOperador.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperador.FormattingEnabled = True
        Me.cmbOperador.Location = New System.Drawing.Point(276, 66)
        Me.cmbOperador.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOperador.Name = "cmbOperador"
        Me.cmbOperador.Size = New System.Drawing.Size(144, 24)
        Me.cmbOperador.TabIndex = 2
        '
        'LblRetornaId
        '
        Me.LblRetornaId.AutoSize = True
        Me.LblRetornaId.Location = New System.Drawing.Point(459, 31)
        Me.LblRetornaId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblRetornaId.Name = "LblRetornaId"
        Me.LblRetornaId.Size = New System.Drawing.Size(51, 17)
        Me.LblRetornaId.TabIndex = 155
        Me.LblRetornaId.Text = "Label3"
        Me.LblRetornaId.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnImagenConsulta)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(1397, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(91, 62)
        Me.Panel1.TabIndex = 154
        Me.Panel1.Visible = False
        '
        'btnImagenConsulta
        '
        Me.btnImagenConsulta.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImagenConsulta.BackgroundImage = My.Resources.Resources.InterrogacionAzul
        Me.btnImagenConsulta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImagenConsulta.Enabled = False
        Me.btnImagenConsulta.Location = New System.Drawing.Point(13, -1)
        Me.btnImagenConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImagenConsulta.Name = "btnImagenConsulta"
        Me.btnImagenConsulta.Size = New System.Drawing.Size(76, 81)
        Me.btnImagenConsulta.TabIndex = 147
        Me.btnImagenConsulta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImagenConsulta.UseVisualStyleBackColor = False
        Me.btnImagenConsulta.Visible = False
        '
        'chkBusquedaIncremental
        '
        Me.chkBusquedaIncremental.AutoSize = True
        Me.chkBusquedaIncremental.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkBusquedaIncremental.Checked = True
        Me.chkBusquedaIncremental.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBusquedaIncremental.Location = New System.Drawing.Point(588, 46)
        Me.chkBusquedaIncremental.Margin = New System.Windows.Forms.Padding(4)
        Me.chkBusquedaIncremental.Name = "chkBusquedaIncremental"
        Me.chkBusquedaIncremental.Size = New System.Drawing.Size(200, 21)
        Me.chkBusquedaIncremental.TabIndex = 0
        Me.chkBusquedaIncremental.Text = "Búsqueda Incremental"
        Me.chkBusquedaIncremental.UseVisualStyleBackColor = True
        '
        'LblAdicionarFiltro
        '
        Me.LblAdicionarFiltro.BackColor = System.Drawing.Color.Transparent
        Me.LblAdicionarFiltro.Image = My.Resources.Resources.SumaVerde
        Me.LblAdicionarFiltro.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblAdicionarFiltro.Location = New System.Drawing.Point(-1, 65)
        Me.LblAdicionarFiltro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblAdicionarFiltro.Name = "LblAdicionarFiltro"
        Me.LblAdicionarFiltro.Size = New System.Drawing.Size(29, 26)
        Me.LblAdicionarFiltro.TabIndex = 153
        Me.LblAdicionarFiltro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblAdicionarFiltro.Visible = False
        '
        'LblTipoDeDatoDelCampo
        '
        Me.LblTipoDeDatoDelCampo.AutoSize = True
        Me.LblTipoDeDatoDelCampo.Location = New System.Drawing.Point(177, 47)
        Me.LblTipoDeDatoDelCampo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblTipoDeDatoDelCampo.Name = "LblTipoDeDatoDelCampo"
        Me.LblTipoDeDatoDelCampo.Size = New System.Drawing.Size(84, 17)
        Me.LblTipoDeDatoDelCampo.TabIndex = 152
        Me.LblTipoDeDatoDelCampo.Text = "Tipo de Dato"
        Me.LblTipoDeDatoDelCampo.Visible = False
        '
        'LblCadenaDeFiltros
        '
        Me.LblCadenaDeFiltros.AutoSize = True
        Me.LblCadenaDeFiltros.Location = New System.Drawing.Point(459, 47)
        Me.LblCadenaDeFiltros.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCadenaDeFiltros.Name = "LblCadenaDeFiltros"
        Me.LblCadenaDeFiltros.Size = New System.Drawing.Size(83, 17)
        Me.LblCadenaDeFiltros.TabIndex = 151
        Me.LblCadenaDeFiltros.Text = "Adicionar Filtro"
        Me.LblCadenaDeFiltros.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(419, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 17)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(272, 47)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 17)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Operador"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 47)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 17)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Campo a Filtrar"
        '
        'ToolStripConsultaComun
        '
        Me.ToolStripConsultaComun.AllowMerge = False
        Me.ToolStripConsultaComun.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripConsultaComun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripConsultaComun.CanOverflow = False
        Me.ToolStripConsultaComun.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripConsultaComun.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripConsultaComun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAgregarFiltro, Me.ToolStripSeparator3, Me.tsbAyuda, Me.tsbSalir, Me.tsbAumentar, Me.tsSeparatorAumentar, Me.ToolStripSeparator1})
        Me.ToolStripConsultaComun.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripConsultaComun.Name = "ToolStripConsultaComun"
        Me.ToolStripConsultaComun.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripConsultaComun.Size = New System.Drawing.Size(1488, 27)
        Me.ToolStripConsultaComun.Stretch = True
        Me.ToolStripConsultaComun.TabIndex = 0
        '
        'tsbAgregarFiltro
        '
        Me.tsbAgregarFiltro.Image = My.Resources.Resources.SumaVerde
        Me.tsbAgregarFiltro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAgregarFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregarFiltro.Name = "tsbAgregarFiltro"
        Me.tsbAgregarFiltro.Size = New System.Drawing.Size(119, 24)
        Me.tsbAgregarFiltro.Text = "Adicionar Filtro"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(29, 24)
        Me.tsbAumentar.Visible = False
        '
        'tsSeparatorAumentar
        '
        Me.tsSeparatorAumentar.Name = "tsSeparatorAumentar"
        Me.tsSeparatorAumentar.Size = New System.Drawing.Size(6, 27)
        Me.tsSeparatorAumentar.Visible = False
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        Me.ToolStripSeparator1.Visible = False
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir de la Consulta"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvConsulta)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.lvwFiltros)
        Me.SplitContainer2.Size = New System.Drawing.Size(1488, 531)
        Me.SplitContainer2.SplitterDistance = 487
        Me.SplitContainer2.SplitterWidth = 5
        Me.SplitContainer2.TabIndex = 1
        Me.SplitContainer2.TabStop = False
        '
        'dgvConsulta
        '
        Me.dgvConsulta.AllowUserToAddRows = False
        Me.dgvConsulta.AllowUserToDeleteRows = False
        Me.dgvConsulta.AllowUserToOrderColumns = True
        Me.dgvConsulta.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvConsulta.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvConsulta.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvConsulta.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvConsulta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvConsulta.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvConsulta.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Montserrat", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConsulta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvConsulta.ColumnHeadersHeight = 29
        Me.dgvConsulta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Montserrat", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConsulta.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvConsulta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvConsulta.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvConsulta.EnableHeadersVisualStyles = False
        Me.dgvConsulta.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvConsulta.Location = New System.Drawing.Point(0, 0)
        Me.dgvConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvConsulta.MultiSelect = False
        Me.dgvConsulta.Name = "dgvConsulta"
        Me.dgvConsulta.ReadOnly = True
        Me.dgvConsulta.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Montserrat", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConsulta.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvConsulta.RowHeadersWidth = 20
        Me.dgvConsulta.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvConsulta.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvConsulta.RowTemplate.Height = 17
        Me.dgvConsulta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConsulta.Size = New System.Drawing.Size(1488, 487)
        Me.dgvConsulta.StandardTab = True
        Me.dgvConsulta.TabIndex = 0
        '
        'lvwFiltros
        '
        Me.lvwFiltros.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lvwFiltros.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvwFiltros.CheckBoxes = True
        Me.lvwFiltros.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAplica, Me.colFiltroUsuario, Me.colOperadorYOusuario, Me.colFiltroSistema, Me.colOperadorYOsistema})
        Me.lvwFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwFiltros.FullRowSelect = True
        Me.lvwFiltros.GridLines = True
        Me.lvwFiltros.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwFiltros.HideSelection = False
        Me.lvwFiltros.HoverSelection = True
        Me.lvwFiltros.LabelEdit = True
        Me.lvwFiltros.Location = New System.Drawing.Point(0, 0)
        Me.lvwFiltros.Margin = New System.Windows.Forms.Padding(4)
        Me.lvwFiltros.Name = "lvwFiltros"
        Me.lvwFiltros.Scrollable = False
        Me.lvwFiltros.Size = New System.Drawing.Size(1488, 39)
        Me.lvwFiltros.TabIndex = 0
        Me.lvwFiltros.UseCompatibleStateImageBehavior = False
        Me.lvwFiltros.View = System.Windows.Forms.View.Details
        Me.lvwFiltros.Visible = False
        '
        'colAplica
        '
        Me.colAplica.Text = "A"
        Me.colAplica.Width = 25
        '
        'colFiltroUsuario
        '
        Me.colFiltroUsuario.Text = "Filtro Usuario"
        Me.colFiltroUsuario.Width = 500
        '
        'colOperadorYOusuario
        '
        Me.colOperadorYOusuario.Text = "."
        Me.colOperadorYOusuario.Width = 20
        '
        'colFiltroSistema
        '
        Me.colFiltroSistema.Text = "Filtro Sistema"
        Me.colFiltroSistema.Width = 80
        '
        'colOperadorYOsistema
        '
        Me.colOperadorYOsistema.Text = "."
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'FrmVisorDeConsultas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1488, 650)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusConsultaComun)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(909, 545)
        Me.Name = "FrmVisorDeConsultas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tempo Consultas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusConsultaComun.ResumeLayout(False)
        Me.StatusConsultaComun.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ToolStripConsultaComun.ResumeLayout(False)
        Me.ToolStripConsultaComun.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvConsulta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatusConsultaComun As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripConsultaComun As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvConsulta As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCriterio As System.Windows.Forms.TextBox
    Friend WithEvents txtCampo As System.Windows.Forms.TextBox
    Friend WithEvents LblTipoDeDatoDelCampo As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents cmbOperador As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tsbAgregarFiltro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvwFiltros As System.Windows.Forms.ListView
    Friend WithEvents LblAdicionarFiltro As System.Windows.Forms.Label
    Friend WithEvents LblCadenaDeFiltros As System.Windows.Forms.Label
    Friend WithEvents colAplica As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFiltroUsuario As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFiltroSistema As System.Windows.Forms.ColumnHeader
    Friend WithEvents colOperadorYOusuario As System.Windows.Forms.ColumnHeader
    Friend WithEvents colOperadorYOsistema As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkBusquedaIncremental As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tsslSeleccionar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslAyudaAlContexto As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslSeparacionSeleccionar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LblRetornaId As System.Windows.Forms.Label
    Friend WithEvents btnImagenConsulta As System.Windows.Forms.Button
    Friend WithEvents tsbAumentar As ToolStripButton
    Friend WithEvents tsSeparatorAumentar As ToolStripSeparator
End Class
End Namespace
