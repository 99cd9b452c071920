Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCentroCostos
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
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalCentroCostos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvCentroCostos = New System.Windows.Forms.DataGridView()
        Me.txtNumeroCentroCostos = New System.Windows.Forms.MaskedTextBox()
        Me.txtCentroCostos = New System.Windows.Forms.MaskedTextBox()
        Me.lblNumeroCentroCostos = New System.Windows.Forms.Label()
        Me.lblCentroCostos = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvCentroCostos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNuevo, Me.tsbModificar, Me.tsbEliminar, Me.ToolStripSeparator1, Me.tsbgrabar, Me.tsbCancelar, Me.ToolStripSeparator2, Me.tsbAyuda, Me.ToolStripSeparator3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(459, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.package_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(62, 22)
        Me.tsbNuevo.Text = "&Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.package_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(78, 22)
        Me.tsbModificar.Text = "&Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.package_delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(70, 22)
        Me.tsbEliminar.Text = "E&liminar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbgrabar
        '
        Me.tsbgrabar.Image = My.Resources.Resources.disk
        Me.tsbgrabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbgrabar.Name = "tsbgrabar"
        Me.tsbgrabar.Size = New System.Drawing.Size(62, 22)
        Me.tsbgrabar.Text = "&Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(73, 22)
        Me.tsbCancelar.Text = "&Cancelar"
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
        Me.tsbAyuda.Text = "&Ayuda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslTotalCentroCostos, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 283)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(459, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(99, 17)
        Me.ToolStripStatusLabel1.Text = "Total Registros"
        '
        'tslTotalCentroCostos
        '
        Me.tslTotalCentroCostos.Name = "tslTotalCentroCostos"
        Me.tslTotalCentroCostos.Size = New System.Drawing.Size(13, 17)
        Me.tslTotalCentroCostos.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "-"
        '
        'dgvCentroCostos
        '
        Me.dgvCentroCostos.AccessibleDescription = ""
        Me.dgvCentroCostos.AllowUserToAddRows = False
        Me.dgvCentroCostos.AllowUserToDeleteRows = False
        Me.dgvCentroCostos.AllowUserToOrderColumns = True
        Me.dgvCentroCostos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgvCentroCostos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCentroCostos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCentroCostos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvCentroCostos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvCentroCostos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvCentroCostos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvCentroCostos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCentroCostos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCentroCostos.ColumnHeadersHeight = 17
        Me.dgvCentroCostos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCentroCostos.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvCentroCostos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvCentroCostos.EnableHeadersVisualStyles = False
        Me.dgvCentroCostos.Location = New System.Drawing.Point(12, 36)
        Me.dgvCentroCostos.MultiSelect = False
        Me.dgvCentroCostos.Name = "dgvCentroCostos"
        Me.dgvCentroCostos.ReadOnly = True
        Me.dgvCentroCostos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvCentroCostos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvCentroCostos.RowHeadersVisible = False
        Me.dgvCentroCostos.RowHeadersWidth = 20
        Me.dgvCentroCostos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvCentroCostos.RowTemplate.Height = 17
        Me.dgvCentroCostos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCentroCostos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvCentroCostos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCentroCostos.ShowCellToolTips = False
        Me.dgvCentroCostos.Size = New System.Drawing.Size(225, 234)
        Me.dgvCentroCostos.StandardTab = True
        Me.dgvCentroCostos.TabIndex = 3
        '
        'txtNumeroCentroCostos
        '
        Me.txtNumeroCentroCostos.BackColor = System.Drawing.Color.White
        Me.txtNumeroCentroCostos.Location = New System.Drawing.Point(247, 77)
        Me.txtNumeroCentroCostos.Mask = "000000"
        Me.txtNumeroCentroCostos.Name = "txtNumeroCentroCostos"
        Me.txtNumeroCentroCostos.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNumeroCentroCostos.ReadOnly = True
        Me.txtNumeroCentroCostos.Size = New System.Drawing.Size(202, 20)
        Me.txtNumeroCentroCostos.TabIndex = 1
        Me.txtNumeroCentroCostos.ValidatingType = GetType(Integer)
        '
        'txtCentroCostos
        '
        Me.txtCentroCostos.BackColor = System.Drawing.Color.White
        Me.txtCentroCostos.Location = New System.Drawing.Point(247, 125)
        Me.txtCentroCostos.Name = "txtCentroCostos"
        Me.txtCentroCostos.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtCentroCostos.ReadOnly = True
        Me.txtCentroCostos.Size = New System.Drawing.Size(202, 20)
        Me.txtCentroCostos.TabIndex = 2
        '
        'lblNumeroCentroCostos
        '
        Me.lblNumeroCentroCostos.AutoSize = True
        Me.lblNumeroCentroCostos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNumeroCentroCostos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblNumeroCentroCostos.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblNumeroCentroCostos.Location = New System.Drawing.Point(257, 80)
        Me.lblNumeroCentroCostos.Name = "lblNumeroCentroCostos"
        Me.lblNumeroCentroCostos.Size = New System.Drawing.Size(148, 13)
        Me.lblNumeroCentroCostos.TabIndex = 19
        Me.lblNumeroCentroCostos.Text = "Número de Centro de Costos"
        '
        'lblCentroCostos
        '
        Me.lblCentroCostos.AutoSize = True
        Me.lblCentroCostos.BackColor = System.Drawing.Color.White
        Me.lblCentroCostos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblCentroCostos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblCentroCostos.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblCentroCostos.Location = New System.Drawing.Point(257, 128)
        Me.lblCentroCostos.Name = "lblCentroCostos"
        Me.lblCentroCostos.Size = New System.Drawing.Size(150, 13)
        Me.lblCentroCostos.TabIndex = 20
        Me.lblCentroCostos.Text = "Nombre de Centro de Costos"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(21, 46)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(206, 210)
        Me.lblStatus.TabIndex = 21
        Me.lblStatus.Text = "EN PROCESO DE GRABACIÓN"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'FrmCentroCostos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(459, 305)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblCentroCostos)
        Me.Controls.Add(Me.lblNumeroCentroCostos)
        Me.Controls.Add(Me.txtCentroCostos)
        Me.Controls.Add(Me.txtNumeroCentroCostos)
        Me.Controls.Add(Me.dgvCentroCostos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCentroCostos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CATÁLOGO DE CENTRO DE COSTOS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvCentroCostos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dgvCentroCostos As System.Windows.Forms.DataGridView
    Friend WithEvents txtNumeroCentroCostos As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtCentroCostos As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblNumeroCentroCostos As System.Windows.Forms.Label
    Friend WithEvents lblCentroCostos As System.Windows.Forms.Label
    Friend WithEvents tsbNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbModificar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbgrabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAyuda As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslTotalCentroCostos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
End Namespace
