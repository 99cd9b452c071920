Namespace TalviVan
Partial Class FrmPermisosHoraConsulta
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPermisosHoraConsulta))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslPermisos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbAgregar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFiltroEmpleados = New System.Windows.Forms.ToolStripButton()
        Me.tsbFiltroPermisos = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiPermisoSinGoce = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPermisoConGoce = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiActivas = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiInactivas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbEmpleadosSegunFiltro = New System.Windows.Forms.ToolStripButton()
        Me.tsbConsultaEmpleadoHorario = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkbHoras = New System.Windows.Forms.CheckBox()
        Me.chkbDia = New System.Windows.Forms.CheckBox()
        Me.chkPermisoPorDia = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMotivo = New System.Windows.Forms.TextBox()
        Me.dtpHoraFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtpHoraInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rbPSH = New System.Windows.Forms.RadioButton()
        Me.rbPCH = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblNota = New System.Windows.Forms.Label()
        Me.LblSoloAlEmpleado = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblCentroCostoSeleccionado = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.LblAreaSeleccionada = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LblTiposDeHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoPeriodo = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroTipoEmpleado = New System.Windows.Forms.Label()
        Me.LblPuestoSeleccionado = New System.Windows.Forms.Label()
        Me.LblTipoEmpleadoSeleccionado = New System.Windows.Forms.Label()
        Me.LblDepartamentoSeleccionado = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroHorario = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroDepartamento = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroPuesto = New System.Windows.Forms.Label()
        Me.LblTipoPeriodoSeleccionado = New System.Windows.Forms.Label()
        Me.LblHorarioSeleccionado = New System.Windows.Forms.Label()
        Me.dgvPermisos = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LblEtiquetaFiltroEstado = New System.Windows.Forms.Label()
        Me.LblEstadoSeleccionado = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvPermisos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tsslPermisos})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 495)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1086, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(58, 17)
        Me.ToolStripStatusLabel1.Text = "Registros:"
        '
        'tsslPermisos
        '
        Me.tsslPermisos.Name = "tsslPermisos"
        Me.tsslPermisos.Size = New System.Drawing.Size(13, 17)
        Me.tsslPermisos.Text = "0"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAgregar, Me.tsbGrabar, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator3, Me.tsbCancelar, Me.ToolStripSeparator6, Me.tsbFiltroEmpleados, Me.tsbFiltroPermisos, Me.ToolStripSeparator5, Me.tsbEmpleadosSegunFiltro, Me.tsbConsultaEmpleadoHorario, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(1086, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbAgregar
        '
        Me.tsbAgregar.Image = My.Resources.Resources.add
        Me.tsbAgregar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAgregar.Name = "tsbAgregar"
        Me.tsbAgregar.Size = New System.Drawing.Size(69, 22)
        Me.tsbAgregar.Text = "Agregar"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.accept
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(64, 22)
        Me.ToolStripButton2.Text = "Buscar"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.delete
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(72, 22)
        Me.ToolStripButton3.Text = "Eliminar"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFiltroEmpleados
        '
        Me.tsbFiltroEmpleados.Image = My.Resources.Resources.FiltroGris
        Me.tsbFiltroEmpleados.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltroEmpleados.Name = "tsbFiltroEmpleados"
        Me.tsbFiltroEmpleados.Size = New System.Drawing.Size(131, 22)
        Me.tsbFiltroEmpleados.Text = "Filtro empleados"
        '
        'tsbFiltroPermisos
        '
        Me.tsbFiltroPermisos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPermisoSinGoce, Me.tsmiPermisoConGoce, Me.ToolStripSeparator4, Me.tsmiActivas, Me.tsmiInactivas})
        Me.tsbFiltroPermisos.Image = My.Resources.Resources.FiltroGris
        Me.tsbFiltroPermisos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFiltroPermisos.Name = "tsbFiltroPermisos"
        Me.tsbFiltroPermisos.Size = New System.Drawing.Size(130, 22)
        Me.tsbFiltroPermisos.Text = "Filtro permisos"
        '
        'tsmiPermisoSinGoce
        '
        Me.tsmiPermisoSinGoce.Checked = True
        Me.tsmiPermisoSinGoce.CheckOnClick = True
        Me.tsmiPermisoSinGoce.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiPermisoSinGoce.Name = "tsmiPermisoSinGoce"
        Me.tsmiPermisoSinGoce.Size = New System.Drawing.Size(225, 22)
        Me.tsmiPermisoSinGoce.Text = "Permiso sin goce de sueldo"
        '
        'tsmiPermisoConGoce
        '
        Me.tsmiPermisoConGoce.Checked = True
        Me.tsmiPermisoConGoce.CheckOnClick = True
        Me.tsmiPermisoConGoce.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiPermisoConGoce.Name = "tsmiPermisoConGoce"
        Me.tsmiPermisoConGoce.Size = New System.Drawing.Size(225, 22)
        Me.tsmiPermisoConGoce.Text = "Permiso con goce de sueldo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(222, 6)
        '
        'tsmiActivas
        '
        Me.tsmiActivas.Checked = True
        Me.tsmiActivas.CheckOnClick = True
        Me.tsmiActivas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiActivas.Name = "tsmiActivas"
        Me.tsmiActivas.Size = New System.Drawing.Size(225, 22)
        Me.tsmiActivas.Text = "Activas"
        '
        'tsmiInactivas
        '
        Me.tsmiInactivas.CheckOnClick = True
        Me.tsmiInactivas.Name = "tsmiInactivas"
        Me.tsmiInactivas.Size = New System.Drawing.Size(225, 22)
        Me.tsmiInactivas.Text = "Inactivas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbEmpleadosSegunFiltro
        '
        Me.tsbEmpleadosSegunFiltro.Image = My.Resources.Resources.user_go
        Me.tsbEmpleadosSegunFiltro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEmpleadosSegunFiltro.Name = "tsbEmpleadosSegunFiltro"
        Me.tsbEmpleadosSegunFiltro.Size = New System.Drawing.Size(148, 22)
        Me.tsbEmpleadosSegunFiltro.Text = "Empleados sin permiso"
        '
        'tsbConsultaEmpleadoHorario
        '
        Me.tsbConsultaEmpleadoHorario.Image = My.Resources.Resources.filefind
        Me.tsbConsultaEmpleadoHorario.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConsultaEmpleadoHorario.Name = "tsbConsultaEmpleadoHorario"
        Me.tsbConsultaEmpleadoHorario.Size = New System.Drawing.Size(173, 22)
        Me.tsbConsultaEmpleadoHorario.Text = "Consulta horario empleado"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "Salir"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.chkPermisoPorDia)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtMotivo)
        Me.GroupBox1.Controls.Add(Me.dtpHoraFinal)
        Me.GroupBox1.Controls.Add(Me.dtpHoraInicial)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.rbPSH)
        Me.GroupBox1.Controls.Add(Me.rbPCH)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.dtpFechaFinal)
        Me.GroupBox1.Controls.Add(Me.dtpFechaInicial)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblNota)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1062, 124)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Permiso"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkbHoras)
        Me.GroupBox2.Controls.Add(Me.chkbDia)
        Me.GroupBox2.Location = New System.Drawing.Point(462, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(187, 47)
        Me.GroupBox2.TabIndex = 202
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tiempo"
        '
        'chkbHoras
        '
        Me.chkbHoras.AutoSize = True
        Me.chkbHoras.Checked = True
        Me.chkbHoras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbHoras.Location = New System.Drawing.Point(6, 19)
        Me.chkbHoras.Name = "chkbHoras"
        Me.chkbHoras.Size = New System.Drawing.Size(92, 17)
        Me.chkbHoras.TabIndex = 200
        Me.chkbHoras.Text = "Por periodo"
        Me.chkbHoras.UseVisualStyleBackColor = True
        '
        'chkbDia
        '
        Me.chkbDia.AutoSize = True
        Me.chkbDia.Location = New System.Drawing.Point(100, 19)
        Me.chkbDia.Name = "chkbDia"
        Me.chkbDia.Size = New System.Drawing.Size(82, 17)
        Me.chkbDia.TabIndex = 201
        Me.chkbDia.Text = "Por horas"
        Me.chkbDia.UseVisualStyleBackColor = True
        '
        'chkPermisoPorDia
        '
        Me.chkPermisoPorDia.AutoSize = True
        Me.chkPermisoPorDia.Location = New System.Drawing.Point(33, 88)
        Me.chkPermisoPorDia.Name = "chkPermisoPorDia"
        Me.chkPermisoPorDia.Size = New System.Drawing.Size(186, 17)
        Me.chkPermisoPorDia.TabIndex = 207
        Me.chkPermisoPorDia.Text = "Descontar incapacidad por día"
        Me.chkPermisoPorDia.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(670, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 13)
        Me.Label9.TabIndex = 206
        Me.Label9.Text = "Motivo:"
        '
        'txtMotivo
        '
        Me.txtMotivo.Location = New System.Drawing.Point(728, 33)
        Me.txtMotivo.Multiline = True
        Me.txtMotivo.Name = "txtMotivo"
        Me.txtMotivo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMotivo.Size = New System.Drawing.Size(317, 61)
        Me.txtMotivo.TabIndex = 205
        '
        'dtpHoraFinal
        '
        Me.dtpHoraFinal.CustomFormat = "hh:mm tt"
        Me.dtpHoraFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHoraFinal.Location = New System.Drawing.Point(305, 60)
        Me.dtpHoraFinal.Name = "dtpHoraFinal"
        Me.dtpHoraFinal.ShowUpDown = True
        Me.dtpHoraFinal.Size = New System.Drawing.Size(95, 20)
        Me.dtpHoraFinal.TabIndex = 204
        '
        'dtpHoraInicial
        '
        Me.dtpHoraInicial.CustomFormat = "hh:mm tt"
        Me.dtpHoraInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHoraInicial.Location = New System.Drawing.Point(105, 61)
        Me.dtpHoraInicial.Name = "dtpHoraInicial"
        Me.dtpHoraInicial.ShowUpDown = True
        Me.dtpHoraInicial.Size = New System.Drawing.Size(95, 20)
        Me.dtpHoraInicial.TabIndex = 203
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(237, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 202
        Me.Label8.Text = "Hora final:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 201
        Me.Label7.Text = "Hora inicial:"
        '
        'rbPSH
        '
        Me.rbPSH.AutoSize = True
        Me.rbPSH.Location = New System.Drawing.Point(523, 76)
        Me.rbPSH.Name = "rbPSH"
        Me.rbPSH.Size = New System.Drawing.Size(116, 17)
        Me.rbPSH.TabIndex = 200
        Me.rbPSH.Text = "Permisos sin horas"
        Me.rbPSH.UseVisualStyleBackColor = True
        '
        'rbPCH
        '
        Me.rbPCH.AutoSize = True
        Me.rbPCH.Checked = True
        Me.rbPCH.Location = New System.Drawing.Point(523, 56)
        Me.rbPCH.Name = "rbPCH"
        Me.rbPCH.Size = New System.Drawing.Size(120, 17)
        Me.rbPCH.TabIndex = 199
        Me.rbPCH.TabStop = True
        Me.rbPCH.Text = "Permisos con horas"
        Me.rbPCH.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(459, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 198
        Me.Label5.Text = "Horario:"
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.AccessibleDescription = "dtpFechaFinal"
        Me.dtpFechaFinal.CustomFormat = "dd/MMMM/yyyy"
        Me.dtpFechaFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaFinal.Location = New System.Drawing.Point(305, 29)
        Me.dtpFechaFinal.Name = "dtpFechaFinal"
        Me.dtpFechaFinal.Size = New System.Drawing.Size(95, 20)
        Me.dtpFechaFinal.TabIndex = 3
        Me.dtpFechaFinal.Value = New Date(2013, 6, 7, 23, 59, 59, 0)
        '
        'dtpFechaInicial
        '
        Me.dtpFechaInicial.AccessibleDescription = "dtpFechaFInicial"
        Me.dtpFechaInicial.CustomFormat = "dd/MMMM/yyyy"
        Me.dtpFechaInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaInicial.Location = New System.Drawing.Point(105, 30)
        Me.dtpFechaInicial.Name = "dtpFechaInicial"
        Me.dtpFechaInicial.Size = New System.Drawing.Size(95, 20)
        Me.dtpFechaInicial.TabIndex = 2
        Me.dtpFechaInicial.Value = New Date(2013, 6, 7, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label2.Location = New System.Drawing.Point(237, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fecha final:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label1.Location = New System.Drawing.Point(30, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha inicial:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.Label4.Location = New System.Drawing.Point(24, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(388, 40)
        Me.Label4.TabIndex = 200
        Me.Label4.Text = "PERIODO *:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNota
        '
        Me.lblNota.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNota.ForeColor = System.Drawing.Color.DarkRed
        Me.lblNota.Location = New System.Drawing.Point(226, 87)
        Me.lblNota.Name = "lblNota"
        Me.lblNota.Size = New System.Drawing.Size(710, 34)
        Me.lblNota.TabIndex = 208
        Me.lblNota.Text = resources.GetString("lblNota.Text")
        Me.lblNota.Visible = False
        '
        'LblSoloAlEmpleado
        '
        Me.LblSoloAlEmpleado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblSoloAlEmpleado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblSoloAlEmpleado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblSoloAlEmpleado.Location = New System.Drawing.Point(921, 33)
        Me.LblSoloAlEmpleado.Name = "LblSoloAlEmpleado"
        Me.LblSoloAlEmpleado.Size = New System.Drawing.Size(160, 13)
        Me.LblSoloAlEmpleado.TabIndex = 197
        Me.LblSoloAlEmpleado.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.Location = New System.Drawing.Point(829, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 196
        Me.Label3.Text = "Sólo al empleado:"
        '
        'LblCentroCostoSeleccionado
        '
        Me.LblCentroCostoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblCentroCostoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblCentroCostoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblCentroCostoSeleccionado.Location = New System.Drawing.Point(302, 33)
        Me.LblCentroCostoSeleccionado.Name = "LblCentroCostoSeleccionado"
        Me.LblCentroCostoSeleccionado.Size = New System.Drawing.Size(122, 13)
        Me.LblCentroCostoSeleccionado.TabIndex = 194
        Me.LblCentroCostoSeleccionado.Text = "*"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(219, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(85, 13)
        Me.Label39.TabIndex = 195
        Me.Label39.Text = "Centro de costo:"
        '
        'LblAreaSeleccionada
        '
        Me.LblAreaSeleccionada.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblAreaSeleccionada.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblAreaSeleccionada.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblAreaSeleccionada.Location = New System.Drawing.Point(93, 53)
        Me.LblAreaSeleccionada.Name = "LblAreaSeleccionada"
        Me.LblAreaSeleccionada.Size = New System.Drawing.Size(122, 13)
        Me.LblAreaSeleccionada.TabIndex = 192
        Me.LblAreaSeleccionada.Text = "*"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(10, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 13)
        Me.Label37.TabIndex = 193
        Me.Label37.Text = "Área:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(599, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 13)
        Me.Label20.TabIndex = 191
        Me.Label20.Text = "Tipo de horario:"
        '
        'LblTiposDeHorarioSeleccionado
        '
        Me.LblTiposDeHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTiposDeHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTiposDeHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTiposDeHorarioSeleccionado.Location = New System.Drawing.Point(692, 33)
        Me.LblTiposDeHorarioSeleccionado.Name = "LblTiposDeHorarioSeleccionado"
        Me.LblTiposDeHorarioSeleccionado.Size = New System.Drawing.Size(131, 13)
        Me.LblTiposDeHorarioSeleccionado.TabIndex = 190
        Me.LblTiposDeHorarioSeleccionado.Text = "*"
        '
        'LblEtiquetaFiltroTipoPeriodo
        '
        Me.LblEtiquetaFiltroTipoPeriodo.AutoSize = True
        Me.LblEtiquetaFiltroTipoPeriodo.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoPeriodo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoPeriodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoPeriodo.Location = New System.Drawing.Point(10, 33)
        Me.LblEtiquetaFiltroTipoPeriodo.Name = "LblEtiquetaFiltroTipoPeriodo"
        Me.LblEtiquetaFiltroTipoPeriodo.Size = New System.Drawing.Size(86, 13)
        Me.LblEtiquetaFiltroTipoPeriodo.TabIndex = 188
        Me.LblEtiquetaFiltroTipoPeriodo.Text = "Tipo de periodo:"
        '
        'LblEtiquetaFiltroTipoEmpleado
        '
        Me.LblEtiquetaFiltroTipoEmpleado.AutoSize = True
        Me.LblEtiquetaFiltroTipoEmpleado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroTipoEmpleado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroTipoEmpleado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroTipoEmpleado.Location = New System.Drawing.Point(599, 53)
        Me.LblEtiquetaFiltroTipoEmpleado.Name = "LblEtiquetaFiltroTipoEmpleado"
        Me.LblEtiquetaFiltroTipoEmpleado.Size = New System.Drawing.Size(95, 13)
        Me.LblEtiquetaFiltroTipoEmpleado.TabIndex = 178
        Me.LblEtiquetaFiltroTipoEmpleado.Text = "Tipo de empleado:"
        '
        'LblPuestoSeleccionado
        '
        Me.LblPuestoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblPuestoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblPuestoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblPuestoSeleccionado.Location = New System.Drawing.Point(471, 33)
        Me.LblPuestoSeleccionado.Name = "LblPuestoSeleccionado"
        Me.LblPuestoSeleccionado.Size = New System.Drawing.Size(122, 13)
        Me.LblPuestoSeleccionado.TabIndex = 185
        Me.LblPuestoSeleccionado.Text = "*"
        '
        'LblTipoEmpleadoSeleccionado
        '
        Me.LblTipoEmpleadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoEmpleadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoEmpleadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoEmpleadoSeleccionado.Location = New System.Drawing.Point(692, 53)
        Me.LblTipoEmpleadoSeleccionado.Name = "LblTipoEmpleadoSeleccionado"
        Me.LblTipoEmpleadoSeleccionado.Size = New System.Drawing.Size(131, 13)
        Me.LblTipoEmpleadoSeleccionado.TabIndex = 183
        Me.LblTipoEmpleadoSeleccionado.Text = "*"
        '
        'LblDepartamentoSeleccionado
        '
        Me.LblDepartamentoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblDepartamentoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblDepartamentoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblDepartamentoSeleccionado.Location = New System.Drawing.Point(302, 53)
        Me.LblDepartamentoSeleccionado.Name = "LblDepartamentoSeleccionado"
        Me.LblDepartamentoSeleccionado.Size = New System.Drawing.Size(122, 13)
        Me.LblDepartamentoSeleccionado.TabIndex = 182
        Me.LblDepartamentoSeleccionado.Text = "*"
        '
        'LblEtiquetaFiltroHorario
        '
        Me.LblEtiquetaFiltroHorario.AutoSize = True
        Me.LblEtiquetaFiltroHorario.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroHorario.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroHorario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroHorario.Location = New System.Drawing.Point(430, 53)
        Me.LblEtiquetaFiltroHorario.Name = "LblEtiquetaFiltroHorario"
        Me.LblEtiquetaFiltroHorario.Size = New System.Drawing.Size(44, 13)
        Me.LblEtiquetaFiltroHorario.TabIndex = 181
        Me.LblEtiquetaFiltroHorario.Text = "Horario:"
        '
        'LblEtiquetaFiltroDepartamento
        '
        Me.LblEtiquetaFiltroDepartamento.AutoSize = True
        Me.LblEtiquetaFiltroDepartamento.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroDepartamento.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroDepartamento.Location = New System.Drawing.Point(219, 53)
        Me.LblEtiquetaFiltroDepartamento.Name = "LblEtiquetaFiltroDepartamento"
        Me.LblEtiquetaFiltroDepartamento.Size = New System.Drawing.Size(77, 13)
        Me.LblEtiquetaFiltroDepartamento.TabIndex = 180
        Me.LblEtiquetaFiltroDepartamento.Text = "Departamento:"
        '
        'LblEtiquetaFiltroPuesto
        '
        Me.LblEtiquetaFiltroPuesto.AutoSize = True
        Me.LblEtiquetaFiltroPuesto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroPuesto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroPuesto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroPuesto.Location = New System.Drawing.Point(430, 33)
        Me.LblEtiquetaFiltroPuesto.Name = "LblEtiquetaFiltroPuesto"
        Me.LblEtiquetaFiltroPuesto.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroPuesto.TabIndex = 179
        Me.LblEtiquetaFiltroPuesto.Text = "Puesto:"
        '
        'LblTipoPeriodoSeleccionado
        '
        Me.LblTipoPeriodoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblTipoPeriodoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblTipoPeriodoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblTipoPeriodoSeleccionado.Location = New System.Drawing.Point(93, 33)
        Me.LblTipoPeriodoSeleccionado.Name = "LblTipoPeriodoSeleccionado"
        Me.LblTipoPeriodoSeleccionado.Size = New System.Drawing.Size(122, 13)
        Me.LblTipoPeriodoSeleccionado.TabIndex = 189
        Me.LblTipoPeriodoSeleccionado.Text = "*"
        '
        'LblHorarioSeleccionado
        '
        Me.LblHorarioSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblHorarioSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblHorarioSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblHorarioSeleccionado.Location = New System.Drawing.Point(471, 53)
        Me.LblHorarioSeleccionado.Name = "LblHorarioSeleccionado"
        Me.LblHorarioSeleccionado.Size = New System.Drawing.Size(122, 13)
        Me.LblHorarioSeleccionado.TabIndex = 186
        Me.LblHorarioSeleccionado.Text = "*"
        '
        'dgvPermisos
        '
        Me.dgvPermisos.AllowUserToAddRows = False
        Me.dgvPermisos.AllowUserToDeleteRows = False
        Me.dgvPermisos.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        Me.dgvPermisos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPermisos.BackgroundColor = System.Drawing.Color.White
        Me.dgvPermisos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPermisos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvPermisos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvPermisos.ColumnHeadersHeight = 22
        Me.dgvPermisos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPermisos.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgvPermisos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvPermisos.EnableHeadersVisualStyles = False
        Me.dgvPermisos.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvPermisos.Location = New System.Drawing.Point(12, 218)
        Me.dgvPermisos.MultiSelect = False
        Me.dgvPermisos.Name = "dgvPermisos"
        Me.dgvPermisos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPermisos.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvPermisos.RowHeadersVisible = False
        Me.dgvPermisos.RowHeadersWidth = 21
        Me.dgvPermisos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPermisos.RowTemplate.Height = 21
        Me.dgvPermisos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPermisos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPermisos.Size = New System.Drawing.Size(1062, 265)
        Me.dgvPermisos.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label6.Location = New System.Drawing.Point(-3, -31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(1089, 110)
        Me.Label6.TabIndex = 140
        '
        'LblEtiquetaFiltroEstado
        '
        Me.LblEtiquetaFiltroEstado.AutoSize = True
        Me.LblEtiquetaFiltroEstado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEtiquetaFiltroEstado.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LblEtiquetaFiltroEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblEtiquetaFiltroEstado.Location = New System.Drawing.Point(829, 53)
        Me.LblEtiquetaFiltroEstado.Name = "LblEtiquetaFiltroEstado"
        Me.LblEtiquetaFiltroEstado.Size = New System.Drawing.Size(43, 13)
        Me.LblEtiquetaFiltroEstado.TabIndex = 198
        Me.LblEtiquetaFiltroEstado.Text = "Estado:"
        Me.LblEtiquetaFiltroEstado.Visible = False
        '
        'LblEstadoSeleccionado
        '
        Me.LblEstadoSeleccionado.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblEstadoSeleccionado.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LblEstadoSeleccionado.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblEstadoSeleccionado.Location = New System.Drawing.Point(922, 53)
        Me.LblEstadoSeleccionado.Name = "LblEstadoSeleccionado"
        Me.LblEstadoSeleccionado.Size = New System.Drawing.Size(131, 13)
        Me.LblEstadoSeleccionado.TabIndex = 199
        Me.LblEstadoSeleccionado.Text = "*"
        Me.LblEstadoSeleccionado.Visible = False
        '
        'FrmPermisosHoraConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1086, 517)
        Me.Controls.Add(Me.LblEtiquetaFiltroEstado)
        Me.Controls.Add(Me.LblEstadoSeleccionado)
        Me.Controls.Add(Me.dgvPermisos)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LblSoloAlEmpleado)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LblCentroCostoSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoPeriodo)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.LblHorarioSeleccionado)
        Me.Controls.Add(Me.LblAreaSeleccionada)
        Me.Controls.Add(Me.LblTipoPeriodoSeleccionado)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.LblEtiquetaFiltroPuesto)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.LblEtiquetaFiltroDepartamento)
        Me.Controls.Add(Me.LblTiposDeHorarioSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroHorario)
        Me.Controls.Add(Me.LblDepartamentoSeleccionado)
        Me.Controls.Add(Me.LblEtiquetaFiltroTipoEmpleado)
        Me.Controls.Add(Me.LblTipoEmpleadoSeleccionado)
        Me.Controls.Add(Me.LblPuestoSeleccionado)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPermisosHoraConsulta"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Permisos por horas"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvPermisos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
