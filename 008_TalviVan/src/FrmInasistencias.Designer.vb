Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInasistencias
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.txtNombre = New System.Windows.Forms.TextBox()
        Me.txtCodigo = New System.Windows.Forms.TextBox()
        Me.dgvFaltas = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvEmpleadosRegistrados = New System.Windows.Forms.DataGridView()
        Me.lblEncabezadoInasistencias = New System.Windows.Forms.Label()
        Me.ToolStripDetalleDelDia = New System.Windows.Forms.ToolStrip()
        Me.tsbRangosFecha = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSalir = New System.Windows.Forms.ToolStripButton()
        CType(Me.dgvFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripDetalleDelDia.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 31)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 17)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Dia falto"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(389, 55)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 21)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "PIN"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(83, 55)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(307, 21)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Nombre del empleado"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(15, 55)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 21)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Código"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPIN
        '
        Me.txtPIN.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtPIN.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtPIN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPIN.Location = New System.Drawing.Point(389, 76)
        Me.txtPIN.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(65, 22)
        Me.txtPIN.TabIndex = 42
        '
        'txtNombre
        '
        Me.txtNombre.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtNombre.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtNombre.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNombre.Location = New System.Drawing.Point(83, 76)
        Me.txtNombre.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNombre.Name = "txtNombre"
        Me.txtNombre.Size = New System.Drawing.Size(305, 22)
        Me.txtNombre.TabIndex = 41
        '
        'txtCodigo
        '
        Me.txtCodigo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtCodigo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtCodigo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodigo.Location = New System.Drawing.Point(15, 76)
        Me.txtCodigo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(65, 22)
        Me.txtCodigo.TabIndex = 40
        '
        'dgvFaltas
        '
        Me.dgvFaltas.AllowUserToAddRows = False
        Me.dgvFaltas.AllowUserToDeleteRows = False
        Me.dgvFaltas.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvFaltas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvFaltas.Location = New System.Drawing.Point(491, 106)
        Me.dgvFaltas.MultiSelect = False
        Me.dgvFaltas.Name = "dgvFaltas"
        Me.dgvFaltas.ReadOnly = True
        Me.dgvFaltas.RowHeadersVisible = False
        Me.dgvFaltas.RowHeadersWidth = 51
        Me.dgvFaltas.RowTemplate.Height = 24
        Me.dgvFaltas.Size = New System.Drawing.Size(138, 521)
        Me.dgvFaltas.TabIndex = 47
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Fecha"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 125
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "DiaSemana"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 125
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "NombreTurno"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 125
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Observaciones"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 125
        '
        'dgvEmpleadosRegistrados
        '
        Me.dgvEmpleadosRegistrados.AccessibleDescription = "Datos de empleado seleccionado"
        Me.dgvEmpleadosRegistrados.AllowUserToAddRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToDeleteRows = False
        Me.dgvEmpleadosRegistrados.AllowUserToOrderColumns = True
        Me.dgvEmpleadosRegistrados.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgvEmpleadosRegistrados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvEmpleadosRegistrados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvEmpleadosRegistrados.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvEmpleadosRegistrados.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEmpleadosRegistrados.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvEmpleadosRegistrados.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Verdana", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeight = 17
        Me.dgvEmpleadosRegistrados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvEmpleadosRegistrados.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosRegistrados.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvEmpleadosRegistrados.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvEmpleadosRegistrados.EnableHeadersVisualStyles = False
        Me.dgvEmpleadosRegistrados.GridColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.dgvEmpleadosRegistrados.Location = New System.Drawing.Point(13, 106)
        Me.dgvEmpleadosRegistrados.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvEmpleadosRegistrados.MultiSelect = False
        Me.dgvEmpleadosRegistrados.Name = "dgvEmpleadosRegistrados"
        Me.dgvEmpleadosRegistrados.ReadOnly = True
        Me.dgvEmpleadosRegistrados.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvEmpleadosRegistrados.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvEmpleadosRegistrados.RowHeadersVisible = False
        Me.dgvEmpleadosRegistrados.RowHeadersWidth = 20
        Me.dgvEmpleadosRegistrados.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvEmpleadosRegistrados.RowTemplate.Height = 17
        Me.dgvEmpleadosRegistrados.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvEmpleadosRegistrados.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvEmpleadosRegistrados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvEmpleadosRegistrados.ShowCellToolTips = False
        Me.dgvEmpleadosRegistrados.Size = New System.Drawing.Size(443, 521)
        Me.dgvEmpleadosRegistrados.StandardTab = True
        Me.dgvEmpleadosRegistrados.TabIndex = 48
        '
        'lblEncabezadoInasistencias
        '
        Me.lblEncabezadoInasistencias.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEncabezadoInasistencias.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblEncabezadoInasistencias.Location = New System.Drawing.Point(491, 31)
        Me.lblEncabezadoInasistencias.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEncabezadoInasistencias.Name = "lblEncabezadoInasistencias"
        Me.lblEncabezadoInasistencias.Size = New System.Drawing.Size(138, 67)
        Me.lblEncabezadoInasistencias.TabIndex = 49
        Me.lblEncabezadoInasistencias.Text = "Inasistencias"
        Me.lblEncabezadoInasistencias.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripDetalleDelDia
        '
        Me.ToolStripDetalleDelDia.AllowMerge = False
        Me.ToolStripDetalleDelDia.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStripDetalleDelDia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ToolStripDetalleDelDia.CanOverflow = False
        Me.ToolStripDetalleDelDia.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripDetalleDelDia.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripDetalleDelDia.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRangosFecha, Me.ToolStripSeparator5, Me.tsbAyuda, Me.ToolStripSeparator1, Me.tsbSalir})
        Me.ToolStripDetalleDelDia.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripDetalleDelDia.Name = "ToolStripDetalleDelDia"
        Me.ToolStripDetalleDelDia.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripDetalleDelDia.Size = New System.Drawing.Size(646, 27)
        Me.ToolStripDetalleDelDia.Stretch = True
        Me.ToolStripDetalleDelDia.TabIndex = 180
        '
        'tsbRangosFecha
        '
        Me.tsbRangosFecha.Image = My.Resources.Resources.calendar_select_week
        Me.tsbRangosFecha.Name = "tsbRangosFecha"
        Me.tsbRangosFecha.Size = New System.Drawing.Size(139, 24)
        Me.tsbRangosFecha.Text = "Rango de fechas"
        Me.tsbRangosFecha.ToolTipText = "ctrl + R"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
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
        Me.tsbSalir.Image = My.Resources.Resources.door
        Me.tsbSalir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSalir.Name = "tsbSalir"
        Me.tsbSalir.Size = New System.Drawing.Size(58, 24)
        Me.tsbSalir.Text = "Salir"
        Me.tsbSalir.ToolTipText = "ctrl + S"
        '
        'FrmInasistencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(646, 640)
        Me.Controls.Add(Me.ToolStripDetalleDelDia)
        Me.Controls.Add(Me.lblEncabezadoInasistencias)
        Me.Controls.Add(Me.dgvEmpleadosRegistrados)
        Me.Controls.Add(Me.dgvFaltas)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPIN)
        Me.Controls.Add(Me.txtNombre)
        Me.Controls.Add(Me.txtCodigo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInasistencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inasistencias"
        CType(Me.dgvFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvEmpleadosRegistrados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripDetalleDelDia.ResumeLayout(False)
        Me.ToolStripDetalleDelDia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtPIN As TextBox
    Friend WithEvents txtNombre As TextBox
    Friend WithEvents txtCodigo As TextBox
    Friend WithEvents dgvFaltas As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents dgvEmpleadosRegistrados As DataGridView
    Friend WithEvents lblEncabezadoInasistencias As Label
    Friend WithEvents ToolStripDetalleDelDia As ToolStrip
    Friend WithEvents tsbRangosFecha As ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbSalir As ToolStripButton
End Class
End Namespace
