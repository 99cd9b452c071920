Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVisordeConsultaExt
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmVisordeConsultaExt))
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
        Me.StatusConsultaComun = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslSeleccionar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslSeparacionSeleccionar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslAyudaAlContexto = New System.Windows.Forms.ToolStripStatusLabel()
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
        Me.StatusConsultaComun.SuspendLayout()
        Me.SuspendLayout()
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
        Me.SplitContainer1.Size = New System.Drawing.Size(1535, 742)
        Me.SplitContainer1.SplitterDistance = 89
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 147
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
        Me.LblRetornaId.Size = New System.Drawing.Size(49, 16)
        Me.LblRetornaId.TabIndex = 155
        Me.LblRetornaId.Text = "Label4"
        Me.LblRetornaId.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnImagenConsulta)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(1356, 27)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(179, 62)
        Me.Panel1.TabIndex = 154
        '
        'btnImagenConsulta
        '
        Me.btnImagenConsulta.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImagenConsulta.BackgroundImage = Global.My.Resources.Resources.InterrogacionAzul
        Me.btnImagenConsulta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImagenConsulta.Enabled = False
        Me.btnImagenConsulta.Location = New System.Drawing.Point(13, -1)
        Me.btnImagenConsulta.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImagenConsulta.Name = "btnImagenConsulta"
        Me.btnImagenConsulta.Size = New System.Drawing.Size(76, 81)
        Me.btnImagenConsulta.TabIndex = 147
        Me.btnImagenConsulta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImagenConsulta.UseVisualStyleBackColor = False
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
        Me.chkBusquedaIncremental.Size = New System.Drawing.Size(188, 20)
        Me.chkBusquedaIncremental.TabIndex = 0
        Me.chkBusquedaIncremental.Text = " BÚSQUEDA INCREMENTAL"
        Me.chkBusquedaIncremental.UseVisualStyleBackColor = True
        '
        'LblAdicionarFiltro
        '
        Me.LblAdicionarFiltro.BackColor = System.Drawing.Color.Transparent
        Me.LblAdicionarFiltro.Image = Global.My.Resources.Resources.SumaVerde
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
        Me.LblTipoDeDatoDelCampo.Size = New System.Drawing.Size(82, 16)
        Me.LblTipoDeDatoDelCampo.TabIndex = 152
        Me.LblTipoDeDatoDelCampo.Text = "Si es NUMERO"
        Me.LblTipoDeDatoDelCampo.Visible = False
        '
        'LblCadenaDeFiltros
        '
        Me.LblCadenaDeFiltros.AutoSize = True
        Me.LblCadenaDeFiltros.Location = New System.Drawing.Point(459, 47)
        Me.LblCadenaDeFiltros.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblCadenaDeFiltros.Name = "LblCadenaDeFiltros"
        Me.LblCadenaDeFiltros.Size = New System.Drawing.Size(78, 16)
        Me.LblCadenaDeFiltros.TabIndex = 151
        Me.LblCadenaDeFiltros.Text = "Criterio Final"
        Me.LblCadenaDeFiltros.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(419, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "="
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(272, 47)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 16)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Operador"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 47)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 16)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Campo de Búsqueda"
        '
        'ToolStripConsultaComun
        '
        Me.ToolStripConsultaComun.AllowMerge = False
        Me.ToolStripConsultaComun.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripConsultaComun.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripConsultaComun.CanOverflow = False
        Me.ToolStripConsultaComun.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripConsultaComun.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripConsultaComun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAumentar, Me.tsSeparatorAumentar, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripConsultaComun.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripConsultaComun.Name = "ToolStripConsultaComun"
        Me.ToolStripConsultaComun.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripConsultaComun.Size = New System.Drawing.Size(1535, 27)
        Me.ToolStripConsultaComun.Stretch = True
        Me.ToolStripConsultaComun.TabIndex = 0
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = Global.My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "Ampliar Consulta"
        '
        'tsSeparatorAumentar
        '
        Me.tsSeparatorAumentar.Name = "tsSeparatorAumentar"
        Me.tsSeparatorAumentar.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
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
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Regresar al Menú Principal del Sistema"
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
        Me.SplitContainer2.Size = New System.Drawing.Size(1535, 648)
        Me.SplitContainer2.SplitterDistance = 605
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConsulta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvConsulta.ColumnHeadersHeight = 29
        Me.dgvConsulta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConsulta.DefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvConsulta.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvConsulta.RowHeadersWidth = 20
        Me.dgvConsulta.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvConsulta.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvConsulta.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvConsulta.RowTemplate.Height = 17
        Me.dgvConsulta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvConsulta.Size = New System.Drawing.Size(1535, 605)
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
        Me.lvwFiltros.Size = New System.Drawing.Size(1535, 38)
        Me.lvwFiltros.TabIndex = 0
        Me.lvwFiltros.UseCompatibleStateImageBehavior = False
        Me.lvwFiltros.View = System.Windows.Forms.View.Details
        Me.lvwFiltros.Visible = False
        '
        'colAplica
        '
        Me.colAplica.Text = "Aplica"
        Me.colAplica.Width = 25
        '
        'colFiltroUsuario
        '
        Me.colFiltroUsuario.Text = "Criterios de Usuario"
        Me.colFiltroUsuario.Width = 500
        '
        'colOperadorYOusuario
        '
        Me.colOperadorYOusuario.Text = ""
        Me.colOperadorYOusuario.Width = 20
        '
        'colFiltroSistema
        '
        Me.colFiltroSistema.Text = "Criterios del Sistema"
        Me.colFiltroSistema.Width = 80
        '
        'colOperadorYOsistema
        '
        Me.colOperadorYOsistema.Text = ""
        '
        'StatusConsultaComun
        '
        Me.StatusConsultaComun.AutoSize = False
        Me.StatusConsultaComun.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusConsultaComun.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusConsultaComun.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusConsultaComun.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3, Me.tsslSeleccionar, Me.tsslSeparacionSeleccionar, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel4, Me.tsslAyudaAlContexto})
        Me.StatusConsultaComun.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusConsultaComun.Location = New System.Drawing.Point(0, 742)
        Me.StatusConsultaComun.Name = "StatusConsultaComun"
        Me.StatusConsultaComun.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusConsultaComun.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusConsultaComun.Size = New System.Drawing.Size(1535, 25)
        Me.StatusConsultaComun.SizingGrip = False
        Me.StatusConsultaComun.TabIndex = 146
        Me.StatusConsultaComun.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(72, 18)
        Me.ToolStripStatusLabel1.Text = "Registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(13, 18)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(14, 18)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'tsslSeleccionar
        '
        Me.tsslSeleccionar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsslSeleccionar.Name = "tsslSeleccionar"
        Me.tsslSeleccionar.Size = New System.Drawing.Size(212, 18)
        Me.tsslSeleccionar.Text = "F2 Seleccionar y regresar al sistema"
        '
        'tsslSeparacionSeleccionar
        '
        Me.tsslSeparacionSeleccionar.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsslSeparacionSeleccionar.Name = "tsslSeparacionSeleccionar"
        Me.tsslSeparacionSeleccionar.Size = New System.Drawing.Size(14, 18)
        Me.tsslSeparacionSeleccionar.Text = "|"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(125, 18)
        Me.ToolStripStatusLabel6.Text = "Alt+S Patrones Logica"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(14, 18)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'tsslAyudaAlContexto
        '
        Me.tsslAyudaAlContexto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tsslAyudaAlContexto.Name = "tsslAyudaAlContexto"
        Me.tsslAyudaAlContexto.Size = New System.Drawing.Size(771, 18)
        Me.tsslAyudaAlContexto.Text = "F1 Ayuda sobre:"
        '
        'FrmVisordeConsultaExt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1535, 767)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusConsultaComun)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmVisordeConsultaExt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Consulta Extendida"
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
        Me.StatusConsultaComun.ResumeLayout(False)
        Me.StatusConsultaComun.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents txtCriterio As TextBox
    Friend WithEvents txtCampo As TextBox
    Friend WithEvents cmbOperador As ComboBox
    Friend WithEvents LblRetornaId As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnImagenConsulta As Button
    Friend WithEvents chkBusquedaIncremental As CheckBox
    Friend WithEvents LblAdicionarFiltro As Label
    Friend WithEvents LblTipoDeDatoDelCampo As Label
    Friend WithEvents LblCadenaDeFiltros As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolStripConsultaComun As ToolStrip
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents dgvConsulta As DataGridView
    Friend WithEvents lvwFiltros As ListView
    Friend WithEvents colAplica As ColumnHeader
    Friend WithEvents colFiltroUsuario As ColumnHeader
    Friend WithEvents colOperadorYOusuario As ColumnHeader
    Friend WithEvents colFiltroSistema As ColumnHeader
    Friend WithEvents colOperadorYOsistema As ColumnHeader
    Friend WithEvents StatusConsultaComun As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeRegistros As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents tsslSeleccionar As ToolStripStatusLabel
    Friend WithEvents tsslSeparacionSeleccionar As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As ToolStripStatusLabel
    Friend WithEvents tsslAyudaAlContexto As ToolStripStatusLabel
    Friend WithEvents tsbAumentar As ToolStripButton
    Friend WithEvents tsSeparatorAumentar As ToolStripSeparator
End Class
End Namespace
