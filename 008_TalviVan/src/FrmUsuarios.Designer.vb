Namespace TalviVan
Partial Class FrmUsuarios
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim dataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsuarios))
        Me.dgvUsuarios = New System.Windows.Forms.DataGridView()
        Me.LblStatusUsuario = New System.Windows.Forms.Label()
        Me.cmHuella = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.AsignarTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.PredeterminarTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.LblStatusUsuarioPic = New System.Windows.Forms.Label()
        Me.LblDgvBack = New System.Windows.Forms.Label()
        Me.StatusHuella = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeRegistros = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtPasswordUsuario = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripHuella = New System.Windows.Forms.ToolStrip()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.tcUsuariosPerfiles = New System.Windows.Forms.TabControl()
        Me.tpSistema = New System.Windows.Forms.TabPage()
        Me.clbSistema = New System.Windows.Forms.CheckedListBox()
        Me.tpEmpresa = New System.Windows.Forms.TabPage()
        Me.clbEmpresa = New System.Windows.Forms.CheckedListBox()
        Me.tpCatalogos = New System.Windows.Forms.TabPage()
        Me.clbCatalogos = New System.Windows.Forms.CheckedListBox()
        Me.tpProcesos = New System.Windows.Forms.TabPage()
        Me.clbProcesos = New System.Windows.Forms.CheckedListBox()
        Me.tpReportes = New System.Windows.Forms.TabPage()
        Me.clbReportes = New System.Windows.Forms.CheckedListBox()
        Me.tpTimbrado = New System.Windows.Forms.TabPage()
        Me.clbTimbrado = New System.Windows.Forms.CheckedListBox()
        Me.tpAyuda = New System.Windows.Forms.TabPage()
        Me.clbAyuda = New System.Windows.Forms.CheckedListBox()
        Me.tpCriterio = New System.Windows.Forms.TabPage()
        Me.btnBorrarCriterioEmpleados = New System.Windows.Forms.Button()
        Me.txtCriterioEmpleados = New System.Windows.Forms.TextBox()
        Me.rbExceptoDepartamento = New System.Windows.Forms.RadioButton()
        Me.rbUnicamenteDepartamento = New System.Windows.Forms.RadioButton()
        Me.btnBorrarCriterio = New System.Windows.Forms.Button()
        Me.btnBusquedaNombre = New System.Windows.Forms.Button()
        Me.rbExcluirDiferente = New System.Windows.Forms.RadioButton()
        Me.rbExcluirIgual = New System.Windows.Forms.RadioButton()
        Me.rbIncluirDiferente = New System.Windows.Forms.RadioButton()
        Me.rbIncluirIgual = New System.Windows.Forms.RadioButton()
        Me.btnBusquedaDepartamento = New System.Windows.Forms.Button()
        Me.chkDepartamentos = New System.Windows.Forms.CheckBox()
        Me.txtCriterios = New System.Windows.Forms.TextBox()
        Me.Empresas = New System.Windows.Forms.TabPage()
        Me.chklbEmpresa = New System.Windows.Forms.CheckedListBox()
        Me.TabPage_Comedor = New System.Windows.Forms.TabPage()
        Me.clbComedor = New System.Windows.Forms.CheckedListBox()
        Me.TabPage_Nube = New System.Windows.Forms.TabPage()
        Me.CheckedListBox_Nube = New System.Windows.Forms.CheckedListBox()
        Me.TabPage_Movil = New System.Windows.Forms.TabPage()
        Me.CheckedListBox_Movil = New System.Windows.Forms.CheckedListBox()
        Me.TabPage_Registros = New System.Windows.Forms.TabPage()
        Me.CheckedListBox_Registros = New System.Windows.Forms.CheckedListBox()
        Me.TabPage_VistaSimple = New System.Windows.Forms.TabPage()
        Me.CheckedListBox_VistaSimple = New System.Windows.Forms.CheckedListBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmHuella.SuspendLayout()
        Me.StatusHuella.SuspendLayout()
        Me.ToolStripHuella.SuspendLayout()
        Me.tcUsuariosPerfiles.SuspendLayout()
        Me.tpSistema.SuspendLayout()
        Me.tpEmpresa.SuspendLayout()
        Me.tpCatalogos.SuspendLayout()
        Me.tpProcesos.SuspendLayout()
        Me.tpReportes.SuspendLayout()
        Me.tpTimbrado.SuspendLayout()
        Me.tpAyuda.SuspendLayout()
        Me.tpCriterio.SuspendLayout()
        Me.Empresas.SuspendLayout()
        Me.TabPage_Comedor.SuspendLayout()
        Me.TabPage_Nube.SuspendLayout()
        Me.TabPage_Movil.SuspendLayout()
        Me.TabPage_Registros.SuspendLayout()
        Me.TabPage_VistaSimple.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvUsuarios
        '
        Me.dgvUsuarios.AccessibleDescription = "12-5-24 CalraLor Elim"
        Me.dgvUsuarios.AllowUserToAddRows = False
        Me.dgvUsuarios.AllowUserToDeleteRows = False
        Me.dgvUsuarios.AllowUserToOrderColumns = True
        Me.dgvUsuarios.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvUsuarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.dgvUsuarios.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvUsuarios.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvUsuarios.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvUsuarios.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        dataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle42.BackColor = System.Drawing.Color.LightSteelBlue
        dataGridViewCellStyle42.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Yellow
        dataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUsuarios.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle42
        Me.dgvUsuarios.ColumnHeadersHeight = 29
        Me.dgvUsuarios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvUsuarios.ColumnHeadersVisible = False
        dataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle43.BackColor = System.Drawing.Color.Olive
        dataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvUsuarios.DefaultCellStyle = dataGridViewCellStyle43
        Me.dgvUsuarios.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvUsuarios.EnableHeadersVisualStyles = False
        Me.dgvUsuarios.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvUsuarios.Location = New System.Drawing.Point(15, 49)
        Me.dgvUsuarios.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvUsuarios.MultiSelect = False
        Me.dgvUsuarios.Name = "dgvUsuarios"
        Me.dgvUsuarios.ReadOnly = True
        Me.dgvUsuarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvUsuarios.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvUsuarios.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.dgvUsuarios.RowHeadersVisible = False
        Me.dgvUsuarios.RowHeadersWidth = 20
        Me.dgvUsuarios.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dataGridViewCellStyle40.BackColor = System.Drawing.Color.Teal
        dataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.Lavender
        dataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvUsuarios.RowsDefaultCellStyle = dataGridViewCellStyle40
        Me.dgvUsuarios.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvUsuarios.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvUsuarios.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvUsuarios.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvUsuarios.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvUsuarios.RowTemplate.Height = 17
        Me.dgvUsuarios.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvUsuarios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUsuarios.ShowCellToolTips = False
        Me.dgvUsuarios.Size = New System.Drawing.Size(188, 134)
        Me.dgvUsuarios.StandardTab = True
        Me.dgvUsuarios.TabIndex = 1
        '
        'LblStatusUsuario
        '
        Me.LblStatusUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusUsuario.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusUsuario.Location = New System.Drawing.Point(719, 49)
        Me.LblStatusUsuario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusUsuario.Name = "LblStatusUsuario"
        Me.LblStatusUsuario.Size = New System.Drawing.Size(144, 18)
        Me.LblStatusUsuario.TabIndex = 146
        Me.LblStatusUsuario.Text = "ACTIVO"
        Me.LblStatusUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblStatusUsuario.Visible = False
        '
        'cmHuella
        '
        Me.cmHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarTSMI, Me.QuitarTSMI, Me.PredeterminarTSMI})
        Me.cmHuella.Name = "ContextMenuStrip1"
        Me.cmHuella.Size = New System.Drawing.Size(177, 82)
        '
        'AsignarTSMI
        '
        Me.AsignarTSMI.Image = Global.My.Resources.Resources.PuntosColores
        Me.AsignarTSMI.Name = "AsignarTSMI"
        Me.AsignarTSMI.Size = New System.Drawing.Size(176, 26)
        Me.AsignarTSMI.Text = "Asignar..."
        '
        'QuitarTSMI
        '
        Me.QuitarTSMI.Image = Global.My.Resources.Resources.delete
        Me.QuitarTSMI.Name = "QuitarTSMI"
        Me.QuitarTSMI.Size = New System.Drawing.Size(176, 26)
        Me.QuitarTSMI.Text = "Quitar..."
        '
        'PredeterminarTSMI
        '
        Me.PredeterminarTSMI.Image = Global.My.Resources.Resources.DWINTL20_8_164
        Me.PredeterminarTSMI.Name = "PredeterminarTSMI"
        Me.PredeterminarTSMI.Size = New System.Drawing.Size(176, 26)
        Me.PredeterminarTSMI.Text = "Predeterminar..."
        '
        'LblStatusUsuarioPic
        '
        Me.LblStatusUsuarioPic.BackColor = System.Drawing.SystemColors.Window
        Me.LblStatusUsuarioPic.Image = Global.My.Resources.Resources.accept
        Me.LblStatusUsuarioPic.Location = New System.Drawing.Point(868, 49)
        Me.LblStatusUsuarioPic.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblStatusUsuarioPic.Name = "LblStatusUsuarioPic"
        Me.LblStatusUsuarioPic.Size = New System.Drawing.Size(27, 20)
        Me.LblStatusUsuarioPic.TabIndex = 146
        Me.LblStatusUsuarioPic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblStatusUsuarioPic.Visible = False
        '
        'LblDgvBack
        '
        Me.LblDgvBack.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LblDgvBack.Location = New System.Drawing.Point(17, 101)
        Me.LblDgvBack.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LblDgvBack.Name = "LblDgvBack"
        Me.LblDgvBack.Size = New System.Drawing.Size(183, 23)
        Me.LblDgvBack.TabIndex = 158
        Me.LblDgvBack.Text = "USUARIOS"
        Me.LblDgvBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StatusHuella
        '
        Me.StatusHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslNumeroDeRegistros, Me.ToolStripStatusLabel3})
        Me.StatusHuella.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusHuella.Location = New System.Drawing.Point(0, 617)
        Me.StatusHuella.Name = "StatusHuella"
        Me.StatusHuella.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHuella.Size = New System.Drawing.Size(908, 26)
        Me.StatusHuella.SizingGrip = False
        Me.StatusHuella.TabIndex = 4
        Me.StatusHuella.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(68, 20)
        Me.ToolStripStatusLabel1.Text = "Registros:"
        '
        'tsslNumeroDeRegistros
        '
        Me.tsslNumeroDeRegistros.Name = "tsslNumeroDeRegistros"
        Me.tsslNumeroDeRegistros.Size = New System.Drawing.Size(12, 20)
        Me.tsslNumeroDeRegistros.Text = "0"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel3.Text = "|"
        '
        'txtPasswordUsuario
        '
        Me.txtPasswordUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.txtPasswordUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPasswordUsuario.Location = New System.Drawing.Point(220, 159)
        Me.txtPasswordUsuario.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPasswordUsuario.MaxLength = 20
        Me.txtPasswordUsuario.Name = "txtPasswordUsuario"
        Me.txtPasswordUsuario.ReadOnly = True
        Me.txtPasswordUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPasswordUsuario.Size = New System.Drawing.Size(671, 22)
        Me.txtPasswordUsuario.TabIndex = 1
        Me.txtPasswordUsuario.UseSystemPasswordChar = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(216, 139)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 17)
        Me.Label6.TabIndex = 146
        Me.Label6.Text = "PASSWORD"
        '
        'txtUsuario
        '
        Me.txtUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.txtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUsuario.Location = New System.Drawing.Point(220, 100)
        Me.txtUsuario.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUsuario.MaxLength = 40
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.ReadOnly = True
        Me.txtUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUsuario.Size = New System.Drawing.Size(671, 22)
        Me.txtUsuario.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(216, 80)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 146
        Me.Label5.Text = "USUARIO"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = CType(resources.GetObject("tsbNuevo.Image"), System.Drawing.Image)
        Me.tsbNuevo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(72, 24)
        Me.tsbNuevo.Text = "Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = CType(resources.GetObject("tsbModificar.Image"), System.Drawing.Image)
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = CType(resources.GetObject("tsbEliminar.Image"), System.Drawing.Image)
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = Global.My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = "Grabar"
        Me.tsbGrabar.ToolTipText = "Grabar (Ctrl+G)"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = Global.My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = Global.My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "Salir (Ctrl+E)"
        '
        'ToolStripHuella
        '
        Me.ToolStripHuella.AllowMerge = False
        Me.ToolStripHuella.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripHuella.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripHuella.CanOverflow = False
        Me.ToolStripHuella.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripHuella.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripHuella.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator7, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripHuella.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripHuella.Name = "ToolStripHuella"
        Me.ToolStripHuella.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripHuella.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripHuella.Size = New System.Drawing.Size(908, 27)
        Me.ToolStripHuella.Stretch = True
        Me.ToolStripHuella.TabIndex = 0
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = Global.My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'tcUsuariosPerfiles
        '
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpSistema)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpEmpresa)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpCatalogos)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpProcesos)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpReportes)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpTimbrado)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpAyuda)
        Me.tcUsuariosPerfiles.Controls.Add(Me.tpCriterio)
        Me.tcUsuariosPerfiles.Controls.Add(Me.Empresas)
        Me.tcUsuariosPerfiles.Controls.Add(Me.TabPage_Comedor)
        Me.tcUsuariosPerfiles.Controls.Add(Me.TabPage_Nube)
        Me.tcUsuariosPerfiles.Controls.Add(Me.TabPage_Movil)
        Me.tcUsuariosPerfiles.Controls.Add(Me.TabPage_Registros)
        Me.tcUsuariosPerfiles.Controls.Add(Me.TabPage_VistaSimple)
        Me.tcUsuariosPerfiles.HotTrack = True
        Me.tcUsuariosPerfiles.Location = New System.Drawing.Point(15, 219)
        Me.tcUsuariosPerfiles.Margin = New System.Windows.Forms.Padding(4)
        Me.tcUsuariosPerfiles.Name = "tcUsuariosPerfiles"
        Me.tcUsuariosPerfiles.SelectedIndex = 0
        Me.tcUsuariosPerfiles.Size = New System.Drawing.Size(883, 383)
        Me.tcUsuariosPerfiles.TabIndex = 3
        '
        'tpSistema
        '
        Me.tpSistema.Controls.Add(Me.clbSistema)
        Me.tpSistema.Location = New System.Drawing.Point(4, 25)
        Me.tpSistema.Margin = New System.Windows.Forms.Padding(4)
        Me.tpSistema.Name = "tpSistema"
        Me.tpSistema.Size = New System.Drawing.Size(875, 354)
        Me.tpSistema.TabIndex = 6
        Me.tpSistema.Text = "Sistema"
        Me.tpSistema.UseVisualStyleBackColor = True
        '
        'clbSistema
        '
        Me.clbSistema.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbSistema.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbSistema.FormattingEnabled = True
        Me.clbSistema.Items.AddRange(New Object() {"Usuarios Ususrios - Empresas", "Control de huellas digitales", "Resincronización de checadas", "Activar conector Cajeros ZKBio"})
        Me.clbSistema.Location = New System.Drawing.Point(0, 0)
        Me.clbSistema.Margin = New System.Windows.Forms.Padding(4)
        Me.clbSistema.Name = "clbSistema"
        Me.clbSistema.Size = New System.Drawing.Size(875, 354)
        Me.clbSistema.TabIndex = 2
        '
        'tpEmpresa
        '
        Me.tpEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.tpEmpresa.Controls.Add(Me.clbEmpresa)
        Me.tpEmpresa.Location = New System.Drawing.Point(4, 25)
        Me.tpEmpresa.Margin = New System.Windows.Forms.Padding(4)
        Me.tpEmpresa.Name = "tpEmpresa"
        Me.tpEmpresa.Size = New System.Drawing.Size(875, 354)
        Me.tpEmpresa.TabIndex = 1
        Me.tpEmpresa.Text = "Empresa"
        Me.tpEmpresa.UseVisualStyleBackColor = True
        '
        'clbEmpresa
        '
        Me.clbEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbEmpresa.FormattingEnabled = True
        Me.clbEmpresa.Items.AddRange(New Object() {"Registro / Modificación de políticas empresa", "Registro / Modificación de formatos por Empresa", "Registro / Modificación de MOB", "Copiar Códigos empresa", "Pólizas Contables CONTPAQ"})
        Me.clbEmpresa.Location = New System.Drawing.Point(0, 0)
        Me.clbEmpresa.Margin = New System.Windows.Forms.Padding(4)
        Me.clbEmpresa.Name = "clbEmpresa"
        Me.clbEmpresa.Size = New System.Drawing.Size(875, 354)
        Me.clbEmpresa.TabIndex = 1
        '
        'tpCatalogos
        '
        Me.tpCatalogos.BackColor = System.Drawing.SystemColors.Window
        Me.tpCatalogos.Controls.Add(Me.clbCatalogos)
        Me.tpCatalogos.Location = New System.Drawing.Point(4, 25)
        Me.tpCatalogos.Margin = New System.Windows.Forms.Padding(4)
        Me.tpCatalogos.Name = "tpCatalogos"
        Me.tpCatalogos.Size = New System.Drawing.Size(875, 354)
        Me.tpCatalogos.TabIndex = 2
        Me.tpCatalogos.Text = "Cátalogos"
        Me.tpCatalogos.UseVisualStyleBackColor = True
        '
        'clbCatalogos
        '
        Me.clbCatalogos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbCatalogos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbCatalogos.FormattingEnabled = True
        Me.clbCatalogos.Items.AddRange(New Object() {"Pantallas de Bio-metricos", "Cámaras", "Médicos", "Áreas (Departamentos)", "Horarios", "Percepciones", "Deducciones", "Empleados", "Otros pagos", "Reascociacíón Horarios con Empleados", "Empleados Sindicalizados", "Conceptos Nomina", "Pensionados", "Control Pensionados", "Prima de Antigűedad"})
        Me.clbCatalogos.Location = New System.Drawing.Point(0, 0)
        Me.clbCatalogos.Margin = New System.Windows.Forms.Padding(4)
        Me.clbCatalogos.Name = "clbCatalogos"
        Me.clbCatalogos.Size = New System.Drawing.Size(875, 354)
        Me.clbCatalogos.TabIndex = 1
        '
        'tpProcesos
        '
        Me.tpProcesos.BackColor = System.Drawing.SystemColors.Window
        Me.tpProcesos.Controls.Add(Me.clbProcesos)
        Me.tpProcesos.Location = New System.Drawing.Point(4, 25)
        Me.tpProcesos.Margin = New System.Windows.Forms.Padding(4)
        Me.tpProcesos.Name = "tpProcesos"
        Me.tpProcesos.Size = New System.Drawing.Size(875, 354)
        Me.tpProcesos.TabIndex = 3
        Me.tpProcesos.Text = "Procesos"
        Me.tpProcesos.UseVisualStyleBackColor = True
        '
        'clbProcesos
        '
        Me.clbProcesos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbProcesos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbProcesos.FormattingEnabled = True
        Me.clbProcesos.Items.AddRange(New Object() {"Control Asistencia/Detracción", "Conciliación Asistencia/Cálculo Nómina", "Conciliación Asistencia Ejercicio Vacaciones", "Guardias Bio-Metricos", "Tiempos Recreativos", "Horas de Salida Día Siguiente", "Huella de Empleados por Día", "Historial de Cambios", "Zona de Pruebas", "Simular Asistencia  por Entrada/Salida", "Cambio de Área (Departamento) Día", "Cambio de Área (Departamento) por Periodo", "Cambio de Horario Día", "Cambio de Horario por periodo", "Historial de Huellas por Empleado", "Manipulación de Registros", "Movimientos de Huellas (Entrada/Salida)", "Homologación de Turnos", "Asistencia por día (Vista Simple)", "Asistencia por día", "Historial por Empleado", "Historial Multiple", "Vacaciones", "Cambios Periodo Vacaciones (No consumidos)", "Asistencia por día (Vista Rápida)", "Asignación de Incapacidades por Periodo", "Historial Conciliación y Corrección de Incapacidades", "Contol de Actividades"})
        Me.clbProcesos.Location = New System.Drawing.Point(0, 0)
        Me.clbProcesos.Margin = New System.Windows.Forms.Padding(4)
        Me.clbProcesos.Name = "clbProcesos"
        Me.clbProcesos.Size = New System.Drawing.Size(875, 354)
        Me.clbProcesos.TabIndex = 0
        '
        'tpReportes
        '
        Me.tpReportes.BackColor = System.Drawing.SystemColors.Window
        Me.tpReportes.Controls.Add(Me.clbReportes)
        Me.tpReportes.Location = New System.Drawing.Point(4, 25)
        Me.tpReportes.Margin = New System.Windows.Forms.Padding(4)
        Me.tpReportes.Name = "tpReportes"
        Me.tpReportes.Size = New System.Drawing.Size(875, 354)
        Me.tpReportes.TabIndex = 4
        Me.tpReportes.Text = "Reportes"
        Me.tpReportes.UseVisualStyleBackColor = True
        '
        'clbReportes
        '
        Me.clbReportes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbReportes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbReportes.FormattingEnabled = True
        Me.clbReportes.Items.AddRange(New Object() {"Calculo Rapido Reporte", "Relación Prima Antigűedad", "Relación Otros Pagos", "Relación Xml"})
        Me.clbReportes.Location = New System.Drawing.Point(0, 0)
        Me.clbReportes.Margin = New System.Windows.Forms.Padding(4)
        Me.clbReportes.Name = "clbReportes"
        Me.clbReportes.Size = New System.Drawing.Size(875, 354)
        Me.clbReportes.TabIndex = 1
        '
        'tpTimbrado
        '
        Me.tpTimbrado.Controls.Add(Me.clbTimbrado)
        Me.tpTimbrado.Location = New System.Drawing.Point(4, 25)
        Me.tpTimbrado.Margin = New System.Windows.Forms.Padding(4)
        Me.tpTimbrado.Name = "tpTimbrado"
        Me.tpTimbrado.Padding = New System.Windows.Forms.Padding(4)
        Me.tpTimbrado.Size = New System.Drawing.Size(875, 354)
        Me.tpTimbrado.TabIndex = 9
        Me.tpTimbrado.Text = "Timbrado"
        Me.tpTimbrado.UseVisualStyleBackColor = True
        '
        'clbTimbrado
        '
        Me.clbTimbrado.FormattingEnabled = True
        Me.clbTimbrado.Items.AddRange(New Object() {"Sistema de Facturación"})
        Me.clbTimbrado.Location = New System.Drawing.Point(4, 4)
        Me.clbTimbrado.Margin = New System.Windows.Forms.Padding(4)
        Me.clbTimbrado.Name = "clbTimbrado"
        Me.clbTimbrado.Size = New System.Drawing.Size(716, 327)
        Me.clbTimbrado.TabIndex = 0
        '
        'tpAyuda
        '
        Me.tpAyuda.BackColor = System.Drawing.SystemColors.Window
        Me.tpAyuda.Controls.Add(Me.clbAyuda)
        Me.tpAyuda.Location = New System.Drawing.Point(4, 25)
        Me.tpAyuda.Margin = New System.Windows.Forms.Padding(4)
        Me.tpAyuda.Name = "tpAyuda"
        Me.tpAyuda.Size = New System.Drawing.Size(875, 354)
        Me.tpAyuda.TabIndex = 5
        Me.tpAyuda.Text = "Ayudas"
        Me.tpAyuda.UseVisualStyleBackColor = True
        '
        'clbAyuda
        '
        Me.clbAyuda.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbAyuda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbAyuda.FormattingEnabled = True
        Me.clbAyuda.Items.AddRange(New Object() {"Ayuda", "Historial Sistema", "Cambiar Contraseña", "Platforma Bradara"})
        Me.clbAyuda.Location = New System.Drawing.Point(0, 0)
        Me.clbAyuda.Margin = New System.Windows.Forms.Padding(4)
        Me.clbAyuda.Name = "clbAyuda"
        Me.clbAyuda.Size = New System.Drawing.Size(875, 354)
        Me.clbAyuda.TabIndex = 1
        '
        'tpCriterio
        '
        Me.tpCriterio.BackColor = System.Drawing.Color.White
        Me.tpCriterio.Controls.Add(Me.btnBorrarCriterioEmpleados)
        Me.tpCriterio.Controls.Add(Me.txtCriterioEmpleados)
        Me.tpCriterio.Controls.Add(Me.rbExceptoDepartamento)
        Me.tpCriterio.Controls.Add(Me.rbUnicamenteDepartamento)
        Me.tpCriterio.Controls.Add(Me.btnBorrarCriterio)
        Me.tpCriterio.Controls.Add(Me.btnBusquedaNombre)
        Me.tpCriterio.Controls.Add(Me.rbExcluirDiferente)
        Me.tpCriterio.Controls.Add(Me.rbExcluirIgual)
        Me.tpCriterio.Controls.Add(Me.rbIncluirDiferente)
        Me.tpCriterio.Controls.Add(Me.rbIncluirIgual)
        Me.tpCriterio.Controls.Add(Me.btnBusquedaDepartamento)
        Me.tpCriterio.Controls.Add(Me.chkDepartamentos)
        Me.tpCriterio.Controls.Add(Me.txtCriterios)
        Me.tpCriterio.Location = New System.Drawing.Point(4, 25)
        Me.tpCriterio.Margin = New System.Windows.Forms.Padding(4)
        Me.tpCriterio.Name = "tpCriterio"
        Me.tpCriterio.Size = New System.Drawing.Size(875, 354)
        Me.tpCriterio.TabIndex = 7
        Me.tpCriterio.Text = "Criterio"
        Me.tpCriterio.UseVisualStyleBackColor = True
        '
        'btnBorrarCriterioEmpleados
        '
        Me.btnBorrarCriterioEmpleados.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBorrarCriterioEmpleados.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrarCriterioEmpleados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarCriterioEmpleados.Location = New System.Drawing.Point(9, 303)
        Me.btnBorrarCriterioEmpleados.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBorrarCriterioEmpleados.Name = "btnBorrarCriterioEmpleados"
        Me.btnBorrarCriterioEmpleados.Size = New System.Drawing.Size(108, 28)
        Me.btnBorrarCriterioEmpleados.TabIndex = 12
        Me.btnBorrarCriterioEmpleados.Text = "BORRAR"
        Me.btnBorrarCriterioEmpleados.UseVisualStyleBackColor = False
        '
        'txtCriterioEmpleados
        '
        Me.txtCriterioEmpleados.BackColor = System.Drawing.SystemColors.Window
        Me.txtCriterioEmpleados.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCriterioEmpleados.Location = New System.Drawing.Point(9, 172)
        Me.txtCriterioEmpleados.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCriterioEmpleados.MaxLength = 40
        Me.txtCriterioEmpleados.Multiline = True
        Me.txtCriterioEmpleados.Name = "txtCriterioEmpleados"
        Me.txtCriterioEmpleados.ReadOnly = True
        Me.txtCriterioEmpleados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCriterioEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCriterioEmpleados.Size = New System.Drawing.Size(332, 122)
        Me.txtCriterioEmpleados.TabIndex = 11
        '
        'rbExceptoDepartamento
        '
        Me.rbExceptoDepartamento.AutoSize = True
        Me.rbExceptoDepartamento.Location = New System.Drawing.Point(367, 37)
        Me.rbExceptoDepartamento.Margin = New System.Windows.Forms.Padding(4)
        Me.rbExceptoDepartamento.Name = "rbExceptoDepartamento"
        Me.rbExceptoDepartamento.Size = New System.Drawing.Size(87, 21)
        Me.rbExceptoDepartamento.TabIndex = 10
        Me.rbExceptoDepartamento.Text = "Excepto"
        Me.rbExceptoDepartamento.UseVisualStyleBackColor = True
        '
        'rbUnicamenteDepartamento
        '
        Me.rbUnicamenteDepartamento.AutoSize = True
        Me.rbUnicamenteDepartamento.Checked = True
        Me.rbUnicamenteDepartamento.Location = New System.Drawing.Point(368, 9)
        Me.rbUnicamenteDepartamento.Margin = New System.Windows.Forms.Padding(4)
        Me.rbUnicamenteDepartamento.Name = "rbUnicamenteDepartamento"
        Me.rbUnicamenteDepartamento.Size = New System.Drawing.Size(108, 21)
        Me.rbUnicamenteDepartamento.TabIndex = 9
        Me.rbUnicamenteDepartamento.TabStop = True
        Me.rbUnicamenteDepartamento.Text = "Únicamente"
        Me.rbUnicamenteDepartamento.UseVisualStyleBackColor = True
        '
        'btnBorrarCriterio
        '
        Me.btnBorrarCriterio.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBorrarCriterio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBorrarCriterio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBorrarCriterio.Location = New System.Drawing.Point(9, 137)
        Me.btnBorrarCriterio.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBorrarCriterio.Name = "btnBorrarCriterio"
        Me.btnBorrarCriterio.Size = New System.Drawing.Size(108, 28)
        Me.btnBorrarCriterio.TabIndex = 8
        Me.btnBorrarCriterio.Text = "BORRAR"
        Me.btnBorrarCriterio.UseVisualStyleBackColor = False
        '
        'btnBusquedaNombre
        '
        Me.btnBusquedaNombre.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaNombre.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaNombre.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaNombre.Location = New System.Drawing.Point(508, 172)
        Me.btnBusquedaNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaNombre.Name = "btnBusquedaNombre"
        Me.btnBusquedaNombre.Size = New System.Drawing.Size(131, 28)
        Me.btnBusquedaNombre.TabIndex = 7
        Me.btnBusquedaNombre.Text = "AGREGAR"
        Me.btnBusquedaNombre.UseVisualStyleBackColor = False
        '
        'rbExcluirDiferente
        '
        Me.rbExcluirDiferente.AutoSize = True
        Me.rbExcluirDiferente.Location = New System.Drawing.Point(508, 244)
        Me.rbExcluirDiferente.Margin = New System.Windows.Forms.Padding(4)
        Me.rbExcluirDiferente.Name = "rbExcluirDiferente"
        Me.rbExcluirDiferente.Size = New System.Drawing.Size(130, 21)
        Me.rbExcluirDiferente.TabIndex = 6
        Me.rbExcluirDiferente.Text = "En tipo asistencia"
        Me.rbExcluirDiferente.UseVisualStyleBackColor = True
        Me.rbExcluirDiferente.Visible = False
        '
        'rbExcluirIgual
        '
        Me.rbExcluirIgual.AutoSize = True
        Me.rbExcluirIgual.Location = New System.Drawing.Point(508, 217)
        Me.rbExcluirIgual.Margin = New System.Windows.Forms.Padding(4)
        Me.rbExcluirIgual.Name = "rbExcluirIgual"
        Me.rbExcluirIgual.Size = New System.Drawing.Size(104, 21)
        Me.rbExcluirIgual.TabIndex = 5
        Me.rbExcluirIgual.Text = "De nombres"
        Me.rbExcluirIgual.UseVisualStyleBackColor = True
        Me.rbExcluirIgual.Visible = False
        '
        'rbIncluirDiferente
        '
        Me.rbIncluirDiferente.AutoSize = True
        Me.rbIncluirDiferente.Location = New System.Drawing.Point(368, 199)
        Me.rbIncluirDiferente.Margin = New System.Windows.Forms.Padding(4)
        Me.rbIncluirDiferente.Name = "rbIncluirDiferente"
        Me.rbIncluirDiferente.Size = New System.Drawing.Size(79, 21)
        Me.rbIncluirDiferente.TabIndex = 4
        Me.rbIncluirDiferente.Text = "Ninguno"
        Me.rbIncluirDiferente.UseVisualStyleBackColor = True
        '
        'rbIncluirIgual
        '
        Me.rbIncluirIgual.AutoSize = True
        Me.rbIncluirIgual.Location = New System.Drawing.Point(368, 172)
        Me.rbIncluirIgual.Margin = New System.Windows.Forms.Padding(4)
        Me.rbIncluirIgual.Name = "rbIncluirIgual"
        Me.rbIncluirIgual.Size = New System.Drawing.Size(104, 21)
        Me.rbIncluirIgual.TabIndex = 3
        Me.rbIncluirIgual.Text = "De nombres"
        Me.rbIncluirIgual.UseVisualStyleBackColor = True
        '
        'btnBusquedaDepartamento
        '
        Me.btnBusquedaDepartamento.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnBusquedaDepartamento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnBusquedaDepartamento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBusquedaDepartamento.Location = New System.Drawing.Point(508, 9)
        Me.btnBusquedaDepartamento.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBusquedaDepartamento.Name = "btnBusquedaDepartamento"
        Me.btnBusquedaDepartamento.Size = New System.Drawing.Size(131, 28)
        Me.btnBusquedaDepartamento.TabIndex = 2
        Me.btnBusquedaDepartamento.Text = "AGREGAR"
        Me.btnBusquedaDepartamento.UseVisualStyleBackColor = False
        '
        'chkDepartamentos
        '
        Me.chkDepartamentos.AccessibleDescription = "09-04-21 CalraLor            txtDepartamentos As CheckBox chkDepartamentos"
        Me.chkDepartamentos.AutoSize = True
        Me.chkDepartamentos.Checked = True
        Me.chkDepartamentos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDepartamentos.Location = New System.Drawing.Point(508, 44)
        Me.chkDepartamentos.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDepartamentos.Name = "chkDepartamentos"
        Me.chkDepartamentos.Size = New System.Drawing.Size(71, 21)
        Me.chkDepartamentos.TabIndex = 1
        Me.chkDepartamentos.Text = "Inician"
        Me.chkDepartamentos.UseVisualStyleBackColor = True
        Me.chkDepartamentos.Visible = False
        '
        'txtCriterios
        '
        Me.txtCriterios.BackColor = System.Drawing.SystemColors.Window
        Me.txtCriterios.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCriterios.Location = New System.Drawing.Point(9, 9)
        Me.txtCriterios.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCriterios.MaxLength = 40
        Me.txtCriterios.Multiline = True
        Me.txtCriterios.Name = "txtCriterios"
        Me.txtCriterios.ReadOnly = True
        Me.txtCriterios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCriterios.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCriterios.Size = New System.Drawing.Size(332, 122)
        Me.txtCriterios.TabIndex = 0
        '
        'Empresas
        '
        Me.Empresas.Controls.Add(Me.chklbEmpresa)
        Me.Empresas.Location = New System.Drawing.Point(4, 25)
        Me.Empresas.Margin = New System.Windows.Forms.Padding(4)
        Me.Empresas.Name = "Empresas"
        Me.Empresas.Padding = New System.Windows.Forms.Padding(4)
        Me.Empresas.Size = New System.Drawing.Size(875, 354)
        Me.Empresas.TabIndex = 10
        Me.Empresas.Text = "Empresas"
        Me.Empresas.UseVisualStyleBackColor = True
        '
        'chklbEmpresa
        '
        Me.chklbEmpresa.FormattingEnabled = True
        Me.chklbEmpresa.Location = New System.Drawing.Point(0, 0)
        Me.chklbEmpresa.Margin = New System.Windows.Forms.Padding(4)
        Me.chklbEmpresa.Name = "chklbEmpresa"
        Me.chklbEmpresa.Size = New System.Drawing.Size(728, 327)
        Me.chklbEmpresa.TabIndex = 0
        '
        'TabPage_Comedor
        '
        Me.TabPage_Comedor.Controls.Add(Me.clbComedor)
        Me.TabPage_Comedor.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Comedor.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_Comedor.Name = "TabPage_Comedor"
        Me.TabPage_Comedor.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage_Comedor.Size = New System.Drawing.Size(875, 354)
        Me.TabPage_Comedor.TabIndex = 11
        Me.TabPage_Comedor.Text = "Comedor"
        Me.TabPage_Comedor.UseVisualStyleBackColor = True
        '
        'clbComedor
        '
        Me.clbComedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbComedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clbComedor.FormattingEnabled = True
        Me.clbComedor.Items.AddRange(New Object() {"Registro de Consignaciones", "Registro de Cortes", "Caja (Registro y Consulta de Ventas de Comedor)", "Control de Consumo por Lector de Huella en Comedor", "Piso Planta", "Comedor", "Bodega", "Cocina", "Productos", "Staff (Empleados Comedor)", "Menús", "Modelizado Menús", "Platillos", "Recetas"})
        Me.clbComedor.Location = New System.Drawing.Point(4, 4)
        Me.clbComedor.Margin = New System.Windows.Forms.Padding(4)
        Me.clbComedor.Name = "clbComedor"
        Me.clbComedor.Size = New System.Drawing.Size(867, 346)
        Me.clbComedor.TabIndex = 0
        '
        'TabPage_Nube
        '
        Me.TabPage_Nube.Controls.Add(Me.CheckedListBox_Nube)
        Me.TabPage_Nube.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Nube.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_Nube.Name = "TabPage_Nube"
        Me.TabPage_Nube.Size = New System.Drawing.Size(875, 354)
        Me.TabPage_Nube.TabIndex = 14
        Me.TabPage_Nube.Text = "Nube"
        Me.TabPage_Nube.UseVisualStyleBackColor = True
        '
        'CheckedListBox_Nube
        '
        Me.CheckedListBox_Nube.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox_Nube.FormattingEnabled = True
        Me.CheckedListBox_Nube.Items.AddRange(New Object() {"Acerca BRATETIX", "Nube"})
        Me.CheckedListBox_Nube.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox_Nube.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckedListBox_Nube.Name = "CheckedListBox_Nube"
        Me.CheckedListBox_Nube.Size = New System.Drawing.Size(875, 354)
        Me.CheckedListBox_Nube.TabIndex = 0
        '
        'TabPage_Movil
        '
        Me.TabPage_Movil.Controls.Add(Me.CheckedListBox_Movil)
        Me.TabPage_Movil.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Movil.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_Movil.Name = "TabPage_Movil"
        Me.TabPage_Movil.Size = New System.Drawing.Size(875, 354)
        Me.TabPage_Movil.TabIndex = 13
        Me.TabPage_Movil.Text = "Móvil"
        Me.TabPage_Movil.UseVisualStyleBackColor = True
        '
        'CheckedListBox_Movil
        '
        Me.CheckedListBox_Movil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox_Movil.FormattingEnabled = True
        Me.CheckedListBox_Movil.Items.AddRange(New Object() {"Sucursales", "Gráfica Mensual", "Detalle Por Sucursal", "Calendario DOF con Vacaciones"})
        Me.CheckedListBox_Movil.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox_Movil.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckedListBox_Movil.Name = "CheckedListBox_Movil"
        Me.CheckedListBox_Movil.Size = New System.Drawing.Size(875, 354)
        Me.CheckedListBox_Movil.TabIndex = 0
        '
        'TabPage_Registros
        '
        Me.TabPage_Registros.Controls.Add(Me.CheckedListBox_Registros)
        Me.TabPage_Registros.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Registros.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_Registros.Name = "TabPage_Registros"
        Me.TabPage_Registros.Size = New System.Drawing.Size(875, 354)
        Me.TabPage_Registros.TabIndex = 15
        Me.TabPage_Registros.Text = "Registros"
        Me.TabPage_Registros.UseVisualStyleBackColor = True
        '
        'CheckedListBox_Registros
        '
        Me.CheckedListBox_Registros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox_Registros.FormattingEnabled = True
        Me.CheckedListBox_Registros.Items.AddRange(New Object() {"Restaurar"})
        Me.CheckedListBox_Registros.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox_Registros.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckedListBox_Registros.Name = "CheckedListBox_Registros"
        Me.CheckedListBox_Registros.Size = New System.Drawing.Size(875, 354)
        Me.CheckedListBox_Registros.TabIndex = 0
        '
        'TabPage_VistaSimple
        '
        Me.TabPage_VistaSimple.Controls.Add(Me.CheckedListBox_VistaSimple)
        Me.TabPage_VistaSimple.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_VistaSimple.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage_VistaSimple.Name = "TabPage_VistaSimple"
        Me.TabPage_VistaSimple.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage_VistaSimple.Size = New System.Drawing.Size(875, 354)
        Me.TabPage_VistaSimple.TabIndex = 12
        Me.TabPage_VistaSimple.Text = "App Móvil"
        Me.TabPage_VistaSimple.UseVisualStyleBackColor = True
        '
        'CheckedListBox_VistaSimple
        '
        Me.CheckedListBox_VistaSimple.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox_VistaSimple.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CheckedListBox_VistaSimple.FormattingEnabled = True
        Me.CheckedListBox_VistaSimple.Items.AddRange(New Object() {"Planta", "Útiles Escolares", "Rol Nómina Quincena / Semanal APP Móvil"})
        Me.CheckedListBox_VistaSimple.Location = New System.Drawing.Point(4, 4)
        Me.CheckedListBox_VistaSimple.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckedListBox_VistaSimple.Name = "CheckedListBox_VistaSimple"
        Me.CheckedListBox_VistaSimple.Size = New System.Drawing.Size(867, 346)
        Me.CheckedListBox_VistaSimple.TabIndex = 0
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(15, 191)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(148, 21)
        Me.CheckBox1.TabIndex = 159
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'FrmUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(908, 643)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txtPasswordUsuario)
        Me.Controls.Add(Me.LblStatusUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LblStatusUsuarioPic)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dgvUsuarios)
        Me.Controls.Add(Me.LblDgvBack)
        Me.Controls.Add(Me.ToolStripHuella)
        Me.Controls.Add(Me.tcUsuariosPerfiles)
        Me.Controls.Add(Me.StatusHuella)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUsuarios"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Catálogo de Usuarios"
        CType(Me.dgvUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmHuella.ResumeLayout(False)
        Me.StatusHuella.ResumeLayout(False)
        Me.StatusHuella.PerformLayout()
        Me.ToolStripHuella.ResumeLayout(False)
        Me.ToolStripHuella.PerformLayout()
        Me.tcUsuariosPerfiles.ResumeLayout(False)
        Me.tpSistema.ResumeLayout(False)
        Me.tpEmpresa.ResumeLayout(False)
        Me.tpCatalogos.ResumeLayout(False)
        Me.tpProcesos.ResumeLayout(False)
        Me.tpReportes.ResumeLayout(False)
        Me.tpTimbrado.ResumeLayout(False)
        Me.tpAyuda.ResumeLayout(False)
        Me.tpCriterio.ResumeLayout(False)
        Me.tpCriterio.PerformLayout()
        Me.Empresas.ResumeLayout(False)
        Me.TabPage_Comedor.ResumeLayout(False)
        Me.TabPage_Nube.ResumeLayout(False)
        Me.TabPage_Movil.ResumeLayout(False)
        Me.TabPage_Registros.ResumeLayout(False)
        Me.TabPage_VistaSimple.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
