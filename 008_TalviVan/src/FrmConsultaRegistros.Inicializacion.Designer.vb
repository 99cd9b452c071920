Namespace TalviVan
Partial Class FrmConsultaRegistros
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnFotografia = New System.Windows.Forms.Button()
        Me.lblEmpleado = New System.Windows.Forms.Label()
        Me.txtEmpleado = New System.Windows.Forms.TextBox()
        Me.lblHorario = New System.Windows.Forms.Label()
        Me.txtHorario = New System.Windows.Forms.TextBox()
        Me.lblDepartamento = New System.Windows.Forms.Label()
        Me.txtDepartamento = New System.Windows.Forms.TextBox()
        Me.lblPuesto = New System.Windows.Forms.Label()
        Me.txtPuesto = New System.Windows.Forms.TextBox()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.lblCentroDeCostos = New System.Windows.Forms.Label()
        Me.txtCentroDeCostos = New System.Windows.Forms.TextBox()
        Me.dtpFechaInicial = New System.Windows.Forms.DateTimePicker()
        Me.lblFechaInicial = New System.Windows.Forms.Label()
        Me.lblFechaFinal = New System.Windows.Forms.Label()
        Me.dtpFechaFinal = New System.Windows.Forms.DateTimePicker()
        Me.btnMostrarRegistros = New System.Windows.Forms.Button()
        Me.dgvRegistros = New System.Windows.Forms.DataGridView()
        Me.btnEscojerEmpleado = New System.Windows.Forms.Button()
        Me.dgvTurnos = New System.Windows.Forms.DataGridView()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.pnlRenglonHorario = New System.Windows.Forms.Panel()
        Me.btnAjustesHorario = New System.Windows.Forms.Button()
        Me.dgvAbierto = New System.Windows.Forms.DataGridView()
        Me.lblLunesAbierto = New System.Windows.Forms.Label()
        Me.lblDescansoAbierto = New System.Windows.Forms.Label()
        Me.lblDomingoAbierto = New System.Windows.Forms.Label()
        Me.lblSabadoAbierto = New System.Windows.Forms.Label()
        Me.lblViernesAbierto = New System.Windows.Forms.Label()
        Me.lblJuevesAbierto = New System.Windows.Forms.Label()
        Me.lblMiercolesAbierto = New System.Windows.Forms.Label()
        Me.lblMartesAbierto = New System.Windows.Forms.Label()
        Me.pnlHorarioAbiertoDGV = New System.Windows.Forms.Panel()
        Me.btnAjustesAbierto = New System.Windows.Forms.Button()
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTurnos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRenglonHorario.SuspendLayout()
        CType(Me.dgvAbierto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHorarioAbiertoDGV.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFotografia
        '
        Me.btnFotografia.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnFotografia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnFotografia.Enabled = False
        Me.btnFotografia.Location = New System.Drawing.Point(15, 12)
        Me.btnFotografia.Name = "btnFotografia"
        Me.btnFotografia.Size = New System.Drawing.Size(104, 120)
        Me.btnFotografia.TabIndex = 158
        Me.btnFotografia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFotografia.UseVisualStyleBackColor = False
        '
        'lblEmpleado
        '
        Me.lblEmpleado.AutoSize = True
        Me.lblEmpleado.Location = New System.Drawing.Point(125, 59)
        Me.lblEmpleado.Name = "lblEmpleado"
        Me.lblEmpleado.Size = New System.Drawing.Size(54, 13)
        Me.lblEmpleado.TabIndex = 159
        Me.lblEmpleado.Text = "Empleado"
        '
        'txtEmpleado
        '
        Me.txtEmpleado.Location = New System.Drawing.Point(185, 56)
        Me.txtEmpleado.Name = "txtEmpleado"
        Me.txtEmpleado.ReadOnly = True
        Me.txtEmpleado.Size = New System.Drawing.Size(282, 20)
        Me.txtEmpleado.TabIndex = 160
        '
        'lblHorario
        '
        Me.lblHorario.AutoSize = True
        Me.lblHorario.Location = New System.Drawing.Point(476, 59)
        Me.lblHorario.Name = "lblHorario"
        Me.lblHorario.Size = New System.Drawing.Size(41, 13)
        Me.lblHorario.TabIndex = 161
        Me.lblHorario.Text = "Horario"
        '
        'txtHorario
        '
        Me.txtHorario.Location = New System.Drawing.Point(523, 56)
        Me.txtHorario.Name = "txtHorario"
        Me.txtHorario.ReadOnly = True
        Me.txtHorario.Size = New System.Drawing.Size(300, 20)
        Me.txtHorario.TabIndex = 162
        '
        'lblDepartamento
        '
        Me.lblDepartamento.AutoSize = True
        Me.lblDepartamento.Location = New System.Drawing.Point(125, 88)
        Me.lblDepartamento.Name = "lblDepartamento"
        Me.lblDepartamento.Size = New System.Drawing.Size(74, 13)
        Me.lblDepartamento.TabIndex = 163
        Me.lblDepartamento.Text = "Departamento"
        '
        'txtDepartamento
        '
        Me.txtDepartamento.Location = New System.Drawing.Point(205, 85)
        Me.txtDepartamento.Name = "txtDepartamento"
        Me.txtDepartamento.ReadOnly = True
        Me.txtDepartamento.Size = New System.Drawing.Size(262, 20)
        Me.txtDepartamento.TabIndex = 164
        '
        'lblPuesto
        '
        Me.lblPuesto.AutoSize = True
        Me.lblPuesto.Location = New System.Drawing.Point(476, 88)
        Me.lblPuesto.Name = "lblPuesto"
        Me.lblPuesto.Size = New System.Drawing.Size(40, 13)
        Me.lblPuesto.TabIndex = 165
        Me.lblPuesto.Text = "Puesto"
        '
        'txtPuesto
        '
        Me.txtPuesto.Location = New System.Drawing.Point(522, 85)
        Me.txtPuesto.Name = "txtPuesto"
        Me.txtPuesto.ReadOnly = True
        Me.txtPuesto.Size = New System.Drawing.Size(301, 20)
        Me.txtPuesto.TabIndex = 166
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Location = New System.Drawing.Point(125, 114)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(29, 13)
        Me.lblArea.TabIndex = 167
        Me.lblArea.Text = "Area"
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(160, 111)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.ReadOnly = True
        Me.txtArea.Size = New System.Drawing.Size(307, 20)
        Me.txtArea.TabIndex = 168
        '
        'lblCentroDeCostos
        '
        Me.lblCentroDeCostos.AutoSize = True
        Me.lblCentroDeCostos.Location = New System.Drawing.Point(476, 114)
        Me.lblCentroDeCostos.Name = "lblCentroDeCostos"
        Me.lblCentroDeCostos.Size = New System.Drawing.Size(88, 13)
        Me.lblCentroDeCostos.TabIndex = 169
        Me.lblCentroDeCostos.Text = "Centro de costos"
        '
        'txtCentroDeCostos
        '
        Me.txtCentroDeCostos.Location = New System.Drawing.Point(565, 111)
        Me.txtCentroDeCostos.Name = "txtCentroDeCostos"
        Me.txtCentroDeCostos.ReadOnly = True
        Me.txtCentroDeCostos.Size = New System.Drawing.Size(258, 20)
        Me.txtCentroDeCostos.TabIndex = 170
        '
        'dtpFechaInicial
        '
        Me.dtpFechaInicial.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaInicial.Location = New System.Drawing.Point(111, 207)
        Me.dtpFechaInicial.Name = "dtpFechaInicial"
        Me.dtpFechaInicial.Size = New System.Drawing.Size(101, 20)
        Me.dtpFechaInicial.TabIndex = 181
        '
        'lblFechaInicial
        '
        Me.lblFechaInicial.AutoSize = True
        Me.lblFechaInicial.Location = New System.Drawing.Point(24, 213)
        Me.lblFechaInicial.Name = "lblFechaInicial"
        Me.lblFechaInicial.Size = New System.Drawing.Size(67, 13)
        Me.lblFechaInicial.TabIndex = 182
        Me.lblFechaInicial.Text = "Fecha Inicial"
        '
        'lblFechaFinal
        '
        Me.lblFechaFinal.AutoSize = True
        Me.lblFechaFinal.Location = New System.Drawing.Point(236, 213)
        Me.lblFechaFinal.Name = "lblFechaFinal"
        Me.lblFechaFinal.Size = New System.Drawing.Size(62, 13)
        Me.lblFechaFinal.TabIndex = 183
        Me.lblFechaFinal.Text = "Fecha Final"
        '
        'dtpFechaFinal
        '
        Me.dtpFechaFinal.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFechaFinal.Location = New System.Drawing.Point(314, 207)
        Me.dtpFechaFinal.Name = "dtpFechaFinal"
        Me.dtpFechaFinal.Size = New System.Drawing.Size(101, 20)
        Me.dtpFechaFinal.TabIndex = 184
        '
        'btnMostrarRegistros
        '
        Me.btnMostrarRegistros.Location = New System.Drawing.Point(462, 204)
        Me.btnMostrarRegistros.Name = "btnMostrarRegistros"
        Me.btnMostrarRegistros.Size = New System.Drawing.Size(75, 23)
        Me.btnMostrarRegistros.TabIndex = 185
        Me.btnMostrarRegistros.Text = "Mostar"
        Me.btnMostrarRegistros.UseVisualStyleBackColor = True
        '
        'dgvRegistros
        '
        Me.dgvRegistros.AllowUserToAddRows = False
        Me.dgvRegistros.AllowUserToDeleteRows = False
        Me.dgvRegistros.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRegistros.Location = New System.Drawing.Point(27, 239)
        Me.dgvRegistros.Name = "dgvRegistros"
        Me.dgvRegistros.ReadOnly = True
        Me.dgvRegistros.Size = New System.Drawing.Size(842, 213)
        Me.dgvRegistros.TabIndex = 186
        '
        'btnEscojerEmpleado
        '
        Me.btnEscojerEmpleado.Location = New System.Drawing.Point(128, 12)
        Me.btnEscojerEmpleado.Name = "btnEscojerEmpleado"
        Me.btnEscojerEmpleado.Size = New System.Drawing.Size(75, 35)
        Me.btnEscojerEmpleado.TabIndex = 191
        Me.btnEscojerEmpleado.Text = "Escojer otro empleado"
        Me.btnEscojerEmpleado.UseVisualStyleBackColor = True
        '
        'dgvTurnos
        '
        Me.dgvTurnos.AccessibleDescription = ""
        Me.dgvTurnos.AccessibleName = ""
        Me.dgvTurnos.AllowUserToAddRows = False
        Me.dgvTurnos.AllowUserToDeleteRows = False
        Me.dgvTurnos.AllowUserToOrderColumns = True
        Me.dgvTurnos.AllowUserToResizeColumns = False
        Me.dgvTurnos.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Red
        Me.dgvTurnos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvTurnos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTurnos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTurnos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTurnos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTurnos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvTurnos.ColumnHeadersHeight = 17
        Me.dgvTurnos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTurnos.ColumnHeadersVisible = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTurnos.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvTurnos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTurnos.EnableHeadersVisualStyles = False
        Me.dgvTurnos.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvTurnos.Location = New System.Drawing.Point(12, 22)
        Me.dgvTurnos.Name = "dgvTurnos"
        Me.dgvTurnos.ReadOnly = True
        Me.dgvTurnos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTurnos.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTurnos.RowHeadersVisible = False
        Me.dgvTurnos.RowHeadersWidth = 15
        Me.dgvTurnos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTurnos.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTurnos.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTurnos.RowTemplate.Height = 17
        Me.dgvTurnos.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvTurnos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTurnos.Size = New System.Drawing.Size(750, 20)
        Me.dgvTurnos.StandardTab = True
        Me.dgvTurnos.TabIndex = 217
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Black
        Me.Label49.Location = New System.Drawing.Point(204, 7)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(144, 14)
        Me.Label49.TabIndex = 224
        Me.Label49.Text = "Viernes"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(694, 7)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(68, 14)
        Me.Label55.TabIndex = 221
        Me.Label55.Text = "Sábado"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Black
        Me.Label52.Location = New System.Drawing.Point(349, 7)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 14)
        Me.Label52.TabIndex = 222
        Me.Label52.Text = "Domingo"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(12, 7)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(46, 14)
        Me.Label50.TabIndex = 223
        Me.Label50.Text = "Lunes"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Black
        Me.Label54.Location = New System.Drawing.Point(549, 7)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(144, 14)
        Me.Label54.TabIndex = 218
        Me.Label54.Text = "Jueves"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(404, 7)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(144, 14)
        Me.Label53.TabIndex = 219
        Me.Label53.Text = "Miércoles"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(59, 7)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(144, 14)
        Me.Label51.TabIndex = 220
        Me.Label51.Text = "Martes"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRenglonHorario
        '
        Me.pnlRenglonHorario.Controls.Add(Me.btnAjustesHorario)
        Me.pnlRenglonHorario.Controls.Add(Me.Label50)
        Me.pnlRenglonHorario.Controls.Add(Me.dgvTurnos)
        Me.pnlRenglonHorario.Controls.Add(Me.Label51)
        Me.pnlRenglonHorario.Controls.Add(Me.Label49)
        Me.pnlRenglonHorario.Controls.Add(Me.Label53)
        Me.pnlRenglonHorario.Controls.Add(Me.Label55)
        Me.pnlRenglonHorario.Controls.Add(Me.Label54)
        Me.pnlRenglonHorario.Controls.Add(Me.Label52)
        Me.pnlRenglonHorario.Location = New System.Drawing.Point(15, 138)
        Me.pnlRenglonHorario.Name = "pnlRenglonHorario"
        Me.pnlRenglonHorario.Size = New System.Drawing.Size(864, 50)
        Me.pnlRenglonHorario.TabIndex = 225
        '
        'btnAjustesHorario
        '
        Me.btnAjustesHorario.Location = New System.Drawing.Point(785, 19)
        Me.btnAjustesHorario.Name = "btnAjustesHorario"
        Me.btnAjustesHorario.Size = New System.Drawing.Size(53, 23)
        Me.btnAjustesHorario.TabIndex = 225
        Me.btnAjustesHorario.Text = "Ajustes"
        Me.btnAjustesHorario.UseVisualStyleBackColor = True
        '
        'dgvAbierto
        '
        Me.dgvAbierto.AllowUserToAddRows = False
        Me.dgvAbierto.AllowUserToDeleteRows = False
        Me.dgvAbierto.AllowUserToOrderColumns = True
        Me.dgvAbierto.AllowUserToResizeColumns = False
        Me.dgvAbierto.AllowUserToResizeRows = False
        Me.dgvAbierto.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvAbierto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvAbierto.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvAbierto.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAbierto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvAbierto.ColumnHeadersVisible = False
        Me.dgvAbierto.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvAbierto.EnableHeadersVisualStyles = False
        Me.dgvAbierto.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvAbierto.Location = New System.Drawing.Point(14, 27)
        Me.dgvAbierto.Name = "dgvAbierto"
        Me.dgvAbierto.ReadOnly = True
        Me.dgvAbierto.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvAbierto.RowHeadersVisible = False
        Me.dgvAbierto.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvAbierto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvAbierto.Size = New System.Drawing.Size(443, 20)
        Me.dgvAbierto.StandardTab = True
        Me.dgvAbierto.TabIndex = 226
        '
        'lblLunesAbierto
        '
        Me.lblLunesAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblLunesAbierto.Location = New System.Drawing.Point(14, 11)
        Me.lblLunesAbierto.Name = "lblLunesAbierto"
        Me.lblLunesAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblLunesAbierto.TabIndex = 227
        Me.lblLunesAbierto.Text = "Lunes"
        Me.lblLunesAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDescansoAbierto
        '
        Me.lblDescansoAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDescansoAbierto.Location = New System.Drawing.Point(400, 11)
        Me.lblDescansoAbierto.Name = "lblDescansoAbierto"
        Me.lblDescansoAbierto.Size = New System.Drawing.Size(55, 13)
        Me.lblDescansoAbierto.TabIndex = 228
        Me.lblDescansoAbierto.Text = "Descanso"
        Me.lblDescansoAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDomingoAbierto
        '
        Me.lblDomingoAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDomingoAbierto.Location = New System.Drawing.Point(345, 11)
        Me.lblDomingoAbierto.Name = "lblDomingoAbierto"
        Me.lblDomingoAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblDomingoAbierto.TabIndex = 229
        Me.lblDomingoAbierto.Text = "Domingo"
        Me.lblDomingoAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSabadoAbierto
        '
        Me.lblSabadoAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblSabadoAbierto.Location = New System.Drawing.Point(290, 11)
        Me.lblSabadoAbierto.Name = "lblSabadoAbierto"
        Me.lblSabadoAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblSabadoAbierto.TabIndex = 230
        Me.lblSabadoAbierto.Text = "Sábado"
        Me.lblSabadoAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblViernesAbierto
        '
        Me.lblViernesAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblViernesAbierto.Location = New System.Drawing.Point(235, 11)
        Me.lblViernesAbierto.Name = "lblViernesAbierto"
        Me.lblViernesAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblViernesAbierto.TabIndex = 231
        Me.lblViernesAbierto.Text = "Viernes"
        Me.lblViernesAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJuevesAbierto
        '
        Me.lblJuevesAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblJuevesAbierto.Location = New System.Drawing.Point(180, 11)
        Me.lblJuevesAbierto.Name = "lblJuevesAbierto"
        Me.lblJuevesAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblJuevesAbierto.TabIndex = 232
        Me.lblJuevesAbierto.Text = "Jueves"
        Me.lblJuevesAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMiercolesAbierto
        '
        Me.lblMiercolesAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMiercolesAbierto.Location = New System.Drawing.Point(125, 11)
        Me.lblMiercolesAbierto.Name = "lblMiercolesAbierto"
        Me.lblMiercolesAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblMiercolesAbierto.TabIndex = 233
        Me.lblMiercolesAbierto.Text = "Miércoles"
        Me.lblMiercolesAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMartesAbierto
        '
        Me.lblMartesAbierto.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblMartesAbierto.Location = New System.Drawing.Point(70, 11)
        Me.lblMartesAbierto.Name = "lblMartesAbierto"
        Me.lblMartesAbierto.Size = New System.Drawing.Size(53, 13)
        Me.lblMartesAbierto.TabIndex = 234
        Me.lblMartesAbierto.Text = "Martes"
        Me.lblMartesAbierto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlHorarioAbiertoDGV
        '
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.btnAjustesAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblLunesAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblMartesAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.dgvAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblMiercolesAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblDescansoAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblJuevesAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblDomingoAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblViernesAbierto)
        Me.pnlHorarioAbiertoDGV.Controls.Add(Me.lblSabadoAbierto)
        Me.pnlHorarioAbiertoDGV.Location = New System.Drawing.Point(162, 137)
        Me.pnlHorarioAbiertoDGV.Name = "pnlHorarioAbiertoDGV"
        Me.pnlHorarioAbiertoDGV.Size = New System.Drawing.Size(546, 60)
        Me.pnlHorarioAbiertoDGV.TabIndex = 235
        '
        'btnAjustesAbierto
        '
        Me.btnAjustesAbierto.Location = New System.Drawing.Point(472, 24)
        Me.btnAjustesAbierto.Name = "btnAjustesAbierto"
        Me.btnAjustesAbierto.Size = New System.Drawing.Size(62, 23)
        Me.btnAjustesAbierto.TabIndex = 235
        Me.btnAjustesAbierto.Text = "Ajustes"
        Me.btnAjustesAbierto.UseVisualStyleBackColor = True
        '
        'FrmConsultaRegistros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(891, 473)
        Me.Controls.Add(Me.pnlHorarioAbiertoDGV)
        Me.Controls.Add(Me.pnlRenglonHorario)
        Me.Controls.Add(Me.btnEscojerEmpleado)
        Me.Controls.Add(Me.dgvRegistros)
        Me.Controls.Add(Me.btnMostrarRegistros)
        Me.Controls.Add(Me.dtpFechaFinal)
        Me.Controls.Add(Me.lblFechaFinal)
        Me.Controls.Add(Me.lblFechaInicial)
        Me.Controls.Add(Me.dtpFechaInicial)
        Me.Controls.Add(Me.txtCentroDeCostos)
        Me.Controls.Add(Me.lblCentroDeCostos)
        Me.Controls.Add(Me.txtArea)
        Me.Controls.Add(Me.lblArea)
        Me.Controls.Add(Me.txtPuesto)
        Me.Controls.Add(Me.lblPuesto)
        Me.Controls.Add(Me.txtDepartamento)
        Me.Controls.Add(Me.lblDepartamento)
        Me.Controls.Add(Me.txtHorario)
        Me.Controls.Add(Me.lblHorario)
        Me.Controls.Add(Me.txtEmpleado)
        Me.Controls.Add(Me.lblEmpleado)
        Me.Controls.Add(Me.btnFotografia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(907, 512)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(907, 512)
        Me.Name = "FrmConsultaRegistros"
        Me.Text = "Lista de registros"
        CType(Me.dgvRegistros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTurnos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRenglonHorario.ResumeLayout(False)
        CType(Me.dgvAbierto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHorarioAbiertoDGV.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
