Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEnvioinformaciónbiometrica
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEnvioinformaciónbiometrica))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSeleccionarTodos = New System.Windows.Forms.Button()
        Me.dgvEmpleadosNUBE = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbxTerminales = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbVisibleLightFace = New System.Windows.Forms.RadioButton()
        Me.rbtInformacion = New System.Windows.Forms.RadioButton()
        Me.rbtRostro = New System.Windows.Forms.RadioButton()
        Me.rbtHuellaDactilar = New System.Windows.Forms.RadioButton()
        Me.btnProcesar = New System.Windows.Forms.Button()
        Me.dgvTerminales = New System.Windows.Forms.DataGridView()
        Me.SerieTerminal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Modelo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnActualizarComandos = New System.Windows.Forms.Button()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbOpcionesAvanzadas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvComandos = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CommmitTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TransTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OvertTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblComandos = New System.Windows.Forms.Label()
        Me.btnLimpiarComandos = New System.Windows.Forms.Button()
        Me.lblLimpiar = New System.Windows.Forms.Label()
        Me.lblComandosText = New System.Windows.Forms.Label()
        Me.lblComandosTotateles = New System.Windows.Forms.Label()
        Me.lblComandosProcesadosT = New System.Windows.Forms.Label()
        Me.lblComandosProcesados = New System.Windows.Forms.Label()
        Me.lblComandosNoProcesadosT = New System.Windows.Forms.Label()
        Me.lblComandosNoProcesados = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        CType(Me.dgvComandos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSeleccionarTodos)
        Me.GroupBox1.Controls.Add(Me.dgvEmpleadosNUBE)
        Me.GroupBox1.Controls.Add(Me.cbxTerminales)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(539, 433)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Empleados"
        '
        'btnSeleccionarTodos
        '
        Me.btnSeleccionarTodos.Enabled = False
        Me.btnSeleccionarTodos.Location = New System.Drawing.Point(18, 77)
        Me.btnSeleccionarTodos.Name = "btnSeleccionarTodos"
        Me.btnSeleccionarTodos.Size = New System.Drawing.Size(185, 30)
        Me.btnSeleccionarTodos.TabIndex = 3
        Me.btnSeleccionarTodos.Text = "Seleccionar Todos"
        Me.btnSeleccionarTodos.UseVisualStyleBackColor = True
        Me.btnSeleccionarTodos.Visible = False
        '
        'dgvEmpleadosNUBE
        '
        Me.dgvEmpleadosNUBE.AllowUserToAddRows = False
        Me.dgvEmpleadosNUBE.AllowUserToDeleteRows = False
        Me.dgvEmpleadosNUBE.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEmpleadosNUBE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEmpleadosNUBE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Nombre})
        Me.dgvEmpleadosNUBE.Location = New System.Drawing.Point(18, 113)
        Me.dgvEmpleadosNUBE.Name = "dgvEmpleadosNUBE"
        Me.dgvEmpleadosNUBE.ReadOnly = True
        Me.dgvEmpleadosNUBE.RowHeadersWidth = 51
        Me.dgvEmpleadosNUBE.RowTemplate.Height = 24
        Me.dgvEmpleadosNUBE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosNUBE.Size = New System.Drawing.Size(503, 301)
        Me.dgvEmpleadosNUBE.TabIndex = 4
        '
        'ID
        '
        Me.ID.HeaderText = "Id_Lector"
        Me.ID.MinimumWidth = 6
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 125
        '
        'Nombre
        '
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.MinimumWidth = 6
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 125
        '
        'cbxTerminales
        '
        Me.cbxTerminales.FormattingEnabled = True
        Me.cbxTerminales.Location = New System.Drawing.Point(201, 32)
        Me.cbxTerminales.Name = "cbxTerminales"
        Me.cbxTerminales.Size = New System.Drawing.Size(276, 24)
        Me.cbxTerminales.TabIndex = 1
        Me.cbxTerminales.Text = "-Seleccione un Terminal-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Terminales ZK:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbVisibleLightFace)
        Me.GroupBox2.Controls.Add(Me.rbtInformacion)
        Me.GroupBox2.Controls.Add(Me.rbtRostro)
        Me.GroupBox2.Controls.Add(Me.rbtHuellaDactilar)
        Me.GroupBox2.Controls.Add(Me.btnProcesar)
        Me.GroupBox2.Controls.Add(Me.dgvTerminales)
        Me.GroupBox2.Location = New System.Drawing.Point(568, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(425, 433)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Terminales"
        '
        'rbVisibleLightFace
        '
        Me.rbVisibleLightFace.AutoSize = True
        Me.rbVisibleLightFace.Location = New System.Drawing.Point(262, 354)
        Me.rbVisibleLightFace.Name = "rbVisibleLightFace"
        Me.rbVisibleLightFace.Size = New System.Drawing.Size(131, 21)
        Me.rbVisibleLightFace.TabIndex = 10
        Me.rbVisibleLightFace.TabStop = True
        Me.rbVisibleLightFace.Text = "Visible Light Face"
        Me.rbVisibleLightFace.UseVisualStyleBackColor = True
        '
        'rbtInformacion
        '
        Me.rbtInformacion.AutoSize = True
        Me.rbtInformacion.Location = New System.Drawing.Point(7, 404)
        Me.rbtInformacion.Name = "rbtInformacion"
        Me.rbtInformacion.Size = New System.Drawing.Size(102, 21)
        Me.rbtInformacion.TabIndex = 6
        Me.rbtInformacion.TabStop = True
        Me.rbtInformacion.Text = "Información"
        Me.rbtInformacion.UseVisualStyleBackColor = True
        Me.rbtInformacion.Visible = False
        '
        'rbtRostro
        '
        Me.rbtRostro.AutoSize = True
        Me.rbtRostro.Location = New System.Drawing.Point(157, 354)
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
        Me.rbtHuellaDactilar.Location = New System.Drawing.Point(7, 354)
        Me.rbtHuellaDactilar.Name = "rbtHuellaDactilar"
        Me.rbtHuellaDactilar.Size = New System.Drawing.Size(119, 21)
        Me.rbtHuellaDactilar.TabIndex = 7
        Me.rbtHuellaDactilar.TabStop = True
        Me.rbtHuellaDactilar.Text = "Huella Dactil"
        Me.rbtHuellaDactilar.UseVisualStyleBackColor = True
        '
        'btnProcesar
        '
        Me.btnProcesar.Enabled = False
        Me.btnProcesar.Location = New System.Drawing.Point(224, 381)
        Me.btnProcesar.Name = "btnProcesar"
        Me.btnProcesar.Size = New System.Drawing.Size(185, 44)
        Me.btnProcesar.TabIndex = 9
        Me.btnProcesar.Text = "Procesar"
        Me.btnProcesar.UseVisualStyleBackColor = True
        '
        'dgvTerminales
        '
        Me.dgvTerminales.AllowUserToAddRows = False
        Me.dgvTerminales.AllowUserToDeleteRows = False
        Me.dgvTerminales.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTerminales.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SerieTerminal, Me.Modelo})
        Me.dgvTerminales.Location = New System.Drawing.Point(7, 30)
        Me.dgvTerminales.MultiSelect = False
        Me.dgvTerminales.Name = "dgvTerminales"
        Me.dgvTerminales.ReadOnly = True
        Me.dgvTerminales.RowHeadersWidth = 51
        Me.dgvTerminales.RowTemplate.Height = 24
        Me.dgvTerminales.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminales.Size = New System.Drawing.Size(402, 308)
        Me.dgvTerminales.TabIndex = 5
        '
        'SerieTerminal
        '
        Me.SerieTerminal.HeaderText = "Serie"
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 495)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Comandos:"
        '
        'btnActualizarComandos
        '
        Me.btnActualizarComandos.Enabled = False
        Me.btnActualizarComandos.Location = New System.Drawing.Point(557, 489)
        Me.btnActualizarComandos.Name = "btnActualizarComandos"
        Me.btnActualizarComandos.Size = New System.Drawing.Size(185, 30)
        Me.btnActualizarComandos.TabIndex = 10
        Me.btnActualizarComandos.Text = "Actualizar Comandos"
        Me.btnActualizarComandos.UseVisualStyleBackColor = True
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOpcionesAvanzadas, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(1005, 27)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 181
        '
        'tsbOpcionesAvanzadas
        '
        Me.tsbOpcionesAvanzadas.Image = CType(resources.GetObject("tsbOpcionesAvanzadas.Image"), System.Drawing.Image)
        Me.tsbOpcionesAvanzadas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpcionesAvanzadas.Name = "tsbOpcionesAvanzadas"
        Me.tsbOpcionesAvanzadas.Size = New System.Drawing.Size(168, 24)
        Me.tsbOpcionesAvanzadas.Text = "Opciones Avanzadas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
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
        Me.tsbSalir.ToolTipText = "Guardar sin cerrar"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Serie"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Modelo"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Id_Municipio"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Id_Sucursal"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 125
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Nombre"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 125
        '
        'dgvComandos
        '
        Me.dgvComandos.AllowUserToAddRows = False
        Me.dgvComandos.AllowUserToDeleteRows = False
        Me.dgvComandos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvComandos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvComandos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.CommmitTime, Me.TransTime, Me.OvertTime, Me.DataGridViewTextBoxColumn8})
        Me.dgvComandos.Location = New System.Drawing.Point(31, 525)
        Me.dgvComandos.MultiSelect = False
        Me.dgvComandos.Name = "dgvComandos"
        Me.dgvComandos.ReadOnly = True
        Me.dgvComandos.RowHeadersWidth = 51
        Me.dgvComandos.RowTemplate.Height = 24
        Me.dgvComandos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvComandos.Size = New System.Drawing.Size(946, 221)
        Me.dgvComandos.TabIndex = 182
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descripción Comando"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Width = 125
        '
        'CommmitTime
        '
        Me.CommmitTime.HeaderText = "Fecha de Envio"
        Me.CommmitTime.MinimumWidth = 6
        Me.CommmitTime.Name = "CommmitTime"
        Me.CommmitTime.ReadOnly = True
        Me.CommmitTime.Width = 137
        '
        'TransTime
        '
        Me.TransTime.HeaderText = "Fecha de Transmición"
        Me.TransTime.MinimumWidth = 6
        Me.TransTime.Name = "TransTime"
        Me.TransTime.ReadOnly = True
        Me.TransTime.Width = 137
        '
        'OvertTime
        '
        Me.OvertTime.HeaderText = "Fecha de Overtime"
        Me.OvertTime.MinimumWidth = 6
        Me.OvertTime.Name = "OvertTime"
        Me.OvertTime.ReadOnly = True
        Me.OvertTime.Width = 137
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Status"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 125
        '
        'lblComandos
        '
        Me.lblComandos.AutoSize = True
        Me.lblComandos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblComandos.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComandos.ForeColor = System.Drawing.Color.Blue
        Me.lblComandos.Location = New System.Drawing.Point(749, 489)
        Me.lblComandos.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblComandos.Name = "lblComandos"
        Me.lblComandos.Size = New System.Drawing.Size(14, 15)
        Me.lblComandos.TabIndex = 183
        Me.lblComandos.Text = "?"
        '
        'btnLimpiarComandos
        '
        Me.btnLimpiarComandos.Enabled = False
        Me.btnLimpiarComandos.Location = New System.Drawing.Point(792, 489)
        Me.btnLimpiarComandos.Name = "btnLimpiarComandos"
        Me.btnLimpiarComandos.Size = New System.Drawing.Size(185, 30)
        Me.btnLimpiarComandos.TabIndex = 184
        Me.btnLimpiarComandos.Text = "Limpiar Comandos"
        Me.btnLimpiarComandos.UseVisualStyleBackColor = True
        '
        'lblLimpiar
        '
        Me.lblLimpiar.AutoSize = True
        Me.lblLimpiar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLimpiar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimpiar.ForeColor = System.Drawing.Color.Blue
        Me.lblLimpiar.Location = New System.Drawing.Point(978, 489)
        Me.lblLimpiar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLimpiar.Name = "lblLimpiar"
        Me.lblLimpiar.Size = New System.Drawing.Size(14, 15)
        Me.lblLimpiar.TabIndex = 185
        Me.lblLimpiar.Text = "?"
        '
        'lblComandosText
        '
        Me.lblComandosText.AutoSize = True
        Me.lblComandosText.Location = New System.Drawing.Point(28, 749)
        Me.lblComandosText.Name = "lblComandosText"
        Me.lblComandosText.Size = New System.Drawing.Size(126, 17)
        Me.lblComandosText.TabIndex = 186
        Me.lblComandosText.Text = "Comandos a enviar:"
        '
        'lblComandosTotateles
        '
        Me.lblComandosTotateles.AutoSize = True
        Me.lblComandosTotateles.Location = New System.Drawing.Point(160, 749)
        Me.lblComandosTotateles.Name = "lblComandosTotateles"
        Me.lblComandosTotateles.Size = New System.Drawing.Size(16, 17)
        Me.lblComandosTotateles.TabIndex = 187
        Me.lblComandosTotateles.Text = "0"
        '
        'lblComandosProcesadosT
        '
        Me.lblComandosProcesadosT.AutoSize = True
        Me.lblComandosProcesadosT.Location = New System.Drawing.Point(588, 749)
        Me.lblComandosProcesadosT.Name = "lblComandosProcesadosT"
        Me.lblComandosProcesadosT.Size = New System.Drawing.Size(154, 17)
        Me.lblComandosProcesadosT.TabIndex = 188
        Me.lblComandosProcesadosT.Text = "Comandos procesados:"
        '
        'lblComandosProcesados
        '
        Me.lblComandosProcesados.AutoSize = True
        Me.lblComandosProcesados.Location = New System.Drawing.Point(747, 749)
        Me.lblComandosProcesados.Name = "lblComandosProcesados"
        Me.lblComandosProcesados.Size = New System.Drawing.Size(16, 17)
        Me.lblComandosProcesados.TabIndex = 189
        Me.lblComandosProcesados.Text = "0"
        '
        'lblComandosNoProcesadosT
        '
        Me.lblComandosNoProcesadosT.AutoSize = True
        Me.lblComandosNoProcesadosT.Location = New System.Drawing.Point(789, 749)
        Me.lblComandosNoProcesadosT.Name = "lblComandosNoProcesadosT"
        Me.lblComandosNoProcesadosT.Size = New System.Drawing.Size(152, 17)
        Me.lblComandosNoProcesadosT.TabIndex = 190
        Me.lblComandosNoProcesadosT.Text = "Comandos Pendientes:"
        '
        'lblComandosNoProcesados
        '
        Me.lblComandosNoProcesados.AutoSize = True
        Me.lblComandosNoProcesados.Location = New System.Drawing.Point(947, 749)
        Me.lblComandosNoProcesados.Name = "lblComandosNoProcesados"
        Me.lblComandosNoProcesados.Size = New System.Drawing.Size(16, 17)
        Me.lblComandosNoProcesados.TabIndex = 191
        Me.lblComandosNoProcesados.Text = "0"
        '
        'FrmEnvioinformaciónbiometrica
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1005, 783)
        Me.Controls.Add(Me.lblComandosNoProcesados)
        Me.Controls.Add(Me.lblComandosNoProcesadosT)
        Me.Controls.Add(Me.lblComandosProcesados)
        Me.Controls.Add(Me.lblComandosProcesadosT)
        Me.Controls.Add(Me.lblComandosTotateles)
        Me.Controls.Add(Me.lblComandosText)
        Me.Controls.Add(Me.lblLimpiar)
        Me.Controls.Add(Me.btnLimpiarComandos)
        Me.Controls.Add(Me.lblComandos)
        Me.Controls.Add(Me.dgvComandos)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.Controls.Add(Me.btnActualizarComandos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "FrmEnvioinformaciónbiometrica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Envio de Información Biometrica"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvEmpleadosNUBE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvTerminales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        CType(Me.dgvComandos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnSeleccionarTodos As Button
    Friend WithEvents dgvEmpleadosNUBE As DataGridView
    Friend WithEvents cbxTerminales As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents btnProcesar As Button
    Friend WithEvents dgvTerminales As DataGridView
    Friend WithEvents SerieTerminal As DataGridViewTextBoxColumn
    Friend WithEvents Modelo As DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
    Friend WithEvents rbtInformacion As RadioButton
    Friend WithEvents rbtRostro As RadioButton
    Friend WithEvents rbtHuellaDactilar As RadioButton
    Friend WithEvents btnActualizarComandos As Button
    Friend WithEvents ToolStripTerminales_ZK As ToolStrip
    Friend WithEvents tsbOpcionesAvanzadas As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents dgvComandos As DataGridView
    Friend WithEvents lblComandos As Label
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents CommmitTime As DataGridViewTextBoxColumn
    Friend WithEvents TransTime As DataGridViewTextBoxColumn
    Friend WithEvents OvertTime As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents btnLimpiarComandos As Button
    Friend WithEvents lblLimpiar As Label
    Friend WithEvents rbVisibleLightFace As RadioButton
    Friend WithEvents lblComandosText As Label
    Friend WithEvents lblComandosTotateles As Label
    Friend WithEvents lblComandosProcesadosT As Label
    Friend WithEvents lblComandosProcesados As Label
    Friend WithEvents lblComandosNoProcesadosT As Label
    Friend WithEvents lblComandosNoProcesados As Label
End Class
End Namespace
