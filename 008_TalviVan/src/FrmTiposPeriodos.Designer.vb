Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTiposPeriodos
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
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.tsbModificar = New System.Windows.Forms.ToolStripButton()
        Me.tsbEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbgrabar = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAyuda = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusMessageItem = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalTiposPeriodos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvTiposPeriodos = New System.Windows.Forms.DataGridView()
        Me.txtNumeroDiasPeriodo = New System.Windows.Forms.MaskedTextBox()
        Me.txtTipoPeriodo = New System.Windows.Forms.MaskedTextBox()
        Me.lblNumeroDiasPeriodo = New System.Windows.Forms.Label()
        Me.lblTipoPeriodo = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvTiposPeriodos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator1, Me.tsbgrabar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator3, Me.tsbAumentar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.[System]
        Me.ToolStrip1.Size = New System.Drawing.Size(612, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.date_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = "Agregar"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.date_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.date_delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "Eliminar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 27)
        '
        'tsbgrabar
        '
        Me.tsbgrabar.Image = My.Resources.Resources.disk
        Me.tsbgrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbgrabar.Name = "tsbgrabar"
        Me.tsbgrabar.Size = New System.Drawing.Size(78, 24)
        Me.tsbgrabar.Text = "Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 27)
        '
        'tsbAyuda
        '
        Me.tsbAyuda.Image = My.Resources.Resources.help
        Me.tsbAyuda.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAyuda.Name = "tsbAyuda"
        Me.tsbAyuda.Size = New System.Drawing.Size(75, 24)
        Me.tsbAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 27)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusMessageItem, Me.tslTotalTiposPeriodos, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 349)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(612, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "sd"
        '
        'StatusMessageItem
        '
        Me.StatusMessageItem.Name = "StatusMessageItem"
        Me.StatusMessageItem.Size = New System.Drawing.Size(126, 20)
        Me.StatusMessageItem.Text = "Tipos de Periodos:"
        '
        'tslTotalTiposPeriodos
        '
        Me.tslTotalTiposPeriodos.Name = "tslTotalTiposPeriodos"
        Me.tslTotalTiposPeriodos.Size = New System.Drawing.Size(17, 20)
        Me.tslTotalTiposPeriodos.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel2.Text = "0"
        '
        'dgvTiposPeriodos
        '
        Me.dgvTiposPeriodos.AccessibleDescription = ""
        Me.dgvTiposPeriodos.AllowUserToAddRows = False
        Me.dgvTiposPeriodos.AllowUserToDeleteRows = False
        Me.dgvTiposPeriodos.AllowUserToOrderColumns = True
        Me.dgvTiposPeriodos.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        Me.dgvTiposPeriodos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvTiposPeriodos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTiposPeriodos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvTiposPeriodos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvTiposPeriodos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvTiposPeriodos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvTiposPeriodos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTiposPeriodos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvTiposPeriodos.ColumnHeadersHeight = 17
        Me.dgvTiposPeriodos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTiposPeriodos.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgvTiposPeriodos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvTiposPeriodos.EnableHeadersVisualStyles = False
        Me.dgvTiposPeriodos.Location = New System.Drawing.Point(16, 44)
        Me.dgvTiposPeriodos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvTiposPeriodos.MultiSelect = False
        Me.dgvTiposPeriodos.Name = "dgvTiposPeriodos"
        Me.dgvTiposPeriodos.ReadOnly = True
        Me.dgvTiposPeriodos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvTiposPeriodos.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvTiposPeriodos.RowHeadersVisible = False
        Me.dgvTiposPeriodos.RowHeadersWidth = 20
        Me.dgvTiposPeriodos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvTiposPeriodos.RowTemplate.Height = 17
        Me.dgvTiposPeriodos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvTiposPeriodos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvTiposPeriodos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTiposPeriodos.ShowCellToolTips = False
        Me.dgvTiposPeriodos.Size = New System.Drawing.Size(300, 288)
        Me.dgvTiposPeriodos.StandardTab = True
        Me.dgvTiposPeriodos.TabIndex = 3
        '
        'txtNumeroDiasPeriodo
        '
        Me.txtNumeroDiasPeriodo.BackColor = System.Drawing.Color.White
        Me.txtNumeroDiasPeriodo.Location = New System.Drawing.Point(332, 160)
        Me.txtNumeroDiasPeriodo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNumeroDiasPeriodo.Mask = "00"
        Me.txtNumeroDiasPeriodo.Name = "txtNumeroDiasPeriodo"
        Me.txtNumeroDiasPeriodo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNumeroDiasPeriodo.ReadOnly = True
        Me.txtNumeroDiasPeriodo.Size = New System.Drawing.Size(268, 22)
        Me.txtNumeroDiasPeriodo.TabIndex = 1
        Me.txtNumeroDiasPeriodo.ValidatingType = GetType(Integer)
        '
        'txtTipoPeriodo
        '
        Me.txtTipoPeriodo.BackColor = System.Drawing.Color.White
        Me.txtTipoPeriodo.Location = New System.Drawing.Point(332, 105)
        Me.txtTipoPeriodo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtTipoPeriodo.Mask = ">??????????"
        Me.txtTipoPeriodo.Name = "txtTipoPeriodo"
        Me.txtTipoPeriodo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtTipoPeriodo.ReadOnly = True
        Me.txtTipoPeriodo.Size = New System.Drawing.Size(268, 22)
        Me.txtTipoPeriodo.TabIndex = 2
        '
        'lblNumeroDiasPeriodo
        '
        Me.lblNumeroDiasPeriodo.AutoSize = True
        Me.lblNumeroDiasPeriodo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNumeroDiasPeriodo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblNumeroDiasPeriodo.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblNumeroDiasPeriodo.Location = New System.Drawing.Point(345, 164)
        Me.lblNumeroDiasPeriodo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumeroDiasPeriodo.Name = "lblNumeroDiasPeriodo"
        Me.lblNumeroDiasPeriodo.Size = New System.Drawing.Size(192, 17)
        Me.lblNumeroDiasPeriodo.TabIndex = 19
        Me.lblNumeroDiasPeriodo.Text = "Ingrese Numero de días del Periodo:"
        '
        'lblTipoPeriodo
        '
        Me.lblTipoPeriodo.AutoSize = True
        Me.lblTipoPeriodo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblTipoPeriodo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblTipoPeriodo.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblTipoPeriodo.Location = New System.Drawing.Point(345, 108)
        Me.lblTipoPeriodo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTipoPeriodo.Name = "lblTipoPeriodo"
        Me.lblTipoPeriodo.Size = New System.Drawing.Size(189, 17)
        Me.lblTipoPeriodo.TabIndex = 20
        Me.lblTipoPeriodo.Text = "Ingrese Nombre del Tipo Periodo:"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(28, 57)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(275, 258)
        Me.lblStatus.TabIndex = 21
        Me.lblStatus.Text = "Tipos de Periodo:"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "Aumentamiento"
        '
        'FrmTiposPeriodos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(612, 375)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblTipoPeriodo)
        Me.Controls.Add(Me.lblNumeroDiasPeriodo)
        Me.Controls.Add(Me.txtTipoPeriodo)
        Me.Controls.Add(Me.txtNumeroDiasPeriodo)
        Me.Controls.Add(Me.dgvTiposPeriodos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTiposPeriodos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tipos de periodos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvTiposPeriodos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgvTiposPeriodos As System.Windows.Forms.DataGridView
    Friend WithEvents txtNumeroDiasPeriodo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtTipoPeriodo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblNumeroDiasPeriodo As System.Windows.Forms.Label
    Friend WithEvents lblTipoPeriodo As System.Windows.Forms.Label
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbgrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusMessageItem As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotalTiposPeriodos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents tsbAumentar As System.Windows.Forms.ToolStripButton
End Class
End Namespace
