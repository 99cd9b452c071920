Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEnvioInformaciónBiometrica2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEnvioInformaciónBiometrica2))
        Me.gbEmpleados = New System.Windows.Forms.GroupBox()
        Me.btnSeleccionarTodos = New System.Windows.Forms.Button()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dgvEmpleadosNUBE = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbxTerminales = New System.Windows.Forms.ComboBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbComandos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOpcionesAvanzadas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbVisibleLightFace = New System.Windows.Forms.RadioButton()
        Me.rbtRostro = New System.Windows.Forms.RadioButton()
        Me.rbtHuellaDactilar = New System.Windows.Forms.RadioButton()
        Me.btnProcesar = New System.Windows.Forms.Button()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SerieTerminal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblNOTA = New System.Windows.Forms.Label()
        Me.gbEmpleados.SuspendLayout()
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbEmpleados
        '
        Me.gbEmpleados.Controls.Add(Me.btnSeleccionarTodos)
        Me.gbEmpleados.Controls.Add(Me.txtPIN)
        Me.gbEmpleados.Controls.Add(Me.Label4)
        Me.gbEmpleados.Controls.Add(Me.dgvEmpleadosNUBE)
        Me.gbEmpleados.Controls.Add(Me.Label3)
        Me.gbEmpleados.Controls.Add(Me.cbxTerminales)
        Me.gbEmpleados.Controls.Add(Me.txtNombre)
        Me.gbEmpleados.Controls.Add(Me.Label2)
        Me.gbEmpleados.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEmpleados.Location = New System.Drawing.Point(12, 43)
        Me.gbEmpleados.Name = "gbEmpleados"
        Me.gbEmpleados.Size = New System.Drawing.Size(475, 497)
        Me.gbEmpleados.TabIndex = 0
        Me.gbEmpleados.TabStop = False
        Me.gbEmpleados.Text = "Selecciona al Empleado"
        '
        'btnSeleccionarTodos
        '
        Me.btnSeleccionarTodos.Enabled = False
        Me.btnSeleccionarTodos.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.btnSeleccionarTodos.Location = New System.Drawing.Point(236, 434)
        Me.btnSeleccionarTodos.Name = "btnSeleccionarTodos"
        Me.btnSeleccionarTodos.Size = New System.Drawing.Size(185, 30)
        Me.btnSeleccionarTodos.TabIndex = 185
        Me.btnSeleccionarTodos.Text = "Toggle SELECT"
        Me.btnSeleccionarTodos.UseVisualStyleBackColor = True
        Me.btnSeleccionarTodos.Visible = False
        '
        'txtPIN
        '
        Me.txtPIN.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPIN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPIN.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.txtPIN.Location = New System.Drawing.Point(348, 116)
        Me.txtPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(71, 22)
        Me.txtPIN.TabIndex = 41
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 25)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "TERMINAL ZK:"
        '
        'dgvEmpleadosNUBE
        '
        Me.dgvEmpleadosNUBE.AccessibleDescription = "ss"
        Me.dgvEmpleadosNUBE.AllowUserToAddRows = False
        Me.dgvEmpleadosNUBE.AllowUserToDeleteRows = False
        Me.dgvEmpleadosNUBE.AllowUserToOrderColumns = True
        Me.dgvEmpleadosNUBE.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgvEmpleadosNUBE.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleadosNUBE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEmpleadosNUBE.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvEmpleadosNUBE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosNUBE.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosNUBE.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosNUBE.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleadosNUBE.ColumnHeadersHeight = 17
        Me.dgvEmpleadosNUBE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEmpleadosNUBE.ColumnHeadersVisible = False
        Me.dgvEmpleadosNUBE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.ID})
        Me.dgvEmpleadosNUBE.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosNUBE.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosNUBE.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosNUBE.Location = New System.Drawing.Point(37, 146)
        Me.dgvEmpleadosNUBE.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEmpleadosNUBE.Name = "dgvEmpleadosNUBE"
        Me.dgvEmpleadosNUBE.ReadOnly = True
        Me.dgvEmpleadosNUBE.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosNUBE.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleadosNUBE.RowHeadersVisible = False
        Me.dgvEmpleadosNUBE.RowHeadersWidth = 20
        Me.dgvEmpleadosNUBE.RowTemplate.Height = 17
        Me.dgvEmpleadosNUBE.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosNUBE.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleadosNUBE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosNUBE.ShowCellToolTips = False
        Me.dgvEmpleadosNUBE.Size = New System.Drawing.Size(382, 281)
        Me.dgvEmpleadosNUBE.StandardTab = True
        Me.dgvEmpleadosNUBE.TabIndex = 42
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Aspirante"
        Me.Nombre.MinimumWidth = 6
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 225
        '
        'ID
        '
        Me.ID.HeaderText = "PIN"
        Me.ID.MinimumWidth = 6
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 75
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.Label3.Location = New System.Drawing.Point(348, 90)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 22)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "PIN"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxTerminales
        '
        Me.cbxTerminales.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.cbxTerminales.FormattingEnabled = True
        Me.cbxTerminales.Location = New System.Drawing.Point(194, 42)
        Me.cbxTerminales.Name = "cbxTerminales"
        Me.cbxTerminales.Size = New System.Drawing.Size(276, 24)
        Me.cbxTerminales.TabIndex = 184
        Me.cbxTerminales.Text = "venga"
        '
        'txtNombre
        '
        Me.txtNombre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtNombre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.txtNombre.Location = New System.Drawing.Point(37, 116)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(305, 22)
        Me.txtNombre.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.Label2.Location = New System.Drawing.Point(35, 90)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(307, 22)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Nombre"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbComandos, Me.ToolStripSeparator1, Me.tsbOpcionesAvanzadas, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(971, 27)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 182
        '
        'tsbComandos
        '
        Me.tsbComandos.Image = My.Resources.Resources.filefind
        Me.tsbComandos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbComandos.Name = "tsbComandos"
        Me.tsbComandos.Size = New System.Drawing.Size(104, 24)
        Me.tsbComandos.Text = "Comandos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbOpcionesAvanzadas
        '
        Me.tsbOpcionesAvanzadas.Image = CType(resources.GetObject("tsbOpcionesAvanzadas.Image"), System.Drawing.Image)
        Me.tsbOpcionesAvanzadas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpcionesAvanzadas.Name = "tsbOpcionesAvanzadas"
        Me.tsbOpcionesAvanzadas.Size = New System.Drawing.Size(168, 24)
        Me.tsbOpcionesAvanzadas.Text = "Opciones Avanzadas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "F1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbVisibleLightFace)
        Me.GroupBox2.Controls.Add(Me.rbtRostro)
        Me.GroupBox2.Controls.Add(Me.rbtHuellaDactilar)
        Me.GroupBox2.Controls.Add(Me.btnProcesar)
        Me.GroupBox2.Controls.Add(Me.dgvTerminales)
        Me.GroupBox2.Font = New System.Drawing.Font("Segoe UI", 13.8!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(511, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(447, 433)
        Me.GroupBox2.TabIndex = 183
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "TERMINALES DISPONIBLES"
        '
        'rbVisibleLightFace
        '
        Me.rbVisibleLightFace.AutoSize = True
        Me.rbVisibleLightFace.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.rbVisibleLightFace.Location = New System.Drawing.Point(295, 354)
        Me.rbVisibleLightFace.Name = "rbVisibleLightFace"
        Me.rbVisibleLightFace.Size = New System.Drawing.Size(131, 21)
        Me.rbVisibleLightFace.TabIndex = 10
        Me.rbVisibleLightFace.TabStop = True
        Me.rbVisibleLightFace.Text = "Visible Light Face"
        Me.rbVisibleLightFace.UseVisualStyleBackColor = True
        '
        'rbtRostro
        '
        Me.rbtRostro.AutoSize = True
        Me.rbtRostro.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.rbtRostro.Location = New System.Drawing.Point(197, 354)
        Me.rbtRostro.Name = "rbtRostro"
        Me.rbtRostro.Size = New System.Drawing.Size(71, 21)
        Me.rbtRostro.TabIndex = 8
        Me.rbtRostro.TabStop = True
        Me.rbtRostro.Text = "Rostro"
        Me.rbtRostro.UseVisualStyleBackColor = True
        '
        'rbtHuellaDactilar
        '
        Me.rbtHuellaDactilar.AutoSize = True
        Me.rbtHuellaDactilar.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.rbtHuellaDactilar.Location = New System.Drawing.Point(24, 354)
        Me.rbtHuellaDactilar.Name = "rbtHuellaDactilar"
        Me.rbtHuellaDactilar.Size = New System.Drawing.Size(119, 21)
        Me.rbtHuellaDactilar.TabIndex = 7
        Me.rbtHuellaDactilar.TabStop = True
        Me.rbtHuellaDactilar.Text = "Huella Dactilar"
        Me.rbtHuellaDactilar.UseVisualStyleBackColor = True
        '
        'btnProcesar
        '
        Me.btnProcesar.Enabled = False
        Me.btnProcesar.Font = New System.Drawing.Font("Segoe UI", 7.8!)
        Me.btnProcesar.Location = New System.Drawing.Point(256, 383)
        Me.btnProcesar.Name = "btnProcesar"
        Me.btnProcesar.Size = New System.Drawing.Size(185, 44)
        Me.btnProcesar.TabIndex = 9
        Me.btnProcesar.Text = "ENVIAR BIOMETRÍA"
        Me.btnProcesar.UseVisualStyleBackColor = True
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTerminales.ColumnHeadersVisible = False
        Me.dgvTerminales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Descripcion, Me.SerieTerminal, Me.Modelo})
        Me.dgvTerminales.Location = New System.Drawing.Point(24, 33)
        Me.dgvTerminales.MultiSelect = False
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RowHeadersWidth = 51
        Me.dgvTerminales.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTerminales.RowTemplate.Height = 24
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(402, 308)
        Me.dgvTerminales.TabIndex = 5
        '
        'Descripcion
        '
        Me.Descripcion.HeaderText = "Terminal ZK"
        Me.Descripcion.MinimumWidth = 6
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        Me.Descripcion.Width = 125
        '
        'SerieTerminal
        '
        Me.SerieTerminal.HeaderText = "SerieTerminal"
        Me.SerieTerminal.MinimumWidth = 6
        Me.SerieTerminal.Name = "SerieTerminal"
        Me.SerieTerminal.ReadOnly = True
        Me.SerieTerminal.Width = 125
        '
        'Modelo
        '
        Me.Modelo.HeaderText = "Modelo"
        Me.Modelo.MinimumWidth = 6
        Me.Modelo.Name = "Modelo"
        Me.Modelo.ReadOnly = True
        Me.Modelo.Width = 125
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "SerieTerminal"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descripcion"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "SerieTerminal"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Descripcion"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Modelo"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 125
        '
        'lblNOTA
        '
        Me.lblNOTA.AutoSize = True
        Me.lblNOTA.Location = New System.Drawing.Point(519, 497)
        Me.lblNOTA.Name = "lblNOTA"
        Me.lblNOTA.Size = New System.Drawing.Size(433, 51)
        Me.lblNOTA.TabIndex = 184
        Me.lblNOTA.Text = "NOTA:  Solo se envían datos a la terminal ZK cuando ésta realiza el " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "evento de ""Checada de entrada"". Si la terminal " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "envía otro evento, el comando no se reconoce y no " &
    "se procesa."
        '
        'FrmEnvioInformaciónBiometrica2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(971, 557)
        Me.Controls.Add(Me.lblNOTA)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.Controls.Add(Me.gbEmpleados)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEnvioInformaciónBiometrica2"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Envío de comandos"
        Me.gbEmpleados.ResumeLayout(False)
        Me.gbEmpleados.PerformLayout()
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents gbEmpleados As GroupBox
    Friend WithEvents txtPIN As TextBox
    Friend WithEvents dgvEmpleadosNUBE As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents tsbOpcionesAvanzadas As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents Label4 As Label
    Friend WithEvents cbxTerminales As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rbVisibleLightFace As RadioButton
    Friend WithEvents rbtRostro As RadioButton
    Friend WithEvents rbtHuellaDactilar As RadioButton
    Friend WithEvents btnProcesar As Button
    Friend WithEvents dgvTerminales As DataGridView
    Friend WithEvents tsbComandos As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents btnSeleccionarTodos As Button
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents SerieTerminal As DataGridViewTextBoxColumn
    Friend WithEvents Modelo As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents lblNOTA As Label
End Class
End Namespace
