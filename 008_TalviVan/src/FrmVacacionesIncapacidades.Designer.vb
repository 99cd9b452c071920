Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVacacionesIncapacidades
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvEmpleados = New System.Windows.Forms.DataGridView()
        Me.dgvVacInc = New System.Windows.Forms.DataGridView()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StartDayBox = New System.Windows.Forms.TextBox()
        Me.dtpFechaInicio = New System.Windows.Forms.DateTimePicker()
        Me.dtpFechaTermina = New System.Windows.Forms.DateTimePicker()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.cmbIncidencia = New System.Windows.Forms.ComboBox()
        Me.gbLineaDeCaptura = New System.Windows.Forms.GroupBox()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.RecordIdBox = New System.Windows.Forms.TextBox()
        Me.tsPermisos = New System.Windows.Forms.ToolStrip()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnEliminar = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVacInc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLineaDeCaptura.SuspendLayout()
        Me.tsPermisos.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslTotal})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 379)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1037, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(243, 20)
        Me.ToolStripStatusLabel1.Text = "Total de Incidencias a Registrar:"
        '
        'tslTotal
        '
        Me.tslTotal.Name = "tslTotal"
        Me.tslTotal.Size = New System.Drawing.Size(17, 20)
        Me.tslTotal.Text = "0"
        '
        'dgvEmpleados
        '
        Me.dgvEmpleados.AllowUserToAddRows = False
        Me.dgvEmpleados.AllowUserToDeleteRows = False
        Me.dgvEmpleados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        Me.dgvEmpleados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleados.BackgroundColor = System.Drawing.Color.White
        Me.dgvEmpleados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleados.ColumnHeadersHeight = 17
        Me.dgvEmpleados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEmpleados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvEmpleados.EnableHeadersVisualStyles = False
        Me.dgvEmpleados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleados.Location = New System.Drawing.Point(16, 43)
        Me.dgvEmpleados.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvEmpleados.MultiSelect = False
        Me.dgvEmpleados.Name = "dgvEmpleados"
        Me.dgvEmpleados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleados.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleados.RowHeadersVisible = False
        Me.dgvEmpleados.RowHeadersWidth = 20
        Me.dgvEmpleados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvEmpleados.RowTemplate.Height = 17
        Me.dgvEmpleados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleados.ShowCellErrors = False
        Me.dgvEmpleados.ShowCellToolTips = False
        Me.dgvEmpleados.ShowEditingIcon = False
        Me.dgvEmpleados.ShowRowErrors = False
        Me.dgvEmpleados.Size = New System.Drawing.Size(436, 316)
        Me.dgvEmpleados.TabIndex = 2
        '
        'dgvVacInc
        '
        Me.dgvVacInc.AllowUserToAddRows = False
        Me.dgvVacInc.AllowUserToDeleteRows = False
        Me.dgvVacInc.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        Me.dgvVacInc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvVacInc.BackgroundColor = System.Drawing.Color.White
        Me.dgvVacInc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvVacInc.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvVacInc.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgvVacInc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVacInc.ColumnHeadersVisible = False
        Me.dgvVacInc.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvVacInc.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvVacInc.Location = New System.Drawing.Point(471, 96)
        Me.dgvVacInc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvVacInc.MultiSelect = False
        Me.dgvVacInc.Name = "dgvVacInc"
        Me.dgvVacInc.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvVacInc.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvVacInc.RowHeadersVisible = False
        Me.dgvVacInc.RowHeadersWidth = 20
        Me.dgvVacInc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvVacInc.RowTemplate.Height = 17
        Me.dgvVacInc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvVacInc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVacInc.ShowCellErrors = False
        Me.dgvVacInc.ShowCellToolTips = False
        Me.dgvVacInc.ShowEditingIcon = False
        Me.dgvVacInc.ShowRowErrors = False
        Me.dgvVacInc.Size = New System.Drawing.Size(549, 263)
        Me.dgvVacInc.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(500, 43)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(127, 23)
        Me.TextBox1.TabIndex = 209
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Fecha inicío:"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(476, 57)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 21)
        Me.Label2.TabIndex = 211
        Me.Label2.Text = "3."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'StartDayBox
        '
        Me.StartDayBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StartDayBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.StartDayBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDayBox.ForeColor = System.Drawing.Color.Black
        Me.StartDayBox.Location = New System.Drawing.Point(469, 43)
        Me.StartDayBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.StartDayBox.Multiline = True
        Me.StartDayBox.Name = "StartDayBox"
        Me.StartDayBox.ReadOnly = True
        Me.StartDayBox.Size = New System.Drawing.Size(28, 47)
        Me.StartDayBox.TabIndex = 210
        Me.StartDayBox.TabStop = False
        Me.StartDayBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtpFechaInicio
        '
        Me.dtpFechaInicio.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaInicio.Enabled = False
        Me.dtpFechaInicio.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaInicio.Location = New System.Drawing.Point(500, 66)
        Me.dtpFechaInicio.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFechaInicio.Name = "dtpFechaInicio"
        Me.dtpFechaInicio.Size = New System.Drawing.Size(127, 22)
        Me.dtpFechaInicio.TabIndex = 212
        '
        'dtpFechaTermina
        '
        Me.dtpFechaTermina.CustomFormat = "dd/MM/yyyy"
        Me.dtpFechaTermina.Enabled = False
        Me.dtpFechaTermina.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFechaTermina.Location = New System.Drawing.Point(632, 66)
        Me.dtpFechaTermina.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dtpFechaTermina.Name = "dtpFechaTermina"
        Me.dtpFechaTermina.Size = New System.Drawing.Size(127, 22)
        Me.dtpFechaTermina.TabIndex = 214
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(632, 43)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(127, 23)
        Me.TextBox2.TabIndex = 213
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Fecha Terminación:"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(760, 43)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(127, 23)
        Me.TextBox3.TabIndex = 215
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "Incidencia"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbIncidencia
        '
        Me.cmbIncidencia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncidencia.Enabled = False
        Me.cmbIncidencia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbIncidencia.FormattingEnabled = True
        Me.cmbIncidencia.Items.AddRange(New Object() {"Vacaciones", "Incapacidades"})
        Me.cmbIncidencia.Location = New System.Drawing.Point(760, 65)
        Me.cmbIncidencia.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbIncidencia.Name = "cmbIncidencia"
        Me.cmbIncidencia.Size = New System.Drawing.Size(127, 24)
        Me.cmbIncidencia.TabIndex = 216
        '
        'gbLineaDeCaptura
        '
        Me.gbLineaDeCaptura.Controls.Add(Me.btnAgregar)
        Me.gbLineaDeCaptura.Controls.Add(Me.RecordIdBox)
        Me.gbLineaDeCaptura.Location = New System.Drawing.Point(471, 33)
        Me.gbLineaDeCaptura.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbLineaDeCaptura.Name = "gbLineaDeCaptura"
        Me.gbLineaDeCaptura.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.gbLineaDeCaptura.Size = New System.Drawing.Size(551, 62)
        Me.gbLineaDeCaptura.TabIndex = 217
        Me.gbLineaDeCaptura.TabStop = False
        '
        'btnAgregar
        '
        Me.btnAgregar.Enabled = False
        Me.btnAgregar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAgregar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAgregar.Image = My.Resources.Resources.add
        Me.btnAgregar.Location = New System.Drawing.Point(417, 33)
        Me.btnAgregar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(64, 25)
        Me.btnAgregar.TabIndex = 219
        Me.btnAgregar.UseVisualStyleBackColor = True
        '
        'RecordIdBox
        '
        Me.RecordIdBox.BackColor = System.Drawing.Color.LightSteelBlue
        Me.RecordIdBox.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.RecordIdBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RecordIdBox.ForeColor = System.Drawing.Color.Black
        Me.RecordIdBox.Location = New System.Drawing.Point(415, 10)
        Me.RecordIdBox.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RecordIdBox.Name = "RecordIdBox"
        Me.RecordIdBox.ReadOnly = True
        Me.RecordIdBox.Size = New System.Drawing.Size(67, 23)
        Me.RecordIdBox.TabIndex = 218
        Me.RecordIdBox.TabStop = False
        Me.RecordIdBox.Text = "Accione"
        Me.RecordIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tsPermisos
        '
        Me.tsPermisos.AllowMerge = False
        Me.tsPermisos.BackColor = System.Drawing.Color.LightSteelBlue
        Me.tsPermisos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tsPermisos.CanOverflow = False
        Me.tsPermisos.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsPermisos.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.tsPermisos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbModificar, Me.ToolStripSeparator3, Me.tsbGrabar, Me.tsbCancelar, Me.ToolStripSeparator1, Me.tsbAyuda, Me.ToolStripSeparator4, Me.tsbAumentar})
        Me.tsPermisos.Location = New System.Drawing.Point(0, 0)
        Me.tsPermisos.Name = "tsPermisos"
        Me.tsPermisos.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.tsPermisos.Size = New System.Drawing.Size(1037, 27)
        Me.tsPermisos.Stretch = True
        Me.tsPermisos.TabIndex = 218
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.pencil1
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'tsbGrabar
        '
        Me.tsbGrabar.Image = My.Resources.Resources.disk
        Me.tsbGrabar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbGrabar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbGrabar.Name = "tsbGrabar"
        Me.tsbGrabar.Size = New System.Drawing.Size(74, 24)
        Me.tsbGrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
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
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 27)
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(28, 57)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(405, 293)
        Me.lblStatus.TabIndex = 219
        Me.lblStatus.Text = "Vacaciones o Incapacidades por Registrar"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'btnEliminar
        '
        Me.btnEliminar.Enabled = False
        Me.btnEliminar.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnEliminar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEliminar.Image = My.Resources.Resources.delete
        Me.btnEliminar.Location = New System.Drawing.Point(953, 66)
        Me.btnEliminar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEliminar.Name = "btnEliminar"
        Me.btnEliminar.Size = New System.Drawing.Size(64, 25)
        Me.btnEliminar.TabIndex = 220
        Me.btnEliminar.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Black
        Me.TextBox4.Location = New System.Drawing.Point(949, 43)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(67, 23)
        Me.TextBox4.TabIndex = 220
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Accione"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "aumentar incapacidad"
        '
        'FrmVacacionesIncapacidades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1037, 405)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.btnEliminar)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.tsPermisos)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.cmbIncidencia)
        Me.Controls.Add(Me.dtpFechaTermina)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.dtpFechaInicio)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.StartDayBox)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.dgvVacInc)
        Me.Controls.Add(Me.dgvEmpleados)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.gbLineaDeCaptura)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVacacionesIncapacidades"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Carga masiva de Vacaciones o Incapacidades"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvEmpleados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVacInc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLineaDeCaptura.ResumeLayout(False)
        Me.gbLineaDeCaptura.PerformLayout()
        Me.tsPermisos.ResumeLayout(False)
        Me.tsPermisos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgvEmpleados As System.Windows.Forms.DataGridView
    Friend WithEvents dgvVacInc As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StartDayBox As System.Windows.Forms.TextBox
    Friend WithEvents dtpFechaInicio As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFechaTermina As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbIncidencia As System.Windows.Forms.ComboBox
    Friend WithEvents gbLineaDeCaptura As System.Windows.Forms.GroupBox
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents RecordIdBox As System.Windows.Forms.TextBox
    Friend WithEvents tsPermisos As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnEliminar As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents tsbAumentar As System.Windows.Forms.ToolStripButton
End Class
End Namespace
