Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmZKSincronizaHoraFechaTerminales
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
        Me.btnExtraerFechaHoraDesdeTerminal = New System.Windows.Forms.Button()
        Me.btnEstablecerFechaHora = New System.Windows.Forms.Button()
        Me.btnDesdeElServidor = New System.Windows.Forms.Button()
        Me.dtpHora = New System.Windows.Forms.DateTimePicker()
        Me.dtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbFormatoFecha = New System.Windows.Forms.ComboBox()
        Me.StatusTerminales_ZK = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslNumeroDeTerminales = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslMensaje = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripTerminales_ZK = New System.Windows.Forms.ToolStrip()
        Me.tsbSeleccionarTodas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        Me.dgvTerminalesDestino = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusTerminales_ZK.SuspendLayout()
        Me.ToolStripTerminales_ZK.SuspendLayout()
        CType(Me.dgvTerminalesDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExtraerFechaHoraDesdeTerminal
        '
        Me.btnExtraerFechaHoraDesdeTerminal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExtraerFechaHoraDesdeTerminal.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnExtraerFechaHoraDesdeTerminal.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnExtraerFechaHoraDesdeTerminal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtraerFechaHoraDesdeTerminal.Image = My.Resources.Resources.application_get
        Me.btnExtraerFechaHoraDesdeTerminal.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExtraerFechaHoraDesdeTerminal.Location = New System.Drawing.Point(20, 45)
        Me.btnExtraerFechaHoraDesdeTerminal.Name = "btnExtraerFechaHoraDesdeTerminal"
        Me.btnExtraerFechaHoraDesdeTerminal.Size = New System.Drawing.Size(290, 30)
        Me.btnExtraerFechaHoraDesdeTerminal.TabIndex = 0
        Me.btnExtraerFechaHoraDesdeTerminal.Text = "Extraer fecha y hora desde el terminal"
        Me.btnExtraerFechaHoraDesdeTerminal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExtraerFechaHoraDesdeTerminal.UseVisualStyleBackColor = False
        '
        'btnEstablecerFechaHora
        '
        Me.btnEstablecerFechaHora.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEstablecerFechaHora.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnEstablecerFechaHora.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnEstablecerFechaHora.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEstablecerFechaHora.Image = My.Resources.Resources.textfield_key
        Me.btnEstablecerFechaHora.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEstablecerFechaHora.Location = New System.Drawing.Point(61, 286)
        Me.btnEstablecerFechaHora.Name = "btnEstablecerFechaHora"
        Me.btnEstablecerFechaHora.Size = New System.Drawing.Size(83, 72)
        Me.btnEstablecerFechaHora.TabIndex = 4
        Me.btnEstablecerFechaHora.Text = "Establecer Fecha y Hora en el terminal seleccionado"
        Me.btnEstablecerFechaHora.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEstablecerFechaHora.UseVisualStyleBackColor = False
        '
        'btnDesdeElServidor
        '
        Me.btnDesdeElServidor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDesdeElServidor.FlatAppearance.BorderColor = System.Drawing.Color.CadetBlue
        Me.btnDesdeElServidor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnDesdeElServidor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesdeElServidor.Image = My.Resources.Resources.server_lightning
        Me.btnDesdeElServidor.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDesdeElServidor.Location = New System.Drawing.Point(187, 286)
        Me.btnDesdeElServidor.Name = "btnDesdeElServidor"
        Me.btnDesdeElServidor.Size = New System.Drawing.Size(83, 72)
        Me.btnDesdeElServidor.TabIndex = 5
        Me.btnDesdeElServidor.Text = "Obtener fecha y hora desde el Servidor"
        Me.btnDesdeElServidor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDesdeElServidor.UseVisualStyleBackColor = False
        '
        'dtpHora
        '
        Me.dtpHora.AccessibleDescription = "La"
        Me.dtpHora.CustomFormat = "hh:mm:ss tt"
        Me.dtpHora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHora.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHora.Location = New System.Drawing.Point(177, 209)
        Me.dtpHora.MaxDate = New Date(2999, 12, 21, 0, 0, 0, 0)
        Me.dtpHora.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpHora.Name = "dtpHora"
        Me.dtpHora.ShowUpDown = True
        Me.dtpHora.Size = New System.Drawing.Size(101, 20)
        Me.dtpHora.TabIndex = 3
        Me.dtpHora.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'dtpFecha
        '
        Me.dtpFecha.AccessibleDescription = "La"
        Me.dtpFecha.CustomFormat = "dddd, dd 'de' MMMM 'de' yyyy"
        Me.dtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFecha.Location = New System.Drawing.Point(177, 106)
        Me.dtpFecha.MaxDate = New Date(2999, 12, 31, 0, 0, 0, 0)
        Me.dtpFecha.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpFecha.Name = "dtpFecha"
        Me.dtpFecha.Size = New System.Drawing.Size(101, 20)
        Me.dtpFecha.TabIndex = 1
        Me.dtpFecha.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(52, 215)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 13)
        Me.Label19.TabIndex = 181
        Me.Label19.Text = "Hora"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(52, 112)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 182
        Me.Label11.Text = "Fecha"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(52, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.TabIndex = 179
        Me.Label10.Text = "Formato de Fecha"
        '
        'cmbFormatoFecha
        '
        Me.cmbFormatoFecha.AccessibleDescription = "La"
        Me.cmbFormatoFecha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormatoFecha.FormattingEnabled = True
        Me.cmbFormatoFecha.Items.AddRange(New Object() {"dd/MM/yyyy", "MM/dd/yyyy", "yyyy/M/d", "yyyy-MM-dd", "dd de MM de yyyy", "MM de dd de yyyy", "dddd, dd 'de' MMMM 'de' yyyy", "dddd, MMMM dd 'de' yyyy", "dd/MM/yyyy hh:mm:ss tt", "MM/dd/yyyy hh:mm:ss tt"})
        Me.cmbFormatoFecha.Location = New System.Drawing.Point(177, 157)
        Me.cmbFormatoFecha.Name = "cmbFormatoFecha"
        Me.cmbFormatoFecha.Size = New System.Drawing.Size(101, 21)
        Me.cmbFormatoFecha.TabIndex = 2
        '
        'StatusTerminales_ZK
        '
        Me.StatusTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.tsslNumeroDeTerminales, Me.ToolStripStatusLabel5, Me.tsslMensaje})
        Me.StatusTerminales_ZK.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.StatusTerminales_ZK.Location = New System.Drawing.Point(0, 465)
        Me.StatusTerminales_ZK.Name = "StatusTerminales_ZK"
        Me.StatusTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusTerminales_ZK.Size = New System.Drawing.Size(629, 20)
        Me.StatusTerminales_ZK.SizingGrip = False
        Me.StatusTerminales_ZK.TabIndex = 150
        Me.StatusTerminales_ZK.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(131, 15)
        Me.ToolStripStatusLabel2.Text = "Núm. de Terminales:"
        '
        'tsslNumeroDeTerminales
        '
        Me.tsslNumeroDeTerminales.Name = "tsslNumeroDeTerminales"
        Me.tsslNumeroDeTerminales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslNumeroDeTerminales.Size = New System.Drawing.Size(13, 15)
        Me.tsslNumeroDeTerminales.Text = "0"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(10, 15)
        Me.ToolStripStatusLabel5.Text = "|"
        '
        'tsslMensaje
        '
        Me.tsslMensaje.Name = "tsslMensaje"
        Me.tsslMensaje.Size = New System.Drawing.Size(16, 15)
        Me.tsslMensaje.Text = "---"
        '
        'ToolStripTerminales_ZK
        '
        Me.ToolStripTerminales_ZK.AllowMerge = False
        Me.ToolStripTerminales_ZK.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripTerminales_ZK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripTerminales_ZK.CanOverflow = False
        Me.ToolStripTerminales_ZK.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripTerminales_ZK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSeleccionarTodas, Me.ToolStripSeparator3, Me.tsbAyuda, Me.ToolStripSeparator2, Me.tsbSalir})
        Me.ToolStripTerminales_ZK.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTerminales_ZK.Name = "ToolStripTerminales_ZK"
        Me.ToolStripTerminales_ZK.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTerminales_ZK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripTerminales_ZK.Size = New System.Drawing.Size(629, 25)
        Me.ToolStripTerminales_ZK.Stretch = True
        Me.ToolStripTerminales_ZK.TabIndex = 0
        '
        'tsbSeleccionarTodas
        '
        Me.tsbSeleccionarTodas.Image = My.Resources.Resources.application_side_boxes
        Me.tsbSeleccionarTodas.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSeleccionarTodas.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbSeleccionarTodas.Name = "tsbSeleccionarTodas"
        Me.tsbSeleccionarTodas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSeleccionarTodas.Size = New System.Drawing.Size(119, 22)
        Me.tsbSeleccionarTodas.Text = "Seleccionar todas"
        Me.tsbSeleccionarTodas.ToolTipText = "Editar instancia de Tempo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbAyuda.Size = New System.Drawing.Size(61, 22)
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSalir
        '
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsbSalir.Size = New System.Drawing.Size(49, 22)
        Me.tsbSalir.Text = "&Salir"
        Me.tsbSalir.ToolTipText = "Salir"
        '
        'dgvTerminalesDestino
        '
        Me.dgvTerminalesDestino.AccessibleDescription = "Lo"
        Me.dgvTerminalesDestino.AllowUserToAddRows = False
        Me.dgvTerminalesDestino.AllowUserToDeleteRows = False
        Me.dgvTerminalesDestino.AllowUserToOrderColumns = True
        Me.dgvTerminalesDestino.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        Me.dgvTerminalesDestino.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvTerminalesDestino.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvTerminalesDestino.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTerminalesDestino.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTerminalesDestino.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminalesDestino.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvTerminalesDestino.ColumnHeadersHeight = 17
        Me.dgvTerminalesDestino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Olive
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTerminalesDestino.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvTerminalesDestino.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTerminalesDestino.EnableHeadersVisualStyles = False
        Me.dgvTerminalesDestino.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvTerminalesDestino.Location = New System.Drawing.Point(12, 38)
        Me.dgvTerminalesDestino.Name = "dgvTerminalesDestino"
        Me.dgvTerminalesDestino.ReadOnly = True
        Me.dgvTerminalesDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgvTerminalesDestino.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTerminalesDestino.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvTerminalesDestino.RowHeadersVisible = False
        Me.dgvTerminalesDestino.RowHeadersWidth = 20
        Me.dgvTerminalesDestino.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Teal
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvTerminalesDestino.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.dgvTerminalesDestino.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.Window
        Me.dgvTerminalesDestino.RowTemplate.Height = 17
        Me.dgvTerminalesDestino.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTerminalesDestino.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTerminalesDestino.Size = New System.Drawing.Size(260, 415)
        Me.dgvTerminalesDestino.StandardTab = True
        Me.dgvTerminalesDestino.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnExtraerFechaHoraDesdeTerminal)
        Me.GroupBox1.Controls.Add(Me.cmbFormatoFecha)
        Me.GroupBox1.Controls.Add(Me.btnEstablecerFechaHora)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnDesdeElServidor)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.dtpHora)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.dtpFecha)
        Me.GroupBox1.Location = New System.Drawing.Point(283, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 403)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.Location = New System.Drawing.Point(283, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 17)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Sincronizar Hora y fecha para las Terminales"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmZKSincronizaHoraFechaTerminales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(629, 485)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dgvTerminalesDestino)
        Me.Controls.Add(Me.StatusTerminales_ZK)
        Me.Controls.Add(Me.ToolStripTerminales_ZK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmZKSincronizaHoraFechaTerminales"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sincronizar Horarios para las Terminales."
        Me.StatusTerminales_ZK.ResumeLayout(False)
        Me.StatusTerminales_ZK.PerformLayout()
        Me.ToolStripTerminales_ZK.ResumeLayout(False)
        Me.ToolStripTerminales_ZK.PerformLayout()
        CType(Me.dgvTerminalesDestino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusTerminales_ZK As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMensaje As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripTerminales_ZK As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgvTerminalesDestino As System.Windows.Forms.DataGridView
    Friend WithEvents dtpHora As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbFormatoFecha As System.Windows.Forms.ComboBox
    Friend WithEvents tsbSeleccionarTodas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslNumeroDeTerminales As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnEstablecerFechaHora As System.Windows.Forms.Button
    Friend WithEvents btnDesdeElServidor As System.Windows.Forms.Button
    Friend WithEvents btnExtraerFechaHoraDesdeTerminal As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
