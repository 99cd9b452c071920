Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmComedor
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
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tsHorarios = New System.Windows.Forms.ToolStrip()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.tlsbAjustes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvHorasComedor = New System.Windows.Forms.DataGridView()
        Me.txtDescripcion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCosto = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ApplyHeaderTextBox = New System.Windows.Forms.TextBox()
        Me.cmbAplicaComedor = New System.Windows.Forms.ComboBox()
        Me.IndexLabelTextBox = New System.Windows.Forms.TextBox()
        Me.StartLabelTextBox = New System.Windows.Forms.TextBox()
        Me.dtpHoraFinal = New System.Windows.Forms.DateTimePicker()
        Me.EndLabelTextBox = New System.Windows.Forms.TextBox()
        Me.dtpHoraInicial = New System.Windows.Forms.DateTimePicker()
        Me.StatusHorarios = New System.Windows.Forms.StatusStrip()
        Me.chkDiaSiguiente = New System.Windows.Forms.CheckBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Descripcion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Costo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoraInicial = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HoraFinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IdHorarioComedor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DiaSiguiente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Incidencia_Por_Registro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tsHorarios.SuspendLayout()
        CType(Me.dgvHorasComedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsHorarios
        '
        Me.tsHorarios.AllowMerge = False
        Me.tsHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsHorarios.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsHorarios.CanOverflow = False
        Me.tsHorarios.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsHorarios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbGrabar, Me.tsbEliminar, Me.tlsbAjustes, Me.ToolStripButton2, Me.ToolStripSeparator4, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.tsHorarios.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsHorarios.Location = New System.Drawing.Point(0, 0)
        Me.tsHorarios.Name = "tsHorarios"
        Me.tsHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsHorarios.Size = New System.Drawing.Size(689, 27)
        Me.tsHorarios.Stretch = True
        Me.tsHorarios.TabIndex = 25
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = "&Grabar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        Me.tsbEliminar.ToolTipText = "Eliminar Horario"
        '
        'tlsbAjustes
        '
        Me.tlsbAjustes.Image = My.Resources.Resources.wrench
        Me.tlsbAjustes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tlsbAjustes.Name = "tlsbAjustes"
        Me.tlsbAjustes.Size = New System.Drawing.Size(80, 24)
        Me.tlsbAjustes.Text = "Ajustes"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(90, 24)
        Me.ToolStripButton2.Text = "L&impiar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(71, 24)
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "&Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'dgvHorasComedor
        '
        Me.dgvHorasComedor.AccessibleDescription = "0"
        Me.dgvHorasComedor.AllowUserToAddRows = False
        Me.dgvHorasComedor.AllowUserToDeleteRows = False
        Me.dgvHorasComedor.AllowUserToOrderColumns = True
        Me.dgvHorasComedor.AllowUserToResizeColumns = False
        Me.dgvHorasComedor.AllowUserToResizeRows = False
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.Red
        Me.dgvHorasComedor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle35
        Me.dgvHorasComedor.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvHorasComedor.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvHorasComedor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvHorasComedor.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvHorasComedor.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorasComedor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.dgvHorasComedor.ColumnHeadersHeight = 17
        Me.dgvHorasComedor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvHorasComedor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Descripcion, Me.Costo, Me.HoraInicial, Me.HoraFinal, Me.IdHorarioComedor, Me.DiaSiguiente, Me.Incidencia_Por_Registro})
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHorasComedor.DefaultCellStyle = DataGridViewCellStyle37
        Me.dgvHorasComedor.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvHorasComedor.EnableHeadersVisualStyles = False
        Me.dgvHorasComedor.GridColor = System.Drawing.Color.LightSteelBlue
        Me.dgvHorasComedor.Location = New System.Drawing.Point(20, 160)
        Me.dgvHorasComedor.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvHorasComedor.MultiSelect = False
        Me.dgvHorasComedor.Name = "dgvHorasComedor"
        Me.dgvHorasComedor.ReadOnly = True
        Me.dgvHorasComedor.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvHorasComedor.RowHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dgvHorasComedor.RowHeadersVisible = False
        Me.dgvHorasComedor.RowHeadersWidth = 20
        Me.dgvHorasComedor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHorasComedor.RowsDefaultCellStyle = DataGridViewCellStyle39
        Me.dgvHorasComedor.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvHorasComedor.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvHorasComedor.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvHorasComedor.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvHorasComedor.RowTemplate.Height = 17
        Me.dgvHorasComedor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvHorasComedor.Size = New System.Drawing.Size(644, 139)
        Me.dgvHorasComedor.StandardTab = True
        Me.dgvHorasComedor.TabIndex = 30
        '
        'txtDescripcion
        '
        Me.txtDescripcion.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescripcion.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDescripcion.ForeColor = System.Drawing.Color.Black
        Me.txtDescripcion.Location = New System.Drawing.Point(20, 60)
        Me.txtDescripcion.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDescripcion.MaxLength = 100
        Me.txtDescripcion.Name = "txtDescripcion"
        Me.txtDescripcion.Size = New System.Drawing.Size(440, 22)
        Me.txtDescripcion.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 17)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Descripción del horario laboral:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCosto)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.ApplyHeaderTextBox)
        Me.GroupBox1.Controls.Add(Me.cmbAplicaComedor)
        Me.GroupBox1.Controls.Add(Me.IndexLabelTextBox)
        Me.GroupBox1.Controls.Add(Me.StartLabelTextBox)
        Me.GroupBox1.Controls.Add(Me.dtpHoraFinal)
        Me.GroupBox1.Controls.Add(Me.EndLabelTextBox)
        Me.GroupBox1.Controls.Add(Me.dtpHoraInicial)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 92)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(645, 60)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        '
        'txtCosto
        '
        Me.txtCosto.BackColor = System.Drawing.SystemColors.Window
        Me.txtCosto.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtCosto.ForeColor = System.Drawing.Color.Black
        Me.txtCosto.Location = New System.Drawing.Point(441, 30)
        Me.txtCosto.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCosto.MaxLength = 7
        Me.txtCosto.Multiline = True
        Me.txtCosto.Name = "txtCosto"
        Me.txtCosto.Size = New System.Drawing.Size(85, 24)
        Me.txtCosto.TabIndex = 4
        Me.txtCosto.Text = "NOMBRE"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(441, 6)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(85, 25)
        Me.TextBox1.TabIndex = 38
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "COSTO"
        '
        'ApplyHeaderTextBox
        '
        Me.ApplyHeaderTextBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ApplyHeaderTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ApplyHeaderTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplyHeaderTextBox.ForeColor = System.Drawing.Color.Black
        Me.ApplyHeaderTextBox.Location = New System.Drawing.Point(528, 6)
        Me.ApplyHeaderTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.ApplyHeaderTextBox.Multiline = True
        Me.ApplyHeaderTextBox.Name = "ApplyHeaderTextBox"
        Me.ApplyHeaderTextBox.ReadOnly = True
        Me.ApplyHeaderTextBox.Size = New System.Drawing.Size(116, 24)
        Me.ApplyHeaderTextBox.TabIndex = 40
        Me.ApplyHeaderTextBox.TabStop = False
        Me.ApplyHeaderTextBox.Text = "APLICA COMEDOR"
        '
        'cmbAplicaComedor
        '
        Me.cmbAplicaComedor.AccessibleDescription = "1"
        Me.cmbAplicaComedor.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAplicaComedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAplicaComedor.FormattingEnabled = True
        Me.cmbAplicaComedor.Items.AddRange(New Object() {"POR ASISTENCIA"})
        Me.cmbAplicaComedor.Location = New System.Drawing.Point(528, 30)
        Me.cmbAplicaComedor.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAplicaComedor.Name = "cmbAplicaComedor"
        Me.cmbAplicaComedor.Size = New System.Drawing.Size(116, 24)
        Me.cmbAplicaComedor.TabIndex = 5
        '
        'IndexLabelTextBox
        '
        Me.IndexLabelTextBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.IndexLabelTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.IndexLabelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndexLabelTextBox.ForeColor = System.Drawing.Color.Black
        Me.IndexLabelTextBox.Location = New System.Drawing.Point(0, 6)
        Me.IndexLabelTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.IndexLabelTextBox.Multiline = True
        Me.IndexLabelTextBox.Name = "IndexLabelTextBox"
        Me.IndexLabelTextBox.ReadOnly = True
        Me.IndexLabelTextBox.Size = New System.Drawing.Size(28, 47)
        Me.IndexLabelTextBox.TabIndex = 42
        Me.IndexLabelTextBox.TabStop = False
        Me.IndexLabelTextBox.Text = "Dia"
        Me.IndexLabelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StartLabelTextBox
        '
        Me.StartLabelTextBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StartLabelTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.StartLabelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartLabelTextBox.ForeColor = System.Drawing.Color.Black
        Me.StartLabelTextBox.Location = New System.Drawing.Point(28, 6)
        Me.StartLabelTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.StartLabelTextBox.Name = "StartLabelTextBox"
        Me.StartLabelTextBox.ReadOnly = True
        Me.StartLabelTextBox.Size = New System.Drawing.Size(197, 23)
        Me.StartLabelTextBox.TabIndex = 35
        Me.StartLabelTextBox.TabStop = False
        Me.StartLabelTextBox.Text = "Horario laboral inicio:"
        Me.StartLabelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpHoraFinal
        '
        Me.dtpHoraFinal.AccessibleDescription = "4"
        Me.dtpHoraFinal.CustomFormat = "HH:mm"
        Me.dtpHoraFinal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHoraFinal.Location = New System.Drawing.Point(225, 30)
        Me.dtpHoraFinal.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpHoraFinal.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpHoraFinal.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpHoraFinal.Name = "dtpHoraFinal"
        Me.dtpHoraFinal.ShowUpDown = True
        Me.dtpHoraFinal.Size = New System.Drawing.Size(215, 22)
        Me.dtpHoraFinal.TabIndex = 3
        Me.dtpHoraFinal.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'EndLabelTextBox
        '
        Me.EndLabelTextBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.EndLabelTextBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.EndLabelTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EndLabelTextBox.ForeColor = System.Drawing.Color.Black
        Me.EndLabelTextBox.Location = New System.Drawing.Point(225, 6)
        Me.EndLabelTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.EndLabelTextBox.Name = "EndLabelTextBox"
        Me.EndLabelTextBox.ReadOnly = True
        Me.EndLabelTextBox.Size = New System.Drawing.Size(215, 23)
        Me.EndLabelTextBox.TabIndex = 36
        Me.EndLabelTextBox.TabStop = False
        Me.EndLabelTextBox.Text = "Horario laboral fin:"
        Me.EndLabelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpHoraInicial
        '
        Me.dtpHoraInicial.AccessibleDescription = "4"
        Me.dtpHoraInicial.CustomFormat = "HH:mm"
        Me.dtpHoraInicial.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHoraInicial.Location = New System.Drawing.Point(28, 30)
        Me.dtpHoraInicial.Margin = New System.Windows.Forms.Padding(4)
        Me.dtpHoraInicial.MaxDate = New Date(1900, 1, 14, 23, 59, 0, 0)
        Me.dtpHoraInicial.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpHoraInicial.Name = "dtpHoraInicial"
        Me.dtpHoraInicial.ShowUpDown = True
        Me.dtpHoraInicial.Size = New System.Drawing.Size(197, 22)
        Me.dtpHoraInicial.TabIndex = 2
        Me.dtpHoraInicial.Value = New Date(1900, 1, 1, 8, 0, 0, 0)
        '
        'StatusHorarios
        '
        Me.StatusHorarios.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusHorarios.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusHorarios.Location = New System.Drawing.Point(0, 318)
        Me.StatusHorarios.Name = "StatusHorarios"
        Me.StatusHorarios.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusHorarios.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusHorarios.Size = New System.Drawing.Size(689, 22)
        Me.StatusHorarios.SizingGrip = False
        Me.StatusHorarios.TabIndex = 31
        Me.StatusHorarios.Text = "StatusHorarios"
        '
        'chkDiaSiguiente
        '
        Me.chkDiaSiguiente.AutoSize = True
        Me.chkDiaSiguiente.Location = New System.Drawing.Point(481, 63)
        Me.chkDiaSiguiente.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDiaSiguiente.Name = "chkDiaSiguiente"
        Me.chkDiaSiguiente.Size = New System.Drawing.Size(166, 21)
        Me.chkDiaSiguiente.TabIndex = 32
        Me.chkDiaSiguiente.Text = "Termina al dia siguiente"
        Me.chkDiaSiguiente.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.FillWeight = 112.3096!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nombre del horario:"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 96
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.FillWeight = 112.3096!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Horario fin:"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 97
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.FillWeight = 112.3096!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Horario inicio:"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 96
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.FillWeight = 112.3096!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Aplica a comedor:"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 97
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Id_Horario_Comedor:"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 81
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.FillWeight = 50.76142!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Ajuste dia:"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Visible = False
        Me.DataGridViewTextBoxColumn6.Width = 72
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Ajuste dia:"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 96
        '
        'Descripcion
        '
        Me.Descripcion.FillWeight = 112.3096!
        Me.Descripcion.HeaderText = "Nombre del horario:"
        Me.Descripcion.MinimumWidth = 6
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.ReadOnly = True
        '
        'Costo
        '
        Me.Costo.FillWeight = 112.3096!
        Me.Costo.HeaderText = "Costo:"
        Me.Costo.MinimumWidth = 6
        Me.Costo.Name = "Costo"
        Me.Costo.ReadOnly = True
        '
        'HoraInicial
        '
        Me.HoraInicial.FillWeight = 112.3096!
        Me.HoraInicial.HeaderText = "Horario inicio:"
        Me.HoraInicial.MinimumWidth = 6
        Me.HoraInicial.Name = "HoraInicial"
        Me.HoraInicial.ReadOnly = True
        '
        'HoraFinal
        '
        Me.HoraFinal.FillWeight = 112.3096!
        Me.HoraFinal.HeaderText = "Horario fin:"
        Me.HoraFinal.MinimumWidth = 6
        Me.HoraFinal.Name = "HoraFinal"
        Me.HoraFinal.ReadOnly = True
        '
        'IdHorarioComedor
        '
        Me.IdHorarioComedor.HeaderText = "Id_Horario_Comedor"
        Me.IdHorarioComedor.MinimumWidth = 6
        Me.IdHorarioComedor.Name = "IdHorarioComedor"
        Me.IdHorarioComedor.ReadOnly = True
        Me.IdHorarioComedor.Visible = False
        '
        'DiaSiguiente
        '
        Me.DiaSiguiente.FillWeight = 50.76142!
        Me.DiaSiguiente.HeaderText = "Ajuste dia:"
        Me.DiaSiguiente.MinimumWidth = 6
        Me.DiaSiguiente.Name = "DiaSiguiente"
        Me.DiaSiguiente.ReadOnly = True
        Me.DiaSiguiente.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DiaSiguiente.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DiaSiguiente.Visible = False
        '
        'Incidencia_Por_Registro
        '
        Me.Incidencia_Por_Registro.HeaderText = "Incidencia por registro:"
        Me.Incidencia_Por_Registro.MinimumWidth = 6
        Me.Incidencia_Por_Registro.Name = "Incidencia_Por_Registro"
        Me.Incidencia_Por_Registro.ReadOnly = True
        Me.Incidencia_Por_Registro.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Incidencia_Por_Registro.Visible = False
        '
        'FrmComedor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(689, 340)
        Me.Controls.Add(Me.chkDiaSiguiente)
        Me.Controls.Add(Me.StatusHorarios)
        Me.Controls.Add(Me.dgvHorasComedor)
        Me.Controls.Add(Me.txtDescripcion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tsHorarios)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmComedor"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Horario de comedor"
        Me.tsHorarios.ResumeLayout(False)
        Me.tsHorarios.PerformLayout()
        CType(Me.dgvHorasComedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tsHorarios As ToolStrip
    Friend WithEvents tsbGrabar As ToolStripButton
    Friend WithEvents tsbEliminar As ToolStripButton
    Friend WithEvents ToolStripButton2 As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
    Friend WithEvents dgvHorasComedor As DataGridView
    Friend WithEvents txtDescripcion As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtCosto As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ApplyHeaderTextBox As TextBox
    Friend WithEvents cmbAplicaComedor As ComboBox
    Friend WithEvents IndexLabelTextBox As TextBox
    Friend WithEvents StartLabelTextBox As TextBox
    Friend WithEvents dtpHoraFinal As DateTimePicker
    Friend WithEvents EndLabelTextBox As TextBox
    Friend WithEvents dtpHoraInicial As DateTimePicker
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents StatusHorarios As StatusStrip
    Friend WithEvents chkDiaSiguiente As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents tlsbAjustes As ToolStripButton
    Friend WithEvents Descripcion As DataGridViewTextBoxColumn
    Friend WithEvents Costo As DataGridViewTextBoxColumn
    Friend WithEvents HoraInicial As DataGridViewTextBoxColumn
    Friend WithEvents HoraFinal As DataGridViewTextBoxColumn
    Friend WithEvents IdHorarioComedor As DataGridViewTextBoxColumn
    Friend WithEvents DiaSiguiente As DataGridViewTextBoxColumn
    Friend WithEvents Incidencia_Por_Registro As DataGridViewTextBoxColumn
End Class
End Namespace
