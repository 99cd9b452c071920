Namespace TalviVan
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPuestos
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
        Me.tsl = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslTotalPuestos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvPuestos = New System.Windows.Forms.DataGridView()
        Me.txtNumeroPuesto = New System.Windows.Forms.MaskedTextBox()
        Me.txtPuesto = New System.Windows.Forms.MaskedTextBox()
        Me.lblNumeroPuesto = New System.Windows.Forms.Label()
        Me.lblPuesto = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tsbAumentar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvPuestos, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(612, 27)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "Puestos"
        '
        'tsbNuevo
        '
        Me.tsbNuevo.Image = My.Resources.Resources.vcard_add
        Me.tsbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNuevo.Name = "tsbNuevo"
        Me.tsbNuevo.Size = New System.Drawing.Size(76, 24)
        Me.tsbNuevo.Text = "&Nuevo"
        '
        'tsbModificar
        '
        Me.tsbModificar.Image = My.Resources.Resources.vcard_edit
        Me.tsbModificar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbModificar.Name = "tsbModificar"
        Me.tsbModificar.Size = New System.Drawing.Size(97, 24)
        Me.tsbModificar.Text = "&Modificar"
        '
        'tsbEliminar
        '
        Me.tsbEliminar.Image = My.Resources.Resources.vcard_delete
        Me.tsbEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbEliminar.Name = "tsbEliminar"
        Me.tsbEliminar.Size = New System.Drawing.Size(87, 24)
        Me.tsbEliminar.Text = "&Eliminar"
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
        Me.tsbgrabar.Text = "&Grabar"
        '
        'tsbCancelar
        '
        Me.tsbCancelar.Image = My.Resources.Resources.arrow_rotate_clockwise
        Me.tsbCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancelar.Name = "tsbCancelar"
        Me.tsbCancelar.Size = New System.Drawing.Size(90, 24)
        Me.tsbCancelar.Text = "Cance&lar"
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
        Me.tsbAyuda.Text = "A&yuda"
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
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsl, Me.tslTotalPuestos, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 349)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(612, 26)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsl
        '
        Me.tsl.Name = "tsl"
        Me.tsl.Size = New System.Drawing.Size(62, 20)
        Me.tsl.Text = "Estatus: "
        '
        'tslTotalPuestos
        '
        Me.tslTotalPuestos.Name = "tslTotalPuestos"
        Me.tslTotalPuestos.Size = New System.Drawing.Size(17, 20)
        Me.tslTotalPuestos.Text = "50"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(13, 20)
        Me.ToolStripStatusLabel2.Text = "1"
        '
        'dgvPuestos
        '
        Me.dgvPuestos.AccessibleDescription = "txtNumeroPuesto.Focus"
        Me.dgvPuestos.AllowUserToAddRows = False
        Me.dgvPuestos.AllowUserToDeleteRows = False
        Me.dgvPuestos.AllowUserToOrderColumns = True
        Me.dgvPuestos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgvPuestos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPuestos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvPuestos.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.dgvPuestos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvPuestos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvPuestos.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvPuestos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPuestos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPuestos.ColumnHeadersHeight = 17
        Me.dgvPuestos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPuestos.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPuestos.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvPuestos.EnableHeadersVisualStyles = False
        Me.dgvPuestos.Location = New System.Drawing.Point(16, 44)
        Me.dgvPuestos.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvPuestos.MultiSelect = False
        Me.dgvPuestos.Name = "dgvPuestos"
        Me.dgvPuestos.ReadOnly = True
        Me.dgvPuestos.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPuestos.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPuestos.RowHeadersVisible = False
        Me.dgvPuestos.RowHeadersWidth = 20
        Me.dgvPuestos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvPuestos.RowTemplate.Height = 17
        Me.dgvPuestos.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPuestos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvPuestos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPuestos.ShowCellToolTips = False
        Me.dgvPuestos.Size = New System.Drawing.Size(300, 288)
        Me.dgvPuestos.StandardTab = True
        Me.dgvPuestos.TabIndex = 3
        '
        'txtNumeroPuesto
        '
        Me.txtNumeroPuesto.BackColor = System.Drawing.Color.White
        Me.txtNumeroPuesto.Location = New System.Drawing.Point(329, 95)
        Me.txtNumeroPuesto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNumeroPuesto.Mask = "000000"
        Me.txtNumeroPuesto.Name = "txtNumeroPuesto"
        Me.txtNumeroPuesto.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNumeroPuesto.ReadOnly = True
        Me.txtNumeroPuesto.Size = New System.Drawing.Size(268, 22)
        Me.txtNumeroPuesto.TabIndex = 1
        Me.txtNumeroPuesto.ValidatingType = GetType(Integer)
        '
        'txtPuesto
        '
        Me.txtPuesto.BackColor = System.Drawing.Color.White
        Me.txtPuesto.Location = New System.Drawing.Point(329, 150)
        Me.txtPuesto.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtPuesto.Mask = ("" & Global.Microsoft.VisualBasic.ChrW(115) & Global.Microsoft.VisualBasic.ChrW(99) & Global.Microsoft.VisualBasic.ChrW(105))
        Me.txtPuesto.Name = "txtPuesto"
        Me.txtPuesto.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtPuesto.ReadOnly = True
        Me.txtPuesto.Size = New System.Drawing.Size(268, 22)
        Me.txtPuesto.TabIndex = 2
        '
        'lblNumeroPuesto
        '
        Me.lblNumeroPuesto.AutoSize = True
        Me.lblNumeroPuesto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNumeroPuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblNumeroPuesto.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblNumeroPuesto.Location = New System.Drawing.Point(343, 98)
        Me.lblNumeroPuesto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumeroPuesto.Name = "lblNumeroPuesto"
        Me.lblNumeroPuesto.Size = New System.Drawing.Size(134, 17)
        Me.lblNumeroPuesto.TabIndex = 19
        Me.lblNumeroPuesto.Text = "Clave de Puesto "
        '
        'lblPuesto
        '
        Me.lblPuesto.AutoSize = True
        Me.lblPuesto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblPuesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic)
        Me.lblPuesto.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblPuesto.Location = New System.Drawing.Point(343, 154)
        Me.lblPuesto.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPuesto.Name = "lblPuesto"
        Me.lblPuesto.Size = New System.Drawing.Size(137, 17)
        Me.lblPuesto.TabIndex = 20
        Me.lblPuesto.Text = "Puesto "
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(28, 57)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(275, 258)
        Me.lblStatus.TabIndex = 21
        Me.lblStatus.Text = "No hay laboratorios registrados."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatus.Visible = False
        '
        'tsbAumentar
        '
        Me.tsbAumentar.Image = My.Resources.Resources.arrow_join
        Me.tsbAumentar.ImageTransparentColor = System.Drawing.Color.Black
        Me.tsbAumentar.Name = "tsbAumentar"
        Me.tsbAumentar.Size = New System.Drawing.Size(157, 24)
        Me.tsbAumentar.Text = "A&umentar puestos"
        '
        'FrmPuestos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(612, 375)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblPuesto)
        Me.Controls.Add(Me.lblNumeroPuesto)
        Me.Controls.Add(Me.txtPuesto)
        Me.Controls.Add(Me.txtNumeroPuesto)
        Me.Controls.Add(Me.dgvPuestos)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPuestos"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Catálogo de puestos"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvPuestos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents dgvPuestos As DataGridView
    Friend WithEvents txtNumeroPuesto As MaskedTextBox
    Friend WithEvents txtPuesto As MaskedTextBox
    Friend WithEvents lblNumeroPuesto As Label
    Friend WithEvents lblPuesto As Label
    Friend WithEvents tsbNuevo As ToolStripButton
    Friend WithEvents tsbModificar As ToolStripButton
    Friend WithEvents tsbEliminar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbgrabar As ToolStripButton
    Friend WithEvents tsbCancelar As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbAyuda As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsl As ToolStripStatusLabel
    Friend WithEvents tslTotalPuestos As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents lblStatus As Label
    Friend WithEvents tsbAumentar As ToolStripButton
End Class
End Namespace
