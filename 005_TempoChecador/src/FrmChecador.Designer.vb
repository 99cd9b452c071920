Partial Public Class FrmChecador

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento.
    ' It creates and lays out the controls that FrmChecador.vb declares; the compiler's constructor
    ' of a DesignerGenerated form calls it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripChecador = New System.Windows.Forms.ToolStrip()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbColor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BlancoTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmogTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.LavandaTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.AzulTSMI = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbAcercaDe = New System.Windows.Forms.ToolStripMenuItem()
        Me.timChecador = New System.Windows.Forms.Timer(Me.components)
        Me.timControlDeHora = New System.Windows.Forms.Timer(Me.components)
        Me.TimerColoqueSuDedo = New System.Windows.Forms.Timer(Me.components)
        Me.tlpChecador = New System.Windows.Forms.TableLayoutPanel()
        Me.LblNombreEmpresa = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LblDiaActual = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LblHoraActual = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.LblFechaActualAlfabetico = New System.Windows.Forms.Label()
        Me.LblFechaActualNumerica = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtClave = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblEmpleado = New System.Windows.Forms.Label()
        Me.textNombreLargoEmpleado = New System.Windows.Forms.TextBox()
        Me.lblDepartamento = New System.Windows.Forms.Label()
        Me.textDepartamento = New System.Windows.Forms.TextBox()
        Me.lblTurnoEntrada = New System.Windows.Forms.Label()
        Me.textTurnoEntrada = New System.Windows.Forms.TextBox()
        Me.lblTurnoSalida = New System.Windows.Forms.Label()
        Me.textTurnoSalida = New System.Windows.Forms.TextBox()
        Me.lblComidaEntrada = New System.Windows.Forms.Label()
        Me.textComidaEntrada = New System.Windows.Forms.TextBox()
        Me.lblComidaSalida = New System.Windows.Forms.Label()
        Me.textComidaSalida = New System.Windows.Forms.TextBox()
        Me.LblEtiquetaFotografia = New System.Windows.Forms.Label()
        Me.btnFotografia = New System.Windows.Forms.Button()
        Me.LblEtiquetaHuella = New System.Windows.Forms.Label()
        Me.picHuella = New System.Windows.Forms.PictureBox()
        Me.btnHuella = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LblCodigoEvento = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LblDescripcionEvento = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LblHoraRegistrada = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.textNotificaciones = New System.Windows.Forms.TextBox()
        Me.gbRegistrosDelChecador = New System.Windows.Forms.GroupBox()
        Me.dgvEventosRegistrados = New System.Windows.Forms.DataGridView()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.lblCalidadEnLectura = New System.Windows.Forms.Label()
        Me.lblMensaje = New System.Windows.Forms.Label()
        Me.lblDemo = New System.Windows.Forms.Label()
        Me.LblEtiquetaDiasRestantes = New System.Windows.Forms.Label()
        Me.ToolStripChecador.SuspendLayout()
        Me.tlpChecador.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picHuella, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbRegistrosDelChecador.SuspendLayout()
        CType(Me.dgvEventosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripChecador
        '
        Me.ToolStripChecador.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripChecador.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSalir, Me.ToolStripSeparator1, Me.tsbColor, Me.ToolStripSeparator2, Me.tsbAyuda})
        Me.ToolStripChecador.Name = "ToolStripChecador"
        '
        'tsbSalir
        '
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Text = "Salir"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tsbColor
        '
        Me.tsbColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlancoTSMI, Me.SmogTSMI, Me.LavandaTSMI, Me.AzulTSMI})
        Me.tsbColor.Name = "tsbColor"
        Me.tsbColor.Text = "Color"
        '
        'BlancoTSMI
        '
        Me.BlancoTSMI.Name = "BlancoTSMI"
        Me.BlancoTSMI.Text = "Blanco"
        '
        'SmogTSMI
        '
        Me.SmogTSMI.Name = "SmogTSMI"
        Me.SmogTSMI.Text = "Smog"
        '
        'LavandaTSMI
        '
        Me.LavandaTSMI.Name = "LavandaTSMI"
        Me.LavandaTSMI.Text = "Lavanda"
        '
        'AzulTSMI
        '
        Me.AzulTSMI.Name = "AzulTSMI"
        Me.AzulTSMI.Text = "Azul"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'tsbAyuda
        '
        Me.tsbAyuda.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAcercaDe})
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Text = "Ayuda"
        '
        'tsbAcercaDe
        '
        Me.tsbAcercaDe.Name = "tsbAcercaDe"
        Me.tsbAcercaDe.Text = "Acerca de..."
        '
        'timControlDeHora
        '
        Me.timControlDeHora.Interval = 1000
        '
        'tlpChecador
        '
        Me.tlpChecador.ColumnCount = 3
        Me.tlpChecador.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpChecador.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.tlpChecador.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.34!))
        Me.tlpChecador.Controls.Add(Me.LblNombreEmpresa, 0, 0)
        Me.tlpChecador.Controls.Add(Me.GroupBox8, 0, 1)
        Me.tlpChecador.Controls.Add(Me.GroupBox7, 1, 1)
        Me.tlpChecador.Controls.Add(Me.GroupBox6, 2, 1)
        Me.tlpChecador.Controls.Add(Me.GroupBox10, 0, 2)
        Me.tlpChecador.Controls.Add(Me.GroupBox2, 1, 2)
        Me.tlpChecador.Controls.Add(Me.GroupBox5, 0, 3)
        Me.tlpChecador.Controls.Add(Me.GroupBox4, 1, 3)
        Me.tlpChecador.Controls.Add(Me.GroupBox3, 2, 3)
        Me.tlpChecador.Controls.Add(Me.GroupBox1, 0, 4)
        Me.tlpChecador.Controls.Add(Me.gbRegistrosDelChecador, 1, 4)
        Me.tlpChecador.Controls.Add(Me.GroupBox9, 0, 5)
        Me.tlpChecador.Controls.Add(Me.lblDemo, 0, 6)
        Me.tlpChecador.Controls.Add(Me.LblEtiquetaDiasRestantes, 1, 6)
        Me.tlpChecador.SetColumnSpan(Me.LblNombreEmpresa, 3)
        Me.tlpChecador.SetColumnSpan(Me.GroupBox2, 2)
        Me.tlpChecador.SetColumnSpan(Me.gbRegistrosDelChecador, 2)
        Me.tlpChecador.SetColumnSpan(Me.GroupBox9, 3)
        Me.tlpChecador.SetColumnSpan(Me.LblEtiquetaDiasRestantes, 2)
        Me.tlpChecador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpChecador.Name = "tlpChecador"
        Me.tlpChecador.RowCount = 7
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 56.0!))
        Me.tlpChecador.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        '
        'LblNombreEmpresa
        '
        Me.LblNombreEmpresa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblNombreEmpresa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LblNombreEmpresa.Name = "LblNombreEmpresa"
        Me.LblNombreEmpresa.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LblDiaActual)
        Me.GroupBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Text = "Día"
        '
        'LblDiaActual
        '
        Me.LblDiaActual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDiaActual.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Bold)
        Me.LblDiaActual.Name = "LblDiaActual"
        Me.LblDiaActual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LblHoraActual)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "Hora"
        '
        'LblHoraActual
        '
        Me.LblHoraActual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblHoraActual.Font = New System.Drawing.Font("Verdana", 28.0!, System.Drawing.FontStyle.Bold)
        Me.LblHoraActual.Name = "LblHoraActual"
        Me.LblHoraActual.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LblFechaActualAlfabetico)
        Me.GroupBox6.Controls.Add(Me.LblFechaActualNumerica)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Text = "Fecha"
        '
        'LblFechaActualNumerica
        '
        Me.LblFechaActualNumerica.Dock = System.Windows.Forms.DockStyle.Top
        Me.LblFechaActualNumerica.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LblFechaActualNumerica.Name = "LblFechaActualNumerica"
        Me.LblFechaActualNumerica.Size = New System.Drawing.Size(300, 36)
        Me.LblFechaActualNumerica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFechaActualAlfabetico
        '
        Me.LblFechaActualAlfabetico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFechaActualAlfabetico.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.LblFechaActualAlfabetico.Name = "LblFechaActualAlfabetico"
        Me.LblFechaActualAlfabetico.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.txtClave)
        Me.GroupBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Text = "Clave del empleado (Enter para checar)"
        '
        'txtClave
        '
        Me.txtClave.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtClave.Font = New System.Drawing.Font("Verdana", 24.0!, System.Drawing.FontStyle.Bold)
        Me.txtClave.Name = "txtClave"
        Me.txtClave.TabIndex = 0
        Me.txtClave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtClave.UseSystemPasswordChar = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblEmpleado)
        Me.GroupBox2.Controls.Add(Me.textNombreLargoEmpleado)
        Me.GroupBox2.Controls.Add(Me.lblDepartamento)
        Me.GroupBox2.Controls.Add(Me.textDepartamento)
        Me.GroupBox2.Controls.Add(Me.lblTurnoEntrada)
        Me.GroupBox2.Controls.Add(Me.textTurnoEntrada)
        Me.GroupBox2.Controls.Add(Me.lblTurnoSalida)
        Me.GroupBox2.Controls.Add(Me.textTurnoSalida)
        Me.GroupBox2.Controls.Add(Me.lblComidaEntrada)
        Me.GroupBox2.Controls.Add(Me.textComidaEntrada)
        Me.GroupBox2.Controls.Add(Me.lblComidaSalida)
        Me.GroupBox2.Controls.Add(Me.textComidaSalida)
        Me.GroupBox2.Controls.Add(Me.LblEtiquetaFotografia)
        Me.GroupBox2.Controls.Add(Me.btnFotografia)
        Me.GroupBox2.Controls.Add(Me.LblEtiquetaHuella)
        Me.GroupBox2.Controls.Add(Me.picHuella)
        Me.GroupBox2.Controls.Add(Me.btnHuella)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Text = "Empleado"
        '
        'lblEmpleado
        '
        Me.lblEmpleado.AutoSize = True
        Me.lblEmpleado.Location = New System.Drawing.Point(10, 28)
        Me.lblEmpleado.Name = "lblEmpleado"
        Me.lblEmpleado.Text = "Empleado"
        '
        'textNombreLargoEmpleado
        '
        Me.textNombreLargoEmpleado.Location = New System.Drawing.Point(120, 25)
        Me.textNombreLargoEmpleado.Name = "textNombreLargoEmpleado"
        Me.textNombreLargoEmpleado.ReadOnly = True
        Me.textNombreLargoEmpleado.Size = New System.Drawing.Size(260, 20)
        Me.textNombreLargoEmpleado.TabStop = False
        '
        'lblDepartamento
        '
        Me.lblDepartamento.AutoSize = True
        Me.lblDepartamento.Location = New System.Drawing.Point(10, 58)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Text = "Departamento"
        '
        'textDepartamento
        '
        Me.textDepartamento.Location = New System.Drawing.Point(120, 55)
        Me.textDepartamento.Name = "textDepartamento"
        Me.textDepartamento.ReadOnly = True
        Me.textDepartamento.Size = New System.Drawing.Size(260, 20)
        Me.textDepartamento.TabStop = False
        '
        'lblTurnoEntrada
        '
        Me.lblTurnoEntrada.AutoSize = True
        Me.lblTurnoEntrada.Location = New System.Drawing.Point(10, 88)
        Me.lblTurnoEntrada.Name = "lblTurnoEntrada"
        Me.lblTurnoEntrada.Text = "Entrada turno"
        '
        'textTurnoEntrada
        '
        Me.textTurnoEntrada.Location = New System.Drawing.Point(120, 85)
        Me.textTurnoEntrada.Name = "textTurnoEntrada"
        Me.textTurnoEntrada.ReadOnly = True
        Me.textTurnoEntrada.Size = New System.Drawing.Size(80, 20)
        Me.textTurnoEntrada.TabStop = False
        '
        'lblTurnoSalida
        '
        Me.lblTurnoSalida.AutoSize = True
        Me.lblTurnoSalida.Location = New System.Drawing.Point(210, 88)
        Me.lblTurnoSalida.Name = "lblTurnoSalida"
        Me.lblTurnoSalida.Text = "Salida turno"
        '
        'textTurnoSalida
        '
        Me.textTurnoSalida.Location = New System.Drawing.Point(300, 85)
        Me.textTurnoSalida.Name = "textTurnoSalida"
        Me.textTurnoSalida.ReadOnly = True
        Me.textTurnoSalida.Size = New System.Drawing.Size(80, 20)
        Me.textTurnoSalida.TabStop = False
        '
        'lblComidaEntrada
        '
        Me.lblComidaEntrada.AutoSize = True
        Me.lblComidaEntrada.Location = New System.Drawing.Point(10, 118)
        Me.lblComidaEntrada.Name = "lblComidaEntrada"
        Me.lblComidaEntrada.Text = "Entrada comida"
        '
        'textComidaEntrada
        '
        Me.textComidaEntrada.Location = New System.Drawing.Point(120, 115)
        Me.textComidaEntrada.Name = "textComidaEntrada"
        Me.textComidaEntrada.ReadOnly = True
        Me.textComidaEntrada.Size = New System.Drawing.Size(80, 20)
        Me.textComidaEntrada.TabStop = False
        '
        'lblComidaSalida
        '
        Me.lblComidaSalida.AutoSize = True
        Me.lblComidaSalida.Location = New System.Drawing.Point(210, 118)
        Me.lblComidaSalida.Name = "lblComidaSalida"
        Me.lblComidaSalida.Text = "Salida comida"
        '
        'textComidaSalida
        '
        Me.textComidaSalida.Location = New System.Drawing.Point(300, 115)
        Me.textComidaSalida.Name = "textComidaSalida"
        Me.textComidaSalida.ReadOnly = True
        Me.textComidaSalida.Size = New System.Drawing.Size(80, 20)
        Me.textComidaSalida.TabStop = False
        '
        'LblEtiquetaFotografia
        '
        Me.LblEtiquetaFotografia.AutoSize = True
        Me.LblEtiquetaFotografia.Location = New System.Drawing.Point(400, 20)
        Me.LblEtiquetaFotografia.Name = "LblEtiquetaFotografia"
        Me.LblEtiquetaFotografia.Text = "Fotografía"
        '
        'btnFotografia
        '
        Me.btnFotografia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnFotografia.Location = New System.Drawing.Point(400, 38)
        Me.btnFotografia.Name = "btnFotografia"
        Me.btnFotografia.Size = New System.Drawing.Size(110, 100)
        Me.btnFotografia.TabStop = False
        '
        'LblEtiquetaHuella
        '
        Me.LblEtiquetaHuella.AutoSize = True
        Me.LblEtiquetaHuella.Location = New System.Drawing.Point(525, 20)
        Me.LblEtiquetaHuella.Name = "LblEtiquetaHuella"
        Me.LblEtiquetaHuella.Text = "Huella"
        '
        'picHuella
        '
        Me.picHuella.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHuella.Location = New System.Drawing.Point(525, 38)
        Me.picHuella.Name = "picHuella"
        Me.picHuella.Size = New System.Drawing.Size(110, 100)
        Me.picHuella.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'btnHuella
        '
        Me.btnHuella.Location = New System.Drawing.Point(525, 143)
        Me.btnHuella.Name = "btnHuella"
        Me.btnHuella.Size = New System.Drawing.Size(110, 30)
        Me.btnHuella.TabStop = False
        Me.btnHuella.Text = "Checar con huella"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblCodigoEvento)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "Código"
        '
        'LblCodigoEvento
        '
        Me.LblCodigoEvento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCodigoEvento.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblCodigoEvento.Name = "LblCodigoEvento"
        Me.LblCodigoEvento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LblDescripcionEvento)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Text = "Evento"
        '
        'LblDescripcionEvento
        '
        Me.LblDescripcionEvento.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDescripcionEvento.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblDescripcionEvento.Name = "LblDescripcionEvento"
        Me.LblDescripcionEvento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblHoraRegistrada)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Text = "Hora registrada"
        '
        'LblHoraRegistrada
        '
        Me.LblHoraRegistrada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblHoraRegistrada.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LblHoraRegistrada.Name = "LblHoraRegistrada"
        Me.LblHoraRegistrada.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textNotificaciones)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Text = "Notificaciones"
        '
        'textNotificaciones
        '
        Me.textNotificaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textNotificaciones.Multiline = True
        Me.textNotificaciones.Name = "textNotificaciones"
        Me.textNotificaciones.ReadOnly = True
        Me.textNotificaciones.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textNotificaciones.TabStop = False
        '
        'gbRegistrosDelChecador
        '
        Me.gbRegistrosDelChecador.Controls.Add(Me.dgvEventosRegistrados)
        Me.gbRegistrosDelChecador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbRegistrosDelChecador.Name = "gbRegistrosDelChecador"
        Me.gbRegistrosDelChecador.Text = "Registros del checador"
        '
        'dgvEventosRegistrados
        '
        Me.dgvEventosRegistrados.AllowUserToAddRows = False
        Me.dgvEventosRegistrados.AllowUserToDeleteRows = False
        Me.dgvEventosRegistrados.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvEventosRegistrados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEventosRegistrados.Columns.Add("FechaHora", "Fecha y hora")
        Me.dgvEventosRegistrados.Columns.Add("Clave", "Clave")
        Me.dgvEventosRegistrados.Columns.Add("Empleado", "Empleado")
        Me.dgvEventosRegistrados.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEventosRegistrados.Name = "dgvEventosRegistrados"
        Me.dgvEventosRegistrados.ReadOnly = True
        Me.dgvEventosRegistrados.RowHeadersVisible = False
        Me.dgvEventosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEventosRegistrados.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.lblMensaje)
        Me.GroupBox9.Controls.Add(Me.lblCalidadEnLectura)
        Me.GroupBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Text = "Mensaje"
        '
        'lblCalidadEnLectura
        '
        Me.lblCalidadEnLectura.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCalidadEnLectura.Name = "lblCalidadEnLectura"
        Me.lblCalidadEnLectura.Size = New System.Drawing.Size(200, 30)
        Me.lblCalidadEnLectura.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMensaje
        '
        Me.lblMensaje.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMensaje.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDemo
        '
        Me.lblDemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDemo.ForeColor = System.Drawing.Color.Red
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.Text = "DEMO"
        Me.lblDemo.Visible = False
        '
        'LblEtiquetaDiasRestantes
        '
        Me.LblEtiquetaDiasRestantes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEtiquetaDiasRestantes.ForeColor = System.Drawing.Color.Red
        Me.LblEtiquetaDiasRestantes.Name = "LblEtiquetaDiasRestantes"
        Me.LblEtiquetaDiasRestantes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmChecador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.tlpChecador)
        Me.Controls.Add(Me.ToolStripChecador)
        Me.Name = "FrmChecador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checador"
        Me.ToolStripChecador.ResumeLayout(False)
        Me.ToolStripChecador.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picHuella, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbRegistrosDelChecador.ResumeLayout(False)
        CType(Me.dgvEventosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.tlpChecador.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
